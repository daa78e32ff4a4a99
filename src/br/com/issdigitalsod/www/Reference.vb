' Client proxy for a second SOAP service whose six operations each send one XML message string and
' return a string reply, in both blocking and event-based asynchronous forms. A blocking call goes
' through the base Invoke and returns results(0). An asynchronous call goes through InvokeAsync
' with a per-operation callback that is created once and cached in a field, and that callback
' turns the raw completion into a typed event. Url and UseDefaultCredentials are shadowed so that
' default credentials are switched on for a localhost endpoint on a high port, and switched off
' when the instance moves to a remote endpoint, unless the caller set them explicitly. The private
' flag useDefaultCredentialsSetExplicitly is the state shared by the constructor and those two
' properties.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace br.com.issdigitalsod.www
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LoteRpsSoapBinding", [Namespace]:="http://www.issdigitalsod.com.br/WsNFe2/LoteRps.jws")>  _
    Public Class LoteRpsService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these callback fields stays Nothing until the first asynchronous call of its
        ''' operation and is then reused for every later call, so at most one delegate per operation
        ''' is allocated.
        ''' </summary>
        Private consultarSequencialRpsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private enviarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarLoteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarNotaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cancelarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarNFSeRpsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials count as the caller's choice. While it is False, moving Url from a
        ''' local endpoint to a remote one switches default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.InteropNFSe_br_com_issdigitalsod_www_LoteRpsService
            ' The check runs on the value just assigned through the shadowed Url. For a configured
            ' endpoint on localhost at port 8080 it is True, so default credentials are switched
            ' on but flagged as not explicit. Any other endpoint sets the flag True, and later Url
            ' changes then never touch credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which sets the flag True, so the next
                ' line must come after it to put the flag back to False.
                Me.UseDefaultCredentials = true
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
                ' All three parts must hold: the current endpoint is local, credentials were
                ' switched on implicitly, and the new value is not local. Moving from localhost
                ' port 8080 to a remote host turns default credentials off, while moving to
                ' localhost port 9090 keeps them on. If the first two parts hold, an unparsable
                ' new value throws here before Url changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False and a
                    ' later move back to a local endpoint is still treated as implicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base Url is replaced only after the check above, because that check must
                ' read the old endpoint.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows hides rather than overrides: code holding this object through a base-class
        ''' reference reaches the base property and bypasses the flag, and the same applies to Url.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the current value, marks credentials as the caller's
                ' choice, so later Url changes leave them alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event consultarSequencialRpsCompleted As consultarSequencialRpsCompletedEventHandler
        
        Public Event enviarCompleted As enviarCompletedEventHandler
        
        Public Event consultarLoteCompleted As consultarLoteCompletedEventHandler
        
        Public Event consultarNotaCompleted As consultarNotaCompletedEventHandler
        
        Public Event cancelarCompleted As cancelarCompletedEventHandler
        
        Public Event consultarNFSeRpsCompleted As consultarNFSeRpsCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://wsnfe2.dsfnet.com.br", ResponseNamespace:="http://www.issdigitalsod.com.br/WsNFe2/LoteRps.jws")>  _
        Public Function consultarSequencialRps(ByVal mensagemXml As String) As <System.Xml.Serialization.SoapElementAttribute("consultarSequencialRpsReturn")> String
            ' Invoke finds the operation's SOAP metadata by the name string, so the string must
            ' match the method name, and the message string goes out as the only part. On this
            ' binding the request and response namespaces differ, and with no Use setting the RPC
            ' body uses SOAP encoding. Faults and transport errors are thrown to the caller.
            Dim results() As Object = Me.Invoke("consultarSequencialRps", New Object() {mensagemXml})
            ' results(0) is the element named consultarSequencialRpsReturn; a reply with no value
            ' gives Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub consultarSequencialRpsAsync(ByVal mensagemXml As String)
            ' Passes Nothing as userState, so the completion event later reports Nothing in
            ' UserState.
            Me.consultarSequencialRpsAsync(mensagemXml, Nothing)
        End Sub
        
        Public Overloads Sub consultarSequencialRpsAsync(ByVal mensagemXml As String, ByVal userState As Object)
            ' The callback is created lazily on first use and kept for all later calls of this
            ' operation.
            If (Me.consultarSequencialRpsOperationCompleted Is Nothing) Then
                Me.consultarSequencialRpsOperationCompleted = AddressOf Me.OnconsultarSequencialRpsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply or an error arrives, the cached callback
            ' runs on the synchronization context captured at this call, for example the UI thread
            ' when the call is made from it.
            Me.InvokeAsync("consultarSequencialRps", New Object() {mensagemXml}, Me.consultarSequencialRpsOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarSequencialRpsOperationCompleted(ByVal arg As Object)
            ' consultarSequencialRpsCompletedEvent is the hidden backing field Visual Basic
            ' creates for the event. With no handler attached, the completion, including any
            ' error, is dropped without building event arguments.
            If (Not (Me.consultarSequencialRpsCompletedEvent) Is Nothing) Then
                ' The base class hands InvokeCompletedEventArgs to this callback, and its Results,
                ' Error, Cancelled and UserState are passed on to the typed arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the reply through Result, which throws if Error is set or the call
                ' was cancelled.
                RaiseEvent consultarSequencialRpsCompleted(Me, New consultarSequencialRpsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://wsnfe2.dsfnet.com.br", ResponseNamespace:="http://www.issdigitalsod.com.br/WsNFe2/LoteRps.jws")>  _
        Public Function enviar(ByVal mensagemXml As String) As <System.Xml.Serialization.SoapElementAttribute("enviarReturn")> String
            ' Same request shape as consultarSequencialRps; the reply is read from the
            ' enviarReturn element.
            Dim results() As Object = Me.Invoke("enviar", New Object() {mensagemXml})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub enviarAsync(ByVal mensagemXml As String)
            Me.enviarAsync(mensagemXml, Nothing)
        End Sub
        
        Public Overloads Sub enviarAsync(ByVal mensagemXml As String, ByVal userState As Object)
            If (Me.enviarOperationCompleted Is Nothing) Then
                Me.enviarOperationCompleted = AddressOf Me.OnenviarOperationCompleted
            End If
            ' Shares the base class's pending-call tracking with the other operations, so one
            ' userState token can later be used with CancelAsync whichever operation it was given
            ' to.
            Me.InvokeAsync("enviar", New Object() {mensagemXml}, Me.enviarOperationCompleted, userState)
        End Sub
        
        Private Sub OnenviarOperationCompleted(ByVal arg As Object)
            ' With no enviarCompleted handler the result, and any failure, goes unseen.
            If (Not (Me.enviarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent enviarCompleted(Me, New enviarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://wsnfe2.dsfnet.com.br", ResponseNamespace:="http://www.issdigitalsod.com.br/WsNFe2/LoteRps.jws")>  _
        Public Function consultarLote(ByVal mensagemXml As String) As <System.Xml.Serialization.SoapElementAttribute("consultarLoteReturn")> String
            ' One message string in, with the reply taken from consultarLoteReturn; service faults
            ' are thrown.
            Dim results() As Object = Me.Invoke("consultarLote", New Object() {mensagemXml})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub consultarLoteAsync(ByVal mensagemXml As String)
            Me.consultarLoteAsync(mensagemXml, Nothing)
        End Sub
        
        Public Overloads Sub consultarLoteAsync(ByVal mensagemXml As String, ByVal userState As Object)
            If (Me.consultarLoteOperationCompleted Is Nothing) Then
                Me.consultarLoteOperationCompleted = AddressOf Me.OnconsultarLoteOperationCompleted
            End If
            ' Uses the same lazy-callback pattern; the operation name string must match the
            ' blocking method's name so InvokeAsync finds the same SOAP metadata.
            Me.InvokeAsync("consultarLote", New Object() {mensagemXml}, Me.consultarLoteOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarLoteOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarLoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarLoteCompleted(Me, New consultarLoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://wsnfe2.dsfnet.com.br", ResponseNamespace:="http://www.issdigitalsod.com.br/WsNFe2/LoteRps.jws")>  _
        Public Function consultarNota(ByVal mensagemXml As String) As <System.Xml.Serialization.SoapElementAttribute("consultarNotaReturn")> String
            ' One message string in, with the reply taken from consultarNotaReturn.
            Dim results() As Object = Me.Invoke("consultarNota", New Object() {mensagemXml})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub consultarNotaAsync(ByVal mensagemXml As String)
            Me.consultarNotaAsync(mensagemXml, Nothing)
        End Sub
        
        Public Overloads Sub consultarNotaAsync(ByVal mensagemXml As String, ByVal userState As Object)
            If (Me.consultarNotaOperationCompleted Is Nothing) Then
                Me.consultarNotaOperationCompleted = AddressOf Me.OnconsultarNotaOperationCompleted
            End If
            Me.InvokeAsync("consultarNota", New Object() {mensagemXml}, Me.consultarNotaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarNotaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarNotaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds consultarNotaCompletedEventArgs from the raw completion; Result on it
                ' throws if the call failed.
                RaiseEvent consultarNotaCompleted(Me, New consultarNotaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://wsnfe2.dsfnet.com.br", ResponseNamespace:="http://www.issdigitalsod.com.br/WsNFe2/LoteRps.jws")>  _
        Public Function cancelar(ByVal mensagemXml As String) As <System.Xml.Serialization.SoapElementAttribute("cancelarReturn")> String
            ' One message string in, with the reply taken from cancelarReturn; this is the
            ' operation the cancelar events report, not the client-side CancelAsync.
            Dim results() As Object = Me.Invoke("cancelar", New Object() {mensagemXml})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub cancelarAsync(ByVal mensagemXml As String)
            Me.cancelarAsync(mensagemXml, Nothing)
        End Sub
        
        Public Overloads Sub cancelarAsync(ByVal mensagemXml As String, ByVal userState As Object)
            If (Me.cancelarOperationCompleted Is Nothing) Then
                Me.cancelarOperationCompleted = AddressOf Me.OncancelarOperationCompleted
            End If
            ' Requests the cancelar operation on the service asynchronously; a pending call is
            ' aborted only through CancelAsync.
            Me.InvokeAsync("cancelar", New Object() {mensagemXml}, Me.cancelarOperationCompleted, userState)
        End Sub
        
        Private Sub OncancelarOperationCompleted(ByVal arg As Object)
            If (Not (Me.cancelarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cancelarCompleted(Me, New cancelarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://wsnfe2.dsfnet.com.br", ResponseNamespace:="http://www.issdigitalsod.com.br/WsNFe2/LoteRps.jws")>  _
        Public Function consultarNFSeRps(ByVal mensagemXml As String) As <System.Xml.Serialization.SoapElementAttribute("consultarNFSeRpsReturn")> String
            ' One message string in, with the reply taken from consultarNFSeRpsReturn.
            Dim results() As Object = Me.Invoke("consultarNFSeRps", New Object() {mensagemXml})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub consultarNFSeRpsAsync(ByVal mensagemXml As String)
            Me.consultarNFSeRpsAsync(mensagemXml, Nothing)
        End Sub
        
        Public Overloads Sub consultarNFSeRpsAsync(ByVal mensagemXml As String, ByVal userState As Object)
            If (Me.consultarNFSeRpsOperationCompleted Is Nothing) Then
                Me.consultarNFSeRpsOperationCompleted = AddressOf Me.OnconsultarNFSeRpsOperationCompleted
            End If
            ' Completion is routed through the cached consultarNFSeRps callback and then through
            ' the matching event.
            Me.InvokeAsync("consultarNFSeRps", New Object() {mensagemXml}, Me.consultarNFSeRpsOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarNFSeRpsOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarNFSeRpsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The arguments for this event are built from the same four completion values as
                ' the other operations.
                RaiseEvent consultarNFSeRpsCompleted(Me, New consultarNFSeRpsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes straight to the base class, which aborts the pending asynchronous call registered
        ''' under the same userState token.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Only a non-empty URL whose host is localhost, compared without regard to case, on port
        ''' 1024 or higher counts as local. Localhost on port 8080 gives True; localhost on default
        ''' port 80 gives False, as does any other host.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string, so a bad
            ' endpoint fails here, including during the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri fills in the scheme's default port when none is written, so a plain http
            ' localhost address reports 80 and is not treated as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Typed completion arguments that the client builds from InvokeCompletedEventArgs and passes
    ''' with consultarSequencialRpsCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarSequencialRpsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows a stored error wrapped in TargetInvocationException, or throws
                ' InvalidOperationException after cancellation, before the reply is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments raised with enviarCompleted; Result behaves as in the class above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class enviarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments raised with consultarLoteCompleted, holding the reply at index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarLoteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments raised with consultarNotaCompleted; same guards on Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarNotaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments raised with cancelarCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cancelarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' On success every read returns the same element, since the stored array is never
                ' modified after construction.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
