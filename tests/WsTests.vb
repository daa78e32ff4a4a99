''' <summary>
''' Runs each city's client in uc.Ws against the StandIn module, reached through http_proxy, which
''' echoes back the host, path, operation and values it received. Chamar calls a client method by
''' name, Resposta parses the reply the client left in xmlOut, and Valor and Parametro read
''' StandIn's fields from it. The tests check the operation each method maps to, that the signed
''' batch arrives unchanged, the production host and path, SOAP header values, and that a failed
''' call keeps the previous reply. Only the failure test changes http_proxy, and it restores it
''' afterwards.
''' </summary>
Public Class WsTests
    Private Shared Function Chamar(uc As UCNFSe, metodo As String, xml As String) As Boolean
        ' CallByName binds the method late on the runtime type of Ws, so one theory covers every
        ' operation. A name the client lacks throws MissingMemberException.
        Return CBool(CallByName(uc.Ws, metodo, CallType.Method, xml))
    End Function

    Private Shared Function Resposta(uc As UCNFSe) As XmlDocument
        Dim doc As New XmlDocument
        doc.LoadXml(uc.Ws.xmlOut)
        Return doc
    End Function

    Private Shared Function Valor(resposta As XmlDocument, nome As String) As String
        ' Takes the first element of that name anywhere in the reply. If there is none, the
        ' indexer gives Nothing and reading InnerText throws.
        Return resposta.GetElementsByTagName(nome)(0).InnerText
    End Function

    Private Shared Function Parametro(resposta As XmlDocument, nome As String) As String
        ' Single demands exactly one Parametro whose nome attribute matches, so a value sent twice
        ' or not at all fails here.
        Return resposta.GetElementsByTagName("Parametro").Cast(Of XmlElement).Single(Function(p) p.GetAttribute("nome") = nome).InnerText
    End Function

    <Theory>
    <InlineData("SSA", "EnviarLoteRPS", "EnviarLoteRPS")>
    <InlineData("SSA", "ConsultaLoteRPS", "ConsultarLoteRPS")>
    <InlineData("SSA", "ConsultaNfse", "ConsultarNfse")>
    <InlineData("SSA", "ConsultaNfseRPS", "ConsultarNfseRPS")>
    <InlineData("SSA", "ConsultaSituacaoLoteRPS", "ConsultarSituacaoLoteRPS")>
    <InlineData("BH", "EnviarLoteRPS", "RecepcionarLoteRps")>
    <InlineData("BH", "ConsultaLoteRPS", "ConsultarLoteRps")>
    <InlineData("BH", "ConsultaNfse", "ConsultarNfse")>
    <InlineData("BH", "ConsultaNfseRPS", "ConsultarNfsePorRps")>
    <InlineData("BH", "ConsultaSituacaoLoteRPS", "ConsultarSituacaoLoteRps")>
    <InlineData("BH", "Cancelar", "CancelarNfse")>
    <InlineData("RJ", "EnviarLoteRPS", "RecepcionarLoteRps")>
    <InlineData("RJ", "ConsultaLoteRPS", "ConsultarLoteRps")>
    <InlineData("RJ", "ConsultaNfse", "ConsultarNfse")>
    <InlineData("RJ", "ConsultaNfseRPS", "ConsultarNfsePorRps")>
    <InlineData("RJ", "ConsultaSituacaoLoteRPS", "ConsultarSituacaoLoteRps")>
    <InlineData("SP", "EnviarLoteRPS", "enviar")>
    <InlineData("SP", "ConsultaLoteRPS", "consultarLote")>
    <InlineData("SP", "ConsultaNfse", "consultarNota")>
    <InlineData("SP", "ConsultaNfseRPS", "consultarNFSeRps")>
    <InlineData("SP", "ConsultaSituacaoLoteRPS", "consultarLote")>
    <InlineData("SP", "Cancelar", "cancelar")>
    <InlineData("ARACAJU", "EnviarLoteRPS", "RecepcionarLoteRps")>
    <InlineData("ARACAJU", "ConsultaLoteRPS", "ConsultarLoteRps")>
    <InlineData("ARACAJU", "ConsultaNfse", "ConsultarNfse")>
    <InlineData("ARACAJU", "ConsultaNfseRPS", "ConsultarNfsePorRps")>
    <InlineData("ARACAJU", "ConsultaSituacaoLoteRPS", "ConsultarSituacaoLoteRps")>
    <InlineData("SINOP", "EnviarLoteRPS", "RecepcionarLoteRps")>
    <InlineData("SINOP", "ConsultaLoteRPS", "ConsultarLoteRps")>
    <InlineData("SINOP", "ConsultaNfse", "ConsultarNfse")>
    <InlineData("SINOP", "ConsultaNfseRPS", "ConsultarNfsePorRps")>
    <InlineData("SINOP", "ConsultaSituacaoLoteRPS", "ConsultarSituacaoLoteRps")>
    <InlineData("FEIRA", "EnviarLoteRPS", "RecepcionarLoteRps")>
    <InlineData("FEIRA", "ConsultaLoteRPS", "ConsultarLoteRps")>
    <InlineData("FEIRA", "ConsultaNfse", "ConsultarNfse")>
    <InlineData("FEIRA", "ConsultaNfseRPS", "ConsultarNfsePorRps")>
    <InlineData("FEIRA", "ConsultaSituacaoLoteRPS", "ConsultarSituacaoLoteRps")>
    <InlineData("DF", "EnviarLoteRPS", "nfeRecepcaoLote2")>
    <InlineData("DF", "ConsultaNfse", "nfeConsultaNF2")>
    <InlineData("DF", "ConsultaSituacaoLoteRPS", "nfeRetRecepcao2")>
    <InlineData("TERESINA", "EnviarLoteRPS", "enviar")>
    <InlineData("TERESINA", "ConsultaLoteRPS", "consultarLote")>
    <InlineData("TERESINA", "ConsultaNfse", "consultarNota")>
    <InlineData("TERESINA", "ConsultaNfseRPS", "consultarNFSeRps")>
    <InlineData("TERESINA", "ConsultaSituacaoLoteRPS", "consultarLote")>
    <InlineData("TERESINA", "Cancelar", "cancelar")>
    <InlineData("SAOROQUE", "EnviarLoteRPS", "RecepcionarLoteRpsV3")>
    <InlineData("CONQUISTA", "ConsultaNfseRPS", "ConsultarNfsePorRpsV3")>
    <InlineData("AL", "ConsultaSituacaoLoteRPS", "ConsultarSituacaoLoteRpsV3")>
    <InlineData("NATAL", "EnviarLoteRPS", "RecepcionarLoteRps")>
    <InlineData("NATAL", "ConsultaLoteRPS", "ConsultarLoteRps")>
    <InlineData("NATAL", "ConsultaNfse", "ConsultarNfse")>
    <InlineData("NATAL", "ConsultaNfseRPS", "ConsultarNfsePorRps")>
    <InlineData("NATAL", "ConsultaSituacaoLoteRPS", "ConsultarSituacaoLoteRps")>
    Public Sub OperacaoChegaAoServicoComAMensagemAssinada(cidade As String, metodo As String, operacao As String)
        Using uc As New UCNFSe
            uc.SetCidade(cidade)
            ' Teresina has no test server.
            uc.Ws.isHomologacao = cidade <> "TERESINA"
            Assert.True(uc.XmlSigner.Sign(XmlSignerTests.Lote, "InfRps"), uc.XmlSigner.msgError)
            Dim enviado As New XmlDocument
            enviado.LoadXml(uc.XmlSigner.xmlSigned)
            Assert.True(Chamar(uc, metodo, uc.XmlSigner.xmlSigned), uc.Ws.msgError)
            Dim r = Resposta(uc)
            ' StandIn derives Operacao from the request. A wrapper named RecepcionarLoteRpsRequest
            ' yields RecepcionarLoteRps, while DF's bare nfeDadosMsg takes the last segment of the
            ' SOAPAction, so an action ending in /nfeRecepcaoLote2 yields nfeRecepcaoLote2.
            Assert.Equal(operacao, Valor(r, "Operacao"))
            ' Only the host is compared, because StandIn keeps just the host from a CONNECT target
            ' or an absolute URL. Trim drops any spaces around the configured url.
            Assert.Equal(New Uri(uc.Ws.url.Trim()).Host, Valor(r, "Host"))
            ' Exactly one parameter must contain the batch's root name. Its text is the XML the
            ' client sent, reloaded here so it can be compared.
            Dim mensagem = r.GetElementsByTagName("Parametro").Cast(Of XmlElement).Single(Function(p) p.InnerText.Contains("EnviarLoteRpsEnvio"))
            Dim recebido As New XmlDocument
            recebido.LoadXml(mensagem.InnerText)
            ' Comparing root elements ignores any XML declaration. Any change to the elements,
            ' attributes or text of the signed batch on the way fails the check.
            Assert.Equal(enviado.DocumentElement.OuterXml, recebido.DocumentElement.OuterXml)
        End Using
    End Sub

    <Theory>
    <InlineData("SSA", "https://nfse.salvador.ba.gov.br/rps/ENVIOLOTERPS/EnvioLoteRPS.svc")>
    <InlineData("BH", "https://bhissdigital.pbh.gov.br/bhiss-ws/nfse")>
    <InlineData("RJ", "https://notacarioca.rio.gov.br/WSNacional/nfse.asmx")>
    <InlineData("SP", "http://www.issdigitalsod.com.br/WsNFe2/LoteRps.jws")>
    <InlineData("ARACAJU", "https://www3.webiss.com.br/AracajuSE_wsNFSe/NfseServices.svc")>
    <InlineData("SINOP", "https://www.webiss.com.br/sinop_wsnfse/NfseServices.svc")>
    <InlineData("FEIRA", "https://www3.webiss.com.br/feiradesantanaba_wsnfse/NfseServices.svc")>
    <InlineData("DF", "https://nfe.sefazvirtual.rs.gov.br/ws/Nferecepcao/NFeRecepcao2.asmx")>
    <InlineData("TERESINA", "http://www.issdigitalthe.com.br/WsNFe2/LoteRps.jws")>
    <InlineData("SAOROQUE", "https://producao.ginfes.com.br/ServiceGinfesImpl")>
    <InlineData("NATAL", "https://wsnfsev1.natal.rn.gov.br:8444/axis2/services/NfseWSServiceV1")>
    Public Sub ProducaoVaiAoServidorDeProducao(cidade As String, url As String)
        Using uc As New UCNFSe
            uc.SetCidade(cidade)
            uc.Ws.isHomologacao = False
            ' Sends the unsigned batch, since StandIn checks no signature; only where the request
            ' lands matters here.
            Assert.True(uc.Ws.EnviarLoteRPS(XmlSignerTests.Lote), uc.Ws.msgError)
            Dim r = Resposta(uc)
            ' Uri.Host drops the port, as StandIn does when splitting the CONNECT target, so
            ' NATAL's url with port 8444 still matches.
            Assert.Equal(New Uri(url).Host, Valor(r, "Host"))
            Assert.Equal(New Uri(url).AbsolutePath, Valor(r, "Caminho"))
        End Using
    End Sub

    <Fact>
    Public Sub CabecalhosDeDFeGinfesECredenciaisDoProxy()
        Using uc As New UCNFSe
            uc.SetCidade("DF")
            Dim df = CType(uc.Ws, WSDF)
            df.UF = "29"
            df.Versao = "3.10"
            Assert.True(df.ConsultaNfse(XmlSignerTests.Lote), df.msgError)
            ' UF and Versao travel in the SOAP header. StandIn reports each child of a header
            ' element as a Parametro, here cUF and versaoDados.
            Assert.Equal("29", Parametro(Resposta(uc), "cUF"))
            Assert.Equal("3.10", Parametro(Resposta(uc), "versaoDados"))

            uc.SetCidade("CONQUISTA")
            ' Setting CONQUISTA replaces the WSDF client with a WsGinfes one, so the header and
            ' proxy credentials are set on the new client. The header string must arrive unchanged
            ' as the arg0 parameter.
            uc.Ws.cabecalho = "<cabecalho versao=""3""><versaoDados>3</versaoDados></cabecalho>"
            uc.Ws.proxyUser = "usuario"
            uc.Ws.proxyPassword = "senha"
            Assert.True(uc.Ws.EnviarLoteRPS(XmlSignerTests.Lote), uc.Ws.msgError)
            Assert.Equal(uc.Ws.cabecalho, Parametro(Resposta(uc), "arg0"))
        End Using
    End Sub

    <Fact>
    Public Sub ServicoForaDoArDaFalsoEMantemARespostaAnterior()
        ' Saved so the Finally can restore it, since later tests need http_proxy pointing at
        ' StandIn again.
        Dim proxy = Environment.GetEnvironmentVariable("http_proxy")
        Using uc As New UCNFSe
            uc.SetCidade("BH")
            ' A first successful call fills xmlOut, so the last assertion can show that a failure
            ' leaves it unchanged.
            Assert.True(uc.Ws.ConsultaNfse(XmlSignerTests.Lote), uc.Ws.msgError)
            Dim anterior = uc.Ws.xmlOut
            Try
                ' Points the proxy at port 9 on the loopback address, away from StandIn. The
                ' expected failure happens only if the client reads http_proxy on each call.
                Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:9/")
                Assert.False(uc.Ws.ConsultaNfse(XmlSignerTests.Lote))
            Finally
                Environment.SetEnvironmentVariable("http_proxy", proxy)
            End Try
            ' The failed call must leave a message in msgError and the earlier reply in xmlOut.
            Assert.False(String.IsNullOrEmpty(uc.Ws.msgError))
            Assert.Equal(anterior, uc.Ws.xmlOut)
        End Using
    End Sub
End Class
