''' <summary>
''' Declares the same operations as the other service classes, plus Cancelar, against one SOAP
''' proxy. Each operation only runs SetupWS on the shared proxy and then returns True. None of them
''' sends xmlIn or assigns xmlOut. SetupWS picks the test or production address from isHomologacao
''' and attaches a single certificate. An exception during that setup is the only path to False,
''' with its message in msgError.
''' </summary>
Public Class WsCamacari
    Inherits WS

    Private temp As Boolean = False

    Private oCertificateSelector As CertificateSelector
    Private xmlMsgCabecalho As String

    ''' <summary>
    ''' Chooses the address on every call. It then clears and re-adds the certificate, so the shared
    ''' proxy holds exactly one certificate.
    ''' </summary>
    Private Sub SetupWS(ByVal ws As sefazweb.camacari.ba.gov.br.NfseWSService)
        If isHomologacao Then
            url = "http://201.18.232.29/nfse/ws/"
        Else
            url = "https://sefazweb.camacari.ba.gov.br/nfse/ws" ' producao
        End If

        ws.ClientCertificates.Clear()
        ws.ClientCertificates.Add(oCertificateSelector.GetCertificate())
        ws.PreAuthenticate = True
        ws.Url = url
        ws.Proxy = Net.WebProxy.GetDefaultProxy
        If proxyUser.Length > 0 Then
            ws.Proxy.Credentials = New Net.NetworkCredential(proxyUser, proxyPassword)
        End If
    End Sub

    ''' <summary>
    ''' One proxy lives for the object's lifetime, and every operation reconfigures it.
    ''' </summary>
    Private methods As New sefazweb.camacari.ba.gov.br.NfseWSService

    ''' <summary>
    ''' Starts in test mode, so callers switch isHomologacao to False to get the production address.
    ''' </summary>
    Sub New(ByVal oCertificateSelector As CertificateSelector)
        Me.oCertificateSelector = oCertificateSelector
        isHomologacao = True
        xmlMsgCabecalho = "<?xml version=""1.0"" encoding=""UTF-8"" ?>" & _
                "<cabecalho xmlns=""http://www.abrasf.org.br/nfse.xsd"" versao=""1.00"">" & _
                "<versaoDados>1.00</versaoDados>" & _
                "</cabecalho>"
    End Sub

    ''' <summary>
    ''' Returns True as soon as SetupWS completes. False comes only from a failure while obtaining
    ''' the certificate or configuring the proxy.
    ''' </summary>
    Public Overrides Function ConsultaLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaNfse(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaNfseRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaSituacaoLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function EnviarLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            Dim m As New sefazweb.camacari.ba.gov.br.tcLoteRps
            SetupWS(methods)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Overrides Cancelar, which no other class in this set overrides. It follows the same
    ''' setup-then-True pattern.
    ''' </summary>
    Public Overrides Function Cancelar(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

End Class
