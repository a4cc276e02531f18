' Declares the SOAP service contract for ten remote operations, each exposed twice: once as a
' blocking method and once as a Task-returning method. Every method takes one request message
' object and returns the matching response object, so all parameters and results travel inside
' those wrapper types rather than as separate arguments. The contract namespace and each Action
' string set the SOAP action header sent with a call. ConfigurationName links the contract to an
' endpoint entry in configuration. The interface holds no state and imposes no call order of its
' own.
Imports System.Xml.Serialization

Namespace SYROVEL.proxy
    
    ''' <summary>
    ''' The Namespace here becomes the XML namespace of the contract. ConfigurationName must equal
    ''' the contract name given on the client endpoint in configuration, or WCF cannot find an
    ''' endpoint for this interface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://www.stat.gov.pl/", ConfigurationName:="proxy.UslugaWysylkiDanychSoap")>  _
    Public Interface UslugaWysylkiDanychSoap
        
        ''' <summary>
        ''' A ReplyAction of asterisk accepts a reply with any action header, so a response is not
        ''' rejected over its action value; the same setting is used on every operation below.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/Wyloguj", ReplyAction:="*")>  _
        Function Wyloguj(ByVal request As WylogujRequest) As WylogujResponse
        
        ''' <summary>
        ''' WCF treats a synchronous method and a Task-returning method with the same Action as a
        ''' single operation, so callers may use either one. Changing the Action on only one of a
        ''' pair would split them into two operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/Wyloguj", ReplyAction:="*")>  _
        Function WylogujAsync(ByVal request As WylogujRequest) As System.Threading.Tasks.Task(Of WylogujResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/Zaloguj", ReplyAction:="*")>  _
        Function Zaloguj(ByVal request As ZalogujRequest) As ZalogujResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/Zaloguj", ReplyAction:="*")>  _
        Function ZalogujAsync(ByVal request As ZalogujRequest) As System.Threading.Tasks.Task(Of ZalogujResponse)
        
        ''' <summary>
        ''' The server dispatches on the Action string, not on the method name, so a method can be
        ''' renamed locally while the Action must stay exactly as written.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/OkreslIDZbioru", ReplyAction:="*")>  _
        Function OkreslIDZbioru(ByVal request As OkreslIDZbioruRequest) As OkreslIDZbioruResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/OkreslIDZbioru", ReplyAction:="*")>  _
        Function OkreslIDZbioruAsync(ByVal request As OkreslIDZbioruRequest) As System.Threading.Tasks.Task(Of OkreslIDZbioruResponse)
        
        ''' <summary>
        ''' Whatever this call sends is carried inside WyslijDaneRequest. Any change to how that
        ''' class serializes changes the message body the service receives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/WyslijDane", ReplyAction:="*")>  _
        Function WyslijDane(ByVal request As WyslijDaneRequest) As WyslijDaneResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/WyslijDane", ReplyAction:="*")>  _
        Function WyslijDaneAsync(ByVal request As WyslijDaneRequest) As System.Threading.Tasks.Task(Of WyslijDaneResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/GetStatusSesji", ReplyAction:="*")>  _
        Function GetStatusSesji(ByVal request As GetStatusSesjiRequest) As GetStatusSesjiResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/GetStatusSesji", ReplyAction:="*")>  _
        Function GetStatusSesjiAsync(ByVal request As GetStatusSesjiRequest) As System.Threading.Tasks.Task(Of GetStatusSesjiResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/GetStatusUslugi", ReplyAction:="*")>  _
        Function GetStatusUslugi(ByVal request As GetStatusUslugiRequest) As GetStatusUslugiResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/GetStatusUslugi", ReplyAction:="*")>  _
        Function GetStatusUslugiAsync(ByVal request As GetStatusUslugiRequest) As System.Threading.Tasks.Task(Of GetStatusUslugiResponse)
        
        ''' <summary>
        ''' Like every operation here, this one has no separate parameters; any inputs it needs must
        ''' be set on GetSzyfrowanieRequest before the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/GetSzyfrowanie", ReplyAction:="*")>  _
        Function GetSzyfrowanie(ByVal request As GetSzyfrowanieRequest) As GetSzyfrowanieResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/GetSzyfrowanie", ReplyAction:="*")>  _
        Function GetSzyfrowanieAsync(ByVal request As GetSzyfrowanieRequest) As System.Threading.Tasks.Task(Of GetSzyfrowanieResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/GetIDZbioru", ReplyAction:="*")>  _
        Function GetIDZbioru(ByVal request As GetIDZbioruRequest) As GetIDZbioruResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/GetIDZbioru", ReplyAction:="*")>  _
        Function GetIDZbioruAsync(ByVal request As GetIDZbioruRequest) As System.Threading.Tasks.Task(Of GetIDZbioruResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/SprawdzWaznoscLoginuiHasla", ReplyAction:="*")>  _
        Function SprawdzWaznoscLoginuiHasla(ByVal request As SprawdzWaznoscLoginuiHaslaRequest) As SprawdzWaznoscLoginuiHaslaResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/SprawdzWaznoscLoginuiHasla", ReplyAction:="*")>  _
        Function SprawdzWaznoscLoginuiHaslaAsync(ByVal request As SprawdzWaznoscLoginuiHaslaRequest) As System.Threading.Tasks.Task(Of SprawdzWaznoscLoginuiHaslaResponse)
        
        ''' <summary>
        ''' The async variant returns a Task that completes with the same response type as the
        ''' blocking call, so both can share the same handling of the result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/PobierzNowyLoginiHaslo", ReplyAction:="*")>  _
        Function PobierzNowyLoginiHaslo(ByVal request As PobierzNowyLoginiHasloRequest) As PobierzNowyLoginiHasloResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.stat.gov.pl/PobierzNowyLoginiHaslo", ReplyAction:="*")>  _
        Function PobierzNowyLoginiHasloAsync(ByVal request As PobierzNowyLoginiHasloRequest) As System.Threading.Tasks.Task(Of PobierzNowyLoginiHasloResponse)
        
    End Interface
    
End Namespace
