''' <summary>
''' Sends each of the base class's five NFS-e operations to one SOAP service. Each call passes a
''' fixed header document along with the caller's XML text unchanged, and the returned string is
''' stored in xmlOut. A single proxy held in methods serves every call, and SetupWS reconfigures it
''' before each request, choosing the test or production address from isHomologacao. Exceptions are
''' caught per call, their message is kept in msgError, and the method returns False.
''' </summary>
Public Class WSSINOP
    Inherits WS

    Private temp As Boolean = False

    ''' <summary>
    ''' xmlMsgCabecalho is built once in the constructor and sent unchanged as the first argument of
    ''' every request.
    ''' </summary>
    Private oCertificateSelector As CertificateSelector
    Private xmlMsgCabecalho As String

    ''' <summary>
    ''' Runs before every request on the shared proxy. Clearing the certificate collection first
    ''' keeps it at one certificate instead of adding another on each call. The chosen address is
    ''' also left in the inherited url field.
    ''' </summary>
    Private Sub SetupWS(ByVal ws As br.com.webiss.www.NfseServices)
        If isHomologacao Then
            url = "https://www.webiss.com.br/sinop_wsnfse_homolog/NfseServices.svc" 'homologacao
        Else
            url = "https://www.webiss.com.br/sinop_wsnfse/NfseServices.svc" 'producao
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
    ''' Created together with the object and shared by all five operations. Each call rewrites the
    ''' proxy's URL, certificate and proxy settings before sending.
    ''' </summary>
    Private methods As New br.com.webiss.www.NfseServices

    ''' <summary>
    ''' Starts in test mode, so set isHomologacao to False before calling to reach production. The
    ''' header states version 1.00 both in the versao attribute and in versaoDados.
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
            ' Header and body are passed as plain strings and a string comes back, so xmlIn is not
            ' parsed or checked locally.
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
