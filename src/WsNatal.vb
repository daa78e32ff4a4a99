''' <summary>
''' Sends the five NFS-e operations to one SOAP service, passing a fixed header string with the
''' caller's XML text, and keeps the reply string in xmlOut. A single proxy in methods is reused,
''' and SetupWS runs before each request to choose the test or production address from isHomologacao
''' and to reset the client certificate. Exceptions are caught per operation, and their message goes
''' to msgError with a False result.
''' </summary>
Public Class WsNatal
    Inherits WS

    Private temp As Boolean = False

    Private oCertificateSelector As CertificateSelector
    ''' <summary>
    ''' xmlMsgCabecalho is built once in the constructor and sent as the first argument of every
    ''' request.
    ''' </summary>
    Private xmlMsgCabecalho As String

    ''' <summary>
    ''' The two addresses differ in host and in port. Both are set through ws.Url on each call, so
    ''' the proxy's built-in address is never the one used.
    ''' </summary>
    Private Sub SetupWS(ByVal ws As br.gov.rn.natal.wsnfsev1homologacao.NfseWSServiceV1)
        If isHomologacao Then
            url = "https://wsnfsev1homologacao.natal.rn.gov.br:8443/axis2/services/NfseWSServiceV1" 'homologacao
        Else
            url = "https://wsnfsev1.natal.rn.gov.br:8444/axis2/services/NfseWSServiceV1" 'producao
        End If

        ' Clearing first keeps the shared proxy at one certificate across repeated calls.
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
    ''' The proxy type is the one generated for the test host. Production requests still reach the
    ''' production address because SetupWS overwrites Url every time.
    ''' </summary>
    Private methods As New br.gov.rn.natal.wsnfsev1homologacao.NfseWSServiceV1

    ''' <summary>
    ''' Starts in test mode. The header states version 1.00 in both the versao attribute and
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
            ' Header and body travel as strings and a string is returned, so xmlIn is not parsed
            ' locally.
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
