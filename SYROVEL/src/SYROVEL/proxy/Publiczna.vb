Imports System.Runtime.Serialization
Namespace SYROVEL.proxy
'''<summary>
'''Wylogowanie użytkownika z Portalu
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class WylogujResponse
    
    '''<summary>
    '''Parametry wyjściowe
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="WylogujResponse", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.WylogujResponseBody
    
    ''' <summary>
    ''' Leaves Body as Nothing. When WCF reads a reply into this type it fills the field; a caller
    ''' that builds the message by hand must assign Body itself. Step-into skips this and every
    ''' other constructor in the file because each class carries DebuggerStepThrough.
    ''' </summary>
    Public Sub New()
        ' Explicitly calls the Object constructor, which does nothing more than an implicit call
        ' would. The same call opens every constructor below.
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Stores a reference to the given body object, not a copy, so later changes to that object
    ''' show up in this message. Me is required because the parameter shares the field's name;
    ''' without it the parameter would be assigned to itself and the field would stay Nothing.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.WylogujResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Output parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class WylogujResponseBody
    
    ''' <summary>
    ''' This body declares no data members, so the WylogujResponse element carries no child values
    ''' and the reply signals only that the call returned. Unlike every other body class, its
    ''' DataContract names no Namespace, so its contract namespace is derived from the CLR
    ''' namespace. With no members, no child element is affected by that.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
End Class

'''<summary>
'''Logowanie użytkownika do Portalu. Zwracany ID zalogowanej sesji.
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class ZalogujRequest
    
    '''<summary>
    '''Parametry wejściowe: login i hasło
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="Zaloguj", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.ZalogujRequestBody
    
    ''' <summary>
    ''' Used when the request is filled in step by step. Body must be set before sending, because it
    ''' holds the only content of the outgoing SOAP body.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The element sent is named Zaloguj, not ZalogujRequest, because the message is unwrapped and
    ''' the body member's Name supplies the outer element. The login and haslo elements appear as
    ''' its children.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.ZalogujRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Input parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class ZalogujRequestBody
    
    '''<summary>
    '''Login użytkownika Portalu.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public login As String
    
    '''<summary>
    '''Hasło użytkownika Portalu.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public haslo As String
    
    ''' <summary>
    ''' If login and haslo are left as Nothing, EmitDefaultValue false drops both elements, so the
    ''' service receives a bare Zaloguj element rather than elements with empty content.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Order 0 and 1 put login before haslo on the wire. DataContractSerializer reads members in
    ''' that order, so changing the Order values changes the XML the service must accept.
    ''' </summary>
    Public Sub New(ByVal login As String, ByVal haslo As String)
        MyBase.New
        Me.login = login
        Me.haslo = haslo
    End Sub
End Class

'''<summary>
'''Logowanie użytkownika do Portalu. Zwracany ID zalogowanej sesji.
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class ZalogujResponse
    
    '''<summary>
    '''Output parameters
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="ZalogujResponse", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.ZalogujResponseBody
    
    ''' <summary>
    ''' Created empty and filled when the reply is read. The session string is reached as
    ''' Body.ZalogujResult, two levels down from this object.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Wraps an existing body. The outer element for this message is named ZalogujResponse through
    ''' the MessageBodyMember attribute.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.ZalogujResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Output parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class ZalogujResponseBody
    
    '''<summary>
    '''ID nawiązanej sesji.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public ZalogujResult As String
    
    ''' <summary>
    ''' ZalogujResult is not marked IsRequired. If the reply omits it, the field stays Nothing, and
    ''' a caller using it as a session value has to test for Nothing first.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The pSessionID fields of the OkreslIDZbioru, WyslijDane, GetStatusSesji, GetSzyfrowanie and
    ''' GetIDZbioru request bodies are Strings documented to take this value. Those request bodies
    ''' pass it along as given, with no conversion.
    ''' </summary>
    Public Sub New(ByVal ZalogujResult As String)
        MyBase.New
        Me.ZalogujResult = ZalogujResult
    End Sub
End Class

