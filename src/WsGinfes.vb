''' <summary>
''' Sends three NFS-e operations — lot submission, lot status and note-by-RPS query — to one SOAP
''' service through its versioned methods, storing each reply string in xmlOut. A shared proxy in
''' methods is reconfigured by SetupWS before each request, with the address chosen from
''' isHomologacao and a single client certificate attached. Failures are caught per call into
''' msgError with a False result. The remaining two operations return False without any network
''' call.
''' </summary>
Public Class WsGinfes
    Inherits WS

    Private oCertificateSelector As CertificateSelector

    ''' <summary>
    ''' Clears the certificate collection before adding, so repeated calls do not accumulate
    ''' certificates. The chosen address is also stored in the inherited url field.
    ''' </summary>
    Private Sub SetupWS(ByVal ws As br.com.ginfes.producao.ServiceGinfesImplService)
        If isHomologacao Then
            url = "https://homologacao.ginfes.com.br/ServiceGinfesImpl" 'homologacao
        Else
            url = "https://producao.ginfes.com.br/ServiceGinfesImpl"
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
    ''' Created with the object and shared by all operations. Every call rewrites its URL and
    ''' certificate.
    ''' </summary>
    Private methods As New br.com.ginfes.producao.ServiceGinfesImplService

    ''' <summary>
    ''' Starts in test mode and keeps no header string of its own.
    ''' </summary>
    Sub New(ByVal oCertificateSelector As CertificateSelector)
        Me.oCertificateSelector = oCertificateSelector
        isHomologacao = True
    End Sub

    Public Overrides Function ConsultaNfseRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            ' cabecalho is not declared in this class. Whatever value it holds when the call runs
            ' is sent as the header argument.
            xmlOut = methods.ConsultarNfsePorRpsV3(cabecalho, xmlIn)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaSituacaoLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.ConsultarSituacaoLoteRpsV3(cabecalho, xmlIn)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function EnviarLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.RecepcionarLoteRpsV3(cabecalho, xmlIn)
            Return True
        Catch ex As Exception
            Me.msgError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Not supported here: returns False and leaves msgError untouched.
    ''' </summary>
    Public Overrides Function ConsultaNfse(ByVal xmlIn As String) As Boolean
        Return False
    End Function

    Public Overrides Function ConsultaLoteRPS(ByVal xmlIn As String) As Boolean
        Return False
    End Function
End Class
