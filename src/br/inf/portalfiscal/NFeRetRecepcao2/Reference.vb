Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace br.inf.portalfiscal.NFeRetRecepcao2
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="NfeRetRecepcao2Soap12", [Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRetRecepcao2")>  _
    Public Class NfeRetRecepcao2
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Per-instance header value; this namespace's nfeCabecMsg type is distinct from the
        ''' same-named types in the other NFe namespaces.
        ''' </summary>
        Private nfeCabecMsgValueField As nfeCabecMsg
        
        '''<remarks/>
        Public Sub New()
            ' Base initialization runs first, before the settings below.
            MyBase.New
            ' Must stay SOAP 1.2 to match the Soap12 binding named on the class.
            Me.SoapVersion = System.Web.Services.Protocols.SoapProtocolVersion.Soap12
            ' The endpoint is a fixed literal; assigning Url after construction redirects every
            ' later call.
            Me.Url = "https://homologacao.nfe.sefazvirtual.rs.gov.br/ws/nferetrecepcao/nferetrecepcao2.asmx"
        End Sub
        
        ''' <summary>
        ''' The SoapHeader attribute on nfeRetRecepcao2 binds to this property by name.
        ''' </summary>
        Public Property nfeCabecMsgValue() As nfeCabecMsg
            Get
                ' May reflect the header returned by the last response.
                Return Me.nfeCabecMsgValueField
            End Get
            Set
                ' Assign before the call so the header is sent.
                Me.nfeCabecMsgValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("nfeCabecMsgValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portalfiscal.inf.br/nfe/wsdl/NfeRetRecepcao2/nfeRetRecepcao2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function nfeRetRecepcao2(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRetRecepcao2")> ByVal nfeDadosMsg As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute("nfeRetRecepcao2Result", [Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRetRecepcao2")> System.Xml.XmlNode
            ' The header from nfeCabecMsgValue goes out with the request and is updated from the
            ' response because the direction is InOut; the Bare style puts nfeDadosMsg straight
            ' into the body under the NfeRetRecepcao2 namespace.
            Dim results() As Object = Me.Invoke("nfeRetRecepcao2", New Object() {nfeDadosMsg})
            ' The response element nfeRetRecepcao2Result is returned as an XmlNode, or as Nothing
            ' if it is absent.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRetRecepcao2"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRetRecepcao2", IsNullable:=false)>  _
    Partial Public Class nfeCabecMsg
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' Serialized as the cUF element of this header.
        ''' </summary>
        Private cUFField As String
        
        ''' <summary>
        ''' Serialized as the versaoDados element of this header.
        ''' </summary>
        Private versaoDadosField As String
        
        '''<remarks/>
        Public Property cUF() As String
            Get
                ' Returns the field as stored.
                Return Me.cUFField
            End Get
            Set
                ' Accepts any string, including Nothing.
                Me.cUFField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property versaoDados() As String
            Get
                ' Plain getter.
                Return Me.versaoDadosField
            End Get
            Set
                ' Plain setter; the value is not checked.
                Me.versaoDadosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class nfeRetRecepcao2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of an asynchronous nfeRetRecepcao2 call, exposed through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only the assembly can create these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class holds the state that Result checks before it reads anything.
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws when the call failed or was cancelled, so the cast below is reached only
                ' after success.
                Me.RaiseExceptionIfNecessary
                ' Returns the XmlNode from slot 0.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion callback for nfeRetRecepcao2, a separate type from the nfeRecepcaoLote2 callback.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub nfeRetRecepcao2CompletedEventHandler(ByVal sender As Object, ByVal e As nfeRetRecepcao2CompletedEventArgs)
    
End Namespace
