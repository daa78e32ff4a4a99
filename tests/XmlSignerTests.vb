Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml

''' <summary>
''' xUnit tests for the XML signer exposed by UCNFSe, run against one shared two-RPS batch under
''' several city settings. Assinar creates the component, sets the city and signs. It hands the
''' component back by reference so each test disposes it. Assinaturas loads every Signature element
''' into SignedXml, so tests can check validity, canonicalization, key info and reference URIs.
''' IsValidXML takes a file path, so Salvar writes each signed string to a temp file first.
''' SetCidade always runs before any signing call.
''' </summary>
Public Class XmlSignerTests
    ''' <summary>
    ''' Holds two InfRps elements with Ids rps1 and rps2 inside LoteRps Id lote1, so signing InfRps
    ''' should give two signatures and signing LoteRps should give one.
    ''' </summary>
    Friend Const Lote As String = "<?xml version=""1.0"" encoding=""ISO-8859-1""?>" &
        "<EnviarLoteRpsEnvio xmlns=""http://www.abrasf.org.br/nfse.xsd""><LoteRps Id=""lote1""><NumeroLote>1</NumeroLote><ListaRps>" &
        "<Rps><InfRps Id=""rps1""><Numero>1</Numero></InfRps></Rps>" &
        "<Rps><InfRps Id=""rps2""><Numero>2</Numero></InfRps></Rps>" &
        "</ListaRps></LoteRps></EnviarLoteRpsEnvio>"

    ''' <summary>
    ''' Fails the test with msgError as its message when Sign returns false. PreserveWhitespace
    ''' keeps the reparsed text identical to what was signed, so digests still match.
    ''' </summary>
    Private Shared Function Assinar(cidade As String, ByRef uc As UCNFSe) As XmlDocument
        uc = New UCNFSe
        uc.SetCidade(cidade)
        Assert.True(uc.XmlSigner.Sign(Lote, "InfRps"), uc.XmlSigner.msgError)
        Dim doc As New XmlDocument With {.PreserveWhitespace = True}
        doc.LoadXml(uc.XmlSigner.xmlSigned)
        Return doc
    End Function

    Private Shared Function Salvar(xml As String) As String
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllText(file, xml)
        Return file
    End Function

    Private Shared Function Assinaturas(doc As XmlDocument) As List(Of SignedXml)
        Dim lista As New List(Of SignedXml)
        ' Each SignedXml wraps the whole document, so an Id reference like #rps1 resolves against
        ' the full signed output.
        For Each el As XmlElement In doc.GetElementsByTagName("Signature")
            Dim signed As New SignedXml(doc)
            signed.LoadXml(el)
            lista.Add(signed)
        Next
        Return lista
    End Function

    <Fact>
    Public Sub SignAssinaCadaTagComOCertificadoDoRepositorio()
        Dim uc As UCNFSe = Nothing
        Dim doc = Assinar("BH", uc)
        Using uc
            Dim lista = Assinaturas(doc)
            Assert.Equal(2, lista.Count)
            ' The X509Certificate2 constructor reads a file, so TEST_CERT_PEM must hold the path
            ' of the certificate the signer is expected to choose.
            Dim esperado As New X509Certificate2(Environment.GetEnvironmentVariable("TEST_CERT_PEM"))
            For Each signed In lista
                Assert.True(signed.CheckSignature())
                Assert.Equal(SignedXml.XmlDsigCanonicalizationWithCommentsUrl, signed.SignedInfo.CanonicalizationMethod)
                ' Single() also asserts that exactly one X509Data clause was emitted.
                Dim cert = CType(signed.KeyInfo.OfType(Of KeyInfoX509Data).Single().Certificates(0), X509Certificate)
                Assert.Equal(esperado.Thumbprint, New X509Certificate2(cert).Thumbprint)
            Next
            ' References follow document order: the first signature covers rps1 and the second
            ' covers rps2.
            Assert.Equal({"#rps1", "#rps2"}, lista.Select(Function(s) CType(s.SignedInfo.References(0), Reference).Uri))
            ' The output declares UTF-8 even though Lote declares ISO-8859-1.
            Assert.StartsWith("<?xml version=""1.0"" encoding=""UTF-8""?>", uc.XmlSigner.xmlSigned)
            Assert.True(uc.XmlSigner.IsValidXML(Salvar(uc.XmlSigner.xmlSigned)))
        End Using
    End Sub

    <Fact>
    Public Sub SSAIncluiNomeDoTitularEChaveRSA()
        Dim uc As UCNFSe = Nothing
        Dim doc = Assinar("SSA", uc)
        ' Disposing early is harmless here because doc was parsed separately from the signer's
        ' output string.
        uc.Dispose()
        For Each signed In Assinaturas(doc)
            Assert.True(signed.CheckSignature())
            Dim x509 = signed.KeyInfo.OfType(Of KeyInfoX509Data).Single()
            Assert.Single(x509.SubjectNames)
            Assert.Single(signed.KeyInfo.OfType(Of RSAKeyValue))
        Next
    End Sub

    <Theory>
    <InlineData("SP")>
    <InlineData("DF")>
    Public Sub SPeDFUsamC14N(cidade As String)
        Dim uc As UCNFSe = Nothing
        Dim doc = Assinar(cidade, uc)
        uc.Dispose()
        For Each signed In Assinaturas(doc)
            Assert.True(signed.CheckSignature())
            Assert.Equal(SignedXml.XmlDsigCanonicalizationUrl, signed.SignedInfo.CanonicalizationMethod)
            Dim transforms = CType(signed.SignedInfo.References(0), Reference).TransformChain
            ' Only the second of the two transforms is checked, and it must be inclusive C14N.
            Assert.Equal(2, transforms.Count)
            Assert.IsType(Of XmlDsigC14NTransform)(transforms(1))
        Next
    End Sub

    <Fact>
    Public Sub FeiraNaoAssina()
        Dim uc As UCNFSe = Nothing
        Dim doc = Assinar("FEIRA", uc)
        Using uc
            ' For this city, Sign still returns true, which Assinar asserts, but adds no Signature
            ' element. IsValidXML then rejects the unsigned document.
            Assert.Equal(0, doc.GetElementsByTagName("Signature").Count)
            Assert.StartsWith("<?xml version=""1.0"" encoding=""UTF-8""?>", uc.XmlSigner.xmlSigned)
            Assert.False(uc.XmlSigner.IsValidXML(Salvar(uc.XmlSigner.xmlSigned)))
        End Using
    End Sub

    <Fact>
    Public Sub XmlMalFormadoDaFalsoComMensagem()
        Using uc As New UCNFSe
            uc.SetCidade("BH")
            Assert.False(uc.XmlSigner.Sign("<EnviarLoteRpsEnvio><InfRps>", "InfRps"))
            Assert.False(String.IsNullOrEmpty(uc.XmlSigner.msgError))
            ' Clearing the message proves SignFromFile sets its own error for a missing file
            ' rather than keeping the one from the parse failure.
            uc.XmlSigner.msgError = Nothing
            Assert.False(uc.XmlSigner.SignFromFile(Path.Combine(Path.GetTempPath(), "nao-existe.xml"), "InfRps"))
            Assert.False(String.IsNullOrEmpty(uc.XmlSigner.msgError))
        End Using
    End Sub

    <Fact>
    Public Sub SignFromFileEIsValidXMLRecusaAlteracao()
        Using uc As New UCNFSe
            uc.SetCidade("BH")
            Assert.True(uc.XmlSigner.SignFromFile(Salvar(Lote), "InfRps"), uc.XmlSigner.msgError)
            Dim assinado = uc.XmlSigner.xmlSigned
            Assert.Equal(2, Assinaturas(Carregar(assinado)).Count)
            Assert.True(uc.XmlSigner.IsValidXML(Salvar(assinado)))
            ' Changing rps2's Numero from 2 to 3 breaks that reference's digest, so validation
            ' fails.
            Assert.False(uc.XmlSigner.IsValidXML(Salvar(assinado.Replace("<Numero>2</Numero>", "<Numero>3</Numero>"))))
        End Using
    End Sub

    <Fact>
    Public Sub AssinarXMLAssinaODocumento()
        Using uc As New UCNFSe
            Dim doc = Carregar(Lote)
            Assert.True(uc.XmlSigner.AssinarXML(doc, "LoteRps"), uc.XmlSigner.msgError)
            ' On success msgError is the empty string, not Nothing.
            Assert.Equal("", uc.XmlSigner.msgError)
            Dim assinado = Carregar(uc.XmlSigner.xmlSigned)
            ' The signature goes in as the last child of the root element, not inside LoteRps.
            Assert.Equal("Signature", assinado.DocumentElement.LastChild.LocalName)
            Assert.Equal("#lote1", CType(Assinaturas(assinado).Single().SignedInfo.References(0), Reference).Uri)
            Assert.True(uc.XmlSigner.IsValidXML(Salvar(uc.XmlSigner.xmlSigned)))
        End Using
    End Sub

    Private Shared Function Carregar(xml As String) As XmlDocument
        Dim doc As New XmlDocument With {.PreserveWhitespace = True}
        doc.LoadXml(xml)
        Return doc
    End Function
End Class
