' Stand-in for the Windows certificate dialog (X509Certificate2UI in System.Security.dll), which
' Mono only throws for. A plain window with the details of the certificate handed in.
Imports System.Security.Cryptography.X509Certificates

Namespace Global.pki.certificados

    Public Class X509Certificate2UI

        Public Shared Sub DisplayCertificate(ByVal certificate As X509Certificate2)
            Dim ventana As New Form With {.Text = "Certificado", .Size = New Size(520, 260), .StartPosition = FormStartPosition.CenterScreen}
            ventana.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill, .Text =
                "Emitido para: " & certificate.Subject & vbCrLf &
                "Emitido por: " & certificate.Issuer & vbCrLf &
                "Número de serie: " & certificate.SerialNumber & vbCrLf &
                "Válido desde " & certificate.NotBefore & " hasta " & certificate.NotAfter & vbCrLf &
                "Huella digital: " & certificate.Thumbprint})
            ventana.ShowDialog()
        End Sub

    End Class

End Namespace
