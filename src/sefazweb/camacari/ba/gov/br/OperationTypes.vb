Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace sefazweb.camacari.ba.gov.br
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultarNfseServicoPrestadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values captured when the asynchronous call completes, in the order the proxy method
        ''' returns them. Index 0 is the return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, the cancelled flag and userState, which
            ' RaiseExceptionIfNecessary and the Error, Cancelled and UserState properties read
            ' back. userState lets one handler tell concurrent calls apart.
            MyBase.New(exception, cancelled, userState)
            ' The array is not checked here. A Nothing or empty array fails only later, when
            ' Result indexes it, and only if the call did not fail first.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed Object, so the caller must test the runtime type before casting to a response
        ''' class.
        ''' </summary>
        Public ReadOnly Property Result() As Object
            Get
                ' Rethrows the call's error, or throws if the call was cancelled, so a failed call
                ' never yields an empty result.
                Me.RaiseExceptionIfNecessary
                ' CType to Object performs no conversion, so the stored value comes back as it is,
                ' including Nothing.
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nfse.abrasf.org.br")>  _
    Partial Public Class ConsultarNfseFaixaEnvioFaixa
        
        ''' <summary>
        ''' The range bounds are Strings because xs:nonNegativeInteger has no size limit, so a fixed
        ''' numeric type could overflow on values the schema allows. The schema admits only digits.
        ''' </summary>
        Private numeroNfseInicialField As String
        
        ''' <summary>
        ''' Upper bound of the range, held as digit text like the lower bound. Nothing here checks
        ''' that it is not below the start.
        ''' </summary>
        Private numeroNfseFinalField As String
        
        ''' <summary>
        ''' Unqualified: the element is written without a namespace while the type sits in the
        ''' abrasf namespace. Changing Form changes the element names on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")>  _
        Public Property NumeroNfseInicial() As String
            Get
                ' Returns the stored text untouched. Because no numeric parsing happens, leading
                ' zeros such as "007" are kept.
                Return Me.numeroNfseInicialField
            End Get
            Set
                ' Stores any string without a check, including Nothing or non-digits. A Nothing
                ' value leaves the element out when written.
                Me.numeroNfseInicialField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same mapping as the start bound: an unqualified element whose text is a
        ''' nonNegativeInteger.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")>  _
        Public Property NumeroNfseFinal() As String
            Get
                ' Returns the stored text as it is, with no parsing.
                Return Me.numeroNfseFinalField
            End Get
            Set
                ' No check that the value is made of digits or that it is at least the start
                ' bound.
                Me.numeroNfseFinalField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class ConsultarNfseFaixaRespostaListaNfse
        
        ''' <summary>
        ''' Flattened array: each entry is a CompNfse element placed directly under the parent, with
        ''' no wrapper. When the response has none, the property stays Nothing rather than an empty
        ''' array.
        ''' </summary>
        Private compNfseField() As tcCompNfse
        
        ''' <summary>
        ''' Kept as text like the range bounds, so a large page number cannot overflow a fixed
        ''' numeric type.
        ''' </summary>
        Private proximaPaginaField As String
        
        ''' <summary>
        ''' The name is given explicitly so that each array item is written as a CompNfse element.
        ''' These items are qualified with the abrasf namespace even though the containing type
        ''' names no namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("CompNfse", [Namespace]:="http://nfse.abrasf.org.br")>  _
        Public Property CompNfse() As tcCompNfse()
            Get
                ' Returns the array itself. Test it for Nothing before reading Length or looping
                ' over it.
                Return Me.compNfseField
            End Get
            Set
                ' Setting Nothing or an empty array writes no CompNfse elements at all.
                Me.compNfseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Digit-only String like the range bounds. It is Nothing when the element is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")>  _
        Public Property ProximaPagina() As String
            Get
                Return Me.proximaPaginaField
            End Get
            Set
                ' Setting Nothing leaves the page element out of the output.
                Me.proximaPaginaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultarNfsePorFaixaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single slot, because Result is the only value this call hands back.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor pattern as above: the base keeps the error state and userState, and
        ''' results is held for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                ' The check runs before the array is indexed. A failed call therefore throws its
                ' own error rather than a NullReferenceException from a missing results array.
                Me.RaiseExceptionIfNecessary
                ' Typed Object, so the caller must cast to the concrete response type.
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class GerarNfseRespostaListaNfse
        
        ''' <summary>
        ''' A single CompNfse here, unlike the batch responses, which hold an array.
        ''' </summary>
        Private compNfseField As tcCompNfse
        
        ''' <summary>
        ''' Alert messages that accompany the single invoice. The field is Nothing when the response
        ''' has no ListaMensagemAlertaRetorno element.
        ''' </summary>
        Private listaMensagemAlertaRetornoField() As tcMensagemRetorno
        
        ''' <summary>
        ''' No element name is given, so the property name CompNfse is used, qualified with the
        ''' abrasf namespace. A Nothing value omits the element when written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
        Public Property CompNfse() As tcCompNfse
            Get
                ' Nothing when the response carried no CompNfse, so check it before reading its
                ' members.
                Return Me.compNfseField
            End Get
            Set
                Me.compNfseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapped list: MensagemRetorno items sit inside a ListaMensagemAlertaRetorno element. A
        ''' Nothing array omits the wrapper. An empty wrapper in a response yields an empty array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
         System.Xml.Serialization.XmlArrayItemAttribute("MensagemRetorno", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property ListaMensagemAlertaRetorno() As tcMensagemRetorno()
            Get
                ' Test for Nothing before looping, because an absent wrapper leaves the array
                ' unset.
                Return Me.listaMensagemAlertaRetornoField
            End Get
            Set
                ' Setting Nothing drops the whole wrapper element from the output.
                Me.listaMensagemAlertaRetornoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RecepcionarLoteRpsSincronoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slots follow the service's output order: 0 return text, 1 DataRecebimento, 2 its
        ''' Specified flag, 3 Protocolo, 4 Item. Reordering them breaks every property below.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Expects at least five slots in the order given on the field. A shorter array fails only
        ''' when a missing slot is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Every property of this class repeats this check. Reading any of them after a
                ' failed or cancelled call throws, not just Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Meaningful only when DataRecebimentoSpecified is True. Otherwise it holds Date's default
        ''' value.
        ''' </summary>
        Public ReadOnly Property DataRecebimento() As Date
            Get
                Me.RaiseExceptionIfNecessary
                ' CType from a Nothing slot to Date yields Date's default value instead of
                ' throwing.
                Return CType(Me.results(1),Date)
            End Get
        End Property
        
        ''' <summary>
        ''' XmlSerializer's presence flag for the optional date. Check it before reading
        ''' DataRecebimento.
        ''' </summary>
        Public ReadOnly Property DataRecebimentoSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot converts to False, which reads as the date being absent.
                Return CType(Me.results(2),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property Protocolo() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3. A Nothing slot comes back as Nothing, and any non-string value is
                ' converted to text under Option Strict Off.
                Return CType(Me.results(3),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed Object, so check the runtime type before casting.
        ''' </summary>
        Public ReadOnly Property Item() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 4 is returned with no cast, so callers see exactly the object that was
                ' stored there.
                Return CType(Me.results(4),Object)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nfse.abrasf.org.br")>  _
    Partial Public Class SubstituirNfseEnvioSubstituicaoNfse
        
        ''' <summary>
        ''' Carries a tcPedidoCancelamento and a tcDeclaracaoPrestacaoServico in the same message,
        ''' with Id as an attribute.
        ''' </summary>
        Private pedidoField As tcPedidoCancelamento
        
        ''' <summary>
        ''' Second part of the request. Like Pedido, it is an unqualified child of the
        ''' abrasf-qualified parent element.
        ''' </summary>
        Private rpsField As tcDeclaracaoPrestacaoServico
        
        ''' <summary>
        ''' Backs the Id attribute. A Nothing value omits the attribute from the written element.
        ''' </summary>
        Private idField As String
        
        ''' <summary>
        ''' Unqualified, so Pedido is written without a namespace inside its namespaced parent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Pedido() As tcPedidoCancelamento
            Get
                Return Me.pedidoField
            End Get
            Set
                ' Stored as given. Nothing leaves Pedido out of the request.
                Me.pedidoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unqualified as well, with the same namespace rule as Pedido.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Rps() As tcDeclaracaoPrestacaoServico
            Get
                Return Me.rpsField
            End Get
            Set
                ' Stored as given. Nothing leaves Rps out of the request.
                Me.rpsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' xs:ID attribute. The value must be a valid XML name that does not start with a digit,
        ''' and it must be unique within the document.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                ' The setter stores the value without checking any of the ID rules.
                Me.idField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class SubstituirNfseRespostaRetSubstituicao
        
        ''' <summary>
        ''' The two invoices come back as separate unqualified elements. Only NfseSubstituida also
        ''' carries alert messages.
        ''' </summary>
        Private nfseSubstituidaField As SubstituirNfseRespostaRetSubstituicaoNfseSubstituida
        
        ''' <summary>
        ''' The second invoice of the reply. Like NfseSubstituida, it is Nothing when its element is
        ''' missing.
        ''' </summary>
        Private nfseSubstituidoraField As SubstituirNfseRespostaRetSubstituicaoNfseSubstituidora
        
        ''' <summary>
        ''' Unqualified element. Its type holds an invoice plus an optional alert list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property NfseSubstituida() As SubstituirNfseRespostaRetSubstituicaoNfseSubstituida
            Get
                Return Me.nfseSubstituidaField
            End Get
            Set
                Me.nfseSubstituidaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unqualified element. Its type holds only an invoice.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property NfseSubstituidora() As SubstituirNfseRespostaRetSubstituicaoNfseSubstituidora
            Get
                Return Me.nfseSubstituidoraField
            End Get
            Set
                Me.nfseSubstituidoraField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class SubstituirNfseRespostaRetSubstituicaoNfseSubstituida
        
        ''' <summary>
        ''' Same shape as GerarNfseRespostaListaNfse: one invoice plus an optional wrapped alert
        ''' list.
        ''' </summary>
        Private compNfseField As tcCompNfse
        
        ''' <summary>
        ''' Alert list that belongs to NfseSubstituida. It is Nothing when the wrapper is absent.
        ''' </summary>
        Private listaMensagemAlertaRetornoField() As tcMensagemRetorno
        
        ''' <summary>
        ''' Same mapping as in GerarNfseRespostaListaNfse: one CompNfse element in the abrasf
        ''' namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
        Public Property CompNfse() As tcCompNfse
            Get
                Return Me.compNfseField
            End Get
            Set
                Me.compNfseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The wrapper is qualified with the abrasf namespace, while each MensagemRetorno item
        ''' inside it is unqualified.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
         System.Xml.Serialization.XmlArrayItemAttribute("MensagemRetorno", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property ListaMensagemAlertaRetorno() As tcMensagemRetorno()
            Get
                Return Me.listaMensagemAlertaRetornoField
            End Get
            Set
                Me.listaMensagemAlertaRetornoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class SubstituirNfseRespostaRetSubstituicaoNfseSubstituidora
        
        ''' <summary>
        ''' Holds the invoice alone, with no alert list.
        ''' </summary>
        Private compNfseField As tcCompNfse
        
        ''' <summary>
        ''' CompNfse is qualified with the abrasf namespace. Nothing leaves it out when written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
        Public Property CompNfse() As tcCompNfse
            Get
                Return Me.compNfseField
            End Get
            Set
                Me.compNfseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class EnviarLoteRpsSincronoRespostaListaNfse
        
        ''' <summary>
        ''' Batch response: CompNfse repeats without a wrapper, and alerts come in a wrapped list.
        ''' Either may be Nothing when absent.
        ''' </summary>
        Private compNfseField() As tcCompNfse
        
        ''' <summary>
        ''' A wrapped list, unlike the flattened CompNfse array beside it.
        ''' </summary>
        Private listaMensagemAlertaRetornoField() As tcMensagemRetorno
        
        ''' <summary>
        ''' Flattened: each invoice becomes its own CompNfse element in the abrasf namespace, with
        ''' no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("CompNfse", [Namespace]:="http://nfse.abrasf.org.br")>  _
        Public Property CompNfse() As tcCompNfse()
            Get
                Return Me.compNfseField
            End Get
            Set
                Me.compNfseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapped: a single ListaMensagemAlertaRetorno element holds unqualified MensagemRetorno
        ''' items.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
         System.Xml.Serialization.XmlArrayItemAttribute("MensagemRetorno", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property ListaMensagemAlertaRetorno() As tcMensagemRetorno()
            Get
                Return Me.listaMensagemAlertaRetornoField
            End Get
            Set
                Me.listaMensagemAlertaRetornoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub CancelarNfseCompletedEventHandler(ByVal sender As Object, ByVal e As CancelarNfseCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ConsultarLoteRpsCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarLoteRpsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ConsultarNfseServicoPrestadoCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarNfseServicoPrestadoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ConsultarNfseServicoTomadoCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarNfseServicoTomadoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ConsultarNfsePorFaixaCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarNfsePorFaixaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ConsultarNfsePorRpsCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarNfsePorRpsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub RecepcionarLoteRpsCompletedEventHandler(ByVal sender As Object, ByVal e As RecepcionarLoteRpsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub GerarNfseCompletedEventHandler(ByVal sender As Object, ByVal e As GerarNfseCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub SubstituirNfseCompletedEventHandler(ByVal sender As Object, ByVal e As SubstituirNfseCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub RecepcionarLoteRpsSincronoCompletedEventHandler(ByVal sender As Object, ByVal e As RecepcionarLoteRpsSincronoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CancelarNfseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single slot: index 0 holds the return value that Result reads.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept without a check. Result is the only reader.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws a TargetInvocationException that wraps Error when the call failed, or an
                ' InvalidOperationException when it was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultarLoteRpsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots: 0 for Result and 1 for Item. Reordering them swaps what the two properties
        ''' return.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As SByte
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to SByte converts the boxed value by VB rules. A Nothing slot gives 0, the
                ' text "5" gives 5, and a number outside -128 to 127, such as 200, throws
                ' OverflowException.
                Return CType(Me.results(0),SByte)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property Item() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Item reads slot 1, so the return value must stay in slot 0.
                Return CType(Me.results(1),Object)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultarNfseServicoTomadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single slot holding the return value for Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' Same error check, so a failed call never reaches the index below.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultarNfsePorRpsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single slot holding the return value for Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws for a failed or cancelled call before results is indexed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RecepcionarLoteRpsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots: 0 holds an Object array for Result, and 1 holds an ItemsChoiceType3 array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' A cast only, with no copy or conversion. A Nothing slot returns Nothing, and an
                ' array of a value type throws InvalidCastException.
                Return CType(Me.results(0),Object())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ItemsElementName() As ItemsChoiceType3()
            Get
                ' The error check runs again, so reading ItemsElementName after a failed call
                ' throws even if Result was never read.
                Me.RaiseExceptionIfNecessary
                ' Slot 1 must hold an ItemsChoiceType3 array or Nothing. Any other type throws
                ' InvalidCastException.
                Return CType(Me.results(1),ItemsChoiceType3())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GerarNfseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single slot holding the return value that Result reads.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws for a failed or cancelled call before results is indexed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SubstituirNfseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single slot holding the return value that Result reads.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws for a failed or cancelled call, so the index below is reached only after
                ' success.
                Me.RaiseExceptionIfNecessary
                ' Typed Object, so the caller must test the runtime type before casting to a
                ' response class.
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
End Namespace
