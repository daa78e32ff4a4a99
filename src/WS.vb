''' <summary>
''' Declares the shared contract for the municipal NFS-e clients below: each operation takes request
''' XML, writes the service reply to xmlOut and returns True, or writes the error to msgError and
''' returns False. Cancelar fails with a not-implemented message unless a subclass overrides it.
''' </summary>
Public MustInherit Class WS
    Private oCertificateSelector As CertificateSelector
    Public isHomologacao As Boolean = True
    Public xmlOut, msgError As String
    Public url As String = ""
    Public proxyUser As String = ""
    Public proxyPassword As String = ""
    Public cabecalho As String = ""
    Public MustOverride Function EnviarLoteRPS(ByVal xmlIn As String) As Boolean
    Public MustOverride Function ConsultaLoteRPS(ByVal xmlIn As String) As Boolean
    Public MustOverride Function ConsultaNfse(ByVal xmlIn As String) As Boolean
    Public MustOverride Function ConsultaNfseRPS(ByVal xmlIn As String) As Boolean
    Public MustOverride Function ConsultaSituacaoLoteRPS(ByVal xmlIn As String) As Boolean
    Public Overridable Function Cancelar(ByVal xmlIn As String) As Boolean
        msgError = "Método não implementado"
        Return False
    End Function


End Class
