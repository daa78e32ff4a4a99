Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' Chooses the certificate that signs the XML and that the city clients present. The choice is
''' made on the first call and kept, so the signer and every client use the same certificate.
''' </summary>
Public Class CertificateSelector
    Private oCertificate As X509Certificate2

    Public Function GetCertificate() As X509Certificate2
        If oCertificate Is Nothing Then
            ' Only certificates of the current user's personal store that hold a private key and
            ' are valid now can sign.
            Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
            store.Open(OpenFlags.ReadOnly)
            Dim validos As X509Certificate2Collection = store.Certificates.Find(X509FindType.FindByTimeValid, DateTime.Now, False)
            store.Close()
            Dim comChave As New X509Certificate2Collection
            For Each cert As X509Certificate2 In validos
                If cert.HasPrivateKey Then
                    comChave.Add(cert)
                End If
            Next

            If comChave.Count = 0 Then
                Throw New Exception("Nenhum certificado digital válido com chave privada foi encontrado.")
            ElseIf comChave.Count = 1 Then
                oCertificate = comChave(0)
            Else
                Dim escolhidos As X509Certificate2Collection = X509Certificate2UI.SelectFromCollection(comChave, "Certificado digital", "Selecione o certificado digital", X509SelectionFlag.SingleSelection)
                If escolhidos.Count = 0 Then
                    Throw New Exception("Nenhum certificado digital foi selecionado.")
                End If
                oCertificate = escolhidos(0)
            End If
        End If
        Return oCertificate
    End Function
End Class
