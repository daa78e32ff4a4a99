''' <summary>
''' Sends the five NFS-e operations to one SOAP service, passing a fixed header string and the
''' caller's XML text, and stores the reply string in xmlOut. A shared proxy in methods is
''' reconfigured by SetupWS before every request. SetupWS picks the test or production address from
''' isHomologacao, resets the certificate collection to one certificate and applies the default
''' proxy with optional credentials. Each operation catches its own exceptions, records the message
''' in msgError and returns False.
''' </summary>
Public Class WsFeiraSantana
    Inherits WS

    Private temp As Boolean = False

    Private oCertificateSelector As CertificateSelector
    ''' <summary>
    ''' xmlMsgCabecalho is set once in the constructor and sent unchanged with every request.
    ''' </summary>
    Private xmlMsgCabecalho As String

    ''' <summary>
    ''' Must run before each request because the proxy is shared. Clearing before adding keeps
    ''' exactly one client certificate, and the chosen address is also written to the inherited url
    ''' field.
    ''' </summary>
    Private Sub SetupWS(ByVal ws As br.com.webiss.feirasantana.NfseServices)
        If isHomologacao Then
            url = "https://www3.webiss.com.br/feiradesantanaba_wsnfse_homolog/NfseServices.svc " 'homologacao
        Else
            url = "https://www3.webiss.com.br/feiradesantanaba_wsnfse/NfseServices.svc" 'producao
        End If
        ws.ClientCertificates.Clear()
        ws.ClientCertificates.Add(oCertificateSelector.GetCertificate())
        ws.PreAuthenticate = True
        ws.Url = url
        ws.Proxy = Net.WebProxy.GetDefaultProxy
        ' The default proxy gets credentials only when proxyUser is non-empty. proxyUser must not
        ' be Nothing.
        If proxyUser.Length > 0 Then
            ws.Proxy.Credentials = New Net.NetworkCredential(proxyUser, proxyPassword)
        End If
    End Sub

    ''' <summary>
    ''' Single proxy instance used by all five operations. Its settings are rewritten on each call.
    ''' </summary>
    Private methods As New br.com.webiss.feirasantana.NfseServices

    ''' <summary>
    ''' Starts in test mode. The header declares version 1.00 in both the versao attribute and
    ''' versaoDados.
    ''' </summary>
    Sub New(ByVal oCertificateSelector As CertificateSelector)
        Me.oCertificateSelector = oCertificateSelector
        isHomologacao = True
        xmlMsgCabecalho = "<?xml version=""1.0"" encoding=""UTF-8"" ?>" & _
                "<cabecalho xmlns=""http://www.abrasf.org.br/nfse.xsd"" versao=""1.00"">" & _
                "<versaoDados>1.00</versaoDados>" & _
                "</cabecalho>"
    End Sub

    Public Overrides Function ConsultaLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            ' The service takes header and body as strings and returns a string, so no local XML
            ' parsing or validation happens.
            xmlOut = methods.ConsultarLoteRps(xmlMsgCabecalho, xmlIn)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaNfse(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.ConsultarNfse(xmlMsgCabecalho, xmlIn)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaNfseRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.ConsultarNfsePorRps(xmlMsgCabecalho, xmlIn)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaSituacaoLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.ConsultarSituacaoLoteRps(xmlMsgCabecalho, xmlIn)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function EnviarLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.RecepcionarLoteRps(xmlMsgCabecalho, xmlIn)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

End Class
