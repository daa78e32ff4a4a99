' Defines the enums XmlSerializer uses as choice identifiers, which tell it which element name to
' write or expect for a member that can hold one of several element types. IncludeInSchema:=False
' keeps them out of any generated schema, because they only drive the mapping. Two serve the XML
' digital signature namespace and two serve the invoice schema namespace.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace sefazweb.camacari.ba.gov.br
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://nfse.abrasf.org.br", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType
        
        ''' <summary>
        ''' Selects whether the identifier is serialized as a Cnpj or a Cpf element; the serializer
        ''' matches the XmlEnum text, not the member name.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute(":Cnpj")>  _
        Cnpj
        
        <System.Xml.Serialization.XmlEnumAttribute(":Cpf")>  _
        Cpf
    End Enum
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute()>  _
    Public Enum ItemsChoiceType
        
        ''' <summary>
        ''' "##any:" maps this member to an arbitrary element from any namespace; the X509 members
        ''' below have no XmlEnumAttribute, so their member names are the element names matched.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        X509CRL
        
        X509Certificate
        
        X509IssuerSerial
        
        X509SKI
        
        X509SubjectName
    End Enum
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute()>  _
    Public Enum ItemsChoiceType2
        
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        KeyName
        
        KeyValue
        
        MgmtData
        
        PGPData
        
        RetrievalMethod
        
        SPKIData
        
        X509Data
    End Enum
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://nfse.abrasf.org.br", IncludeInSchema:=false),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3654"),  _
     System.SerializableAttribute()>  _
    Public Enum ItemsChoiceType3
        
        <System.Xml.Serialization.XmlEnumAttribute(":DataRecebimento")>  _
        DataRecebimento
        
        <System.Xml.Serialization.XmlEnumAttribute(":NumeroLote")>  _
        NumeroLote
        
        <System.Xml.Serialization.XmlEnumAttribute(":Protocolo")>  _
        Protocolo
        
        ''' <summary>
        ''' This member has no XmlEnumAttribute, so its member name is used as is, unlike the three
        ''' colon-prefixed values above it.
        ''' </summary>
        ListaMensagemRetorno
    End Enum
    
End Namespace
