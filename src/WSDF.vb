''' <summary>
''' Turns the base class's lot-submission, lot-status and note-query operations into calls on three
''' SOAP proxies, taking XML text in and putting XML text in xmlOut. Each operation creates a new
''' proxy and hands it to SetupWs, which attaches the certificate, chooses the test or production
''' host from isHomologacao and applies the default proxy. The operation then fills the proxy's
''' header with UF and Versao and sends the request. Input text is parsed into an XmlDocument, and
''' the returned node is serialized back to a string. Any exception is caught, its message goes to
''' msgError, False is returned, and xmlOut keeps its previous value.
''' </summary>
Public Class WSDF
    Inherits WS

    ''' <summary>
    ''' UF and Versao are public and are copied into the header on every call, so changing them
    ''' after construction affects the next request.
    ''' </summary>
    Public UF As String
    Public Versao As String

    Private oCertificateSelector As CertificateSelector

    ''' <summary>
    ''' Starts in test mode, so callers must set isHomologacao to False to reach production;
    ''' GetUrlPrefix reads the flag on every call.
    ''' </summary>
    Public Sub New(ByVal oCertificateSelector As CertificateSelector)
        isHomologacao = True
        Me.oCertificateSelector = oCertificateSelector
        Me.UF = "53"
        Me.Versao = "2.00"
    End Sub

    ''' <summary>
    ''' This operation is not supported here: it returns False without contacting a service and
    ''' without setting msgError.
    ''' </summary>
    Public Overrides Function ConsultaLoteRPS(ByVal xmlIn As String) As Boolean
        Return False
    End Function

    Public Overrides Function ConsultaNfseRPS(ByVal xmlIn As String) As Boolean
        Return False
    End Function

    Private Function GetCertificate() As Security.Cryptography.X509Certificates.X509Certificate2
        Return oCertificateSelector.GetCertificate
    End Function

    ''' <summary>
    ''' Runs after the proxy is created and before its header is filled. The certificate is
    ''' requested from the selector on every call. proxyUser must not be Nothing because its Length
    ''' is read. When proxyUser is empty, the default proxy's credentials are left unchanged.
    ''' </summary>
    Private Sub SetupWs(ByVal ws As Web.Services.Protocols.SoapHttpClientProtocol, ByVal urlSuffix As String)
        ws.ClientCertificates.Add(GetCertificate)
        ws.Url = GetUrlPrefix(urlSuffix)
        ws.Proxy = Net.WebProxy.GetDefaultProxy
        If proxyUser.Length > 0 Then
            ws.Proxy.Credentials = New Net.NetworkCredential(proxyUser, proxyPassword)
        End If
    End Sub

    ''' <summary>
    ''' Also stores the result in the inherited url field, so url shows the last endpoint used. The
    ''' suffix is appended directly after the host root, with no separator added.
    ''' </summary>
    Private Function GetUrlPrefix(ByVal suffix As String) As String
        If isHomologacao Then
            url = "https://homologacao.nfe.sefazvirtual.rs.gov.br/" & suffix
        Else
            url = "https://nfe.sefazvirtual.rs.gov.br/" & suffix
        End If
        Return url
    End Function

    Public Overrides Function ConsultaNfse(ByVal xmlIn As String) As Boolean
        Try
            Dim ws As New br.inf.portalfiscal.NFeConsulta2.NfeConsulta2
            SetupWs(ws, "ws/nfeconsulta/nfeconsulta2.asmx")
            ws.nfeCabecMsgValue = New br.inf.portalfiscal.NFeConsulta2.nfeCabecMsg
            ws.nfeCabecMsgValue.cUF = UF
            ws.nfeCabecMsgValue.versaoDados = Versao
            ' xmlIn is parsed before anything is sent, so malformed or empty input throws here and
            ' is reported through msgError without a request being made.
            xmlOut = TextXMLConversion(ws.nfeConsultaNF2(TextXMLConversion(xmlIn)))
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaSituacaoLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            Dim ws As New br.inf.portalfiscal.NFeRetRecepcao2.NfeRetRecepcao2
            SetupWs(ws, "ws/nferetrecepcao/nferetrecepcao2.asmx")
            ws.nfeCabecMsgValue = New br.inf.portalfiscal.NFeRetRecepcao2.nfeCabecMsg
            ws.nfeCabecMsgValue.cUF = UF
            ws.nfeCabecMsgValue.versaoDados = Versao
            xmlOut = TextXMLConversion(ws.nfeRetRecepcao2(TextXMLConversion(xmlIn)))
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function EnviarLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            Dim ws As New br.inf.portalfiscal.NFeRecepcao2.NfeRecepcao2
            SetupWs(ws, "ws/Nferecepcao/NFeRecepcao2.asmx")
            ws.nfeCabecMsgValue = New br.inf.portalfiscal.NFeRecepcao2.nfeCabecMsg
            ws.nfeCabecMsgValue.cUF = UF
            ws.nfeCabecMsgValue.versaoDados = Versao
            xmlOut = TextXMLConversion(ws.nfeRecepcaoLote2(TextXMLConversion(xmlIn)))
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the whole XmlDocument as the node to send. LoadXml throws XmlException on malformed
    ''' or empty text.
    ''' </summary>
    Private Function TextXMLConversion(ByVal xmlText As String) As Xml.XmlNode
        Dim xml As New Xml.XmlDocument
        xml.LoadXml(xmlText)
        Return xml
    End Function

    ''' <summary>
    ''' Serializes the node including its own outer tags. A Nothing reply would throw when OuterXml
    ''' is read and would surface through the caller's Catch.
    ''' </summary>
    Private Function TextXMLConversion(ByVal xml As Xml.XmlNode) As String
        Return xml.OuterXml
    End Function

    Public Function CancelarNfse(ByVal xmlIn As String) As Boolean
        Try
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
        Return True
    End Function
End Class