'''<summary>
'''Określenie identyfikatora (ID) zbioru
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class OkreslIDZbioruRequest
    
    '''<summary>
    '''Parametry wejściowe
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="OkreslIDZbioru", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.OkreslIDZbioruRequestBody
    
    ''' <summary>
    ''' Body stays Nothing until assigned. Once set, it goes out as an OkreslIDZbioru element
    ''' holding pID and pSessionID.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The body object is shared by reference, so one body can be reused across several request
    ''' objects. Edits to it affect all of them.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.OkreslIDZbioruRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Input parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class OkreslIDZbioruRequestBody
    
    '''<summary>
    '''ID zbioru.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
    Public pID As Integer
    
    '''<summary>
    '''SessionID uzyskany w czasie uwierzytelniania użytkownika, czyli poprzez zalogowanie.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public pSessionID As String
    
    ''' <summary>
    ''' pID starts at 0. Its DataMember keeps the default EmitDefaultValue of true, so 0 is still
    ''' written. pSessionID left as Nothing is omitted. For example, New() serializes as an
    ''' OkreslIDZbioru element containing only a pID element with the value 0.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' pID is written first and pSessionID second, which matches the parameter order here. Any
    ''' Integer, including 0 and negative numbers, passes through unchecked.
    ''' </summary>
    Public Sub New(ByVal pID As Integer, ByVal pSessionID As String)
        MyBase.New
        Me.pID = pID
        Me.pSessionID = pSessionID
    End Sub
End Class

'''<summary>
'''Określenie identyfikatora (ID) zbioru
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class OkreslIDZbioruResponse
    
    '''<summary>
    '''Output parameters
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="OkreslIDZbioruResponse", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.OkreslIDZbioruResponseBody
    
    ''' <summary>
    ''' Filled on receipt. The Integer result sits at Body.OkreslIDZbioruResult.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The outer element for this message is named OkreslIDZbioruResponse, so an incoming reply
    ''' must use that name to land in Body.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.OkreslIDZbioruResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Output parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class OkreslIDZbioruResponseBody
    
    '''<summary>
    '''Wynik określenia ID zbioru.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
    Public OkreslIDZbioruResult As Integer
    
    ''' <summary>
    ''' OkreslIDZbioruResult is a non-nullable Integer and is not marked IsRequired. A missing
    ''' element and a returned 0 both read as 0, and nothing here tells them apart.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Sets the result directly. This is useful for building a reply object without a service call,
    ''' for example in tests.
    ''' </summary>
    Public Sub New(ByVal OkreslIDZbioruResult As Integer)
        MyBase.New
        Me.OkreslIDZbioruResult = OkreslIDZbioruResult
    End Sub
End Class

'''<summary>
'''Wysłanie danych do wskazanego zbioru
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class WyslijDaneRequest
    
    '''<summary>
    '''Parametry wejściowe
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="WyslijDane", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.WyslijDaneRequestBody
    
    ''' <summary>
    ''' Body stays Nothing until assigned. Once set, it is sent as the WyslijDane element carrying
    ''' the XML text and the session.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The body's pXML string can be large, and this constructor only keeps a reference to the
    ''' body, so the text is not duplicated here.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.WyslijDaneRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Input parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class WyslijDaneRequestBody
    
    '''<summary>
    '''Treść pliku w formacie dokumentu XML.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public pXML As String
    
    '''<summary>
    '''SessionID uzyskany w czasie uwierzytelniania użytkownika, czyli poprzez zalogowanie.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public pSessionID As String
    
    ''' <summary>
    ''' pXML is a String, not an XML node, so the document travels as escaped text inside the pXML
    ''' element. A value such as &lt;a/&gt; appears on the wire as &amp;lt;a/&amp;gt;, and the
    ''' service receives the markup as a string. A pXML of Nothing is omitted entirely.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The XML comes first and the session second, following Order 0 and 1. This body carries no
    ''' dataset ID field; only the document text and the session string are sent.
    ''' </summary>
    Public Sub New(ByVal pXML As String, ByVal pSessionID As String)
        MyBase.New
        Me.pXML = pXML
        Me.pSessionID = pSessionID
    End Sub
End Class

'''<summary>
'''Wysłanie danych do wskazanego zbioru
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class WyslijDaneResponse
    
    '''<summary>
    '''Output parameters
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="WyslijDaneResponse", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.WyslijDaneResponseBody
    
    ''' <summary>
    ''' Filled on receipt. The returned document ID is reached as Body.WyslijDaneResult.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Wraps an existing body under the element name WyslijDaneResponse.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.WyslijDaneResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Output parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class WyslijDaneResponseBody
    
    '''<summary>
    '''ID wysłanego dokumentu.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public WyslijDaneResult As String
    
    ''' <summary>
    ''' Unlike the Integer results of the dataset calls, this ID is a String. It can therefore come
    ''' back as Nothing when the element is absent, rather than as 0.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Stores the ID unchanged. No format check is made on the string.
    ''' </summary>
    Public Sub New(ByVal WyslijDaneResult As String)
        MyBase.New
        Me.WyslijDaneResult = WyslijDaneResult
    End Sub
