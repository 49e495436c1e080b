Imports MelteDex.My

' The RFC 3161 time stamp inside a signature.
Public Class SelloTests

    <Test()>
    Public Sub Sello_ValidoAlteradoSinCertificadoYAusente()
        Dim firma As Byte() = Firmar(False)
        With Forms.MainForm
            ' This token is signed with the time-stamp key and carries its certificate, so it must
            ' be valid.
            Cargar(Archivo("sellada.p7s", Sellar(firma, ClavesSello.Private, True)))
            Assert.AreEqual("Sello Válido", .TextBox1.Text)
            ' The signing time must be within five minutes of now.
            Assert.That(Date.Now - Date.Parse(.signingTimeBox.Text), Iz.LessThan(TimeSpan.FromMinutes(5)))
            StringAssert.Contains("Firmado por: Sellado MelteDex", .SecondBox.Text)
            Assert.IsTrue(.showTSCert.Enabled AndAlso .saveTSCert.Enabled)

            ' The root's key signs this token while it carries Sello's certificate, so the token
            ' cannot verify.
            Cargar(Archivo("alterada.p7s", Sellar(firma, ClavesRaiz.Private, True)))
            Assert.AreEqual("Sello No Válido", .TextBox1.Text)
            Assert.IsFalse(.showTSCert.Enabled OrElse .saveTSCert.Enabled)

            Cargar(Archivo("sincertificado.p7s", Sellar(firma, ClavesSello.Private, False)))
            ' A token without a certificate gets a yellow warning, and the hash algorithm is still
            ' shown.
            StringAssert.StartsWith("La entidad de sello de tiempo no ha incluido certificado", .SecondBox.Text)
            Assert.AreEqual(Color.LightYellow, .SecondBox.BackColor)
            Assert.IsFalse(.showTSCert.Enabled OrElse .saveTSCert.Enabled)
            Assert.AreEqual("SHA256", .HashAlgBox.Text)

            ' The plain signature carries no token at all.
            Cargar(Archivo("sinsello.p7s", firma))
            Assert.AreEqual("Sin sello de tiempo", .signingTimeBox.Text)
            Assert.IsFalse(.showTSCert.Enabled OrElse .saveTSCert.Enabled)
        End With
    End Sub

End Class
