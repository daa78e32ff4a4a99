''' <summary>
''' Checks that SetCidade picks the client class in Ws from the city code, with SAOROQUE, CONQUISTA
''' and AL all mapping to WsGinfes, and hands the same code to XmlSigner.cidade. On a new control an
''' unknown code leaves Ws Nothing. Setting "bh" after "BH" keeps the same client object, while the
''' signer's city becomes "bh" as passed.
''' </summary>
Public Class SetCidadeTests
    <Theory>
    <InlineData("SSA", GetType(WsSSA))>
    <InlineData("BH", GetType(WsBH))>
    <InlineData("RJ", GetType(WsRJ))>
    <InlineData("SP", GetType(WsSP))>
    <InlineData("ARACAJU", GetType(WsARACAJU))>
    <InlineData("SINOP", GetType(WSSINOP))>
    <InlineData("FEIRA", GetType(WsFeiraSantana))>
    <InlineData("DF", GetType(WSDF))>
    <InlineData("TERESINA", GetType(WsTeresina))>
    <InlineData("SAOROQUE", GetType(WsGinfes))>
    <InlineData("CONQUISTA", GetType(WsGinfes))>
    <InlineData("AL", GetType(WsGinfes))>
    <InlineData("NATAL", GetType(WsNatal))>
    Public Sub CadaCidadeTemSeuCliente(cidade As String, tipo As Type)
        Using uc As New UCNFSe
            uc.SetCidade(cidade)
            Assert.IsType(tipo, uc.Ws)
            Assert.Equal(cidade, uc.XmlSigner.cidade)
        End Using
    End Sub

    <Fact>
    Public Sub CidadeDesconhecidaMantemOCliente()
        Using uc As New UCNFSe
            uc.SetCidade("XYZ")
            Assert.Null(uc.Ws)
            uc.SetCidade("BH")
            Dim ws = uc.Ws
            uc.SetCidade("bh")
            Assert.Same(ws, uc.Ws)
            Assert.Equal("bh", uc.XmlSigner.cidade)
        End Using
    End Sub
End Class