End Class

'''<summary>
'''Określenie stanu sesji
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class GetStatusSesjiRequest
    
    '''<summary>
    '''Parametry wejściowe
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetStatusSesji", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.GetStatusSesjiRequestBody
    
    ''' <summary>
    ''' Body stays Nothing until assigned. Once set, it goes out as a GetStatusSesji element.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The outer element is named GetStatusSesji by the body member's Name. The class name itself
    ''' never reaches the wire.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.GetStatusSesjiRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Input parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class GetStatusSesjiRequestBody
    
    '''<summary>
    '''SessionID uzyskany w czasie uwierzytelniania użytkownika, czyli poprzez zalogowanie.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public pSessionID As String
    
    ''' <summary>
    ''' The only member is a String with EmitDefaultValue false. A body whose pSessionID is Nothing
    ''' therefore serializes as an empty GetStatusSesji element.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Takes the session string as its sole input. The status query sends nothing else.
    ''' </summary>
    Public Sub New(ByVal pSessionID As String)
        MyBase.New
        Me.pSessionID = pSessionID
    End Sub
End Class

'''<summary>
'''Określenie stanu sesji
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class GetStatusSesjiResponse
    
    '''<summary>
    '''Output parameters
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetStatusSesjiResponse", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.GetStatusSesjiResponseBody
    
    ''' <summary>
    ''' Filled on receipt. The code is read from Body.GetStatusSesjiResult.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Wraps an existing body under the element name GetStatusSesjiResponse.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.GetStatusSesjiResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Output parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class GetStatusSesjiResponseBody
    
    '''<summary>
    '''Zwraca kod stanu sesji.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
    Public GetStatusSesjiResult As Integer
    
    ''' <summary>
    ''' The result is a raw Integer code with no enumeration or mapping defined here, so callers
    ''' compare numbers directly. If the element is absent, it reads as 0.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Stores the code as given. No range check is applied.
    ''' </summary>
    Public Sub New(ByVal GetStatusSesjiResult As Integer)
        MyBase.New
        Me.GetStatusSesjiResult = GetStatusSesjiResult
    End Sub
End Class

'''<summary>
'''Określenie stanu usługi
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class GetStatusUslugiRequest
    
    '''<summary>
    '''Parametry wejściowe
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetStatusUslugi", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.GetStatusUslugiRequestBody
    
    ''' <summary>
    ''' Body stays Nothing until assigned. Once set, it is sent as an empty GetStatusUslugi element.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Even with an empty body, Body must be set so that the GetStatusUslugi element exists in the
    ''' SOAP body.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.GetStatusUslugiRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Input parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class GetStatusUslugiRequestBody
    
    ''' <summary>
    ''' This body has no members, so the request carries no session string. It is the one query here
    ''' that does not depend on a value returned by Zaloguj.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
End Class

'''<summary>
'''Określenie stanu usługi
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class GetStatusUslugiResponse
    
    '''<summary>
    '''Output parameters
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetStatusUslugiResponse", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.GetStatusUslugiResponseBody
    
    ''' <summary>
    ''' Filled on receipt. The service status code is read from Body.GetStatusUslugiResult.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Wraps an existing body under the element name GetStatusUslugiResponse.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.GetStatusUslugiResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Output parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class GetStatusUslugiResponseBody
    
    '''<summary>
    '''Zwraca kod stanu usługi.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
    Public GetStatusUslugiResult As Integer
    
    ''' <summary>
    ''' GetStatusUslugiResult is an Integer with EmitDefaultValue left true. A 0 is written when
    ''' serialized, and a missing element reads back as 0.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Stores the code as given, with no check against any set of known values.
    ''' </summary>
    Public Sub New(ByVal GetStatusUslugiResult As Integer)
        MyBase.New
        Me.GetStatusUslugiResult = GetStatusUslugiResult
    End Sub
End Class

'''<summary>
'''Określenie szyfrowania połączenia
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class GetSzyfrowanieRequest
    
    '''<summary>
    '''Parametry wejściowe
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSzyfrowanie", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.GetSzyfrowanieRequestBody
    
    ''' <summary>
    ''' Body stays Nothing until assigned. Once set, it is sent as a GetSzyfrowanie element.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Wraps an existing body. The session inside it decides which session the encryption query
    ''' refers to.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.GetSzyfrowanieRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Input parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class GetSzyfrowanieRequestBody
    
    '''<summary>
    '''SessionID uzyskany w czasie uwierzytelniania użytkownika, czyli poprzez zalogowanie.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public pSessionID As String
    
    ''' <summary>
    ''' With pSessionID left as Nothing, EmitDefaultValue false omits it, and the GetSzyfrowanie
    ''' element goes out with no children.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Like the GetStatusSesji and GetIDZbioru bodies, this one takes only the session string at
    ''' Order 0.
    ''' </summary>
    Public Sub New(ByVal pSessionID As String)
        MyBase.New
        Me.pSessionID = pSessionID
    End Sub
End Class

'''<summary>
'''Określenie szyfrowania połączenia
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class GetSzyfrowanieResponse
    
    '''<summary>
    '''Output parameters
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSzyfrowanieResponse", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.GetSzyfrowanieResponseBody
    
    ''' <summary>
    ''' Filled on receipt. The encryption code sits at Body.GetSzyfrowanieResult.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Wraps an existing body under the element name GetSzyfrowanieResponse.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.GetSzyfrowanieResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Output parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class GetSzyfrowanieResponseBody
    
    '''<summary>
    '''Zwraca rodzaj szyfrowania połączenia.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
    Public GetSzyfrowanieResult As Integer
    
    ''' <summary>
    ''' The kind of encryption arrives as a plain Integer. No enumeration is declared for it here,
    ''' so any meaning attached to particular numbers lives outside this class.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Stores the number unchanged.
    ''' </summary>
    Public Sub New(ByVal GetSzyfrowanieResult As Integer)
        MyBase.New
        Me.GetSzyfrowanieResult = GetSzyfrowanieResult
    End Sub
End Class

'''<summary>
'''Zwraca ID zalogowanego zbioru
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class GetIDZbioruRequest
    
    '''<summary>
    '''Parametry wejściowe
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetIDZbioru", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.GetIDZbioruRequestBody
    
    ''' <summary>
    ''' Body stays Nothing until assigned. Once set, it is sent as a GetIDZbioru element.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Wraps an existing body. The session string it holds is the only input to the lookup.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.GetIDZbioruRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Input parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class GetIDZbioruRequestBody
    
    '''<summary>
    '''SessionID uzyskany w czasie uwierzytelniania użytkownika, czyli poprzez zalogowanie.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public pSessionID As String
    
    ''' <summary>
    ''' The only member is pSessionID with EmitDefaultValue false. Nothing set means an empty
    ''' GetIDZbioru element.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Unlike the OkreslIDZbioru body, this one carries no pID. The request names the session only,
    ''' and the dataset ID comes back in the reply.
    ''' </summary>
    Public Sub New(ByVal pSessionID As String)
        MyBase.New
        Me.pSessionID = pSessionID
    End Sub
