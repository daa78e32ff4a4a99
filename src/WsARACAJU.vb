' Sends NFS-e requests to the Aracaju service through the generated NfseServices proxy, following
' the same pattern as the BHISS client. Every operation calls SetupWS to pick the endpoint from
' isHomologacao and attach the certificate and default proxy, then forwards the fixed ABRASF
' header and the caller's XML. With no Cancelar override, cancellation returns False with the base
' not-implemented message.
Imports InteropNFSe.br.com.webiss.aracaju

Public Class WsARACAJU
    Inherits WS
    Dim temp As Boolean = False
    Private oCertificateSelector As CertificateSelector
    Private xmlMsgCabecalho As String
    Private methods As New NfseServices
    ''' <summary>
    ''' Recomputes url and reattaches the certificate on every call, so the shared proxy reflects
    ''' the current isHomologacao and proxy fields.
    ''' </summary>
    Private Sub SetupWS(ByVal ws As NfseServices)
        If isHomologacao Then
            url = "https://www3.webiss.com.br/AracajuSE_wsNFSe_homolog/NfseServices.svc"
        Else
            url = "https://www3.webiss.com.br/AracajuSE_wsNFSe/NfseServices.svc"
        End If

        ' Without the Clear, each request on the reused proxy would add one more certificate.
        ws.ClientCertificates.Clear()
        ws.ClientCertificates.Add(oCertificateSelector.GetCertificate())
        ws.PreAuthenticate = True
        ws.Url = url
        ws.Proxy = System.Net.WebProxy.GetDefaultProxy()
        ' An empty proxyUser keeps the default proxy without credentials.
        If proxyUser.Length > 0 Then
            ws.Proxy.Credentials = New System.Net.NetworkCredential(proxyUser, proxyPassword)

        End If

    End Sub
    Public Sub New(ByVal oCertificateSelector As CertificateSelector)
        Me.oCertificateSelector = oCertificateSelector
        ' Construction always leaves test mode on; switch isHomologacao off afterwards for
        ' production.
        isHomologacao = True
        xmlMsgCabecalho = "<?xml version=""1.0"" encoding=""UTF-8"" ?><cabecalho xmlns=""http://www.abrasf.org.br/nfse.xsd"" versao=""1.00""><versaoDados>1.00</versaoDados></cabecalho>"
    End Sub

    Public Overrides Function ConsultaLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            ' Any exception from setup or the call, including one from the certificate lookup,
            ' lands in msgError; xmlOut then keeps its previous value.
            xmlOut = methods.ConsultarLoteRps(xmlMsgCabecalho, xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function
    Public Overrides Function ConsultaNfse(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.ConsultarNfse(xmlMsgCabecalho, xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function
    Public Overrides Function ConsultaNfseRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.ConsultarNfsePorRps(xmlMsgCabecalho, xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function
    Public Overrides Function ConsultaSituacaoLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.ConsultarSituacaoLoteRps(xmlMsgCabecalho, xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function
    Public Overrides Function EnviarLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            ' Lot submission maps to RecepcionarLoteRps; the other four methods differ only in
            ' which operation they call.
            xmlOut = methods.RecepcionarLoteRps(xmlMsgCabecalho, xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function
End Class
