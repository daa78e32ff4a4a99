Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols
Imports System.Net
Imports InteropNFSe.br.com.issdigitalsod.www
Imports Microsoft.InteropFormTools

Public Class WsTeresina
    Inherits WS

    Private oCertificateSelector As CertificateSelector
    ''' <summary>
    ''' Single proxy reused by every operation; SetupWS reconfigures it before each call.
    ''' </summary>
    Private methods As New LoteRpsService

    ''' <summary>
    ''' The endpoint depends on isHomologacao and is re-read on every call. Certificates are cleared
    ''' before adding so the reused proxy never accumulates copies. Proxy credentials are set only
    ''' when proxyUser is non-empty.
    ''' </summary>
    Private Sub SetupWS(ByVal ws As LoteRpsService)
        url = If(Me.isHomologacao, "", "http://www.issdigitalthe.com.br/WsNFe2/LoteRps.jws")
        ws.ClientCertificates.Clear()
        ws.ClientCertificates.Add(oCertificateSelector.GetCertificate())
        ws.PreAuthenticate = True
        ws.Url = url
        ws.Proxy = WebProxy.GetDefaultProxy
        If proxyUser.Length > 0 Then
            ws.Proxy.Credentials = New System.Net.NetworkCredential(proxyUser, proxyPassword)
        End If
    End Sub

    Public Sub New(ByVal oCertificateSelector As CertificateSelector)
        Me.oCertificateSelector = oCertificateSelector
        ' Instances start in homologation mode, so isHomologacao must be set to False before calls
        ' that need the production endpoint.
        Me.isHomologacao = True
    End Sub

    ''' <summary>
    ''' On success the reply lands in xmlOut and True is returned. Any exception is reduced to its
    ''' message in msgError and False is returned, leaving xmlOut from the previous call untouched.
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
    ''' Uses the same remote consultarLote call as ConsultaLoteRPS, so both give the same reply for
    ''' the same input.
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
