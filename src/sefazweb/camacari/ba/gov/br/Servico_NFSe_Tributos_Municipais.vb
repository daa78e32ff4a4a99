Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace sefazweb.camacari.ba.gov.br

    ''' <summary>
    ''' Holds two child elements, written in declaration order as CodigoMunicipio then Uf. Form
    ''' Unqualified means they carry no namespace even though the type itself belongs to the abrasf
    ''' namespace. DebuggerStepThrough makes the debugger step over these accessors. Serializable
    ''' also permits runtime binary serialization, which only succeeds if every object reachable
    ''' from an instance is serializable as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class tcIdentificacaoOrgaoGerador

        ''' <summary>
        ''' An Integer with no Specified companion, so XmlSerializer always emits the element. An
        ''' instance whose CodigoMunicipio was never assigned serializes as 0 rather than omitting
        ''' it.
        ''' </summary>
        Private codigoMunicipioField As Integer

        ''' <summary>
        ''' When Uf is Nothing the element is left out of the output. An empty string still writes
        ''' an empty Uf element.
        ''' </summary>
        Private ufField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CodigoMunicipio() As Integer
            Get
                Return Me.codigoMunicipioField
            End Get
            Set(ByVal value As Integer)
                Me.codigoMunicipioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Uf() As String
            Get
                Return Me.ufField
            End Get
            Set(ByVal value As String)
                Me.ufField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' All five members are reference types, so any member left as Nothing is omitted instead of
    ''' being written empty. The rest are emitted in property declaration order:
    ''' IdentificacaoPrestador, RazaoSocial, NomeFantasia, Endereco, Contato. Moving a property
    ''' therefore changes the element order in the produced XML, which a schema sequence would
    ''' reject.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class tcDadosPrestador

        Private identificacaoPrestadorField As tcIdentificacaoPrestador

        Private razaoSocialField As String

        Private nomeFantasiaField As String

        Private enderecoField As tcEndereco

        Private contatoField As tcContato

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property IdentificacaoPrestador() As tcIdentificacaoPrestador
            Get
                Return Me.identificacaoPrestadorField
            End Get
            Set(ByVal value As tcIdentificacaoPrestador)
                Me.identificacaoPrestadorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property RazaoSocial() As String
            Get
                Return Me.razaoSocialField
            End Get
            Set(ByVal value As String)
                Me.razaoSocialField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property NomeFantasia() As String
            Get
                Return Me.nomeFantasiaField
            End Get
            Set(ByVal value As String)
                Me.nomeFantasiaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Endereco() As tcEndereco
            Get
                Return Me.enderecoField
            End Get
            Set(ByVal value As tcEndereco)
                Me.enderecoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Contato() As tcContato
            Get
                Return Me.contatoField
            End Get
            Set(ByVal value As tcContato)
                Me.contatoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Groups Decimal amounts. Three of the four amounts use the XmlSerializer Specified pattern,
    ''' so a missing element can be told apart from an explicit zero. ValorLiquidoNfse has no such
    ''' flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class tcValoresNfse

        ''' <summary>
        ''' Example: BaseCalculo = 1500 with BaseCalculoSpecified left False produces no BaseCalculo
        ''' element at all; setting the flag True writes it. After reading XML that lacks the
        ''' element, BaseCalculo is 0 and the flag is False.
        ''' </summary>
        Private baseCalculoField As Decimal

        Private baseCalculoFieldSpecified As Boolean

        Private aliquotaField As Decimal

        Private aliquotaFieldSpecified As Boolean

        Private valorIssField As Decimal

        Private valorIssFieldSpecified As Boolean

        ''' <summary>
        ''' With no Specified companion this amount is always emitted, including as 0 when nothing
        ''' was assigned.
        ''' </summary>
        Private valorLiquidoNfseField As Decimal

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BaseCalculo() As Decimal
            Get
                Return Me.baseCalculoField
            End Get
            Set(ByVal value As Decimal)
                Me.baseCalculoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. The serializer links it to BaseCalculo purely
        ''' because the name is BaseCalculo plus the Specified suffix, so renaming either property
        ''' silently breaks the pairing and changes what gets written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BaseCalculoSpecified() As Boolean
            Get
                Return Me.baseCalculoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.baseCalculoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when AliquotaSpecified is True. The Decimal is passed through as assigned,
        ''' because this class neither rounds it nor checks its range.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Aliquota() As Decimal
            Get
                Return Me.aliquotaField
            End Get
            Set(ByVal value As Decimal)
                Me.aliquotaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AliquotaSpecified() As Boolean
            Get
                Return Me.aliquotaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.aliquotaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Same Specified pairing as BaseCalculo: the ValorIss element appears only when
        ''' ValorIssSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ValorIss() As Decimal
            Get
                Return Me.valorIssField
            End Get
            Set(ByVal value As Decimal)
                Me.valorIssField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorIssSpecified() As Boolean
            Get
                Return Me.valorIssFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.valorIssFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ValorLiquidoNfse() As Decimal
            Get
                Return Me.valorLiquidoNfseField
            End Get
            Set(ByVal value As Decimal)
                Me.valorLiquidoNfseField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Central body of a tcNfse. It carries scalar values, the nested tcValoresNfse,
    ''' tcDadosPrestador, tcIdentificacaoOrgaoGerador and tcDeclaracaoPrestacaoServico objects, and
    ''' an Id attribute. Child elements are emitted in the order the properties are declared, and
    ''' reference members left as Nothing are skipped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class tcInfNfse

        ''' <summary>
        ''' Kept as a String although typed as xsd:nonNegativeInteger, so the digits pass through as
        ''' text. This avoids conversion to a .NET integer type whose range could be exceeded, and
        ''' this class does not check the text's format.
        ''' </summary>
        Private numeroField As String

        Private codigoVerificacaoField As String

        ''' <summary>
        ''' A Date with no Specified flag, so DataEmissao is always serialized as an xsd:dateTime.
        ''' An unassigned value goes out as Date.MinValue (0001-01-01T00:00:00).
        ''' </summary>
        Private dataEmissaoField As Date

        Private nfseSubstituidaField As String

        Private outrasInformacoesField As String

        Private valoresNfseField As tcValoresNfse

        ''' <summary>
        ''' Optional amount. It is serialized only when ValorCreditoSpecified is True, and a read
        ''' sets that flag True only if the element was present.
        ''' </summary>
        Private valorCreditoField As Decimal

        Private valorCreditoFieldSpecified As Boolean

        Private prestadorServicoField As tcDadosPrestador

        Private orgaoGeradorField As tcIdentificacaoOrgaoGerador

        Private declaracaoPrestacaoServicoField As tcDeclaracaoPrestacaoServico

        Private idField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")>  _
        Public Property Numero() As String
            Get
                Return Me.numeroField
            End Get
            Set(ByVal value As String)
                Me.numeroField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CodigoVerificacao() As String
            Get
                Return Me.codigoVerificacaoField
            End Get
            Set(ByVal value As String)
                Me.codigoVerificacaoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DataEmissao() As Date
            Get
                Return Me.dataEmissaoField
            End Get
            Set(ByVal value As Date)
                Me.dataEmissaoField = value
            End Set
        End Property

        ''' <summary>
        ''' Text-held like Numero. When NfseSubstituida is Nothing no element is written, which is
        ''' how a record that replaces nothing is expressed.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")>  _
        Public Property NfseSubstituida() As String
            Get
                Return Me.nfseSubstituidaField
            End Get
            Set(ByVal value As String)
                Me.nfseSubstituidaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property OutrasInformacoes() As String
            Get
                Return Me.outrasInformacoesField
            End Get
            Set(ByVal value As String)
                Me.outrasInformacoesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ValoresNfse() As tcValoresNfse
            Get
                Return Me.valoresNfseField
            End Get
            Set(ByVal value As tcValoresNfse)
                Me.valoresNfseField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ValorCredito() As Decimal
            Get
                Return Me.valorCreditoField
            End Get
            Set(ByVal value As Decimal)
                Me.valorCreditoField = value
            End Set
        End Property

        ''' <summary>
        ''' Pairs with ValorCredito by name and is never written itself. It must be set True
        ''' explicitly after assigning ValorCredito, or the value is dropped on output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorCreditoSpecified() As Boolean
            Get
                Return Me.valorCreditoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.valorCreditoFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property PrestadorServico() As tcDadosPrestador
            Get
                Return Me.prestadorServicoField
            End Get
            Set(ByVal value As tcDadosPrestador)
                Me.prestadorServicoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property OrgaoGerador() As tcIdentificacaoOrgaoGerador
            Get
                Return Me.orgaoGeradorField
            End Get
            Set(ByVal value As tcIdentificacaoOrgaoGerador)
                Me.orgaoGeradorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DeclaracaoPrestacaoServico() As tcDeclaracaoPrestacaoServico
            Get
                Return Me.declaracaoPrestacaoServicoField
            End Get
            Set(ByVal value As tcDeclaracaoPrestacaoServico)
                Me.declaracaoPrestacaoServicoField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute on the element rather than as a child. Its type is xsd:ID, whose
        ''' values are XML names that must be unique within one document. A Nothing Id writes no
        ''' attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Wraps one tcInfNfse, then a Signature sibling, plus a versao attribute. Elements come out as
    ''' InfNfse followed by Signature, and either is omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class tcNfse

        Private infNfseField As tcInfNfse

        Private signatureField As SignatureType

        Private versaoField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property InfNfse() As tcInfNfse
            Get
                Return Me.infNfseField
            End Get
            Set(ByVal value As tcInfNfse)
                Me.infNfseField = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the abrasf children, Signature is qualified in the W3C XML-DSig namespace, so it
        ''' is written with that namespace instead of unqualified. Its content comes entirely from
        ''' SignatureType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set(ByVal value As SignatureType)
                Me.signatureField = value
            End Set
        End Property

        ''' <summary>
        ''' An attribute typed as xsd:token, a string form without leading, trailing or repeated
        ''' internal whitespace. Nothing omits the attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property versao() As String
            Get
                Return Me.versaoField
            End Get
            Set(ByVal value As String)
                Me.versaoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Combines up to three optional children, written in the order Nfse, NfseCancelamento,
    ''' NfseSubstituicao. Any that is Nothing is left out, so a bare tcNfse and one carrying
    ''' cancellation data share this same container.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class tcCompNfse

        Private nfseField As tcNfse

        Private nfseCancelamentoField As tcCancelamentoNfse

        Private nfseSubstituicaoField As tcSubstituicaoNfse

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Nfse() As tcNfse
            Get
                Return Me.nfseField
            End Get
            Set(ByVal value As tcNfse)
                Me.nfseField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property NfseCancelamento() As tcCancelamentoNfse
            Get
                Return Me.nfseCancelamentoField
            End Get
            Set(ByVal value As tcCancelamentoNfse)
                Me.nfseCancelamentoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property NfseSubstituicao() As tcSubstituicaoNfse
            Get
                Return Me.nfseSubstituicaoField
            End Get
            Set(ByVal value As tcSubstituicaoNfse)
                Me.nfseSubstituicaoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same shape as tcNfse: a body element, an XML-DSig Signature and a token versao attribute.
    ''' Here the body is a tcConfirmacaoCancelamento.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class tcCancelamentoNfse

        Private confirmacaoField As tcConfirmacaoCancelamento

        Private signatureField As SignatureType

        Private versaoField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Confirmacao() As tcConfirmacaoCancelamento
            Get
                Return Me.confirmacaoField
            End Get
            Set(ByVal value As tcConfirmacaoCancelamento)
                Me.confirmacaoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set(ByVal value As SignatureType)
                Me.signatureField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property versao() As String
            Get
                Return Me.versaoField
            End Get
            Set(ByVal value As String)
                Me.versaoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds the tcPedidoCancelamento, a timestamp and an xsd:ID Id attribute. The elements are
    ''' written as Pedido then DataHora.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class tcConfirmacaoCancelamento

        Private pedidoField As tcPedidoCancelamento

        ''' <summary>
        ''' Always serialized, since a Date has no Specified flag here. An unset DataHora therefore
        ''' appears as Date.MinValue.
        ''' </summary>
        Private dataHoraField As Date

        Private idField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Pedido() As tcPedidoCancelamento
            Get
                Return Me.pedidoField
            End Get
            Set(ByVal value As tcPedidoCancelamento)
                Me.pedidoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DataHora() As Date
            Get
                Return Me.dataHoraField
            End Get
            Set(ByVal value As Date)
                Me.dataHoraField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Pairs a tcInfPedidoCancelamento with its own XML-DSig Signature. Unlike tcNfse and
    ''' tcCancelamentoNfse it has no versao attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class tcPedidoCancelamento

        Private infPedidoCancelamentoField As tcInfPedidoCancelamento

        Private signatureField As SignatureType

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property InfPedidoCancelamento() As tcInfPedidoCancelamento
            Get
                Return Me.infPedidoCancelamentoField
            End Get
            Set(ByVal value As tcInfPedidoCancelamento)
                Me.infPedidoCancelamentoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set(ByVal value As SignatureType)
                Me.signatureField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identifies the target record through tcIdentificacaoNfse and adds an optional code and an
    ''' xsd:ID Id attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class tcInfPedidoCancelamento

        Private identificacaoNfseField As tcIdentificacaoNfse

        ''' <summary>
        ''' An SByte, which maps to xsd:byte and holds -128 to 127. Reading XML whose
        ''' CodigoCancelamento lies outside that range makes deserialization fail rather than
        ''' truncating the value.
        ''' </summary>
        Private codigoCancelamentoField As SByte

        Private codigoCancelamentoFieldSpecified As Boolean

        Private idField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property IdentificacaoNfse() As tcIdentificacaoNfse
            Get
                Return Me.identificacaoNfseField
            End Get
            Set(ByVal value As tcIdentificacaoNfse)
                Me.identificacaoNfseField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CodigoCancelamento() As SByte
            Get
                Return Me.codigoCancelamentoField
            End Get
            Set(ByVal value As SByte)
                Me.codigoCancelamentoField = value
            End Set
        End Property

        ''' <summary>
        ''' Controls whether CodigoCancelamento is written. Leaving it False omits the element even
        ''' when a non-zero code was assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CodigoCancelamentoSpecified() As Boolean
            Get
                Return Me.codigoCancelamentoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.codigoCancelamentoFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Locates a record by Numero (text-held nonNegativeInteger), CpfCnpj, InscricaoMunicipal and
    ''' CodigoMunicipio, written in that order. CodigoMunicipio, as an Integer, is always emitted,
    ''' while the reference and string members drop out when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class tcIdentificacaoNfse

        Private numeroField As String

        Private cpfCnpjField As tcCpfCnpj

        Private inscricaoMunicipalField As String

        Private codigoMunicipioField As Integer

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")>  _
        Public Property Numero() As String
            Get
                Return Me.numeroField
            End Get
            Set(ByVal value As String)
                Me.numeroField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CpfCnpj() As tcCpfCnpj
            Get
                Return Me.cpfCnpjField
            End Get
            Set(ByVal value As tcCpfCnpj)
                Me.cpfCnpjField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property InscricaoMunicipal() As String
            Get
                Return Me.inscricaoMunicipalField
            End Get
            Set(ByVal value As String)
                Me.inscricaoMunicipalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CodigoMunicipio() As Integer
            Get
                Return Me.codigoMunicipioField
            End Get
            Set(ByVal value As Integer)
                Me.codigoMunicipioField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Three string elements, Codigo, Mensagem and Correcao, each omitted when Nothing. Arrays of
    ''' this type are used by ListaMensagemRetorno and by
    ''' ConsultarLoteRpsRespostaListaNfse.ListaMensagemAlertaRetorno.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class tcMensagemRetorno

        Private codigoField As String

        Private mensagemField As String

        Private correcaoField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set(ByVal value As String)
                Me.codigoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Mensagem() As String
            Get
                Return Me.mensagemField
            End Get
            Set(ByVal value As String)
                Me.mensagemField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Correcao() As String
            Get
                Return Me.correcaoField
            End Get
            Set(ByVal value As String)
                Me.correcaoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Single-child holder whose only content is an optional NfseCancelamento element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class tcRetCancelamento

        Private nfseCancelamentoField As tcCancelamentoNfse

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property NfseCancelamento() As tcCancelamentoNfse
            Get
                Return Me.nfseCancelamentoField
            End Get
            Set(ByVal value As tcCancelamentoNfse)
                Me.nfseCancelamentoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnonymousType maps this class to the unnamed complex type of a top-level element in the
    ''' abrasf namespace, not to a named schema type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class ListaMensagemRetorno

        ''' <summary>
        ''' XmlElement on an array flattens it: each item becomes its own MensagemRetorno element
        ''' directly inside the parent, with no wrapper. Example: two items produce two sibling
        ''' MensagemRetorno elements, and a Nothing array writes none.
        ''' </summary>
        Private mensagemRetornoField() As tcMensagemRetorno

        <System.Xml.Serialization.XmlElementAttribute("MensagemRetorno", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property MensagemRetorno() As tcMensagemRetorno()
            Get
                Return Me.mensagemRetornoField
            End Get
            Set(ByVal value() As tcMensagemRetorno)
                Me.mensagemRetornoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous type with no namespace of its own. Each property therefore names the abrasf
    ''' namespace itself, so the element names and namespaces of the members are set property by
    ''' property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>  _
    Public Class ConsultarLoteRpsRespostaListaNfse

        Private compNfseField() As tcCompNfse

        Private listaMensagemAlertaRetornoField() As tcMensagemRetorno

        ''' <summary>
        ''' Flattened like ListaMensagemRetorno: every tcCompNfse is a separate CompNfse element
        ''' qualified in the abrasf namespace, placed directly in this element before the alert
        ''' list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("CompNfse", [Namespace]:="http://nfse.abrasf.org.br")>  _
        Public Property CompNfse() As tcCompNfse()
            Get
                Return Me.compNfseField
            End Get
            Set(ByVal value() As tcCompNfse)
                Me.compNfseField = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike CompNfse, XmlArray with XmlArrayItem wraps the items. One
        ''' ListaMensagemAlertaRetorno element in the abrasf namespace holds unqualified
        ''' MensagemRetorno children. Example: three items yield one wrapper with three children,
        ''' while a Nothing array writes no wrapper. IsNullable False means items are not written in
        ''' xsi:nil form.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("MensagemRetorno", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False),  _
         System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
        Public Property ListaMensagemAlertaRetorno() As tcMensagemRetorno()
            Get
                Return Me.listaMensagemAlertaRetornoField
            End Get
            Set(ByVal value() As tcMensagemRetorno)
                Me.listaMensagemAlertaRetornoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same layout as ListaMensagemRetorno, and its items even use the same MensagemRetorno element
    ''' name, but they deserialize as tcMensagemRetornoLote. Which item type is produced depends
    ''' only on which of the two classes the caller deserializes into.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://nfse.abrasf.org.br")>  _
    Public Class ListaMensagemRetornoLote

        Private mensagemRetornoField() As tcMensagemRetornoLote

        <System.Xml.Serialization.XmlElementAttribute("MensagemRetorno", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property MensagemRetorno() As tcMensagemRetornoLote()
            Get
                Return Me.mensagemRetornoField
            End Get
            Set(ByVal value() As tcMensagemRetornoLote)
                Me.mensagemRetornoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One page of results: a flattened sequence of CompNfse elements followed by ProximaPagina.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>  _
    Public Class ConsultarNfseServicoPrestadoRespostaListaNfse

        Private compNfseField() As tcCompNfse

        Private proximaPaginaField As String

        <System.Xml.Serialization.XmlElementAttribute("CompNfse", [Namespace]:="http://nfse.abrasf.org.br")>  _
        Public Property CompNfse() As tcCompNfse()
            Get
                Return Me.compNfseField
            End Get
            Set(ByVal value() As tcCompNfse)
                Me.compNfseField = value
            End Set
        End Property

        ''' <summary>
        ''' Text-held nonNegativeInteger. When ProximaPagina is Nothing the element is omitted, so
        ''' an absent element and an empty string are written differently.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")>  _
        Public Property ProximaPagina() As String
            Get
                Return Me.proximaPaginaField
            End Get
            Set(ByVal value As String)
                Me.proximaPaginaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Member for member the same mapping as ConsultarNfseServicoPrestadoRespostaListaNfse:
    ''' flattened CompNfse elements in the abrasf namespace, then an unqualified, text-held
    ''' ProximaPagina.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>  _
    Public Class ConsultarNfseServicoTomadoRespostaListaNfse

        Private compNfseField() As tcCompNfse

        Private proximaPaginaField As String

        <System.Xml.Serialization.XmlElementAttribute("CompNfse", [Namespace]:="http://nfse.abrasf.org.br")>  _
        Public Property CompNfse() As tcCompNfse()
            Get
                Return Me.compNfseField
            End Get
            Set(ByVal value() As tcCompNfse)
                Me.compNfseField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="nonNegativeInteger")>  _
        Public Property ProximaPagina() As String
            Get
                Return Me.proximaPaginaField
            End Get
            Set(ByVal value As String)
                Me.proximaPaginaField = value
            End Set
        End Property
    End Class

End Namespace
