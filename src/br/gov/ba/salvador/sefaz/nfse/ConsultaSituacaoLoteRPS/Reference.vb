Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace br.gov.ba.salvador.sefaz.nfse.ConsultaSituacaoLoteRPS
    
    ''' <summary>
    ''' Client for the ConsultarSituacaoLoteRPS SOAP operation, which sends loteXML and returns a
    ''' string. It can be called directly or through an asynchronous method whose outcome arrives on
    ''' the ConsultarSituacaoLoteRPSCompleted event. The address comes from application settings in
    ''' the constructor. A shared flag between Url and UseDefaultCredentials makes default
    ''' credentials that were enabled automatically for a local address switch off when the client
    ''' is pointed at a non-local address.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_IConsultaSituacaoLoteRPS", [Namespace]:="http://tempuri.org/")>  _
    Public Class ConsultaSituacaoLoteRPS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for InvokeAsync; it is created on first use and then shared by all
        ''' asynchronous calls on this instance.
        ''' </summary>
        Private ConsultarSituacaoLoteRPSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when credentials were enabled automatically for a local address; assigning
        ''' UseDefaultCredentials sets it to true and stops the Url setter from changing
        ''' credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_ConsultaSituacaoLoteRPS_ConsultaSituacaoLoteRPS
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Needed after the assignment above, because the shadowing setter there marks
                ' credentials as explicitly set.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only if the old address is local, the flag is still
                ' false, and the new address is not local. Example: localhost port 7000 to a
                ' remote host clears them; a remote host to another remote host changes nothing.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event ConsultarSituacaoLoteRPSCompleted As ConsultarSituacaoLoteRPSCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IConsultaSituacaoLoteRPS/ConsultarSituacaoLoteRPS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarSituacaoLoteRPS(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal loteXML As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' loteXML is the only wrapped request element; the response has one return value at
            ' index 0, cast to String, and it may be Nothing.
            Dim results() As Object = Me.Invoke("ConsultarSituacaoLoteRPS", New Object() {loteXML})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultarSituacaoLoteRPSAsync(ByVal loteXML As String)
            Me.ConsultarSituacaoLoteRPSAsync(loteXML, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels with the call into the completion arguments and identifies it for
        ''' CancelAsync; the one-argument overload passes Nothing.
        ''' </summary>
        Public Overloads Sub ConsultarSituacaoLoteRPSAsync(ByVal loteXML As String, ByVal userState As Object)
            If (Me.ConsultarSituacaoLoteRPSOperationCompleted Is Nothing) Then
                Me.ConsultarSituacaoLoteRPSOperationCompleted = AddressOf Me.OnConsultarSituacaoLoteRPSOperationCompleted
            End If
            Me.InvokeAsync("ConsultarSituacaoLoteRPS", New Object() {loteXML}, Me.ConsultarSituacaoLoteRPSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips all work when no handler is attached; otherwise it casts the base completion data
        ''' and raises the event with typed arguments.
        ''' </summary>
        Private Sub OnConsultarSituacaoLoteRPSOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarSituacaoLoteRPSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarSituacaoLoteRPSCompleted(Me, New ConsultarSituacaoLoteRPSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Stops the pending asynchronous call whose userState matches.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' An address counts as local only when its host is localhost in any case and its port is
        ''' 1024 or higher. A default port such as 80 for http fails the test. Nothing or empty
        ''' returns false; a string that is not an absolute URI makes the Uri constructor throw.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarSituacaoLoteRPSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Error, cancellation and user state go to the base class; results keeps the raw return
        ''' values for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows a recorded error or reports cancellation, so Result yields a string
                ' only after a successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ConsultarSituacaoLoteRPSCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarSituacaoLoteRPSCompletedEventArgs)
    
End Namespace
