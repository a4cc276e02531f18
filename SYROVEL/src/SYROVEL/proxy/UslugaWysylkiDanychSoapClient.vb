Namespace SYROVEL.proxy
    
    ''' <summary>
    ''' Client of the GUS service. New() takes the endpoint whose contract is
    ''' proxy.UslugaWysylkiDanychSoap from the application configuration.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class UslugaWysylkiDanychSoapClient
        Inherits System.ServiceModel.ClientBase(Of SYROVEL.proxy.UslugaWysylkiDanychSoap)
        
        ''' <summary>
        ''' ClientBase's parameterless constructor looks up the endpoint in configuration and throws
        ''' if none, or more than one, matches the contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Under Mono the HTTP request posts its completion to the caller's SynchronizationContext;
        ''' on the WinForms thread, which is the one waiting, that blocks until the timeout.
        ''' </summary>
        Private Function BezKontekstu(Of T)(wywolanie As System.Func(Of T)) As T
            ' The current context is saved first so it can be put back; on a thread without one
            ' this is Nothing and Nothing is restored.
            Dim kontekst = System.Threading.SynchronizationContext.Current
            ' Clearing it only around the call keeps the change local: code running after
            ' BezKontekstu returns still sees the original context.
            System.Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
            Try
                Return wywolanie()
            Finally
                ' Restoring in Finally means a faulted or timed-out request still leaves the UI
                ' thread with its context.
                System.Threading.SynchronizationContext.SetSynchronizationContext(kontekst)
            End Try
        End Function
        
        Public Sub Wyloguj(ByVal pSessionID As String)
            Dim inValue As SYROVEL.proxy.WylogujRequest = New SYROVEL.proxy.WylogujRequest()
            inValue.Body = New SYROVEL.proxy.WylogujRequestBody()
            inValue.Body.pSessionID = pSessionID
            ' Each operation wraps its message in a Request with a Body and sends it through
            ' BezKontekstu, so the context is cleared for exactly one synchronous request.
            Dim retVal As SYROVEL.proxy.WylogujResponse = BezKontekstu(Function() Channel.Wyloguj(inValue))
        End Sub
        
        Public Function Zaloguj(ByVal login As String, ByVal haslo As String) As String
            Dim inValue As SYROVEL.proxy.ZalogujRequest = New SYROVEL.proxy.ZalogujRequest()
            inValue.Body = New SYROVEL.proxy.ZalogujRequestBody()
            inValue.Body.login = login
            inValue.Body.haslo = haslo
            Dim retVal As SYROVEL.proxy.ZalogujResponse = BezKontekstu(Function() Channel.Zaloguj(inValue))
            ' Only the result field of the response body reaches the caller; the rest of the
            ' response is discarded.
            Return retVal.Body.ZalogujResult
        End Function
        
        Public Function GetStatusSesji(ByVal pSessionID As String) As Integer
            Dim inValue As SYROVEL.proxy.GetStatusSesjiRequest = New SYROVEL.proxy.GetStatusSesjiRequest()
            inValue.Body = New SYROVEL.proxy.GetStatusSesjiRequestBody()
            inValue.Body.pSessionID = pSessionID
            Dim retVal As SYROVEL.proxy.GetStatusSesjiResponse = BezKontekstu(Function() Channel.GetStatusSesji(inValue))
            Return retVal.Body.GetStatusSesjiResult
        End Function
    End Class
End Namespace
