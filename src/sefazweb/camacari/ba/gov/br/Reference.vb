' Models the XML payload for sending a lot of RPS declarations over SOAP, built so XmlSerializer
' can read and write it from attributes alone. Data flows from a cabecalho SOAP header and a
' tcLoteRps root, down through ListaRps, to each tcDeclaracaoPrestacaoServico. Each declaration's
' information block gathers RPS identity, service values, the provider and the taker, and
' tcCpfCnpj is reused for every taxpayer identifier. Every property is a bare field accessor with
' no checks. Value-type members paired with a Specified flag are written only while that flag is
' True, so callers set both together and read the flag after deserializing to tell absent from
' zero.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace sefazweb.camacari.ba.gov.br
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nfse.abrasf.org.br"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://nfse.abrasf.org.br", IsNullable:=false),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654")>  _
    Partial Public Class cabecalho
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' Backs versaoDados, which is serialized as a child element of the schema token type.
        ''' versao below becomes an attribute on the same header element instead, so the output is a
        ''' cabecalho element with a versao attribute wrapping one versaoDados element. When this
        ''' field is Nothing, the element is left out entirely.
        ''' </summary>
        Private versaoDadosField As String
        
        ''' <summary>
        ''' The class derives from SoapHeader, so an instance goes into the message's SOAP Header
        ''' block rather than the Body. The XmlRoot on the class fixes the header element name to
        ''' cabecalho in the schema namespace, and IsNullable False means xsi:nil is never emitted
        ''' for it.
        ''' </summary>
        Private versaoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property versaoDados() As String
            Get
                Return Me.versaoDadosField
            End Get
            Set
                ' The value is stored exactly as passed, with no trimming. Under the token type,
                ' whitespace is collapsed on validation, so "a  b" with two spaces and "a b" are
                ' the same token value. Pass already normalized text if exact matching matters.
                Me.versaoDadosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property versao() As String
            Get
                ' After deserialization this returns Nothing when the header arrived without a
                ' versao attribute.
                Return Me.versaoField
            End Get
            Set
                ' Setting versao to Nothing drops the attribute from the header element. Nothing
                ' here supplies a default, so a header that is never filled carries neither
                ' version.
                Me.versaoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654")>  _
    Partial Public Class tcLoteRps
        
        ''' <summary>
        ''' Held as a String even though the schema type is nonNegativeInteger, so the digits go out
        ''' exactly as assigned. "0007" keeps its leading zeros, and lengths beyond the Integer
        ''' range are preserved. The element is written unqualified, with no namespace, under the
        ''' lot element.
        ''' </summary>
        Private numeroLoteField As String
        
        ''' <summary>
        ''' The lot-level taxpayer identifier reuses tcCpfCnpj, the same type used by the provider
        ''' and taker identifications. One instance therefore holds either a Cnpj or a Cpf element,
        ''' never both. A Nothing reference omits the CpfCnpj element.
        ''' </summary>
        Private cpfCnpjField As tcCpfCnpj
        
        Private inscricaoMunicipalField As String
        
        ''' <summary>
        ''' An Integer with no Specified partner, so QuantidadeRps is always written, as 0 when
        ''' never set. Nothing in the class ties it to ListaRps. A lot holding three declarations
        ''' must also get QuantidadeRps = 3 from the caller, or the two values disagree in the
        ''' output.
        ''' </summary>
        Private quantidadeRpsField As Integer
        
        ''' <summary>
        ''' Serialized as a ListaRps wrapper with one Rps child per array entry; two entries give a
        ''' ListaRps containing two Rps elements. A Nothing array omits the wrapper, while a
        ''' zero-length array still writes an empty ListaRps element. Each entry is a full
        ''' declaration, including its signature.
        ''' </summary>
        Private listaRpsField() As tcDeclaracaoPrestacaoServico
        
        ''' <summary>
        ''' Mapped to the schema ID type, so the value must be an XML name and unique among all ID
        ''' attributes in the document. That includes the Id of every
        ''' tcInfDeclaracaoPrestacaoServico and tcInfRps inside ListaRps. For example, "L1" is a
        ''' legal ID while "1" is not, because a name cannot start with a digit.
        ''' </summary>
        Private idField As String
        
        ''' <summary>
        ''' The lot's own version attribute, separate from the versao carried in the cabecalho
        ''' header. Both are token strings set independently, so keeping them consistent is left to
        ''' the caller.
        ''' </summary>
        Private versaoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property NumeroLote() As String
            Get
                Return Me.numeroLoteField
            End Get
            Set
                ' Nothing in this setter checks that the text consists of digits; whatever string
                ' is given is stored.
                Me.numeroLoteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CpfCnpj() As tcCpfCnpj
            Get
                Return Me.cpfCnpjField
            End Get
            Set
                Me.cpfCnpjField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property InscricaoMunicipal() As String
            Get
                Return Me.inscricaoMunicipalField
            End Get
            Set
                Me.inscricaoMunicipalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property QuantidadeRps() As Integer
            Get
                Return Me.quantidadeRpsField
            End Get
            Set
                ' Any Integer is accepted, including negatives and zero; no range check happens
                ' here.
                Me.quantidadeRpsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Rps", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property ListaRps() As tcDeclaracaoPrestacaoServico()
            Get
                Return Me.listaRpsField
            End Get
            Set
                ' Stores the caller's array reference rather than a copy. Replacing an element of
                ' that array after assignment changes what this lot serializes.
                Me.listaRpsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                ' No check is made here that the value is a legal XML name or unique in the
                ' document; those rules fall to the code that fills the lot.
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property versao() As String
            Get
                Return Me.versaoField
            End Get
            Set
                Me.versaoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654")>  _
    Partial Public Class tcCpfCnpj
        
        ''' <summary>
        ''' Holds the digits of whichever identifier this instance carries. Both the Cnpj and Cpf
        ''' element names map onto this one String. XmlChoiceIdentifier makes the serializer take
        ''' the element name from ItemElementName rather than from the value itself.
        ''' </summary>
        Private itemField As String
        
        ''' <summary>
        ''' Chooses which element name Item is written under. The serializer reads this on output
        ''' and sets it on input, and XmlIgnore keeps it out of the XML itself. Left unset, it keeps
        ''' the enum's zero value, so assign it every time Item is assigned; otherwise the digits go
        ''' out under whichever element that default names.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Cnpj", GetType(String), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("Cpf", GetType(String), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As String
            Get
                ' After deserialization this returns the text of whichever of Cnpj or Cpf was
                ' present. The string alone does not say which, so check ItemElementName.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType
            Get
                Return Me.itemElementNameField
            End Get
            Set
                ' Changing only this value after Item is set switches the element name on the next
                ' serialization while keeping the same digits.
                Me.itemElementNameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654")>  _
    Partial Public Class tcDeclaracaoPrestacaoServico
        
        ''' <summary>
        ''' The declaration's data block, serialized as an unqualified InfDeclaracaoPrestacaoServico
        ''' element placed before the Signature element. A Nothing reference omits it.
        ''' </summary>
        Private infDeclaracaoPrestacaoServicoField As tcInfDeclaracaoPrestacaoServico
        
        ''' <summary>
        ''' Written as a Signature element in the XML-DSig namespace rather than the schema
        ''' namespace used by the other types. It carries that namespace while sibling elements stay
        ''' unqualified. When Nothing, no Signature element is written.
        ''' </summary>
        Private signatureField As SignatureType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property InfDeclaracaoPrestacaoServico() As tcInfDeclaracaoPrestacaoServico
            Get
                Return Me.infDeclaracaoPrestacaoServicoField
            End Get
            Set
                Me.infDeclaracaoPrestacaoServicoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                ' Nothing here links the signature to the data block. Changing
                ' InfDeclaracaoPrestacaoServico after assigning a signature leaves this value as
                ' it was.
                Me.signatureField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654")>  _
    Partial Public Class tcInfDeclaracaoPrestacaoServico
        
        ''' <summary>
        ''' RPS identity and issue data for this declaration, serialized as an unqualified Rps
        ''' element. This Rps is a single tcInfRps, unlike the Rps items of tcLoteRps.ListaRps,
        ''' which are whole declarations.
        ''' </summary>
        Private rpsField As tcInfRps
        
        ''' <summary>
        ''' A Date with no Specified partner, so Competencia is always written. The date DataType
        ''' makes the serializer emit only the calendar part, in yyyy-MM-dd form, and drop the time
        ''' of day. An unset field writes the calendar date of DateTime.MinValue.
        ''' </summary>
        Private competenciaField As Date
        
        Private servicoField As tcDadosServico
        
        Private prestadorField As tcIdentificacaoPrestador
        
        Private tomadorField As tcDadosTomador
        
        Private intermediarioField As tcDadosIntermediario
        
        Private construcaoCivilField As tcDadosConstrucaoCivil
        
        ''' <summary>
        ''' An optional code: the serializer writes RegimeEspecialTributacao only while
        ''' regimeEspecialTributacaoFieldSpecified is True. Setting the value alone, for example to
        ''' 3, writes nothing; setting both the value and the flag writes the element with 3. On
        ''' reading, the flag becomes True only when the element was present.
        ''' </summary>
        Private regimeEspecialTributacaoField As SByte
        
        Private regimeEspecialTributacaoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike the regime code, this SByte has no Specified flag, so the element is always
        ''' written, as 0 when never assigned. SByte limits values to -128 through 127.
        ''' </summary>
        Private optanteSimplesNacionalField As SByte
        
        ''' <summary>
        ''' Always written, like OptanteSimplesNacional, with 0 as the unassigned value.
        ''' </summary>
        Private incentivoFiscalField As SByte
        
        ''' <summary>
        ''' ID-typed attribute for the information block. It must differ from the lot Id and from
        ''' the inner Rps Id, because the schema ID type requires uniqueness across the whole
        ''' document.
        ''' </summary>
        Private idField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Rps() As tcInfRps
            Get
                Return Me.rpsField
            End Get
            Set
                Me.rpsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Competencia() As Date
            Get
                Return Me.competenciaField
            End Get
            Set
                Me.competenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Servico() As tcDadosServico
            Get
                Return Me.servicoField
            End Get
            Set
                Me.servicoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Prestador() As tcIdentificacaoPrestador
            Get
                Return Me.prestadorField
            End Get
            Set
                Me.prestadorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Tomador() As tcDadosTomador
            Get
                Return Me.tomadorField
            End Get
            Set
                Me.tomadorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Intermediario() As tcDadosIntermediario
            Get
                Return Me.intermediarioField
            End Get
            Set
                Me.intermediarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ConstrucaoCivil() As tcDadosConstrucaoCivil
            Get
                Return Me.construcaoCivilField
            End Get
            Set
                Me.construcaoCivilField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property RegimeEspecialTributacao() As SByte
            Get
                Return Me.regimeEspecialTributacaoField
            End Get
            Set
                ' Storing a value here does not touch RegimeEspecialTributacaoSpecified; the two
                ' setters are independent.
                Me.regimeEspecialTributacaoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegimeEspecialTributacaoSpecified() As Boolean
            Get
                Return Me.regimeEspecialTributacaoFieldSpecified
            End Get
            Set
                ' Setting the flag to True while the value is still unassigned writes the element
                ' with 0.
                Me.regimeEspecialTributacaoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property OptanteSimplesNacional() As SByte
            Get
                Return Me.optanteSimplesNacionalField
            End Get
            Set
                Me.optanteSimplesNacionalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property IncentivoFiscal() As SByte
            Get
                Return Me.incentivoFiscalField
            End Get
            Set
                Me.incentivoFiscalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654")>  _
    Partial Public Class tcInfRps
        
        Private identificacaoRpsField As tcIdentificacaoRps
        
        ''' <summary>
        ''' The issue date is handled like Competencia: always written, calendar date only, time of
        ''' day discarded. Two values that differ only in time therefore produce identical XML.
        ''' </summary>
        Private dataEmissaoField As Date
        
        ''' <summary>
        ''' A status code stored as an SByte and always written. The class applies no list of
        ''' allowed codes.
        ''' </summary>
        Private statusField As SByte
        
        ''' <summary>
        ''' Uses the same tcIdentificacaoRps type as IdentificacaoRps, so a replaced RPS is
        ''' described by the same Numero, Serie and Tipo trio. Left as Nothing, no RpsSubstituido
        ''' element appears.
        ''' </summary>
        Private rpsSubstituidoField As tcIdentificacaoRps
        
        ''' <summary>
        ''' Another ID attribute. In a lot with two declarations there are up to five ID values in
        ''' play, counting the lot itself, and all that are set must be distinct. An Id left as
        ''' Nothing is simply omitted.
        ''' </summary>
        Private idField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property IdentificacaoRps() As tcIdentificacaoRps
            Get
                Return Me.identificacaoRpsField
            End Get
            Set
                Me.identificacaoRpsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DataEmissao() As Date
            Get
                Return Me.dataEmissaoField
            End Get
            Set
                Me.dataEmissaoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Status() As SByte
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property RpsSubstituido() As tcIdentificacaoRps
            Get
                Return Me.rpsSubstituidoField
            End Get
            Set
                Me.rpsSubstituidoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654")>  _
    Partial Public Class tcIdentificacaoRps
        
        ''' <summary>
        ''' Numero uses the same String-for-nonNegativeInteger mapping as NumeroLote, so "00012"
        ''' keeps its zeros in the output. No numeric parsing happens in this class.
        ''' </summary>
        Private numeroField As String
        
        ''' <summary>
        ''' A plain String with no DataType, so it is written as text exactly as given. Nothing
        ''' omits the Serie element.
        ''' </summary>
        Private serieField As String
        
        ''' <summary>
        ''' Tipo is an SByte with no Specified flag and is always written, as 0 when unset.
        ''' </summary>
        Private tipoField As SByte
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Serie() As String
            Get
                Return Me.serieField
            End Get
            Set
                Me.serieField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Tipo() As SByte
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654")>  _
    Partial Public Class tcDadosServico
        
        ''' <summary>
        ''' The amounts block for the service, serialized as a Valores element ahead of the other
        ''' service fields. Inside it, ValorServicos is the only amount with no Specified flag.
        ''' </summary>
        Private valoresField As tcValoresDeclaracaoServico
        
        ''' <summary>
        ''' Always written, with 0 when unset. Its companion ResponsavelRetencao is written only
        ''' when its own flag is set, and nothing here makes one depend on the other.
        ''' </summary>
        Private issRetidoField As SByte
        
        Private responsavelRetencaoField As SByte
        
        ''' <summary>
        ''' Gate for ResponsavelRetencao. It is False by default, so a new tcDadosServico carries no
        ''' ResponsavelRetencao element, even after a value is assigned, until this is set True.
        ''' </summary>
        Private responsavelRetencaoFieldSpecified As Boolean
        
        ''' <summary>
        ''' A String, so a list item code keeps any punctuation or leading zeros it is given.
        ''' Nothing omits the element.
        ''' </summary>
        Private itemListaServicoField As String
        
        Private codigoCnaeField As Integer
        
        ''' <summary>
        ''' Gate for CodigoCnae. An Integer code such as 123 is written only when this is True.
        ''' After reading, True means the element was present, which tells an absent code apart from
        ''' an explicit 0.
        ''' </summary>
        Private codigoCnaeFieldSpecified As Boolean
        
        Private codigoTributacaoMunicipioField As String
        
        Private discriminacaoField As String
        
        ''' <summary>
        ''' Always written, with no Specified flag, unlike tcEndereco.CodigoMunicipio, which is
        ''' optional. An unset instance therefore sends 0 as this code.
        ''' </summary>
        Private codigoMunicipioField As Integer
        
        ''' <summary>
        ''' A String rather than an Integer, so Nothing omits CodigoPais entirely.
        ''' </summary>
        Private codigoPaisField As String
        
        ''' <summary>
        ''' An SByte that is always written, 0 when unset, and independent of IssRetido.
        ''' </summary>
        Private exigibilidadeISSField As SByte
        
        Private municipioIncidenciaField As Integer
        
        ''' <summary>
        ''' Gate for MunicipioIncidencia, so that element appears only when this is True. Compare
        ''' CodigoMunicipio above, which is always sent.
        ''' </summary>
        Private municipioIncidenciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' An optional String, written when not Nothing and omitted otherwise. It has no link to
        ''' ExigibilidadeISS.
        ''' </summary>
        Private numeroProcessoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Valores() As tcValoresDeclaracaoServico
            Get
                Return Me.valoresField
            End Get
            Set
                Me.valoresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property IssRetido() As SByte
            Get
                Return Me.issRetidoField
            End Get
            Set
                Me.issRetidoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ResponsavelRetencao() As SByte
            Get
                Return Me.responsavelRetencaoField
            End Get
            Set
                Me.responsavelRetencaoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ResponsavelRetencaoSpecified() As Boolean
            Get
                Return Me.responsavelRetencaoFieldSpecified
            End Get
            Set
                Me.responsavelRetencaoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ItemListaServico() As String
            Get
                Return Me.itemListaServicoField
            End Get
            Set
                Me.itemListaServicoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CodigoCnae() As Integer
            Get
                Return Me.codigoCnaeField
            End Get
            Set
                Me.codigoCnaeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CodigoCnaeSpecified() As Boolean
            Get
                Return Me.codigoCnaeFieldSpecified
            End Get
            Set
                Me.codigoCnaeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CodigoTributacaoMunicipio() As String
            Get
                Return Me.codigoTributacaoMunicipioField
            End Get
            Set
                Me.codigoTributacaoMunicipioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Discriminacao() As String
            Get
                Return Me.discriminacaoField
            End Get
            Set
                Me.discriminacaoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CodigoMunicipio() As Integer
            Get
                Return Me.codigoMunicipioField
            End Get
            Set
                Me.codigoMunicipioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CodigoPais() As String
            Get
                Return Me.codigoPaisField
            End Get
            Set
                Me.codigoPaisField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ExigibilidadeISS() As SByte
            Get
                Return Me.exigibilidadeISSField
            End Get
            Set
                Me.exigibilidadeISSField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property MunicipioIncidencia() As Integer
            Get
                Return Me.municipioIncidenciaField
            End Get
            Set
                Me.municipioIncidenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MunicipioIncidenciaSpecified() As Boolean
            Get
                Return Me.municipioIncidenciaFieldSpecified
            End Get
            Set
                Me.municipioIncidenciaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property NumeroProcesso() As String
            Get
                Return Me.numeroProcessoField
            End Get
            Set
                Me.numeroProcessoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654")>  _
    Partial Public Class tcValoresDeclaracaoServico
        
        ''' <summary>
        ''' The one amount in this block with no Specified flag, so ValorServicos is always written,
        ''' as 0 when unset. Decimals are written with the invariant culture and keep their scale:
        ''' 1500.5 is written as 1500.5, and a value assigned as 10.50D as 10.50.
        ''' </summary>
        Private valorServicosField As Decimal
        
        Private valorDeducoesField As Decimal
        
        ''' <summary>
        ''' Every other amount follows this pattern: the Decimal and its Specified flag are separate
        ''' fields, and the element is emitted only while the flag is True. Assigning ValorDeducoes
        ''' = 200 alone produces no ValorDeducoes element. Setting ValorDeducoesSpecified = True as
        ''' well writes 200.
        ''' </summary>
        Private valorDeducoesFieldSpecified As Boolean
        
        ''' <summary>
        ''' PIS, COFINS, INSS, IR, CSLL and other retentions each have their own flag. A
        ''' deserialized instance reports True only for the amounts that were present, so summing
        ''' fields without checking flags treats absent amounts as 0.
        ''' </summary>
        Private valorPisField As Decimal
        
        Private valorPisFieldSpecified As Boolean
        
        Private valorCofinsField As Decimal
        
        Private valorCofinsFieldSpecified As Boolean
        
        Private valorInssField As Decimal
        
        Private valorInssFieldSpecified As Boolean
        
        Private valorIrField As Decimal
        
        Private valorIrFieldSpecified As Boolean
        
        Private valorCsllField As Decimal
        
        Private valorCsllFieldSpecified As Boolean
        
        Private outrasRetencoesField As Decimal
        
        Private outrasRetencoesFieldSpecified As Boolean
        
        ''' <summary>
        ''' No arithmetic happens in this class: ValorIss is not derived from ValorServicos,
        ''' ValorDeducoes or Aliquota. Assigning ValorServicos 1000 and an Aliquota leaves ValorIss
        ''' at 0 with its flag False, so no ValorIss element is written until the caller computes
        ''' and sets both.
        ''' </summary>
        Private valorIssField As Decimal
        
        Private valorIssFieldSpecified As Boolean
        
        ''' <summary>
        ''' Aliquota is stored as a bare Decimal with no scaling. Whatever number is assigned is
        ''' written unchanged, so any unit the receiver expects must be applied before assignment.
        ''' </summary>
        Private aliquotaField As Decimal
        
        Private aliquotaFieldSpecified As Boolean
        
        ''' <summary>
        ''' The unconditional discount is optional like the other amounts and has no link in code to
        ''' DescontoCondicionado. Both, either or neither may be written, depending on their flags.
        ''' </summary>
        Private descontoIncondicionadoField As Decimal
        
        Private descontoIncondicionadoFieldSpecified As Boolean
        
        Private descontoCondicionadoField As Decimal
        
        Private descontoCondicionadoFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ValorServicos() As Decimal
            Get
                Return Me.valorServicosField
            End Get
            Set
                Me.valorServicosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ValorDeducoes() As Decimal
            Get
                Return Me.valorDeducoesField
            End Get
            Set
                ' Stores the amount only; ValorDeducoesSpecified stays as it was. Resetting the
                ' amount to 0 while the flag is True still writes a 0 element.
                Me.valorDeducoesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorDeducoesSpecified() As Boolean
            Get
                Return Me.valorDeducoesFieldSpecified
            End Get
            Set
                ' Setting this to False removes a previously present amount from the output. The
                ' stored Decimal is left untouched and reappears if the flag is set True again.
                Me.valorDeducoesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ValorPis() As Decimal
            Get
                Return Me.valorPisField
            End Get
            Set
                Me.valorPisField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorPisSpecified() As Boolean
            Get
                Return Me.valorPisFieldSpecified
            End Get
            Set
                Me.valorPisFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ValorCofins() As Decimal
            Get
                Return Me.valorCofinsField
            End Get
            Set
                Me.valorCofinsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorCofinsSpecified() As Boolean
            Get
                Return Me.valorCofinsFieldSpecified
            End Get
            Set
                Me.valorCofinsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ValorInss() As Decimal
            Get
                Return Me.valorInssField
            End Get
            Set
                Me.valorInssField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorInssSpecified() As Boolean
            Get
                Return Me.valorInssFieldSpecified
            End Get
            Set
                Me.valorInssFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ValorIr() As Decimal
            Get
                Return Me.valorIrField
            End Get
            Set
                Me.valorIrField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorIrSpecified() As Boolean
            Get
                Return Me.valorIrFieldSpecified
            End Get
            Set
                Me.valorIrFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ValorCsll() As Decimal
            Get
                Return Me.valorCsllField
            End Get
            Set
                Me.valorCsllField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorCsllSpecified() As Boolean
            Get
                Return Me.valorCsllFieldSpecified
            End Get
            Set
                Me.valorCsllFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property OutrasRetencoes() As Decimal
            Get
                Return Me.outrasRetencoesField
            End Get
            Set
                Me.outrasRetencoesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OutrasRetencoesSpecified() As Boolean
            Get
                Return Me.outrasRetencoesFieldSpecified
            End Get
            Set
                Me.outrasRetencoesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ValorIss() As Decimal
            Get
                Return Me.valorIssField
            End Get
            Set
                Me.valorIssField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorIssSpecified() As Boolean
            Get
                Return Me.valorIssFieldSpecified
            End Get
            Set
                Me.valorIssFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Aliquota() As Decimal
            Get
                Return Me.aliquotaField
            End Get
            Set
                Me.aliquotaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AliquotaSpecified() As Boolean
            Get
                Return Me.aliquotaFieldSpecified
            End Get
            Set
                Me.aliquotaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DescontoIncondicionado() As Decimal
            Get
                Return Me.descontoIncondicionadoField
            End Get
            Set
                Me.descontoIncondicionadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DescontoIncondicionadoSpecified() As Boolean
            Get
                Return Me.descontoIncondicionadoFieldSpecified
            End Get
            Set
                Me.descontoIncondicionadoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DescontoCondicionado() As Decimal
            Get
                Return Me.descontoCondicionadoField
            End Get
            Set
                Me.descontoCondicionadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DescontoCondicionadoSpecified() As Boolean
            Get
                Return Me.descontoCondicionadoFieldSpecified
            End Get
            Set
                Me.descontoCondicionadoFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654")>  _
    Partial Public Class tcIdentificacaoPrestador
        
        ''' <summary>
        ''' Provider identification uses the same tcCpfCnpj choice type as the lot and the taker, so
        ''' the one-of-Cnpj-or-Cpf rule applies here too. Nothing omits CpfCnpj.
        ''' </summary>
        Private cpfCnpjField As tcCpfCnpj
        
        ''' <summary>
        ''' A plain String with no DataType. It is kept separately from the lot-level
        ''' InscricaoMunicipal, so the two can hold different values.
        ''' </summary>
        Private inscricaoMunicipalField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CpfCnpj() As tcCpfCnpj
            Get
                Return Me.cpfCnpjField
            End Get
            Set
                Me.cpfCnpjField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property InscricaoMunicipal() As String
            Get
                Return Me.inscricaoMunicipalField
            End Get
            Set
                Me.inscricaoMunicipalField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654")>  _
    Partial Public Class tcDadosTomador
        
        ''' <summary>
        ''' Taker identity, serialized as an IdentificacaoTomador element. A Nothing reference omits
        ''' it, while RazaoSocial, Endereco and Contato can still be written.
        ''' </summary>
        Private identificacaoTomadorField As tcIdentificacaoTomador
        
        ''' <summary>
        ''' Written as text exactly as given; Nothing omits RazaoSocial.
        ''' </summary>
        Private razaoSocialField As String
        
        ''' <summary>
        ''' The address block. tcEndereco also has a property named Endereco, so the output nests an
        ''' Endereco element inside another Endereco element, with the inner one holding the street
        ''' text.
        ''' </summary>
        Private enderecoField As tcEndereco
        
        ''' <summary>
        ''' The contact block, typed as tcContato. Like the other reference members, it is written
        ''' only when not Nothing.
        ''' </summary>
        Private contatoField As tcContato
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property IdentificacaoTomador() As tcIdentificacaoTomador
            Get
                Return Me.identificacaoTomadorField
            End Get
            Set
                Me.identificacaoTomadorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property RazaoSocial() As String
            Get
                Return Me.razaoSocialField
            End Get
            Set
                Me.razaoSocialField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Endereco() As tcEndereco
            Get
                Return Me.enderecoField
            End Get
            Set
                Me.enderecoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Contato() As tcContato
            Get
                Return Me.contatoField
            End Get
            Set
                Me.contatoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654")>  _
    Partial Public Class tcIdentificacaoTomador
        
        ''' <summary>
        ''' Same field layout as tcIdentificacaoPrestador, but a separate type, so a change to one
        ''' does not carry over to the other.
        ''' </summary>
        Private cpfCnpjField As tcCpfCnpj
        
        Private inscricaoMunicipalField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CpfCnpj() As tcCpfCnpj
            Get
                Return Me.cpfCnpjField
            End Get
            Set
                Me.cpfCnpjField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property InscricaoMunicipal() As String
            Get
                Return Me.inscricaoMunicipalField
            End Get
            Set
                Me.inscricaoMunicipalField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654")>  _
    Partial Public Class tcEndereco
        
        Private enderecoField As String
        
        Private numeroField As String
        
        Private complementoField As String
        
        Private bairroField As String
        
        Private codigoMunicipioField As Integer
        
        ''' <summary>
        ''' Optional here, unlike tcDadosServico.CodigoMunicipio: the code is written only while
        ''' this flag is True. An address built with only a street and Cep carries no
        ''' CodigoMunicipio element.
        ''' </summary>
        Private codigoMunicipioFieldSpecified As Boolean
        
        ''' <summary>
        ''' A free String with no length or case check, so the value is written exactly as assigned.
        ''' </summary>
        Private ufField As String
        
        Private codigoPaisField As String
        
        ''' <summary>
        ''' Held as a String so leading zeros survive; "01234567" stays eight characters rather than
        ''' becoming a number. Nothing omits Cep.
        ''' </summary>
        Private cepField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Endereco() As String
            Get
                Return Me.enderecoField
            End Get
            Set
                Me.enderecoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Complemento() As String
            Get
                Return Me.complementoField
            End Get
            Set
                Me.complementoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Bairro() As String
            Get
                Return Me.bairroField
            End Get
            Set
                Me.bairroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CodigoMunicipio() As Integer
            Get
                Return Me.codigoMunicipioField
            End Get
            Set
                ' Assigning a code does not set CodigoMunicipioSpecified; both are needed for the
                ' element to appear.
                Me.codigoMunicipioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CodigoMunicipioSpecified() As Boolean
            Get
                Return Me.codigoMunicipioFieldSpecified
            End Get
            Set
                ' True with no code assigned writes CodigoMunicipio as 0.
                Me.codigoMunicipioFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Uf() As String
            Get
                Return Me.ufField
            End Get
            Set
                Me.ufField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CodigoPais() As String
            Get
                Return Me.codigoPaisField
            End Get
            Set
                Me.codigoPaisField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Cep() As String
            Get
                Return Me.cepField
            End Get
            Set
                Me.cepField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
    Partial Public Class SignatureType
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Partial Public Class tcContato
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Partial Public Class tcDadosConstrucaoCivil
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Partial Public Class tcDadosIntermediario
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Partial Public Class tcIdentificacaoConsulente
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Partial Public Class tcIdentificacaoIntermediario
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Partial Public Class tcMensagemRetornoLote
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nfse.abrasf.org.br")>  _
    Partial Public Class tcSubstituicaoNfse
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nfse.abrasf.org.br")>  _
    Partial Public Class ConsultarNfseServicoPrestadoEnvioPeriodoEmissao
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nfse.abrasf.org.br")>  _
    Partial Public Class ConsultarNfseServicoPrestadoEnvioPeriodoCompetencia
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nfse.abrasf.org.br")>  _
    Partial Public Class ConsultarNfseServicoTomadoEnvioPeriodoEmissao
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nfse.abrasf.org.br")>  _
    Partial Public Class ConsultarNfseServicoTomadoEnvioPeriodoCompetencia
    End Class
    
End Namespace
