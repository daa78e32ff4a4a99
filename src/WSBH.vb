' Sends NFS-e requests to the BHISS municipal service through the generated NfseWSService proxy.
' Each public operation first calls SetupWS to choose the test or production endpoint from
' isHomologacao, attach the selected client certificate and set the proxy. It then passes the
' fixed ABRASF header and the caller's XML to the matching service method, catching any exception
' into msgError.
Imports InteropNFSe.br.gov.pbh.bhissdigital

Public Class WsBH
    Inherits WS
    Dim temp As Boolean = False
    Private oCertificateSelector As CertificateSelector
    ''' <summary>
    ''' Fixed ABRASF header with data version 1.00, sent unchanged as the first argument of every
    ''' service call.
    ''' </summary>
    Private xmlMsgCabecalho As String
    Private methods As New NfseWSService
    ''' <summary>
    ''' Runs before every request on the one shared proxy, so later changes to isHomologacao or the
    ''' proxy fields take effect; any url the caller assigned is overwritten here.
    ''' </summary>
    Private Sub SetupWS(ByVal ws As NfseWSService)
        If isHomologacao Then
            url = "https://bhisshomologa.pbh.gov.br/bhiss-ws/nfse"
        Else
            url = "https://bhissdigital.pbh.gov.br/bhiss-ws/nfse"
        End If

        ' Clearing first keeps the reused proxy at exactly one client certificate instead of
        ' adding another on each request.
        ws.ClientCertificates.Clear()
        ws.ClientCertificates.Add(oCertificateSelector.GetCertificate())
        ws.PreAuthenticate = True
        ws.Url = url
        ws.Proxy = System.Net.WebProxy.GetDefaultProxy()
        ' Credentials are applied only for a non-empty user; a Nothing proxyUser throws here, and
        ' the caller's Catch turns that into msgError.
        If proxyUser.Length > 0 Then
            ws.Proxy.Credentials = New System.Net.NetworkCredential(proxyUser, proxyPassword)
        End If
    End Sub
    Public Sub New(ByVal oCertificateSelector As CertificateSelector)
        Me.oCertificateSelector = oCertificateSelector
        ' Every new instance starts in test mode; set isHomologacao to False after construction to
        ' reach production.
        isHomologacao = True
        xmlMsgCabecalho = "<?xml version=""1.0"" encoding=""UTF-8"" ?><cabecalho xmlns=""http://www.abrasf.org.br/nfse.xsd"" versao=""1.00""><versaoDados>1.00</versaoDados></cabecalho>"
    End Sub
    Public Overrides Function ConsultaLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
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
            xmlOut = methods.RecepcionarLoteRps(xmlMsgCabecalho, xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Overrides the base failure so cancellation goes to the service's CancelarNfse operation.
    ''' </summary>
    Public Overrides Function Cancelar(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.CancelarNfse(xmlMsgCabecalho, xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function
End Class
