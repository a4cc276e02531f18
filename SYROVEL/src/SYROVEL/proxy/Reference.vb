' Client-side WCF message types for the Wyloguj operation. WylogujRequest is the outgoing message
' and carries a WylogujRequestBody, which in turn holds the session identifier to send.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace SYROVEL.proxy
    
    ''' <summary>
    ''' IsWrapped false means no wrapper element is added, so the Body member, written as an element
    ''' named Wyloguj in the service namespace, becomes the SOAP body itself.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class WylogujRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="Wyloguj", [Namespace]:="http://www.stat.gov.pl/", Order:=0)>  _
        Public Body As WylogujRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As WylogujRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.stat.gov.pl/"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class WylogujRequestBody
        
        ''' <summary>
        ''' EmitDefaultValue false leaves pSessionID out of the serialized body entirely when it is
        ''' Nothing, instead of writing an empty or nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public pSessionID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal pSessionID As String)
            MyBase.New
            Me.pSessionID = pSessionID
        End Sub
    End Class
End Namespace
