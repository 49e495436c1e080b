Imports System.Security.Cryptography.X509Certificates
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.Crypto.Generators
Imports Org.BouncyCastle.Crypto.Parameters
Imports Org.BouncyCastle.Security
Imports MelteDex.My

' Load and verify a signature, compare a file with it, save the signer's and the time-stamp
' authority's certificates.
Public Class FirmaTests

    <Test()>
    Public Sub CargarFirma_DerBase64YArmadura()
        ' Firmar(False) builds a detached signature, without the content inside. The armoured file
        ' instead wraps an attached signature, whose Base64 InsertLineBreaks splits into lines.
        Dim der As Byte() = Firmar(False)
        Dim armadura As String = "-----BEGIN PKCS7-----" & vbLf & Convert.ToBase64String(Firmar(True), Base64FormattingOptions.InsertLineBreaks) & vbLf & "-----END PKCS7-----" & vbLf
        ' The same detached signature is loaded as raw DER and as unbroken Base64 text, then the
        ' attached one in PKCS7 armour. Each path is passed as the assertion message, so a failure
        ' names the format that broke.
        For Each ruta As String In {Archivo("firma.p7s", der), Archivo("firma64.p7s", Text.Encoding.ASCII.GetBytes(Convert.ToBase64String(der))), Archivo("firma.p7m", Text.Encoding.ASCII.GetBytes(armadura))}
            Cargar(ruta)
            With Forms.MainForm
                StringAssert.Contains("Firmado por: Firmante MelteDex", .MainBox.Text, ruta)
                StringAssert.Contains("Avalado por: Intermedia MelteDex", .MainBox.Text, ruta)
                Assert.AreEqual("SHA256withRSA", .SignatureAlgBox.Text, ruta)
                Assert.AreEqual("SHA256", .HashAlgBox.Text, ruta)
                ' Every variant signs Contenido, so each must show the same SHA-256, written as
                ' uppercase hex without separators the way Hex builds it.
                Assert.AreEqual(Hex(Security.Cryptography.SHA256.Create().ComputeHash(Contenido)), .HashBox.Text, ruta)
                ' The signer's key is 1024-bit RSA, so the signature value is 128 bytes and shows
                ' as 256 hex digits.
                Assert.AreEqual(128 * 2, .SignatureBox.Text.Length, ruta)
                Assert.IsTrue(.ShowCertButton.Enabled AndAlso .SaveCertButton.Enabled, ruta)
            End With
        Next
    End Sub

    <Test()>
    Public Sub CargarFirma_CorruptaNoDejaNadaDeLaAnteriorSellada()
        ' A time-stamped signature is loaded first, so the time-stamp fields and buttons are
        ' filled before the corrupt file has to clear them.
        Cargar(Archivo("buena.p7s", Sellar(Firmar(False), ClavesSello.Private, True)))
        ' Three bytes cannot parse as CMS, so the load ends in a message box, and CargarConAviso
        ' returns its text.
        Dim aviso As String = CargarConAviso(Archivo("corrupta.p7s", {1, 2, 3}))

        Assert.AreEqual("El mensaje firmado está corrupto o mal formado", aviso)
        With Forms.MainForm
            ' The concatenations are empty only if every box in them is empty.
            Assert.AreEqual("", .MainBox.Text & .HashBox.Text & .SignatureBox.Text & .HashAlgBox.Text)
            Assert.AreEqual("", .SecondBox.Text & .signingTimeBox.Text & .TextBox1.Text)
            ' After a failed load, none of the five buttons may stay enabled.
            Assert.IsFalse(.CompareButton.Enabled OrElse .ShowCertButton.Enabled OrElse .SaveCertButton.Enabled OrElse .showTSCert.Enabled OrElse .saveTSCert.Enabled)
        End With
    End Sub

    <Test()>
    Public Sub CargarFirma_GrandeAvisaYSeLeeEntera()
        ' New Byte(20000) has 20001 zero bytes, because VB gives the upper bound. They are carried
        ' inside the signature, which makes the file large.
        Dim aviso As String = CargarConAviso(Archivo("grande.p7s", Firmar(True, New Byte(20000) {})))
        ' The warning box is closed before the load finishes, so the test waits again for the
        ' compare button.
        Esperar(Function() Forms.MainForm.CompareButton.Enabled)

        StringAssert.StartsWith("Se está tratando de abrir un archivo de gran extensión", aviso)
        ' The shown digest is that of all 20001 bytes, so the content was read to its end and not
        ' cut at the warning.
        Assert.AreEqual(Hex(Security.Cryptography.SHA256.Create().ComputeHash(New Byte(20000) {})), Forms.MainForm.HashBox.Text)
    End Sub

    <Test()>
    Public Sub CargarFirma_LaArmaduraEmpiezaEnSuUltimoBegin()
        ' Text comes before the first BEGIN, and that block is not Base64. Only the block after
        ' the second, last BEGIN decodes, and the trailing "fin" after END must be ignored.
        Dim armadura As String = "Firma de prueba" & vbLf & "-----BEGIN PKCS7-----" & vbLf & "no es base64" & vbLf &
                                 "-----BEGIN PKCS7-----" & vbLf & Convert.ToBase64String(Firmar(False)) & vbLf & "-----END PKCS7-----" & vbLf & "fin"
        Cargar(Archivo("armadura.p7b", Text.Encoding.ASCII.GetBytes(armadura)))
        StringAssert.Contains("Firmado por: Firmante MelteDex", Forms.MainForm.MainBox.Text)
    End Sub

    <Test()>
    Public Sub CargarFirma_ConUnValorQueSuCertificadoNoVerificaNoDaResumenNiComparacion()
        ' The root's key signs, but the signer certificate is Firmante's, so the signature value
        ' does not verify. The compare button is never enabled, so the wait is for the signer text
        ' instead.
        Cargar(Archivo("ajena.p7s", FirmarCon(False, Nothing, Tuple.Create(ClavesRaiz.Private, Firmante))), Function() Forms.MainForm.MainBox.Text <> "")

        StringAssert.Contains("Firmado por: Firmante MelteDex", Forms.MainForm.MainBox.Text)
        Assert.AreEqual("", Forms.MainForm.HashBox.Text & Forms.MainForm.SignatureBox.Text)
        Assert.IsFalse(Forms.MainForm.CompareButton.Enabled)
    End Sub

    <Test()>
    Public Sub CargarFirma_LaPeorCadenaDaElGradoYSeMuestranTodosLosFirmantes()
        ' This certificate names Intermedia as issuer but is signed with the root's key, so its
        ' chain cannot verify.
        Dim malFirmado As Org.BouncyCastle.X509.X509Certificate = Certificado("Mal Firmado", ClavesFirmante, Intermedia, ClavesRaiz, False, False)
        Cargar(Archivo("malfirmado.p7s", FirmarCon(False, Nothing, Tuple.Create(ClavesFirmante.Private, malFirmado))))
        ' DarkRed is the grade expected for a broken chain.
        Assert.AreEqual(Color.DarkRed, Forms.MainForm.MainBox.BackColor)

        ' This file has one signer with the broken chain and one with the good chain. Both must be
        ' listed, and the colour must stay DarkRed: the worse chain sets the grade.
        Cargar(Archivo("dosfirmantes.p7s", FirmarCon(False, Nothing, Tuple.Create(ClavesFirmante.Private, malFirmado), Tuple.Create(ClavesFirmante.Private, Firmante))))
        StringAssert.Contains("Firmado por: Mal Firmado", Forms.MainForm.MainBox.Text)
        StringAssert.Contains("Firmado por: Firmante MelteDex", Forms.MainForm.MainBox.Text)
        Assert.AreEqual(Color.DarkRed, Forms.MainForm.MainBox.BackColor)
    End Sub

    <Test()>
    Public Sub CargarFirma_LaIntermediaDeLaFirmaCompletaLaCadena()
        ' Only Raiz is trusted, in the CurrentUser root store under the test's HOME. Intermedia is
        ' not in any store and travels only inside the signature.
        Dim confianza As New X509Store(StoreName.Root, StoreLocation.CurrentUser)
        confianza.Open(OpenFlags.ReadWrite)
        confianza.Add(New X509Certificate2(Raiz.GetEncoded()))
        confianza.Close()

        ' The chain can close only if the program uses the intermediate certificate carried in the
        ' signature.
        Cargar(Archivo("cadena.p7s", Firmar(False)))
        StringAssert.Contains("Firmado por: Firmante MelteDex", Forms.MainForm.MainBox.Text)
        StringAssert.DoesNotContain("No se ha podido construir la cadena", Forms.MainForm.MainBox.Text)
    End Sub

    <Test()>
    Public Sub CompararArchivo_IgualEsExitosoYCambiadoFallido()
        Cargar(Archivo("comparada.p7s", Firmar(False)))
        ' Identical content must give green and the success text. Different bytes must give
        ' OrangeRed and the failure text.
        For Each caso In {New With {.Datos = Contenido, .Color = Color.LightGreen, .Texto = "La comparación ha sido exitosa."},
                          New With {.Datos = Text.Encoding.UTF8.GetBytes("Documento cambiado"), .Color = Color.OrangeRed, .Texto = "La comparación ha sido FALLIDA."}}
            ' Naming the file after the colour keeps the two cases' files apart.
            Comparar(Archivo("documento" & caso.Color.Name & ".txt", caso.Datos))

            ' The file's own digest is shown whether or not it matches.
            Assert.AreEqual(Hex(Security.Cryptography.SHA256.Create().ComputeHash(caso.Datos)), Forms.MainForm.HashFileBox.Text)
            Assert.AreEqual(caso.Color, Forms.MainForm.HashFileBox.BackColor)
            StringAssert.StartsWith(caso.Texto, Forms.MainForm.SuccessBox.Text)
        Next
    End Sub

    <Test()>
    Public Sub CompararArchivo_ConFirmaDsaUsaElResumenDeSusAtributos()
        ' 1024-bit DSA parameters with certainty 80. Generating them makes this test slower than
        ' the RSA ones.
        Dim parametros As New DsaParametersGenerator()
        parametros.Init(1024, 80, New SecureRandom())
        Dim generador As New DsaKeyPairGenerator()
        generador.Init(New DsaKeyGenerationParameters(New SecureRandom(), parametros.GenerateParameters()))
        Dim claves As AsymmetricCipherKeyPair = generador.GenerateKeyPair()
        ' The DSA signer's certificate is issued by Intermedia, like Firmante's. The load shows a
        ' warning about DSA, which is captured here.
        Dim aviso As String = CargarConAviso(Archivo("dsa.p7s", FirmarCon(False, Nothing, Tuple.Create(claves.Private, Certificado("Firmante DSA", claves, Intermedia, ClavesIntermedia, False, False)))))
        Esperar(Function() Forms.MainForm.CompareButton.Enabled)
        Comparar(Archivo("documentodsa.txt", Contenido))

        StringAssert.StartsWith("Se ha empleado DSA", aviso)
        Assert.AreEqual("SHA256withDSA", Forms.MainForm.SignatureAlgBox.Text)
        ' The comparison must still succeed for DSA, which the test name says goes through the
        ' digest of the signed attributes.
        StringAssert.StartsWith("La comparación ha sido exitosa.", Forms.MainForm.SuccessBox.Text)
    End Sub

    <Test()>
    Public Sub CompararArchivo_LargoMuestraLaEsperaYLaCierraAlTerminar()
        Cargar(Archivo("larga.p7s", Firmar(False)))
        Dim ruta As String = Path.Combine(Entorno.Carpeta, "grande.bin")
        Using grande As FileStream = File.Create(ruta)
            ' SetLength gives a 400 MiB file of zeros without writing them. Hashing it is meant to
            ' last long enough for the polling below to catch the wait window.
            grande.SetLength(400L * 1024 * 1024)
        End Using
        Dim espera As Form = Nothing
        AlAbrirse(Sub(dialogo) Elegir(dialogo, ruta))
        Forms.MainForm.CompareButton.PerformClick()
        Esperar(Function()
                    ' Once a visible "Espere por favor..." form has been seen, If(espera, ...)
                    ' keeps it, and later polls do not look again.
                    espera = If(espera, System.Windows.Forms.Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Espere por favor..." AndAlso f.Visible))
                    Return Forms.MainForm.CompareButton.Enabled
                End Function)

        Assert.IsNotNull(espera)
        ' The window must have appeared and been hidden by the time the comparison re-enabled the
        ' button.
        Assert.IsFalse(espera.Visible)
    End Sub

    <Test()>
    Public Sub GuardarCertificado_DelFirmanteYDeLaEntidadDeSelladoEnDer()
        ' With the time stamp and its certificate included, both save buttons are enabled.
        Cargar(Archivo("guardada.p7s", Sellar(Firmar(False), ClavesSello.Private, True)))
        For Each caso In {New With {.Boton = Forms.MainForm.SaveCertButton, .Certificado = Firmante}, New With {.Boton = Forms.MainForm.saveTSCert, .Certificado = Sello}}
            ' Naming the file after the button keeps the two saved files apart.
            Dim ruta As String = Path.Combine(Entorno.Carpeta, caso.Boton.Name & ".crt")
            AlAbrirse(Sub(dialogo) Elegir(dialogo, ruta))
            caso.Boton.PerformClick()

            ' The saved file must equal the certificate's DER encoding byte for byte.
            Assert.AreEqual(caso.Certificado.GetEncoded(), File.ReadAllBytes(ruta))
        Next
    End Sub

End Class
