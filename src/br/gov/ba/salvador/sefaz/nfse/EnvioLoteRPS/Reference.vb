' Wraps two SOAP operations that submit a batch as an XML string and return the server's reply as
' a string. The second operation also sends an extra XML string of complementary data. Each
' operation can be called as a blocking call or as an event-based asynchronous call. The
' constructor reads the endpoint URL from application settings. The Url and UseDefaultCredentials
' properties share a private flag. Default Windows credentials are enabled only for a localhost
' endpoint on port 1024 or above, and are dropped when the URL leaves such a host, unless a caller
' set them. Each operation has its own cached completion callback, event and argument class, so
' completions of the two operations never mix.
Option Strict Off
Option Explicit On


Imports System
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace br.gov.ba.salvador.sefaz.nfse.EnvioLoteRPS
    
    ''' <summary>
    ''' All four entry points go through the base SOAP client's Invoke and InvokeAsync, using the
    ''' binding namespace named in this attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_IEnvioLoteRPS", [Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EnvioLoteRPS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the complementary submission, created on its first asynchronous
        ''' call and kept for every later one.
        ''' </summary>
        Private EnviarLoteRPSComplementarOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for the plain submission, kept apart from the one above so each
        ''' operation raises only its own event.
        ''' </summary>
        Private EnviarLoteRPSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' While false, the Url setter may turn default credentials off; once true, credentials
        ''' change only through an explicit assignment.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The assignment goes through the shadowed Url setter, so its credential check runs
            ' even during construction.
            Me.Url = Global.InteropNFSe.My.MySettings.Default.InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_EnvioLoteRPS
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This shadowed setter marks the flag true, so the following line must reset it to
                ' false; in the reverse order the credentials would stay locked on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag starts true, so later URL changes never alter
                ' credentials by themselves.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old URL is tested before the new one is stored. Example: going from
                ' localhost on port 8080 to a remote host clears default credentials when nobody
                ' set them; going from one local port to another keeps them.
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
                ' Any assignment, even of the current value, stops the Url setter from changing
                ' credentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event EnviarLoteRPSComplementarCompleted As EnviarLoteRPSComplementarCompletedEventHandler
        
        Public Event EnviarLoteRPSCompleted As EnviarLoteRPSCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IEnvioLoteRPS/EnviarLoteRPSComplementar", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnviarLoteRPSComplementar(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal loteXML As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal pxmlDadosComplementares As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The batch XML and the complementary XML are sent as two wrapped elements in this
            ' order; element 0 of the returned array is the reply, which may be Nothing.
            Dim results() As Object = Me.Invoke("EnviarLoteRPSComplementar", New Object() {loteXML, pxmlDadosComplementares})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EnviarLoteRPSComplementarAsync(ByVal loteXML As String, ByVal pxmlDadosComplementares As String)
            Me.EnviarLoteRPSComplementarAsync(loteXML, pxmlDadosComplementares, Nothing)
        End Sub
        
        ''' <summary>
        ''' The three-argument overload does the work; the two-argument overload above passes
        ''' Nothing as the state, which makes that call impossible to cancel on its own by state.
        ''' </summary>
        Public Overloads Sub EnviarLoteRPSComplementarAsync(ByVal loteXML As String, ByVal pxmlDadosComplementares As String, ByVal userState As Object)
            If (Me.EnviarLoteRPSComplementarOperationCompleted Is Nothing) Then
                Me.EnviarLoteRPSComplementarOperationCompleted = AddressOf Me.OnEnviarLoteRPSComplementarOperationCompleted
            End If
            Me.InvokeAsync("EnviarLoteRPSComplementar", New Object() {loteXML, pxmlDadosComplementares}, Me.EnviarLoteRPSComplementarOperationCompleted, userState)
        End Sub
        
        Private Sub OnEnviarLoteRPSComplementarOperationCompleted(ByVal arg As Object)
            ' The test reads the hidden delegate field behind the event; with no handlers
            ' attached, nothing is raised and the result is discarded.
            If (Not (Me.EnviarLoteRPSComplementarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EnviarLoteRPSComplementarCompleted(Me, New EnviarLoteRPSComplementarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IEnvioLoteRPS/EnviarLoteRPS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnviarLoteRPS(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal loteXML As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Same request shape as the complementary call but with one element; element 0 of the
            ' response array holds the reply string.
            Dim results() As Object = Me.Invoke("EnviarLoteRPS", New Object() {loteXML})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EnviarLoteRPSAsync(ByVal loteXML As String)
            Me.EnviarLoteRPSAsync(loteXML, Nothing)
        End Sub
        
        Public Overloads Sub EnviarLoteRPSAsync(ByVal loteXML As String, ByVal userState As Object)
            If (Me.EnviarLoteRPSOperationCompleted Is Nothing) Then
                Me.EnviarLoteRPSOperationCompleted = AddressOf Me.OnEnviarLoteRPSOperationCompleted
            End If
            ' The completion is posted to the synchronization context captured when this call
            ' started, so handlers run there rather than on the network thread.
            Me.InvokeAsync("EnviarLoteRPS", New Object() {loteXML}, Me.EnviarLoteRPSOperationCompleted, userState)
        End Sub
        
        Private Sub OnEnviarLoteRPSOperationCompleted(ByVal arg As Object)
            ' Raises only the plain-submission event; a handler attached to the complementary
            ' event never sees this result.
            If (Not (Me.EnviarLoteRPSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EnviarLoteRPSCompleted(Me, New EnviarLoteRPSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending call started with the same userState, whichever of the two
            ' operations it was.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw, so a bad value passed to
            ' the Url setter fails here.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' True only for host localhost in any letter case on port 1024 or above; localhost on
            ' port 80 returns false.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one asynchronous complementary submission: the result array, any
    ''' error, the cancellation flag and the caller's state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EnviarLoteRPSComplementarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled, so the reply string is only
                ' reachable after success.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the class above, but raised only for the plain batch submission.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EnviarLoteRPSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws the stored error, or signals cancellation, before element 0 of the result
                ' array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub EnviarLoteRPSCompletedEventHandler(ByVal sender As Object, ByVal e As EnviarLoteRPSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub EnviarLoteRPSComplementarCompletedEventHandler(ByVal sender As Object, ByVal e As EnviarLoteRPSComplementarCompletedEventArgs)
    
End Namespace
