Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols
Imports System.Net
Imports InteropNFSe.br.com.issdigitalsod.www
Imports Microsoft.InteropFormTools

Public Class WsSP
    Inherits WS

    ''' <summary>
    ''' Certificate source queried on every SetupWS call, so each request uses whatever certificate
    ''' the selector returns at that moment.
    ''' </summary>
    Private oCertificateSelector As CertificateSelector
    ''' <summary>
    ''' One proxy instance is created with the object and reused by every operation, which is why
    ''' SetupWS reconfigures it from scratch before each request.
    ''' </summary>
    Private methods As New LoteRpsService

    ''' <summary>
    ''' Reconfigures the shared proxy before each request. The endpoint is picked from isHomologacao
    ''' every time, so changing that flag between calls takes effect on the next call, and the url
    ''' field held by the base class is updated to match.
    ''' </summary>
    Private Sub SetupWS(ByVal ws As LoteRpsService)
        url = If(Me.isHomologacao, "http://treinamento.dsfweb.com.br/WsNFe2/LoteRps.jws", "http://www.issdigitalsod.com.br/WsNFe2/LoteRps.jws")
        ' Clearing first keeps the reused proxy at exactly one client certificate; without it
        ' every call would add another copy of the same certificate.
        ws.ClientCertificates.Clear()
        ws.ClientCertificates.Add(oCertificateSelector.GetCertificate())
        ' Sends credentials with the first request instead of waiting for a server challenge.
        ws.PreAuthenticate = True
        ws.Url = url
        ' Routes through the system default proxy. Credentials are attached only when proxyUser is
        ' non-empty; a Nothing proxyUser would throw on Length here, and the caller's Try would
        ' turn that into msgError and a False result.
        ws.Proxy = WebProxy.GetDefaultProxy
        If proxyUser.Length > 0 Then
            ws.Proxy.Credentials = New System.Net.NetworkCredential(proxyUser, proxyPassword)
        End If
    End Sub

    Public Sub New(ByVal oCertificateSelector As CertificateSelector)
        Me.oCertificateSelector = oCertificateSelector
        ' New instances start in homologation mode, so callers must set isHomologacao to False to
        ' reach the production endpoint.
        Me.isHomologacao = True
    End Sub

    ''' <summary>
    ''' Every operation follows the same contract: configure the proxy, call the remote method with
    ''' the XML text, store the reply in xmlOut and return True. On any exception the message goes
    ''' to msgError and False is returned, while xmlOut keeps whatever the previous successful call
    ''' left there.
    ''' </summary>
    Public Overrides Function ConsultaLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.consultarLote(xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function Cancelar(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.cancelar(xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaNfse(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.consultarNota(xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaNfseRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.consultarNFSeRps(xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Calls the same remote consultarLote operation as ConsultaLoteRPS, so for the same input both
    ''' methods produce the same xmlOut.
    ''' </summary>
    Public Overrides Function ConsultaSituacaoLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.consultarLote(xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function EnviarLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            SetupWS(methods)
            xmlOut = methods.enviar(xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function

End Class

' Salvador 
' ================================ 
'  = Classe de comunicação com o webservice 
' ================================ 

Public Class WsSSA
    Inherits WS

    ''' <summary>
    ''' Unlike WsSP, this class builds a fresh generated proxy inside each operation, so no proxy
    ''' configuration carries over from one call to the next.
    ''' </summary>
    Private oCertificateSelector As CertificateSelector

    Public Sub New(ByVal oCertificateSelector As CertificateSelector)
        Me.isHomologacao = True
        Me.oCertificateSelector = oCertificateSelector
        Me.url = ""
    End Sub

    Private Function GetCertificate() As X509Certificate2
        Return oCertificateSelector.GetCertificate
    End Function


    ' : Atribui para a variável url o caminho exato da web service 
    ' : (não é mais necessário ajustar a url na configuração do projeto) 
    Private Sub SetupWs(ByVal ws As System.Web.Services.Protocols.SoapHttpClientProtocol, _
                                    ByVal urlSuffix As String)
        ' The proxy is new for each operation, so adding without clearing still leaves exactly one
        ' client certificate on it.
        ws.ClientCertificates.Add(GetCertificate())
        ' GetUrlPrefix already stores the address in url; the next line copies it again from
        ' ws.Url, so both always end up equal.
        ws.Url = GetUrlPrefix(urlSuffix)
        url = ws.Url
        ws.Proxy = WebProxy.GetDefaultProxy  ' Necessário para funcionar atrás de proxy 
        If proxyUser.Length > 0 Then
            ws.Proxy.Credentials = New System.Net.NetworkCredential(proxyUser, proxyPassword)
        End If
    End Sub

    ''' <summary>
    ''' Returns the full endpoint rather than a prefix: the host for the current isHomologacao mode
    ''' followed by the given suffix. It also stores that result in url as a side effect. For
    ''' example, suffix "ConsultaNfse/ConsultaNfse.svc" in homologation mode yields the homologation
    ''' host's rps path ending in that suffix.
    ''' </summary>
    Private Function GetUrlPrefix(ByVal suffix As String) As String
        ' Prefixos retirados da definição do WSDL da prefeitura de SSA, efetuado download 
        ' e salvo em arquivo 
        ' em 06/07/2011. Talvez deva ser atualizado eventualmente. 
        If isHomologacao Then 'HOMOLOGAÇÃO 
            url = "https://notahml.salvador.ba.gov.br/rps/" + suffix
        Else 'PRODUÇÃO 
            url = "https://nfse.salvador.ba.gov.br/rps/" + suffix
        End If

        Return url
    End Function

    ''' <summary>
    ''' Each operation creates its own service proxy and passes the path segment of that service.
    ''' The path casing differs between services and is used exactly as written. Success and failure
    ''' are reported through xmlOut and msgError, as in WsSP.
    ''' </summary>
    Public Overrides Function EnviarLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            Dim ws As New br.gov.ba.salvador.sefaz.nfse.EnvioLoteRPS.EnvioLoteRPS
            SetupWs(ws, "ENVIOLOTERPS/EnvioLoteRPS.svc")
            xmlOut = ws.EnviarLoteRPS(xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            Dim ws As New br.gov.ba.salvador.sefaz.nfse.ConsultaLoteRPS.ConsultaLoteRPS
            SetupWs(ws, "ConsultaLoteRPS/ConsultaLoteRPS.svc")
            xmlOut = ws.ConsultarLoteRPS(xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaNfse(ByVal xmlIn As String) As Boolean
        Try
            Dim ws As New br.gov.ba.salvador.sefaz.nfse.ConsultaNfse.ConsultaNfse
            SetupWs(ws, "ConsultaNfse/ConsultaNfse.svc")
            xmlOut = ws.ConsultarNfse(xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaNfseRPS(ByVal xmlIn As String) As Boolean
        Try
            Dim ws As New br.gov.ba.salvador.sefaz.nfse.ConsultaNfseRPS.ConsultaNfseRPS
            SetupWs(ws, "ConsultaNfseRPS/ConsultaNfseRPS.svc")
            xmlOut = ws.ConsultarNfseRPS(xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function

    Public Overrides Function ConsultaSituacaoLoteRPS(ByVal xmlIn As String) As Boolean
        Try
            Dim ws As New br.gov.ba.salvador.sefaz.nfse.ConsultaSituacaoLoteRPS.ConsultaSituacaoLoteRPS
            SetupWs(ws, "CONSULTASITUACAOLOTERPS/ConsultaSituacaoLoteRPS.svc")
            xmlOut = ws.ConsultarSituacaoLoteRPS(xmlIn)
            Return True
        Catch ex As Exception
            msgError = ex.Message
            Return False
        End Try
    End Function
End Class
