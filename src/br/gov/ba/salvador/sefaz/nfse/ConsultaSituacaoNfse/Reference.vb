' Wraps one SOAP operation that sends a query XML string and returns the reply XML string, as
' either a blocking call or an event-based asynchronous call. The constructor reads the endpoint
' URL from application settings. The Url and UseDefaultCredentials properties share a private
' flag. Default Windows credentials are switched on only for a localhost endpoint on port 1024 or
' above, and are switched off again when the URL leaves such a host, unless a caller set them.
' Asynchronous completions pass through a cached callback that raises a typed event, and its
' argument class exposes the reply string.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace br.gov.ba.salvador.sefaz.nfse.ConsultaSituacaoNfse
    
    ''' <summary>
    ''' Both call styles go through the base SOAP client's Invoke and InvokeAsync, which serialize
    ''' the arguments under the binding namespace named in this attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_IConsultaSituacaoNfse", [Namespace]:="http://tempuri.org/")>  _
    Public Class ConsultaSituacaoNfse
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Built on the first asynchronous call and reused for every later one, so each completion
        ''' goes through the same handler.
        ''' </summary>
        Private ConsultarSituacaoNfseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' While false, the Url setter may turn default credentials off; once true, credentials
        ''' change only when a caller sets them.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through the shadowed Url setter runs its credential check before the base
            ' URL is stored.
            Me.Url = Global.InteropNFSe.My.MySettings.Default.InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_ConsultaSituacaoNfse_ConsultaSituacaoNfse
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The shadowed setter used here marks the flag true, so the next line resets it to
                ' false; swapping the two lines would lock the credentials on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a non-local endpoint the flag starts true, so later URL changes never alter
                ' credentials by themselves.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: moving from a localhost endpoint on port 8080 to a remote host turns
                ' credentials off, but only if nobody set them explicitly; moving between two
                ' local endpoints leaves them as they are.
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
                ' Any explicit assignment, even of the current value, stops the Url setter from
                ' changing credentials afterwards.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event ConsultarSituacaoNfseCompleted As ConsultarSituacaoNfseCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IConsultaSituacaoNfse/ConsultarSituacaoNfse", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarSituacaoNfse(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal consultaXml As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Invoke returns the deserialized response parts as an array; element 0 is the reply
            ' string, which may be Nothing because the element is nullable.
            Dim results() As Object = Me.Invoke("ConsultarSituacaoNfse", New Object() {consultaXml})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultarSituacaoNfseAsync(ByVal consultaXml As String)
            Me.ConsultarSituacaoNfseAsync(consultaXml, Nothing)
        End Sub
        
        Public Overloads Sub ConsultarSituacaoNfseAsync(ByVal consultaXml As String, ByVal userState As Object)
            If (Me.ConsultarSituacaoNfseOperationCompleted Is Nothing) Then
                Me.ConsultarSituacaoNfseOperationCompleted = AddressOf Me.OnConsultarSituacaoNfseOperationCompleted
            End If
            ' The completion callback runs through the base class's asynchronous operation, which
            ' posts it to the synchronization context captured when the call started.
            Me.InvokeAsync("ConsultarSituacaoNfse", New Object() {consultaXml}, Me.ConsultarSituacaoNfseOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarSituacaoNfseOperationCompleted(ByVal arg As Object)
            ' The test reads the hidden delegate field behind the event; with no handlers
            ' attached, the reply is dropped without being read.
            If (Not (Me.ConsultarSituacaoNfseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarSituacaoNfseCompleted(Me, New ConsultarSituacaoNfseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending call that was started with the same userState object.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw, so it can also fail when
            ' the Url setter is given a bad value.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Only a localhost host with port 1024 or above counts as local; for example,
            ' localhost on port 80 returns false, and the host comparison ignores case.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one asynchronous query to the event handlers: the raw result array,
    ''' any error, the cancellation flag and the caller's state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarSituacaoNfseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws when the call failed or was cancelled, so the reply can
        ''' only be read after a successful completion.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ConsultarSituacaoNfseCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarSituacaoNfseCompletedEventArgs)
    
End Namespace
