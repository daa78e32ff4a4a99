' Wraps a remote SOAP service for the Nfse operations: cancelling, querying lots, ranges, RPS and
' provided or taken services, sending RPS lots, and generating and substituting invoices. Each
' operation has a blocking method that passes its arguments to the base class's Invoke and unpacks
' the returned object array. Each also has two Async overloads that start the same call through
' InvokeAsync, plus a private callback that turns the completion into a matching Completed event.
' Every operation sends whatever cabecalhoValue holds as a SOAP header, so that property is state
' shared by all calls on an instance. Url and UseDefaultCredentials are shadowed to keep one flag,
' so that default credentials enabled for a localhost endpoint are dropped when the endpoint moves
' to a remote host, unless the caller chose them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace sefazweb.camacari.ba.gov.br
    
    ''' <summary>
    ''' The binding attribute ties every operation below to the nfseSOAPBind binding and its XML
    ''' namespace. The inherited SoapHttpClientProtocol builds the SOAP envelopes and sends them
    ''' over HTTP, and it reads these attributes to name the elements and the SOAPAction of each
    ''' request.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="nfseSOAPBind", [Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class NfseWSService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for the SOAP header. Every operation names cabecalhoValue in its
        ''' SoapHeader attribute, so the object stored here at the moment a call is made is
        ''' serialized into that request's header. One instance therefore shares one header across
        ''' all of its calls.
        ''' </summary>
        Private cabecalhoValueField As cabecalho
        
        ''' <summary>
        ''' Completion callbacks for the Async methods, one per operation. Each one stays Nothing
        ''' until its operation is first started asynchronously, then is created once and reused for
        ''' every later call of that operation on this instance.
        ''' </summary>
        Private CancelarNfseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarLoteRpsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarNfseServicoPrestadoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarNfseServicoTomadoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarNfsePorFaixaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarNfsePorRpsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecepcionarLoteRpsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GerarNfseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SubstituirNfseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecepcionarLoteRpsSincronoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or once the constructor has
        ''' found a non-local Url. While it is False, the Url setter may switch default credentials
        ''' off again when the endpoint moves away from localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings. Because Me.Url is the shadowing
            ' property, its setter runs here; the value it stores then decides the credential
            ' branch below.
            Me.Url = My.MySettings.Default.InteropNFSe_sefazweb_camacari_ba_gov_br_NfseWSService
            ' A settings value such as a localhost address on port 8080 counts as local, so
            ' default credentials are enabled. Port 80, or any other host name, takes the Else
            ' branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing UseDefaultCredentials setter, which also sets
                ' the explicit flag to True.
                Me.UseDefaultCredentials = true
                ' Must follow the line above. It undoes the flag that the setter just raised,
                ' marking the credentials as chosen by the constructor rather than by the caller,
                ' so a later move to a remote Url can still turn them off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a remote endpoint from the start, the flag is set so that later Url changes
                ' never touch the credential setting the caller leaves in place.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Header object sent with every operation. Assign it before calling any operation whose
        ''' server expects the header; changing it affects only the requests made after the change.
        ''' </summary>
        Public Property cabecalhoValue() As cabecalho
            Get
                Return Me.cabecalhoValueField
            End Get
            Set
                Me.cabecalhoValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base Url so that moving the proxy between endpoints can also reset
        ''' credentials that were enabled automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The reset applies only when all three checks hold: the current address is
                ' localhost on port 1024 or higher, the caller never assigned
                ' UseDefaultCredentials, and the new address is not local. For example, going from
                ' a localhost address on port 8080 to a remote host turns default credentials off.
                ' Moving between two local addresses keeps them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False; going
                    ' through the shadowing setter would mark this automatic change as a choice
                    ' made by the caller.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by the caller is recorded.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even False, marks the choice as explicit. From then on the Url
                ' setter leaves default credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' These Completed events are raised only by the private callbacks of the Async methods.
        ''' The blocking methods return their result or throw directly and never raise them.
        ''' </summary>
        Public Event CancelarNfseCompleted As CancelarNfseCompletedEventHandler
        
        Public Event ConsultarLoteRpsCompleted As ConsultarLoteRpsCompletedEventHandler
        
        Public Event ConsultarNfseServicoPrestadoCompleted As ConsultarNfseServicoPrestadoCompletedEventHandler
        
        Public Event ConsultarNfseServicoTomadoCompleted As ConsultarNfseServicoTomadoCompletedEventHandler
        
        Public Event ConsultarNfsePorFaixaCompleted As ConsultarNfsePorFaixaCompletedEventHandler
        
        Public Event ConsultarNfsePorRpsCompleted As ConsultarNfsePorRpsCompletedEventHandler
        
        Public Event RecepcionarLoteRpsCompleted As RecepcionarLoteRpsCompletedEventHandler
        
        Public Event GerarNfseCompleted As GerarNfseCompletedEventHandler
        
        Public Event SubstituirNfseCompleted As SubstituirNfseCompletedEventHandler
        
        Public Event RecepcionarLoteRpsSincronoCompleted As RecepcionarLoteRpsSincronoCompletedEventHandler
        
        ''' <summary>
        ''' The request body is wrapped in a CancelarNfseEnvio element and the reply is read from
        ''' CancelarNfseResposta. The two XmlElement attributes on the return value list the two
        ''' elements the reply may carry.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("cabecalhoValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://nfse.abrasf.org.br/CancelarNfse", RequestElementName:="CancelarNfseEnvio", RequestNamespace:="http://nfse.abrasf.org.br", ResponseElementName:="CancelarNfseResposta", ResponseNamespace:="http://nfse.abrasf.org.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelarNfse(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Pedido As tcPedidoCancelamento) As <System.Xml.Serialization.XmlElementAttribute("ListaMensagemRetorno", GetType(ListaMensagemRetorno)), System.Xml.Serialization.XmlElementAttribute("RetCancelamento", GetType(tcRetCancelamento), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> Object
            ' Invoke serializes Pedido as an unqualified child element, sends the request and
            ' blocks until the reply arrives. A SOAP fault from the server surfaces as a
            ' SoapException rather than as a return value.
            Dim results() As Object = Me.Invoke("CancelarNfse", New Object() {Pedido})
            ' The result is either a ListaMensagemRetorno or a tcRetCancelamento, depending on
            ' which element the server returned. Callers must test its type, because messages
            ' returned by the server come back as a normal result, not as an exception.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Starts the call with no user state. The completion event then carries Nothing as
        ''' UserState, so the caller cannot tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub CancelarNfseAsync(ByVal Pedido As tcPedidoCancelamento)
            Me.CancelarNfseAsync(Pedido, Nothing)
        End Sub
        
        Public Overloads Sub CancelarNfseAsync(ByVal Pedido As tcPedidoCancelamento, ByVal userState As Object)
            ' The callback delegate is created once and reused for every later CancelarNfse call
            ' on this instance.
            If (Me.CancelarNfseOperationCompleted Is Nothing) Then
                Me.CancelarNfseOperationCompleted = AddressOf Me.OnCancelarNfseOperationCompleted
            End If
            ' userState is handed to the base class, which keys the pending call on it. The same
            ' object can later be passed to CancelAsync and comes back in the event arguments.
            Me.InvokeAsync("CancelarNfse", New Object() {Pedido}, Me.CancelarNfseOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelarNfseOperationCompleted(ByVal arg As Object)
            ' Reads the hidden backing field that Visual Basic creates for the
            ' CancelarNfseCompleted event. When no handler is attached, the completion is dropped,
            ' including any error or cancellation it reports.
            If (Not (Me.CancelarNfseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results has the same layout as the array that Invoke returns in CancelarNfse.
                ' Error, Cancelled and UserState are passed through unchanged for the handler to
                ' inspect.
                RaiseEvent CancelarNfseCompleted(Me, New CancelarNfseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This request is wrapped in ConsultarLoteRpsEnvio. The reply carries a Situacao element
        ''' plus one choice element, returned in Item.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://nfse.abrasf.org.br/ConsultarLoteRps", RequestElementName:="ConsultarLoteRpsEnvio", RequestNamespace:="http://nfse.abrasf.org.br", ResponseElementName:="ConsultarLoteRpsResposta", ResponseNamespace:="http://nfse.abrasf.org.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("cabecalhoValue")>  _
        Public Function ConsultarLoteRps(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Prestador As tcIdentificacaoPrestador, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Protocolo As String, <System.Xml.Serialization.XmlElementAttribute("ListaNfse", GetType(ConsultarLoteRpsRespostaListaNfse), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlElementAttribute("ListaMensagemRetornoLote", GetType(ListaMensagemRetornoLote)), System.Xml.Serialization.XmlElementAttribute("ListaMensagemRetorno", GetType(ListaMensagemRetorno))> ByRef Item As Object) As <System.Xml.Serialization.XmlElementAttribute("Situacao", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> SByte
            ' Only Prestador and Protocolo are sent. Item is ByRef purely as an output and its
            ' incoming value is ignored.
            Dim results() As Object = Me.Invoke("ConsultarLoteRps", New Object() {Prestador, Protocolo})
            ' Invoke puts the return value at index 0 and the ByRef outputs after it, in
            ' declaration order, so Item is at index 1. Item holds a
            ' ConsultarLoteRpsRespostaListaNfse, a ListaMensagemRetornoLote or a
            ' ListaMensagemRetorno, according to the element received.
            Item = CType(results(1),Object)
            ' Situacao is read into an SByte as the server sent it; this code does not interpret
            ' it.
            Return CType(results(0),SByte)
        End Function
        
        Public Overloads Sub ConsultarLoteRpsAsync(ByVal Prestador As tcIdentificacaoPrestador, ByVal Protocolo As String)
            Me.ConsultarLoteRpsAsync(Prestador, Protocolo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback setup and user-state handling as the other Async methods. The
        ''' completion's Results array holds Situacao at index 0 and Item at index 1.
        ''' </summary>
        Public Overloads Sub ConsultarLoteRpsAsync(ByVal Prestador As tcIdentificacaoPrestador, ByVal Protocolo As String, ByVal userState As Object)
            If (Me.ConsultarLoteRpsOperationCompleted Is Nothing) Then
                Me.ConsultarLoteRpsOperationCompleted = AddressOf Me.OnConsultarLoteRpsOperationCompleted
            End If
            Me.InvokeAsync("ConsultarLoteRps", New Object() {Prestador, Protocolo}, Me.ConsultarLoteRpsOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarLoteRpsOperationCompleted(ByVal arg As Object)
            ' Without a handler attached, the lot query's result and any error are discarded.
            If (Not (Me.ConsultarLoteRpsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarLoteRpsCompleted(Me, New ConsultarLoteRpsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Query of invoices issued by the provider. NumeroNfse and Pagina travel as strings typed
        ''' nonNegativeInteger in the schema, and they are written as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://nfse.abrasf.org.br/ConsultarNfseServicoPrestado", RequestElementName:="ConsultarNfseServicoPrestadoEnvio", RequestNamespace:="http://nfse.abrasf.org.br", ResponseElementName:="ConsultarNfseServicoPrestadoResposta", ResponseNamespace:="http://nfse.abrasf.org.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("cabecalhoValue")>  _
        Public Function ConsultarNfseServicoPrestado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Prestador As tcIdentificacaoPrestador, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")> ByVal NumeroNfse As String, <System.Xml.Serialization.XmlElementAttribute("PeriodoCompetencia", GetType(ConsultarNfseServicoPrestadoEnvioPeriodoCompetencia), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlElementAttribute("PeriodoEmissao", GetType(ConsultarNfseServicoPrestadoEnvioPeriodoEmissao), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Item As Object, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Tomador As tcIdentificacaoTomador, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Intermediario As tcIdentificacaoIntermediario, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")> ByVal Pagina As String) As <System.Xml.Serialization.XmlElementAttribute("ListaNfse", GetType(ConsultarNfseServicoPrestadoRespostaListaNfse), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlElementAttribute("ListaMensagemRetorno", GetType(ListaMensagemRetorno))> Object
            ' The runtime type of Item chooses the element name sent. A
            ' ConsultarNfseServicoPrestadoEnvioPeriodoCompetencia is written as
            ' PeriodoCompetencia, and a ConsultarNfseServicoPrestadoEnvioPeriodoEmissao as
            ' PeriodoEmissao. Other argument types are not listed for Item.
            Dim results() As Object = Me.Invoke("ConsultarNfseServicoPrestado", New Object() {Prestador, NumeroNfse, Item, Tomador, Intermediario, Pagina})
            ' The result is a ConsultarNfseServicoPrestadoRespostaListaNfse on success or a
            ' ListaMensagemRetorno with the server's messages; the caller distinguishes them by
            ' type.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state, which passes the six query arguments on
        ''' unchanged.
        ''' </summary>
        Public Overloads Sub ConsultarNfseServicoPrestadoAsync(ByVal Prestador As tcIdentificacaoPrestador, ByVal NumeroNfse As String, ByVal Item As Object, ByVal Tomador As tcIdentificacaoTomador, ByVal Intermediario As tcIdentificacaoIntermediario, ByVal Pagina As String)
            Me.ConsultarNfseServicoPrestadoAsync(Prestador, NumeroNfse, Item, Tomador, Intermediario, Pagina, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array must keep the order of the blocking method's parameters, because both
        ''' go through the same serializer mapping for this operation.
        ''' </summary>
        Public Overloads Sub ConsultarNfseServicoPrestadoAsync(ByVal Prestador As tcIdentificacaoPrestador, ByVal NumeroNfse As String, ByVal Item As Object, ByVal Tomador As tcIdentificacaoTomador, ByVal Intermediario As tcIdentificacaoIntermediario, ByVal Pagina As String, ByVal userState As Object)
            If (Me.ConsultarNfseServicoPrestadoOperationCompleted Is Nothing) Then
                Me.ConsultarNfseServicoPrestadoOperationCompleted = AddressOf Me.OnConsultarNfseServicoPrestadoOperationCompleted
            End If
            Me.InvokeAsync("ConsultarNfseServicoPrestado", New Object() {Prestador, NumeroNfse, Item, Tomador, Intermediario, Pagina}, Me.ConsultarNfseServicoPrestadoOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarNfseServicoPrestadoOperationCompleted(ByVal arg As Object)
            ' No attached handler means the query result is never seen.
            If (Not (Me.ConsultarNfseServicoPrestadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarNfseServicoPrestadoCompleted(Me, New ConsultarNfseServicoPrestadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Query of invoices for services taken. It identifies the requester through Consulente and
        ''' can additionally filter by Prestador, Tomador and Intermediario.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("cabecalhoValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://nfse.abrasf.org.br/ConsultarNfseServicoTomado", RequestElementName:="ConsultarNfseServicoTomadoEnvio", RequestNamespace:="http://nfse.abrasf.org.br", ResponseElementName:="ConsultarNfseServicoTomadoResposta", ResponseNamespace:="http://nfse.abrasf.org.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarNfseServicoTomado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Consulente As tcIdentificacaoConsulente, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")> ByVal NumeroNfse As String, <System.Xml.Serialization.XmlElementAttribute("PeriodoCompetencia", GetType(ConsultarNfseServicoTomadoEnvioPeriodoCompetencia), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlElementAttribute("PeriodoEmissao", GetType(ConsultarNfseServicoTomadoEnvioPeriodoEmissao), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Item As Object, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Prestador As tcIdentificacaoPrestador, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Tomador As tcIdentificacaoTomador, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Intermediario As tcIdentificacaoIntermediario, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")> ByVal Pagina As String) As <System.Xml.Serialization.XmlElementAttribute("ListaNfse", GetType(ConsultarNfseServicoTomadoRespostaListaNfse), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlElementAttribute("ListaMensagemRetorno", GetType(ListaMensagemRetorno))> Object
            ' Seven values are sent in declaration order. As in the provider query, Item's runtime
            ' type chooses between PeriodoCompetencia and PeriodoEmissao, here using the
            ' ConsultarNfseServicoTomadoEnvio period classes.
            Dim results() As Object = Me.Invoke("ConsultarNfseServicoTomado", New Object() {Consulente, NumeroNfse, Item, Prestador, Tomador, Intermediario, Pagina})
            ' The result is either a ConsultarNfseServicoTomadoRespostaListaNfse or a
            ' ListaMensagemRetorno.
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub ConsultarNfseServicoTomadoAsync(ByVal Consulente As tcIdentificacaoConsulente, ByVal NumeroNfse As String, ByVal Item As Object, ByVal Prestador As tcIdentificacaoPrestador, ByVal Tomador As tcIdentificacaoTomador, ByVal Intermediario As tcIdentificacaoIntermediario, ByVal Pagina As String)
            Me.ConsultarNfseServicoTomadoAsync(Consulente, NumeroNfse, Item, Prestador, Tomador, Intermediario, Pagina, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument order matches the blocking method: Consulente, NumeroNfse, Item, Prestador,
        ''' Tomador, Intermediario, Pagina.
        ''' </summary>
        Public Overloads Sub ConsultarNfseServicoTomadoAsync(ByVal Consulente As tcIdentificacaoConsulente, ByVal NumeroNfse As String, ByVal Item As Object, ByVal Prestador As tcIdentificacaoPrestador, ByVal Tomador As tcIdentificacaoTomador, ByVal Intermediario As tcIdentificacaoIntermediario, ByVal Pagina As String, ByVal userState As Object)
            If (Me.ConsultarNfseServicoTomadoOperationCompleted Is Nothing) Then
                Me.ConsultarNfseServicoTomadoOperationCompleted = AddressOf Me.OnConsultarNfseServicoTomadoOperationCompleted
            End If
            Me.InvokeAsync("ConsultarNfseServicoTomado", New Object() {Consulente, NumeroNfse, Item, Prestador, Tomador, Intermediario, Pagina}, Me.ConsultarNfseServicoTomadoOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarNfseServicoTomadoOperationCompleted(ByVal arg As Object)
            ' Completion is dropped when the event has no handler.
            If (Not (Me.ConsultarNfseServicoTomadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarNfseServicoTomadoCompleted(Me, New ConsultarNfseServicoTomadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wrapper elements are named ConsultarNfseFaixaEnvio and ConsultarNfseFaixaResposta,
        ''' not after the method. The SOAPAction still ends in ConsultarNfsePorFaixa.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://nfse.abrasf.org.br/ConsultarNfsePorFaixa", RequestElementName:="ConsultarNfseFaixaEnvio", RequestNamespace:="http://nfse.abrasf.org.br", ResponseElementName:="ConsultarNfseFaixaResposta", ResponseNamespace:="http://nfse.abrasf.org.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("cabecalhoValue")>  _
        Public Function ConsultarNfsePorFaixa(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Prestador As tcIdentificacaoPrestador, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Faixa As ConsultarNfseFaixaEnvioFaixa, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")> ByVal Pagina As String) As <System.Xml.Serialization.XmlElementAttribute("ListaNfse", GetType(ConsultarNfseFaixaRespostaListaNfse), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlElementAttribute("ListaMensagemRetorno", GetType(ListaMensagemRetorno))> Object
            ' Faixa holds the range being queried, and Pagina selects the page of results as a
            ' nonNegativeInteger string.
            Dim results() As Object = Me.Invoke("ConsultarNfsePorFaixa", New Object() {Prestador, Faixa, Pagina})
            ' The result is either a ConsultarNfseFaixaRespostaListaNfse or a
            ' ListaMensagemRetorno.
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub ConsultarNfsePorFaixaAsync(ByVal Prestador As tcIdentificacaoPrestador, ByVal Faixa As ConsultarNfseFaixaEnvioFaixa, ByVal Pagina As String)
            Me.ConsultarNfsePorFaixaAsync(Prestador, Faixa, Pagina, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other Async methods: one callback per operation, created when this
        ''' operation is first started asynchronously.
        ''' </summary>
        Public Overloads Sub ConsultarNfsePorFaixaAsync(ByVal Prestador As tcIdentificacaoPrestador, ByVal Faixa As ConsultarNfseFaixaEnvioFaixa, ByVal Pagina As String, ByVal userState As Object)
            If (Me.ConsultarNfsePorFaixaOperationCompleted Is Nothing) Then
                Me.ConsultarNfsePorFaixaOperationCompleted = AddressOf Me.OnConsultarNfsePorFaixaOperationCompleted
            End If
            Me.InvokeAsync("ConsultarNfsePorFaixa", New Object() {Prestador, Faixa, Pagina}, Me.ConsultarNfsePorFaixaOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarNfsePorFaixaOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarNfsePorFaixaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarNfsePorFaixaCompleted(Me, New ConsultarNfsePorFaixaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up a single invoice by the identification of the RPS it came from, together with
        ''' the provider.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("cabecalhoValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://nfse.abrasf.org.br/ConsultarNfsePorRps", RequestElementName:="ConsultarNfseRpsEnvio", RequestNamespace:="http://nfse.abrasf.org.br", ResponseElementName:="ConsultarNfseRpsResposta", ResponseNamespace:="http://nfse.abrasf.org.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarNfsePorRps(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal IdentificacaoRps As tcIdentificacaoRps, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Prestador As tcIdentificacaoPrestador) As <System.Xml.Serialization.XmlElementAttribute("CompNfse", GetType(tcCompNfse)), System.Xml.Serialization.XmlElementAttribute("ListaMensagemRetorno", GetType(ListaMensagemRetorno))> Object
            ' IdentificacaoRps is sent before Prestador, matching the parameter order.
            Dim results() As Object = Me.Invoke("ConsultarNfsePorRps", New Object() {IdentificacaoRps, Prestador})
            ' Unlike the list queries, success returns a single tcCompNfse; otherwise the result
            ' is a ListaMensagemRetorno.
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub ConsultarNfsePorRpsAsync(ByVal IdentificacaoRps As tcIdentificacaoRps, ByVal Prestador As tcIdentificacaoPrestador)
            Me.ConsultarNfsePorRpsAsync(IdentificacaoRps, Prestador, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion's Results array carries the tcCompNfse or ListaMensagemRetorno at index
        ''' 0.
        ''' </summary>
        Public Overloads Sub ConsultarNfsePorRpsAsync(ByVal IdentificacaoRps As tcIdentificacaoRps, ByVal Prestador As tcIdentificacaoPrestador, ByVal userState As Object)
            If (Me.ConsultarNfsePorRpsOperationCompleted Is Nothing) Then
                Me.ConsultarNfsePorRpsOperationCompleted = AddressOf Me.OnConsultarNfsePorRpsOperationCompleted
            End If
            Me.InvokeAsync("ConsultarNfsePorRps", New Object() {IdentificacaoRps, Prestador}, Me.ConsultarNfsePorRpsOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarNfsePorRpsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarNfsePorRpsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarNfsePorRpsCompleted(Me, New ConsultarNfsePorRpsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a lot of RPS for later processing. Signature is written in the XML digital
        ''' signature namespace, not the service namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://nfse.abrasf.org.br/RecepcionarLoteRps", RequestElementName:="EnviarLoteRpsEnvio", RequestNamespace:="http://nfse.abrasf.org.br", ResponseElementName:="EnviarLoteRpsResposta", ResponseNamespace:="http://nfse.abrasf.org.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("cabecalhoValue")>  _
        Public Function RecepcionarLoteRps(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal LoteRps As tcLoteRps, <System.Xml.Serialization.XmlElementAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#")> ByVal Signature As SignatureType, <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"), System.Xml.Serialization.XmlIgnoreAttribute()> ByRef ItemsElementName() As ItemsChoiceType3) As <System.Xml.Serialization.XmlElementAttribute("NumeroLote", GetType(String), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger"), System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName"), System.Xml.Serialization.XmlElementAttribute("Protocolo", GetType(String), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlElementAttribute("DataRecebimento", GetType(System.DateTime), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlElementAttribute("ListaMensagemRetorno", GetType(ListaMensagemRetorno))> Object()
            ' ItemsElementName is marked XmlIgnore and is never sent; only LoteRps and Signature
            ' go out.
            Dim results() As Object = Me.Invoke("RecepcionarLoteRps", New Object() {LoteRps, Signature})
            ' Invoke returns the choice names as the second entry. ItemsElementName(i) names the
            ' element that produced items(i). This matters because NumeroLote and Protocolo both
            ' arrive as String and can only be told apart by that name.
            ItemsElementName = CType(results(1),ItemsChoiceType3())
            ' The items array holds each reply element as its own entry: strings for NumeroLote
            ' and Protocolo, a DateTime for DataRecebimento, or a ListaMensagemRetorno. Read it
            ' together with ItemsElementName, index by index.
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub RecepcionarLoteRpsAsync(ByVal LoteRps As tcLoteRps, ByVal Signature As SignatureType)
            Me.RecepcionarLoteRpsAsync(LoteRps, Signature, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion's Results array holds the items at index 0 and the choice names at index
        ''' 1, just as the blocking call receives them.
        ''' </summary>
        Public Overloads Sub RecepcionarLoteRpsAsync(ByVal LoteRps As tcLoteRps, ByVal Signature As SignatureType, ByVal userState As Object)
            If (Me.RecepcionarLoteRpsOperationCompleted Is Nothing) Then
                Me.RecepcionarLoteRpsOperationCompleted = AddressOf Me.OnRecepcionarLoteRpsOperationCompleted
            End If
            Me.InvokeAsync("RecepcionarLoteRps", New Object() {LoteRps, Signature}, Me.RecepcionarLoteRpsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecepcionarLoteRpsOperationCompleted(ByVal arg As Object)
            ' A reply that is ignored here also loses the protocol number the server returned.
            If (Not (Me.RecepcionarLoteRpsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecepcionarLoteRpsCompleted(Me, New RecepcionarLoteRpsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Issues an invoice from a single declaration, sent as the Rps element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://nfse.abrasf.org.br/GerarNfse", RequestElementName:="GerarNfseEnvio", RequestNamespace:="http://nfse.abrasf.org.br", ResponseElementName:="GerarNfseResposta", ResponseNamespace:="http://nfse.abrasf.org.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("cabecalhoValue")>  _
        Public Function GerarNfse(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Rps As tcDeclaracaoPrestacaoServico) As <System.Xml.Serialization.XmlElementAttribute("ListaMensagemRetorno", GetType(ListaMensagemRetorno)), System.Xml.Serialization.XmlElementAttribute("ListaNfse", GetType(GerarNfseRespostaListaNfse), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> Object
            ' Only the declaration is sent; this operation has no separate signature parameter.
            Dim results() As Object = Me.Invoke("GerarNfse", New Object() {Rps})
            ' The result is a GerarNfseRespostaListaNfse on success, or a ListaMensagemRetorno
            ' when the server answers with messages.
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub GerarNfseAsync(ByVal Rps As tcDeclaracaoPrestacaoServico)
            Me.GerarNfseAsync(Rps, Nothing)
        End Sub
        
        ''' <summary>
        ''' The user state lets the caller match each GerarNfseCompleted event to the declaration it
        ''' sent.
        ''' </summary>
        Public Overloads Sub GerarNfseAsync(ByVal Rps As tcDeclaracaoPrestacaoServico, ByVal userState As Object)
            If (Me.GerarNfseOperationCompleted Is Nothing) Then
                Me.GerarNfseOperationCompleted = AddressOf Me.OnGerarNfseOperationCompleted
            End If
            Me.InvokeAsync("GerarNfse", New Object() {Rps}, Me.GerarNfseOperationCompleted, userState)
        End Sub
        
        Private Sub OnGerarNfseOperationCompleted(ByVal arg As Object)
            If (Not (Me.GerarNfseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GerarNfseCompleted(Me, New GerarNfseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Replaces an invoice. The substitution data and an XML digital signature are sent
        ''' together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://nfse.abrasf.org.br/SubstituirNfse", RequestElementName:="SubstituirNfseEnvio", RequestNamespace:="http://nfse.abrasf.org.br", ResponseElementName:="SubstituirNfseResposta", ResponseNamespace:="http://nfse.abrasf.org.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("cabecalhoValue")>  _
        Public Function SubstituirNfse(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal SubstituicaoNfse As SubstituirNfseEnvioSubstituicaoNfse, <System.Xml.Serialization.XmlElementAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#")> ByVal Signature As SignatureType) As <System.Xml.Serialization.XmlElementAttribute("ListaMensagemRetorno", GetType(ListaMensagemRetorno)), System.Xml.Serialization.XmlElementAttribute("RetSubstituicao", GetType(SubstituirNfseRespostaRetSubstituicao), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> Object
            ' SubstituicaoNfse is sent before Signature.
            Dim results() As Object = Me.Invoke("SubstituirNfse", New Object() {SubstituicaoNfse, Signature})
            ' The result is either a SubstituirNfseRespostaRetSubstituicao or a
            ' ListaMensagemRetorno.
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub SubstituirNfseAsync(ByVal SubstituicaoNfse As SubstituirNfseEnvioSubstituicaoNfse, ByVal Signature As SignatureType)
            Me.SubstituirNfseAsync(SubstituicaoNfse, Signature, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback and user-state pattern as the other operations.
        ''' </summary>
        Public Overloads Sub SubstituirNfseAsync(ByVal SubstituicaoNfse As SubstituirNfseEnvioSubstituicaoNfse, ByVal Signature As SignatureType, ByVal userState As Object)
            If (Me.SubstituirNfseOperationCompleted Is Nothing) Then
                Me.SubstituirNfseOperationCompleted = AddressOf Me.OnSubstituirNfseOperationCompleted
            End If
            Me.InvokeAsync("SubstituirNfse", New Object() {SubstituicaoNfse, Signature}, Me.SubstituirNfseOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubstituirNfseOperationCompleted(ByVal arg As Object)
            If (Not (Me.SubstituirNfseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SubstituirNfseCompleted(Me, New SubstituirNfseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a lot and waits for the processed outcome in the same reply. The return value is
        ''' NumeroLote, and the other reply elements come back through the ByRef parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://nfse.abrasf.org.br/RecepcionarLoteRpsSincrono", RequestElementName:="EnviarLoteRpsSincronoEnvio", RequestNamespace:="http://nfse.abrasf.org.br", ResponseElementName:="EnviarLoteRpsSincronoResposta", ResponseNamespace:="http://nfse.abrasf.org.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("cabecalhoValue")>  _
        Public Function RecepcionarLoteRpsSincrono(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal LoteRps As tcLoteRps, <System.Xml.Serialization.XmlElementAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#")> ByVal Signature As SignatureType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByRef DataRecebimento As System.DateTime, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByRef DataRecebimentoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByRef Protocolo As String, <System.Xml.Serialization.XmlElementAttribute("ListaMensagemRetorno", GetType(ListaMensagemRetorno)), System.Xml.Serialization.XmlElementAttribute("ListaNfse", GetType(EnviarLoteRpsSincronoRespostaListaNfse), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlElementAttribute("ListaMensagemRetornoLote", GetType(ListaMensagemRetornoLote))> ByRef Item As Object) As <System.Xml.Serialization.XmlElementAttribute("NumeroLote", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")> String
            ' Only LoteRps and Signature are sent. The four ByRef parameters are outputs only, and
            ' their incoming values are ignored.
            Dim results() As Object = Me.Invoke("RecepcionarLoteRpsSincrono", New Object() {LoteRps, Signature})
            ' Index 0 holds NumeroLote and the ByRef outputs follow in declaration order from
            ' index 1. When no date was received, the value converts to the default Date.
            DataRecebimento = CType(results(1),Date)
            ' DataRecebimentoSpecified reports whether DataRecebimento was present in the reply.
            ' Check it before using the date, since a missing element leaves only the default
            ' value.
            DataRecebimentoSpecified = CType(results(2),Boolean)
            ' Protocolo is taken from index 3.
            Protocolo = CType(results(3),String)
            ' Item at index 4 is a ListaMensagemRetorno, an EnviarLoteRpsSincronoRespostaListaNfse
            ' or a ListaMensagemRetornoLote, according to the element received.
            Item = CType(results(4),Object)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RecepcionarLoteRpsSincronoAsync(ByVal LoteRps As tcLoteRps, ByVal Signature As SignatureType)
            Me.RecepcionarLoteRpsSincronoAsync(LoteRps, Signature, Nothing)
        End Sub
        
        ''' <summary>
        ''' In the completion's Results array, NumeroLote is at index 0 and DataRecebimento,
        ''' DataRecebimentoSpecified, Protocolo and Item follow at indexes 1 to 4.
        ''' </summary>
        Public Overloads Sub RecepcionarLoteRpsSincronoAsync(ByVal LoteRps As tcLoteRps, ByVal Signature As SignatureType, ByVal userState As Object)
            If (Me.RecepcionarLoteRpsSincronoOperationCompleted Is Nothing) Then
                Me.RecepcionarLoteRpsSincronoOperationCompleted = AddressOf Me.OnRecepcionarLoteRpsSincronoOperationCompleted
            End If
            Me.InvokeAsync("RecepcionarLoteRpsSincrono", New Object() {LoteRps, Signature}, Me.RecepcionarLoteRpsSincronoOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecepcionarLoteRpsSincronoOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecepcionarLoteRpsSincronoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecepcionarLoteRpsSincronoCompleted(Me, New RecepcionarLoteRpsSincronoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Makes the base class's protected CancelAsync public. The pending call started with this
        ''' same userState completes with Cancelled set, and its Completed event still fires if a
        ''' handler is attached.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local for the credential logic in the constructor
        ''' and the Url setter. It requires the host localhost, in any letter case, and a port of
        ''' 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing address is treated as not local, so the Uri constructor below is never
            ' reached with Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Parsing requires an absolute address; a relative or malformed string raises an
            ' exception from the Uri constructor and from whichever property or constructor called
            ' this method.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Only the literal host name is compared, so a loopback IP address does not count. An
            ' address without a port uses its scheme's default, for example 80 for http, which
            ' fails the port check.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
