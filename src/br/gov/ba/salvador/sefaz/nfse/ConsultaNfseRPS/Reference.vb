Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace br.gov.ba.salvador.sefaz.nfse.ConsultaNfseRPS
    
    ''' <summary>
    ''' Calls the ConsultarNfseRPS SOAP operation, which takes a query XML string and returns a
    ''' string, blocking or through an asynchronous method paired with the ConsultarNfseRPSCompleted
    ''' event. The constructor reads the endpoint address from application settings. If that address
    ''' is local, it turns on default credentials without marking them as a caller's choice, and the
    ''' Url setter later undoes that when a non-local address is assigned. Completion data from the
    ''' base class reaches handlers as ConsultarNfseRPSCompletedEventArgs, whose Result throws when
    ''' the call failed or was cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_IConsultaNfseRPS", [Namespace]:="http://tempuri.org/")>  _
    Public Class ConsultaNfseRPS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Delegate passed to InvokeAsync; it is built once, on the first asynchronous call.
        ''' </summary>
        Private ConsultarNfseRPSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Tells the Url setter whether the current credential setting may be reverted; any
        ''' assignment to UseDefaultCredentials sets it to true.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_ConsultaNfseRPS_ConsultaNfseRPS
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Resets the flag that the UseDefaultCredentials assignment just set through the
                ' shadowing setter, so the local default stays revertible.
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
                ' Reverting happens only on a move from a local to a non-local address while the
                ' setting is still automatic. Example: from localhost port 8000 to a remote host
                ' clears default credentials; any explicit earlier assignment blocks this.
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
        
        Public Event ConsultarNfseRPSCompleted As ConsultarNfseRPSCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IConsultaNfseRPS/ConsultarNfseRPS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarNfseRPS(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal consultaxml As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The argument array holds consultaxml alone; the reply has one element, cast to
            ' String, and it may be Nothing.
            Dim results() As Object = Me.Invoke("ConsultarNfseRPS", New Object() {consultaxml})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultarNfseRPSAsync(ByVal consultaxml As String)
            Me.ConsultarNfseRPSAsync(consultaxml, Nothing)
        End Sub
        
        ''' <summary>
        ''' The one-argument overload supplies Nothing as userState; distinct userState values let
        ''' CancelAsync target one pending call.
        ''' </summary>
        Public Overloads Sub ConsultarNfseRPSAsync(ByVal consultaxml As String, ByVal userState As Object)
            If (Me.ConsultarNfseRPSOperationCompleted Is Nothing) Then
                Me.ConsultarNfseRPSOperationCompleted = AddressOf Me.OnConsultarNfseRPSOperationCompleted
            End If
            Me.InvokeAsync("ConsultarNfseRPS", New Object() {consultaxml}, Me.ConsultarNfseRPSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no subscriber nothing happens; otherwise the base completion data is cast and
        ''' forwarded as typed arguments.
        ''' </summary>
        Private Sub OnConsultarNfseRPSOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarNfseRPSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarNfseRPSCompleted(Me, New ConsultarNfseRPSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local only if the host equals localhost, ignoring case, and the
        ''' port is at least 1024. For example, localhost:1023 is false and localhost:1024 is true.
        ''' Nothing or empty returns false before the Uri is built.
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
    Public Class ConsultarNfseRPSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The base class keeps error, cancellation and user state; the raw results array is held
        ''' here for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws if an error or cancellation was recorded, so the cast below runs only
                ' after success.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ConsultarNfseRPSCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarNfseRPSCompletedEventArgs)
    
End Namespace
