Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace br.inf.portalfiscal.NFeRecepcao2
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="NfeRecepcao2Soap12", [Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRecepcao2")>  _
    Public Class NfeRecepcao2
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Header storage shared by every call made through this proxy instance; it starts as
        ''' Nothing.
        ''' </summary>
        Private nfeCabecMsgValueField As nfeCabecMsg
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs before the protocol and endpoint are overridden.
            MyBase.New
            ' SOAP 1.2 matches the binding declared on the class; with the default version, the
            ' envelope and content type would differ from what the service expects.
            Me.SoapVersion = System.Web.Services.Protocols.SoapProtocolVersion.Soap12
            ' The endpoint is hard-coded here, unlike the settings-based one in the feirasantana
            ' proxy; reassign Url to target another server.
            Me.Url = "https://homologacao.nfe.sefazvirtual.rs.gov.br/ws/Nferecepcao/NFeRecepcao2.asmx"
        End Sub
        
        ''' <summary>
        ''' Referenced by name from the SoapHeader attribute below, so the property name must stay
        ''' as it is.
        ''' </summary>
        Public Property nfeCabecMsgValue() As nfeCabecMsg
            Get
                ' After a call this may hold the header returned by the server, not the one that
                ' was sent.
                Return Me.nfeCabecMsgValueField
            End Get
            Set
                ' Set before nfeRecepcaoLote2 so the header goes out with the request.
                Me.nfeCabecMsgValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("nfeCabecMsgValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portalfiscal.inf.br/nfe/wsdl/NfeRecepcao2/nfeRecepcaoLote2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function nfeRecepcaoLote2(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRecepcao2")> ByVal nfeDadosMsg As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute("nfeRecepcaoLote2Result", [Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRecepcao2")> System.Xml.XmlNode
            ' InOut header: the header is serialized from nfeCabecMsgValue and refreshed from the
            ' response. The Bare style sends nfeDadosMsg as the body's direct child element in the
            ' NfeRecepcao2 namespace, without a wrapper.
            Dim results() As Object = Me.Invoke("nfeRecepcaoLote2", New Object() {nfeDadosMsg})
            ' The reply arrives in the nfeRecepcaoLote2Result element and is returned as an
            ' XmlNode; a fault is raised earlier by Invoke.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRecepcao2"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRecepcao2", IsNullable:=false)>  _
    Partial Public Class nfeCabecMsg
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' Written as a cUF element inside the header.
        ''' </summary>
        Private cUFField As String
        
        ''' <summary>
        ''' Written as a versaoDados element inside the header.
        ''' </summary>
        Private versaoDadosField As String
        
        '''<remarks/>
        Public Property cUF() As String
            Get
                ' Returns the stored string without change.
                Return Me.cUFField
            End Get
            Set
                ' No validation is done; an unset value is simply left out of the header.
                Me.cUFField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property versaoDados() As String
            Get
                ' Plain accessor for the header field.
                Return Me.versaoDadosField
            End Get
            Set
                ' The value is sent as given.
                Me.versaoDadosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class nfeRecepcaoLote2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of an asynchronous nfeRecepcaoLote2 call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only code in the assembly can construct these.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The error, the cancellation flag and the user state go to the base class for later
            ' checks.
            MyBase.New(exception, cancelled, userState)
            ' Stores the reference rather than a copy.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Rethrows a failure, wrapped, or signals cancellation before any result is read.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 holds the returned XmlNode.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion callback for nfeRecepcaoLote2; its EventArgs type belongs to this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub nfeRecepcaoLote2CompletedEventHandler(ByVal sender As Object, ByVal e As nfeRecepcaoLote2CompletedEventArgs)
    
End Namespace