End Class

'''<summary>
'''Zwraca ID zalogowanego zbioru
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class GetIDZbioruResponse
    
    '''<summary>
    '''Output parameters
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetIDZbioruResponse", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.GetIDZbioruResponseBody
    
    ''' <summary>
    ''' Filled on receipt. The dataset ID is read from Body.GetIDZbioruResult.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Wraps an existing body under the element name GetIDZbioruResponse.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.GetIDZbioruResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Output parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class GetIDZbioruResponseBody
    
    '''<summary>
    '''Zwraca ID zalogowanego zbioru.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
    Public GetIDZbioruResult As Integer
    
    ''' <summary>
    ''' Like OkreslIDZbioruResult, this is a non-nullable Integer. An absent element and an ID of 0
    ''' both read as 0.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Stores the ID unchanged.
    ''' </summary>
    Public Sub New(ByVal GetIDZbioruResult As Integer)
        MyBase.New
        Me.GetIDZbioruResult = GetIDZbioruResult
    End Sub
End Class

'''<summary>
'''Sprawdzenie ważności nazwy użytkownika i hasła
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class SprawdzWaznoscLoginuiHaslaRequest
    
    '''<summary>
    '''Parametry wejściowe
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="SprawdzWaznoscLoginuiHasla", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.SprawdzWaznoscLoginuiHaslaRequestBody
    
    ''' <summary>
    ''' Body stays Nothing until assigned. Once set, it is sent as a SprawdzWaznoscLoginuiHasla
    ''' element.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Wraps an existing body. Unlike the session-based queries, the credentials themselves travel
    ''' in this request.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.SprawdzWaznoscLoginuiHaslaRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Input parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class SprawdzWaznoscLoginuiHaslaRequestBody
    
    '''<summary>
    '''Nazwa użytkownika w Portalu
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public pLogin As String
    
    '''<summary>
    '''Hasło użytkownika w Portalu
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public pHaslo As String
    
    ''' <summary>
    ''' The members are named pLogin and pHaslo, while the Zaloguj body uses login and haslo. The
    ''' child element names therefore differ between the two calls even though both carry a user
    ''' name and a password. Nothing values are omitted.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The login is written first and the password second, per Order 0 and 1. No session string is
    ''' involved.
    ''' </summary>
    Public Sub New(ByVal pLogin As String, ByVal pHaslo As String)
        MyBase.New
        Me.pLogin = pLogin
        Me.pHaslo = pHaslo
    End Sub
