Imports Org.BouncyCastle.Asn1
Imports Org.BouncyCastle.Asn1.Pkcs
Imports Org.BouncyCastle.Asn1.X509
Imports Org.BouncyCastle.Cms
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.Crypto.Generators
Imports Org.BouncyCastle.Crypto.Operators
Imports Org.BouncyCastle.Math
Imports Org.BouncyCastle.Security
Imports Org.BouncyCastle.Tsp
Imports Org.BouncyCastle.X509
Imports Org.BouncyCastle.X509.Store
Imports MelteDex.My

' Certificates, signatures and time stamps made for the tests with BouncyCastle, valid from
' yesterday for a hundred years, and the program's load of them through its own handlers.
Public Module Firmas

    Public ReadOnly ClavesRaiz As AsymmetricCipherKeyPair = Claves()
    Public ReadOnly Raiz As X509Certificate = Certificado("Raiz MelteDex", ClavesRaiz, Nothing, ClavesRaiz, True, False)
    Public ReadOnly ClavesIntermedia As AsymmetricCipherKeyPair = Claves()
    Public ReadOnly Intermedia As X509Certificate = Certificado("Intermedia MelteDex", ClavesIntermedia, Raiz, ClavesRaiz, True, False)
    Public ReadOnly ClavesFirmante As AsymmetricCipherKeyPair = Claves()
    Public ReadOnly Firmante As X509Certificate = Certificado("Firmante MelteDex", ClavesFirmante, Intermedia, ClavesIntermedia, False, False)
    Public ReadOnly ClavesSello As AsymmetricCipherKeyPair = Claves()
    Public ReadOnly Sello As X509Certificate = Certificado("Sellado MelteDex", ClavesSello, Raiz, ClavesRaiz, False, True)
    Public ReadOnly Contenido As Byte() = Text.Encoding.UTF8.GetBytes("Documento firmado de prueba")

    Private Function Claves() As AsymmetricCipherKeyPair
        Dim generador As New RsaKeyPairGenerator()
        generador.Init(New KeyGenerationParameters(New SecureRandom(), 1024))
        Return generador.GenerateKeyPair()
    End Function

    Public Function Certificado(ByVal nombre As String, ByVal suyas As AsymmetricCipherKeyPair, ByVal emisor As X509Certificate, ByVal delEmisor As AsymmetricCipherKeyPair, ByVal esCA As Boolean, ByVal sella As Boolean) As X509Certificate
        Dim generador As New X509V3CertificateGenerator()
        generador.SetSerialNumber(BigInteger.ValueOf(Date.Now.Ticks))
        generador.SetSubjectDN(New X509Name("CN=" & nombre))
        generador.SetIssuerDN(If(emisor Is Nothing, New X509Name("CN=" & nombre), emisor.SubjectDN))
        generador.SetNotBefore(Date.UtcNow.AddDays(-1))
        generador.SetNotAfter(Date.UtcNow.AddYears(100))
        generador.SetPublicKey(suyas.Public)
        generador.AddExtension(X509Extensions.BasicConstraints, True, New BasicConstraints(esCA))
        generador.AddExtension(X509Extensions.KeyUsage, True, New KeyUsage(If(esCA, KeyUsage.KeyCertSign Or KeyUsage.CrlSign, KeyUsage.DigitalSignature)))
        If sella Then generador.AddExtension(X509Extensions.ExtendedKeyUsage, True, New ExtendedKeyUsage(KeyPurposeID.IdKPTimeStamping))
        Return generador.Generate(New Asn1SignatureFactory("SHA256WithRSA", delEmisor.Private))
    End Function

    Private Function Almacen(ByVal ParamArray certificados As X509Certificate()) As IX509Store
        Return X509StoreFactory.Create("Certificate/Collection", New X509CollectionStoreParameters(certificados))
    End Function

    ' A CMS signature of Contenido, or of other content, with the usual signed attributes,
    ' carrying the signer's certificate and its intermediate CA.
    Public Function Firmar(ByVal adjunta As Boolean, Optional ByVal firmado As Byte() = Nothing) As Byte()
        Return FirmarCon(adjunta, firmado, Tuple.Create(ClavesFirmante.Private, Firmante))
    End Function

    ' The same, by each of these keys with its certificate.
    Public Function FirmarCon(ByVal adjunta As Boolean, ByVal firmado As Byte(), ByVal ParamArray firmantes As Tuple(Of AsymmetricKeyParameter, X509Certificate)()) As Byte()
        Dim generador As New CmsSignedDataGenerator()
        For Each firma In firmantes
            generador.AddSigner(firma.Item1, firma.Item2, CmsSignedGenerator.DigestSha256)
            generador.AddCertificates(Almacen(firma.Item2))
        Next
        generador.AddCertificates(Almacen(Intermedia))
        Return generador.Generate(New CmsProcessableByteArray(If(firmado, Contenido)), adjunta).GetEncoded()
    End Function

    ' The signature with an RFC 3161 token over its signer's signature, signed with firmaSello.
    Public Function Sellar(ByVal firma As Byte(), ByVal firmaSello As AsymmetricKeyParameter, ByVal conCertificado As Boolean) As Byte()
        Dim datos As New CmsSignedData(firma)
        Dim firmante As SignerInformation = datos.GetSignerInfos().GetSigners().Cast(Of SignerInformation).First()
        Dim peticion As TimeStampRequest = New TimeStampRequestGenerator().Generate(TspAlgorithms.Sha256, DigestUtilities.CalculateDigest("SHA256", firmante.GetSignature()))
        Dim token As CmsSignedData = New TimeStampTokenGenerator(firmaSello, Sello, TspAlgorithms.Sha256, "1.2.3.4").Generate(peticion, BigInteger.One, Date.UtcNow).ToCmsSignedData()
        ' The generator of BouncyCastle 1.8.1 leaves out the certificates it is given.
        If conCertificado Then token = CmsSignedData.ReplaceCertificatesAndCrls(token, Almacen(Sello), Nothing, Nothing)
        Dim atributo As New Org.BouncyCastle.Asn1.Cms.Attribute(PkcsObjectIdentifiers.IdAASignatureTimeStampToken, New DerSet(token.ContentInfo))
        Dim sellado As SignerInformation = SignerInformation.ReplaceUnsignedAttributes(firmante, New Org.BouncyCastle.Asn1.Cms.AttributeTable(New Asn1EncodableVector(atributo)))
        Return CmsSignedData.ReplaceSigners(datos, New SignerInformationStore(New ArrayList From {sellado})).GetEncoded()
    End Function

    Public Function Archivo(ByVal nombre As String, ByVal datos As Byte()) As String
        Dim ruta As String = Path.Combine(Entorno.Carpeta, nombre)
        File.WriteAllBytes(ruta, datos)
        Return ruta
    End Function

    ' Cargar archivo de firma with this file, as a user does in the shown main window, until the
    ' load has ended: the compare button is enabled, or hasta holds.
    Public Sub Cargar(ByVal ruta As String, Optional ByVal hasta As Func(Of Boolean) = Nothing)
        Forms.MainForm.Show()
        AlAbrirse(Sub(dialogo) Elegir(dialogo, ruta))
        Forms.MainForm.LoadCertButton.PerformClick()
        Esperar(If(hasta, Function() Forms.MainForm.CompareButton.Enabled))
    End Sub

    ' Obtener resumen de un archivo with this file, until the comparison has ended.
    Public Sub Comparar(ByVal ruta As String)
        AlAbrirse(Sub(dialogo) Elegir(dialogo, ruta))
        Forms.MainForm.CompareButton.PerformClick()
        Esperar(Function() Forms.MainForm.CompareButton.Enabled)
    End Sub

    ' The same for a load that shows a MsgBox: its text, once the box is closed.
    Public Function CargarConAviso(ByVal ruta As String) As String
        Dim aviso As String = Nothing
        AlAbrirse(Sub(dialogo)
                      AlAbrirse(Sub(caja)
                                    aviso = TextoDe(caja)
                                    caja.Close()
                                End Sub)
                      Elegir(dialogo, ruta)
                  End Sub)
        Forms.MainForm.Show()
        Forms.MainForm.LoadCertButton.PerformClick()
        Esperar(Function() aviso IsNot Nothing)
        Return aviso
    End Function

    Public Function Hex(ByVal datos As Byte()) As String
        Return BitConverter.ToString(datos).Replace("-", "")
    End Function

End Module
