Imports System.Text
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Schema
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Diagnostics

''' <summary>
''' Signs XML with the certificate from the injected selector and leaves its results in public
''' fields: xmlSigned holds the signed text and msgError the last failure message. cidade must be
''' set before signing, because SignDoc picks the signature layout from it.
''' </summary>
Public Class XmlSigner
    Private CertSelector As CertificateSelector
    ''' <summary>
    ''' Written by Sign, SignFromFile and AssinarXML only on success, so after a failure it still
    ''' holds the previous result.
    ''' </summary>
    Public xmlSigned As String
    Public msgError As String
    ''' <summary>
    ''' Compared in SignDoc against exact uppercase codes such as SSA, SP, DF and FEIRA; any other
    ''' value gets the default layout.
    ''' </summary>
    Public cidade As String
    Public isHomologacao As Boolean

    Public Sub New(ByVal CertSelector As CertificateSelector)
        Me.CertSelector = CertSelector
    End Sub

    ''' <summary>
    ''' Parses the XML text and delegates to SignDoc; Uri is a tag name, not a reference URI. Any
    ''' exception, from parsing or from signing, becomes False with its message in msgError.
    ''' </summary>
    Public Function Sign(ByVal xml As String, ByVal Uri As String) As Boolean
        Try
            Dim doc As New XmlDocument()
            Dim reader As New XmlTextReader(New StringReader(xml))
            ' With no resolver, DTDs or external entities referenced by the input are not fetched
            ' during Load.
            reader.XmlResolver = Nothing
            Debug.Print(xml)
            'Formata o xml
            doc.PreserveWhitespace = False
            ' Whitespace-only text between elements is discarded at load, so the signature is
            ' computed over the compact form and the output contains that form. Re-indenting the
            ' result afterwards would change signed content.
            doc.Load(reader)
            Return SignDoc(doc, Uri)
        Catch ex As Exception
            Debug.Print("passou3")
            msgError = ex.Message
            Return False
        End Try
    End Function

    Public Function SignFromFile(ByVal xmlFile As String, ByVal Uri As String) As Boolean
        Try
            Dim doc As New XmlDocument()
            ' Same as Sign but reads from a file path; the Using block closes the reader even if
            ' Load throws.
            Using reader As New XmlTextReader(xmlFile)
                reader.XmlResolver = Nothing
                doc.PreserveWhitespace = False
                doc.Load(reader)
                reader.Close()
            End Using
            Return SignDoc(doc, Uri)
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' For every element whose tag equals Uri, builds an enveloped XMLDSig signature and appends it
    ''' to that element's parent, after the element. It then rewrites the XML declaration and stores
    ''' the text in xmlSigned. Exceptions are not caught here; Sign and SignFromFile convert them
    ''' into msgError.
    ''' </summary>
    Private Function SignDoc(ByVal doc As XmlDocument, ByVal Uri As String) As Boolean
        ' The certificate is fetched once and reused for every element signed in this call.
        Dim cert As X509Certificate2 = CertSelector.GetCertificate()
        ' Create the Signed Xml class 
        Dim attributes As XmlAttributeCollection
        Dim elems As XmlNodeList = doc.GetElementsByTagName(Uri)
        Dim el As XmlElement
        'variavel para receber o valor do indicador de assinatura
        Dim assinatura As String = ""

        ' When cidade is FEIRA no element is signed at all; only the declaration rewrite below is
        ' applied.
        If cidade <> "FEIRA" Then
            For Each el In elems
                Dim attr As XmlAttribute
                Dim reference As New Reference
                Dim signer As SignedXml

                ' Parâmetros transferido para variável "Uri" através do método "XmlSigner.Sign(tag, "InfRps").Trim()" 

                attributes = el.Attributes
                ' The first attribute named id, in any letter case, decides the reference. For
                ' example, an element with Id="rps1" gets the reference URI "#rps1".
                For Each attr In attributes
                    If attr.Name.ToLower() = "id" Then
                        assinatura = attr.InnerText
                        Debug.Print(assinatura)
                        reference.Uri = "#" & assinatura
                        Exit For
                    End If
                Next
                ' Without an id attribute the reference URI becomes empty, which under XMLDSig
                ' means the whole containing document is digested.
                If String.IsNullOrEmpty(reference.Uri) Then
                    reference.Uri = ""
                End If

                ' Create a new SignedXml object. 
                signer = New SignedXml(el)

                ' Add the key to the SignedXml document  
                signer.SigningKey = cert.PrivateKey


                ' KeyInfo always carries the X509 certificate; for SSA it also carries the subject
                ' name and the RSA key value.
                Dim ki As New KeyInfo()

                Dim kcdata As New KeyInfoX509Data(cert)
                If cidade = "SSA" Then
                    kcdata.AddSubjectName(cert.SubjectName.Name.ToString)
                End If

                ki.AddClause(kcdata)
                If cidade = "SSA" Then
                    Dim rsaKeyValue As New RSAKeyValue(cert.PrivateKey)
                    ki.AddClause(rsaKeyValue)
                End If

                signer.KeyInfo = ki

                ' The enveloped transform removes the Signature element from the digested content.
                ' SP, DF and FEIRA additionally apply inclusive canonicalization to the reference.
                reference.AddTransform(New XmlDsigEnvelopedSignatureTransform())
                If cidade = "SP" Or cidade = "DF" Or cidade = "FEIRA" Then
                    reference.AddTransform(New XmlDsigC14NTransform)
                End If

                ' SignedInfo is canonicalized without comments for SP, DF and FEIRA, and with
                ' comments for every other cidade value.
                If (cidade = "SP") Or (cidade = "DF") Or (cidade = "FEIRA") Then
                    signer.SignedInfo.CanonicalizationMethod = "http://www.w3.org/TR/2001/REC-xml-c14n-20010315"
                Else
                    signer.SignedInfo.CanonicalizationMethod = "http://www.w3.org/TR/2001/REC-xml-c14n-20010315#WithComments"
                End If

                ' Add the reference to the SignedXml object. 
                signer.AddReference(reference)

                ' Compute the signature. 
                signer.ComputeSignature()

                ' Get the XML representation of the signature. 
                Dim xmlDigitalSignature As XmlElement = signer.GetXml()

                ' Insert the digital signature into the document. 
                el.ParentNode.AppendChild(doc.ImportNode(xmlDigitalSignature, True))
            Next
        End If
        ' --------------------------------------------------------------------------------------------------------------------------------------------------------- 
        ' Correção do documento para retirar a declaração de codificação 
        ' --------------------------------------------------------------------------------------------------------------------------------------------------------- 
        If TypeOf (doc.FirstChild) Is XmlDeclaration Then
            ' Any existing declaration is dropped and a fresh one is added after signing. A
            ' declaration is not part of canonicalized content, so this does not invalidate the
            ' signatures just computed.
            doc.RemoveChild(doc.FirstChild)
        End If

        ' --------------------------------------------------------------------------------------------------------------------------------------------------------- 
        'Ticket 9133 - adição do encoding UTF-8 
        Dim cabecalho As XmlDeclaration 
        ' Declares version 1.0 and UTF-8 with no standalone attribute, and places it before the
        ' root element.
        cabecalho = doc.CreateXmlDeclaration("1.0", "UTF-8", "") 
        doc.InsertBefore(cabecalho, doc.DocumentElement) 
        'Ticket 9133 - fim 
        ' --------------------------------------------------------------------------------------------------------------------------------------------------------- 

        ' Return the resulting xml as a string 
        xmlSigned = doc.OuterXml
        Return (True)
    End Function

    ''' <summary>
    ''' Verifies only the last Signature element in the file and returns False when there is none.
    ''' Load and parse errors are not caught here and reach the caller.
    ''' </summary>
    Public Function IsValidXML(ByVal xmlFile As String) As Boolean

        Dim doc As New XmlDocument()
        Using reader As New XmlTextReader(xmlFile)
            reader.XmlResolver = Nothing
            ' Whitespace is kept here because verification must see exactly the text content that
            ' was digested.
            doc.PreserveWhitespace = True
            doc.Load(reader)
            reader.Close()
        End Using

        ' Get the element containing the signature. 
        Dim nl As XmlNodeList = doc.GetElementsByTagName("Signature")
        If nl.Count = 0 Then
            Return False
        End If
        ' With no key passed, CheckSignature verifies using the key found in this signature's own
        ' KeyInfo.
        Dim sigElem As XmlNode = nl.Item(nl.Count - 1)


        ' Create a new SignedXml from the loaded document. 
        Dim signedXml1 As New SignedXml(doc)

        ' Load the signature element. 
        signedXml1.LoadXml(sigElem)

        ' Verify the signature. 
        Return (signedXml1.CheckSignature())

    End Function

    ''' <summary>
    ''' Signs the whole document with one enveloped signature appended as the last child of the root
    ''' element. pTag only selects which element's id becomes the reference URI, and only the first
    ''' element with that tag is consulted. Returns True on success; otherwise msgError holds a
    ''' message starting with -1 and False is returned.
    ''' </summary>
    Public Function AssinarXML(ByVal Fxml_doc As XmlDocument, ByVal pTag As String) As Boolean
        msgError = ""
        Dim Ret As String = "1 Nada Ocorreu!"
        Dim Ids As String = ""

        ' .............................................. 
        ' Certificado 
        ' .............................................. 
        Dim cert As X509Certificate2
        Try
            ' A failure while getting the certificate is reported with the certificate message by
            ' the outermost handler.
            cert = CertSelector.GetCertificate()

            Try
                Try

                    ' .............................................. 
                    ' Pegando a TAG que devera ser assinada 
                    ' .............................................. 
                    If pTag <> "" And pTag <> Nothing Then

                        ' If no element has this tag, Item(0) is Nothing and reading its
                        ' Attributes throws; the innermost handler reports that as a signing
                        ' problem.
                        Dim nNodes As XmlNodeList = Fxml_doc.GetElementsByTagName(pTag)

                        Dim nodeAttributes As XmlAttributeCollection = nNodes.Item(0).Attributes

                        Dim buscaID = "id"
                        ' The id match is case-insensitive. When no id attribute exists, Ids stays
                        ' empty and the reference covers the whole document.
                        For nI As Integer = 0 To nodeAttributes.Count - 1
                            If nodeAttributes.Item(nI).Name.ToLower() = buscaID Then
                                Ids = "#" & nodeAttributes.Item(nI).Value
                                Exit For
                            End If
                        Next nI
                    End If

                    ' .............................................. 
                    ' Chave privada e publica do certificado 
                    ' .............................................. 
                    Dim signature As New SignedXml(Fxml_doc)

                    signature.SigningKey = cert.PrivateKey
                    ' Both SignedInfo and the reference use inclusive canonicalization without
                    ' comments, the same transforms SignDoc applies for SP and DF.
                    signature.SignedInfo.CanonicalizationMethod = "http://www.w3.org/TR/2001/REC-xml-c14n-20010315"

                    ' .............................................. 
                    ' Referencia da URI a ser assinada 
                    ' .............................................. 
                    Dim reference As New Reference

                    ' .............................................. 
                    ' Pegando a tag key info 
                    ' .............................................. 

                    Dim keyInfoData As New KeyInfo

                    reference.Uri = Ids
                    reference.AddTransform(New XmlDsigEnvelopedSignatureTransform())
                    reference.AddTransform(New XmlDsigC14NTransform())

                    ' Adiciona no signatura a referencia da URI 
                    signature.AddReference(reference)

                    ' Adicionando dados do certificado na assinatura 
                    keyInfoData.AddClause(New KeyInfoX509Data(cert))

                    ' Adicionando dados do certificado na assinatura 
                    signature.KeyInfo = keyInfoData

                    ' Assinando 
                    signature.ComputeSignature()

                    ' pegando o xml da assinatura 
                    Dim xmlDigitalSignature As XmlElement = signature.GetXml()

                    ' adicionando a assinatura do xml da nota 
                    Fxml_doc.DocumentElement.AppendChild(Fxml_doc.ImportNode(xmlDigitalSignature, True))

                    'Até aqui o xml está assinado 

                    Ret = Fxml_doc.OuterXml

                    ' extração do xml para envio do webservice 
                    xmlSigned = Fxml_doc.OuterXml

                    ' Success returns directly; every failure path falls through to the final
                    ' comparison, where a non-empty msgError yields False.
                    Return True
                Catch ex As Exception
                    msgError = "-1 Problema ao assinar XML! " & ex.Message
                End Try
            Catch ex As Exception
                msgError = "-1 XML mal formado! " & ex.Message
            End Try
        Catch ex As Exception
            msgError = "-1 Problema ao acessar o certificado digital! " & ex.Message
        End Try

        Return (msgError = "")
    End Function

    ''' <summary>
    ''' Walks each element with tag pTag and runs once per attribute of that element, appending each
    ''' resulting signature to the element's parent. xmlSigned is refreshed after every element.
    ''' </summary>
    Private Function AssinarRPSXML(ByVal Fxml_doc As XmlDocument, ByVal pTag As String) As Boolean
        ' Pegando o certificado 
        Dim cert As X509Certificate2 = CertSelector.GetCertificate
        Dim Ids As String = ""

        ' Create the Signature Reference object, based on the whole reference to the 'InfDeclaracaoPrestacaoServico' tag (attrib Id) 
        Dim reference As New Reference

        ' Certific is fixed at one, so the first branch below is the one taken.
        Dim Certific As String = "1"
        ' Create KeyInfo data using Certificate 
        Dim keyInfoData As New KeyInfo
        Dim cont As Integer = 0
        Dim buscaID = "id"

        For cont = 0 To Fxml_doc.GetElementsByTagName(pTag).Count - 1
            Dim nodeAttributes As XmlAttributeCollection = Fxml_doc.GetElementsByTagName(pTag).Item(cont).Attributes

            For Each Att As XmlAttribute In nodeAttributes
                ' Ids is recomputed for each attribute: an id attribute in any case gives "#" plus
                ' its value, and any other attribute resets it to empty.
                If UCase(Att.Name) = UCase(buscaID) Then
                    Ids = "#" & Att.InnerText
                Else
                    Ids = ""
                End If
                Dim signature As New SignedXml(Fxml_doc)

                If Certific = "1" Then
                    ' The single reference object and keyInfoData are shared across all
                    ' iterations, so transforms and key clauses added here pile up on the same
                    ' objects.
                    reference.Uri = Ids
                    reference.AddTransform(New XmlDsigEnvelopedSignatureTransform())

                    ' Add the X509 Certificate as KeyInfo 
                    keyInfoData.AddClause(New KeyInfoX509Data(cert))
                Else
                    ' Set the CryptoServiceProvider Key information 
                    Dim RSAKeyInfo As New RSAKeyValue(cert.PrivateKey)
                    Dim x509data As New KeyInfoX509Data(cert)
                    x509data.AddSubjectName(cert.SubjectName.Name.ToString())
                    keyInfoData.AddClause(x509data)
                    keyInfoData.AddClause(RSAKeyInfo)
                    signature.SigningKey = cert.PrivateKey
                    signature.KeyInfo = keyInfoData
                End If

                ' Compute the signature 
                Fxml_doc.Save("c:/xml_antes_de_assinar.xml")
                signature.ComputeSignature()
                Fxml_doc.Save("c:/xml_depois_de_assinar.xml")

                Dim xmlDigitalSignature As XmlElement = signature.GetXml
                ' The element is looked up again by tag and index to find the parent that receives
                ' the signature.
                Dim xmlTmp As XmlNode = Fxml_doc.GetElementsByTagName(pTag).Item(cont)
                Dim xmlParent As XmlNode = xmlTmp.ParentNode

                xmlParent.AppendChild(Fxml_doc.ImportNode(xmlDigitalSignature, True))
            Next

            xmlSigned = Fxml_doc.OuterXml
        Next

        Return True
    End Function
 End Class
