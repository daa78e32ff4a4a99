''' <summary>
''' Sends the five NFS-e operations to one SOAP service, passing only the caller's XML text with no
''' separate header, and stores each reply string in xmlOut. A shared proxy in methods is
''' reconfigured by SetupWS before every request, with the address chosen from isHomologacao and the
''' certificate collection reset to one certificate. Each operation catches its own exceptions,
''' records the message in msgError and returns False.
''' </summary>
Public Class WsRJ
    Inherits WS

    Private oCertificateSelector As CertificateSelector

    ''' <summary>
    ''' Runs before each request on the shared proxy and also leaves the chosen address in the
    ''' inherited url field.
    ''' </summary>
    Private Sub SetupWS(ByVal ws As br.gov.rio.notacarioca.Nfse)
        If isHomologacao Then
            url = "https://homologacao.notacarioca.rio.gov.br/WSNacional/nfse.asmx" 'Homologação
        Else
            url = "https://notacarioca.rio.gov.br/WSNacional/nfse.asmx" 'Produção
        End If
        ws.ClientCertificates.Clear()
        ws.ClientCertificates.Add(oCertificateSelector.GetCertificate())
        ws.PreAuthenticate = True
        ws.Url = url
        ws.Proxy = Net.WebProxy.GetDefaultProxy
        ' Credentials are applied only when proxyUser is non-empty. proxyUser must not be Nothing.
        If proxyUser.Length > 0 Then
            ws.Proxy.Credentials = New Net.NetworkCredential(proxyUser, proxyPassword)
        End If
    End Sub

    ''' <summary>
    ''' One proxy for the object's lifetime, shared and reconfigured by every operation.
    ''' </summary>
    Private methods As New br.gov.rio.notacarioca.Nfse

    ''' <summary>
    ''' Starts in test mode, so callers set isHomologacao to False for production.
    ''' </summary>
    Sub New(ByVal oCertificateSelector As CertificateSelector)
        Me.oCertificateSelector = oCertificateSelector
        isHomologacao = True
    End Sub

    Public Overrides Function ConsultaLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            ' Unlike the other service classes, these methods take a single message string with no
            ' header argument. xmlIn is sent as-is.
            xmlOut = methods.ConsultarLoteRps(xmlIn)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaNfse(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.ConsultarNfse(xmlIn)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaNfseRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.ConsultarNfsePorRps(xmlIn)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaSituacaoLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.ConsultarSituacaoLoteRps(xmlIn)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function EnviarLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.RecepcionarLoteRps(xmlIn)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

End Class