End Class

'''<summary>
'''Sprawdzenie ważności nazwy użytkownika i hasła
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class SprawdzWaznoscLoginuiHaslaResponse
    
    '''<summary>
    '''Output parameters
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="SprawdzWaznoscLoginuiHaslaResponse", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.SprawdzWaznoscLoginuiHaslaResponseBody
    
    ''' <summary>
    ''' Filled on receipt. The check result is read from Body.SprawdzWaznoscLoginuiHaslaResult.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Wraps an existing body under the element name SprawdzWaznoscLoginuiHaslaResponse.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.SprawdzWaznoscLoginuiHaslaResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Output parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class SprawdzWaznoscLoginuiHaslaResponseBody
    
    '''<summary>
    '''Zwraca kod wyniku sprawdzenia loginu i hasła.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
    Public SprawdzWaznoscLoginuiHaslaResult As Integer
    
    ''' <summary>
    ''' The outcome is an Integer code rather than a Boolean, so a caller that needs a yes or no
    ''' must interpret the number itself. A missing element reads as 0.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Stores the code unchanged.
    ''' </summary>
    Public Sub New(ByVal SprawdzWaznoscLoginuiHaslaResult As Integer)
        MyBase.New
        Me.SprawdzWaznoscLoginuiHaslaResult = SprawdzWaznoscLoginuiHaslaResult
    End Sub
End Class

'''<summary>
'''Pobranie nowego loginu i hasła użytkownika
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class PobierzNowyLoginiHasloRequest
    
    '''<summary>
    '''Parametry wejściowe
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="PobierzNowyLoginiHaslo", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.PobierzNowyLoginiHasloRequestBody
    
    ''' <summary>
    ''' Body stays Nothing until assigned. Once set, it is sent as a PobierzNowyLoginiHaslo element.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Wraps an existing body that holds the current login and password.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.PobierzNowyLoginiHasloRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Input parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class PobierzNowyLoginiHasloRequestBody
    
    '''<summary>
    '''Obecny login użytkownika.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public pObecnyLogin As String
    
    '''<summary>
    '''Obecne hasło użytkownika.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public pObecneHaslo As String
    
    ''' <summary>
    ''' With both fields left as Nothing, EmitDefaultValue false drops pObecnyLogin and
    ''' pObecneHaslo, and the element goes out empty.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The current login is written before the current password, per Order 0 and 1.
    ''' </summary>
    Public Sub New(ByVal pObecnyLogin As String, ByVal pObecneHaslo As String)
        MyBase.New
        Me.pObecnyLogin = pObecnyLogin
        Me.pObecneHaslo = pObecneHaslo
    End Sub
End Class

'''<summary>
'''Pobranie nowego loginu i hasła użytkownika
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class PobierzNowyLoginiHasloResponse
    
    '''<summary>
    '''Output parameters
    '''</summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="PobierzNowyLoginiHasloResponse", Namespace:="http://www.stat.gov.pl/", Order:=0)>  _
    Public Body As SYROVEL.proxy.PobierzNowyLoginiHasloResponseBody
    
    ''' <summary>
    ''' Filled on receipt. The combined result is read from Body.PobierzNowyLoginiHasloResult.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Wraps an existing body under the element name PobierzNowyLoginiHasloResponse.
    ''' </summary>
    Public Sub New(ByVal Body As SYROVEL.proxy.PobierzNowyLoginiHasloResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

'''<summary>
'''Output parameters
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.stat.gov.pl/"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class PobierzNowyLoginiHasloResponseBody
    
    '''<summary>
    '''Nowy login i hasło użytkownika.
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public PobierzNowyLoginiHasloResult As String
    
    ''' <summary>
    ''' The new login and password come back together in the one String
    ''' PobierzNowyLoginiHasloResult. This class does not split them, and the field stays Nothing if
    ''' the element is missing.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Stores the combined string unchanged. No parsing or validation happens here.
    ''' </summary>
    Public Sub New(ByVal PobierzNowyLoginiHasloResult As String)
        MyBase.New
        Me.PobierzNowyLoginiHasloResult = PobierzNowyLoginiHasloResult
    End Sub
End Class

End Namespace
