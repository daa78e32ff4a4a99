' Wraps one SOAP operation, ConsultarLoteRPS, which sends an XML string and gets a string back,
' either as a blocking call or as an event-based asynchronous call. The endpoint comes from
' application settings when the client is built. The Url and UseDefaultCredentials properties
' share a flag, so default credentials switched on for a local endpoint are switched off again
' when the address moves to a non-local one. Asynchronous calls end in a private callback that
' wraps the base class's completion data in ConsultarLoteRPSCompletedEventArgs and raises
' ConsultarLoteRPSCompleted.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace br.gov.ba.salvador.sefaz.nfse.ConsultaLoteRPS
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_IConsultaLoteRPS", [Namespace]:="http://tempuri.org/")>  _
    Public Class ConsultaLoteRPS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for InvokeAsync; it is created on the first asynchronous call and
        ''' reused by every later one.
        ''' </summary>
        Private ConsultarLoteRPSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on automatically for a local
        ''' endpoint; while false, the Url setter may switch them off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.InteropSigner_br_gov_ba_salvador_sefaz_nfsehml1_ConsultaLoteRPS
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The UseDefaultCredentials assignment above goes through the shadowing setter,
                ' which marks the choice as explicit, so this line must follow it to keep the
                ' automatic choice undoable.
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
                ' All three conditions must hold: the current address is local, nobody set
                ' credentials explicitly, and the new address is not local. For example, moving
                ' from localhost port 8080 to a remote host clears default credentials, but moving
                ' to localhost port 9000 keeps them.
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
        
        Public Event ConsultarLoteRPSCompleted As ConsultarLoteRPSCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IConsultaLoteRPS/ConsultarLoteRPS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarLoteRPS(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal loteXML As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The request carries loteXML as its single wrapped element and the response has one
            ' return value, so element 0 is the answer; it may be Nothing because the element is
            ' nullable.
            Dim results() As Object = Me.Invoke("ConsultarLoteRPS", New Object() {loteXML})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultarLoteRPSAsync(ByVal loteXML As String)
            Me.ConsultarLoteRPSAsync(loteXML, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState tags this call for CancelAsync and comes back in the completion arguments; the
        ''' one-argument overload passes Nothing.
        ''' </summary>
        Public Overloads Sub ConsultarLoteRPSAsync(ByVal loteXML As String, ByVal userState As Object)
            If (Me.ConsultarLoteRPSOperationCompleted Is Nothing) Then
                Me.ConsultarLoteRPSOperationCompleted = AddressOf Me.OnConsultarLoteRPSOperationCompleted
            End If
            Me.InvokeAsync("ConsultarLoteRPS", New Object() {loteXML}, Me.ConsultarLoteRPSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' If nothing is subscribed, the outcome is dropped; otherwise results, error, cancellation
        ''' and user state are copied into the typed arguments.
        ''' </summary>
        Private Sub OnConsultarLoteRPSOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarLoteRPSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarLoteRPSCompleted(Me, New ConsultarLoteRPSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' An address is local only when its host is localhost, in any letter case, and its port is
        ''' 1024 or higher. Without an explicit port the scheme default applies, so plain http on
        ''' localhost (port 80) is not local. Nothing or an empty string returns false before
        ''' parsing.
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
    Public Class ConsultarLoteRPSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws first if the call failed or was cancelled, so a value is returned only
                ' from a successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ConsultarLoteRPSCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarLoteRPSCompletedEventArgs)
    
End Namespace
