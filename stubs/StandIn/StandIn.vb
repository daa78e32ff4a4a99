Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading

''' <summary>
''' Stand-in for the cities' NFS-e web services, which can't be reached from these machines. It
''' listens on 127.0.0.1 as the HTTP proxy that http_proxy names, so the clients' URLs stay as they
''' are: plain http requests come with the full URL, and for https the client sends CONNECT and then
''' speaks TLS with a certificate for the host. Each SOAP request is answered in the shape its proxy
''' declares, with a reply computed from the request (no NFS-e rules): the host and path the
''' request was for, the operation received and each value received.
''' Usage: StandIn PORTFILE PFX PASSWORD (the chosen port is written to PORTFILE).
''' </summary>
Module StandIn
    Private certificado As X509Certificate2

    Sub Main(ByVal args() As String)
        certificado = New X509Certificate2(args(1), args(2))
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        File.WriteAllText(args(0), CType(listener.LocalEndpoint, IPEndPoint).Port.ToString())
        Do
            Dim cliente As TcpClient = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Atender(cliente)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Sub Atender(ByVal cliente As TcpClient)
        Try
            Using cliente
                Dim stream As Stream = cliente.GetStream()
                Dim host As String = Nothing
                Dim caminho As String
                Do
                    Dim cabecalhos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    Dim linha As String = LerCabecalho(stream, cabecalhos)
                    If linha Is Nothing Then Return
                    Dim partes() As String = linha.Split(" "c)
                    If partes(0) = "CONNECT" Then
                        host = partes(1).Split(":"c)(0)
                        Escrever(stream, "HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
                        Dim ssl As New SslStream(stream)
                        ' The one certificate from the PFX is presented for whatever host the
                        ' CONNECT named, where each real service presents its own. A client
                        ' completes the handshake only if it trusts that certificate for that host
                        ' name.
                        ssl.AuthenticateAsServer(certificado)
                        stream = ssl
                        Continue Do
                    End If
                    caminho = partes(1)
                    If caminho.StartsWith("http") Then
                        host = New Uri(caminho).Host
                        caminho = New Uri(caminho).AbsolutePath
                    End If
                    If cabecalhos.ContainsKey("Expect") Then
                        Escrever(stream, "HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
                    End If
                    ' Only Content-Length frames the body. A request sent with chunked transfer
                    ' coding, which HTTP/1.1 servers accept, is read here as an empty body.
                    Dim corpo(CInt(If(cabecalhos.ContainsKey("Content-Length"), cabecalhos("Content-Length"), "0")) - 1) As Byte
                    Dim lidos As Integer = 0
                    While lidos < corpo.Length
                        Dim n As Integer = stream.Read(corpo, lidos, corpo.Length - lidos)
                        If n = 0 Then Return
                        lidos += n
                    End While
                    Dim tipo As String = If(cabecalhos.ContainsKey("Content-Type"), cabecalhos("Content-Type"), "text/xml")
                    Dim acao As String = If(cabecalhos.ContainsKey("SOAPAction"), cabecalhos("SOAPAction"), tipo)
                    Dim status As String = "200 OK"
                    Dim resposta As String
                    Try
                        resposta = Responder(Encoding.UTF8.GetString(corpo), host, caminho, acao)
                    Catch ex As Exception
                        status = "500 Internal Server Error"
                        resposta = ex.Message
                    End Try
                    Dim bytes() As Byte = Encoding.UTF8.GetBytes(resposta)
                    Escrever(stream, "HTTP/1.1 " & status & vbCrLf & "Content-Type: " & tipo.Split(";"c)(0) & "; charset=utf-8" & vbCrLf &
                             "Content-Length: " & bytes.Length & vbCrLf & vbCrLf)
                    stream.Write(bytes, 0, bytes.Length)
                    stream.Flush()
                Loop
            End Using
        Catch ex As IOException
            ' The client closed the connection.
        End Try
    End Sub

    ''' <summary>Reads the request line and the headers; Nothing when the connection ended.</summary>
    Private Function LerCabecalho(ByVal stream As Stream, ByVal cabecalhos As Dictionary(Of String, String)) As String
        Dim primeira As String = Nothing
        Do
            Dim linha As New StringBuilder
            Do
                Dim b As Integer = stream.ReadByte()
                If b < 0 Then Return Nothing
                If b = 10 Then Exit Do
                If b <> 13 Then linha.Append(ChrW(b))
            Loop
            If linha.Length = 0 Then Return primeira
            If primeira Is Nothing Then
                primeira = linha.ToString()
            Else
                Dim i As Integer = linha.ToString().IndexOf(":"c)
                cabecalhos(linha.ToString(0, i).Trim()) = linha.ToString(i + 1, linha.Length - i - 1).Trim().Trim(""""c)
            End If
        Loop
    End Function

    Private Sub Escrever(ByVal stream As Stream, ByVal texto As String)
        Dim bytes() As Byte = Encoding.ASCII.GetBytes(texto)
        stream.Write(bytes, 0, bytes.Length)
        stream.Flush()
    End Sub

    ''' <summary>
    ''' Builds the reply envelope. Wrapped operations answer with the wrapper's name less "Request"
    ''' plus "Response"; bare ones (the NF-e services, SOAP 1.2) take the operation from the action.
    ''' </summary>
    Private Function Responder(ByVal xml As String, ByVal host As String, ByVal caminho As String, ByVal acao As String) As String
        Dim pedido As New XmlDocument
        pedido.LoadXml(xml)
        Dim soap As String = pedido.DocumentElement.NamespaceURI
        Dim ns As New XmlNamespaceManager(pedido.NameTable)
        ns.AddNamespace("soap", soap)
        Dim corpo As XmlElement = CType(pedido.SelectSingleNode("/soap:Envelope/soap:Body/*", ns), XmlElement)
        Dim bare As Boolean = corpo.LocalName = "nfeDadosMsg"
        Dim operacao As String
        If bare Then
            operacao = acao.Substring(acao.LastIndexOf("/"c) + 1)
        ElseIf corpo.LocalName.EndsWith("Request") Then
            operacao = corpo.LocalName.Substring(0, corpo.LocalName.Length - "Request".Length)
        Else
            operacao = corpo.LocalName
        End If

        Dim saida As New XmlDocument
        Dim raiz As XmlElement = saida.CreateElement("RespostaStandIn")
        saida.AppendChild(raiz)
        raiz.AppendChild(saida.CreateElement("Host")).InnerText = host
        raiz.AppendChild(saida.CreateElement("Caminho")).InnerText = caminho
        raiz.AppendChild(saida.CreateElement("Operacao")).InnerText = operacao
        Dim valores As New List(Of XmlElement)
        For Each cabec As XmlElement In pedido.SelectNodes("/soap:Envelope/soap:Header/*/*", ns)
            valores.Add(cabec)
        Next
        If bare Then
            valores.Add(corpo)
        Else
            For Each parametro As XmlElement In corpo.SelectNodes("*")
                valores.Add(parametro)
            Next
        End If
        For Each valor As XmlElement In valores
            Dim p As XmlElement = CType(raiz.AppendChild(saida.CreateElement("Parametro")), XmlElement)
            p.SetAttribute("nome", valor.LocalName)
            p.InnerText = If(valor.SelectSingleNode("*") Is Nothing, valor.InnerText, valor.InnerXml)
        Next

        Dim w As New StringBuilder
        w.Append("<soap:Envelope xmlns:soap=""" & soap & """ xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance""><soap:Body>")
        If bare Then
            w.Append("<" & operacao & "Result xmlns=""" & corpo.NamespaceURI & """>" & raiz.OuterXml & "</" & operacao & "Result>")
        Else
            Dim texto As String = Security.SecurityElement.Escape(raiz.OuterXml)
            Dim nsResposta As String = corpo.NamespaceURI
            Dim resultado As String
            Select Case nsResposta
                Case "http://tempuri.org/"
                    resultado = "<" & operacao & "Result>" & texto & "</" & operacao & "Result>"
                Case "http://notacarioca.rio.gov.br/"
                    resultado = "<outputXML>" & texto & "</outputXML>"
                Case "http://wsnfe2.dsfnet.com.br"
                    ' rpc/encoded service (.jws): the reply lives in the service's own namespace.
                    nsResposta = "http://www.issdigitalsod.com.br/WsNFe2/LoteRps.jws"
                    resultado = "<" & operacao & "Return xmlns="""" xsi:type=""xsd:string"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">" & texto & "</" & operacao & "Return>"
                Case "http://producao.ginfes.com.br"
                    resultado = "<return xmlns="""">" & texto & "</return>"
                Case Else
                    resultado = "<outputXML xmlns="""">" & texto & "</outputXML>"
            End Select
            w.Append("<" & operacao & "Response xmlns=""" & nsResposta & """>" & resultado & "</" & operacao & "Response>")
        End If
        w.Append("</soap:Body></soap:Envelope>")
        Return w.ToString()
    End Function
End Module
