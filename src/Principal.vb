Option Strict On
Option Explicit On

Imports Org.BouncyCastle
Imports Org.BouncyCastle.X509
Imports Org.BouncyCastle.Cms
Imports System.Collections
Imports Org.BouncyCastle.Ocsp
Imports System.IO

''' <summary>
''' Application.Run keeps its message loop going until the splash form closes; the splash is only
''' hidden, so the loop keeps serving the main form after the handoff.
''' </summary>
Public Module Principal
    ' Punto de partida de la aplicación
    ' Se muestra la ventana de bienvenida (ver "Form PantallaBienvenida")
    <STAThread()> _
    Public Sub Main()
        System.Windows.Forms.Application.Run(My.Forms.PantallaBienvenida)
    End Sub
    ' Procedimiento llamado al cerrarse la aplicación
    Public Sub CerrarAplicacion()
        End
    End Sub
End Module
''' <summary>
''' Checks CMS signed messages with BouncyCastle. procedimientoVerificacion parses the message and
''' passes its certificates and signers to VerificadorCertificados. comprobacionesExtra checks the
''' signer's signature and recovers the hash. checkingTimeStamp handles signature timestamp tokens
''' and writes its results straight onto MainForm's controls. Results reach the caller through ByRef
''' parameters.
''' </summary>
Public Class Seguridad

    ''' <summary>
    ''' O must hold a Byte array; otherwise CType throws and the catch below reports a malformed
    ''' message. True means only that parsing and VerificarCertificados ran without throwing; the
    ''' False passed last marks this as the main signature, not a timestamp.
    ''' </summary>
    Public Function procedimientoVerificacion(ByVal O As Object, ByRef instanciaV As VerificadorCertificados, ByRef Siginfo As SignerInformation, _
                                                       ByRef certificado As X509Certificate, ByRef gradoBondad As MainForm.colorpropio, ByRef cadena As String) As Boolean
        Try
            Dim bytes() As Byte = CType(O, Byte())
            Dim Signeddata As New CmsSignedDataParser(New CmsTypedStream(New MemoryStream(bytes, False)), bytes)
            ' With the streaming parser, the signed content has to be read to its end before the
            ' signer infos are taken, because the digests are computed as the content streams
            ' through.
            Signeddata.GetSignedContent().Drain()

            Dim signers As SignerInformationStore = Signeddata.GetSignerInfos()
            Dim certs As Store.IX509Store = Signeddata.GetCertificates("COLLECTION")

            instanciaV.VerificarCertificados(certs, signers, Siginfo, certificado, gradoBondad, cadena, False)
            Return True

        Catch e As Exception
            MsgBox("El mensaje firmado está corrupto o mal formado", MsgBoxStyle.Exclamation, "Error de formato")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns Fallo, RSA, DSA or Otros. It fills hash, digestName and signatureName for the
    ''' caller.
    ''' </summary>
    Public Function comprobacionesExtra(ByRef Siginfo As SignerInformation, ByRef certificado As X509Certificate, ByRef hash() As Byte, _
                                         ByRef digestName As String, ByRef signatureName As String) As MainForm.resultado
        Try
            Dim hashFromAttributes As Boolean = False

            ' First attempt: SignerInformation.Verify with the certificate's key. A False result
            ' fails at once; an exception switches to the message-digest attribute path below.
            Try
                Dim publicKey As Org.BouncyCastle.Crypto.AsymmetricKeyParameter = certificado.GetPublicKey()
                Dim verifySig As Boolean = Siginfo.Verify(publicKey)
                If Not verifySig Then
                    Return MainForm.resultado.Fallo
                End If
            Catch e As Exception
                Try
                    ' The hash is the first value of the signed messageDigest attribute, read as
                    ' an octet string. If the attribute is missing or has another type, the
                    ' exception gives Fallo.
                    Dim att As Asn1.Cms.Attribute = Siginfo.SignedAttributes(Asn1.Pkcs.PkcsObjectIdentifiers.Pkcs9AtMessageDigest)
                    Dim attValue As Asn1.Asn1Object = att.AttrValues(0).ToAsn1Object()
                    hash = CType(attValue, Asn1.Asn1OctetString).GetOctets()
                    hashFromAttributes = True
                Catch es As Exception
                    Return MainForm.resultado.Fallo
                End Try
            End Try

            Dim cmsSignedHelper As CmsSignedHelper = New CmsSignedHelper() 'Clase de BouncyCastle
            digestName = cmsSignedHelper.GetDigestAlgName(Siginfo.DigestAlgOid) 'Obtenemos el nombre del algoritmo hash
            Dim encryptionName As String = cmsSignedHelper.GetEncryptionAlgName(Siginfo.EncryptionAlgOid)
            ' Se obtiene el nombre de la clase que permite validar firmas
            ' Se crea una instancia de dicha clase
            signatureName = digestName & "with" & encryptionName
            Dim sig As Org.BouncyCastle.Crypto.ISigner
            sig = cmsSignedHelper.GetSignatureInstance(signatureName)

            Try
                ' Se inicializa la instancia con el certificado del firmante
                sig.Init(False, certificado.GetPublicKey())
            Catch e As Exception
                MsgBox("Error al obtener la clave publica del certificado", MsgBoxStyle.Information, "Error de certificado")
                Return MainForm.resultado.Fallo
            End Try

            ' El resultado ("type of key") identifica el certificado como
            '	 DSA  
            '    RSA.  
            If hashFromAttributes = False Then

                If encryptionName.Equals("RSA") Then
                    ' Opening the RSA signature with the public key undoes the PKCS#1 padding.
                    ' What remains is the DER DigestInfo, whose digest becomes the output hash.
                    Dim cipher As Org.BouncyCastle.Crypto.IBufferedCipher = Org.BouncyCastle.Security.CipherUtilities.GetCipher("RSA//PKCS1Padding")
                    Dim outBuf As Byte()
                    Try
                        ' initialize the cipher with the certificates public key
                        cipher.Init(False, certificado.GetPublicKey())
                        outBuf = cipher.DoFinal(Siginfo.GetSignature())
                        Dim digestInfo As Asn1.X509.DigestInfo = Siginfo.DerDecode(outBuf)
                        hash = digestInfo.GetDigest()

                        Return MainForm.resultado.RSA
                    Catch e As Exception

                        MsgBox("Error al realizar la comprobacion de firma", MsgBoxStyle.Information, "Error de comprobacion")
                        Return MainForm.resultado.Fallo
                    End Try

                ElseIf encryptionName.Equals("DSA") Then
                    ' A DSA signature carries no recoverable digest, so hash is left as it was
                    ' passed in.
                    Return MainForm.resultado.DSA

                Else
                    Return MainForm.resultado.Otros
                End If
            End If

            ' Con el resumen tomado de los atributos firmados, la firma se comprueba sobre ellos
            Dim atributosFirmados() As Byte = Siginfo.GetEncodedSignedAttributes()
            ' On the attribute path the data being signed is the DER encoding of the signed
            ' attributes, which hold the messageDigest already copied into hash.
            sig.BlockUpdate(atributosFirmados, 0, atributosFirmados.Length)
            If Not sig.VerifySignature(Siginfo.GetSignature()) Then Return MainForm.resultado.Fallo
            ' After this check the key type is classified the same way as in the branch above.
            If encryptionName.Equals("RSA") Then Return MainForm.resultado.RSA
            If encryptionName.Equals("DSA") Then Return MainForm.resultado.DSA
            Return MainForm.resultado.Otros
        Catch e As Exception
            MsgBox("Error imprevisto en las comprobaciones extra", MsgBoxStyle.Information, "Error imprevisto")
            Return MainForm.resultado.Fallo
        End Try
    End Function

    ''' <summary>
    ''' Every path through the loop body returns, so only the first timestamp attribute is examined.
    ''' With no such attribute the loop never runs and the function returns the default False
    ''' without touching the form. With no unsigned attributes at all, the exception is caught at
    ''' the end and shows "Sin sello de tiempo".
    ''' </summary>
    Public Function checkingTimeStamp(ByVal Siginfo As SignerInformation, ByRef instanciaV As VerificadorCertificados, ByRef gradoBondad As MainForm.colorpropio, ByRef cadena As String) As Boolean
        Try

            Dim signingCertAttr As Org.BouncyCastle.Asn1.Cms.Attribute

            Dim L_attr As Asn1.Asn1EncodableVector = Siginfo.UnsignedAttributes.GetAll(Asn1.Pkcs.PkcsObjectIdentifiers.IdAASignatureTimeStampToken)
            For Each obj As Asn1.Asn1Encodable In L_attr
                'crear attr
                Dim attr As Asn1.Cms.Attribute = Asn1.Cms.Attribute.GetInstance(obj.ToAsn1Object)
                'extraer el desplazamiento del set/sequence
                Dim [set] As Asn1.DerSet = DirectCast(attr.AttrValues, Asn1.DerSet)
                'extraer el set
                Dim setencapsulado As New Asn1.DerSequence(New Asn1.Cmp.PkiStatusInfo(0), [set](0))

                Dim encoded() As Byte = setencapsulado.GetEncoded

                Dim tsresp As Tsp.TimeStampResponse = New Tsp.TimeStampResponse(encoded)

                Dim tstinfo As Asn1.Tsp.TstInfo = tsresp.TimeStampToken.TimeStampInfo.TstInfo            'esto contiene el genTime y el resto de parametros relativos al sellado.

                ' The generation time is displayed, in local time, before the token has been
                ' validated.
                My.Forms.MainForm.signingTimeBox.Text = tstinfo.GenTime.ToDateTime.ToLocalTime.ToString

                ' GetMatches(Nothing) returns every certificate embedded in the token.
                Dim tsarray As New ArrayList(tsresp.TimeStampToken.GetCertificates("COLLECTION").GetMatches(Nothing)) 'esto apunta al certificado de la TSA

                ' obtenemos la info necesaria para elegir el certificado que va en la TS reply
                If (tsarray.Count = 0) Then
                    signingCertAttr = tsresp.TimeStampToken.SignedAttributes(Asn1.Pkcs.PkcsObjectIdentifiers.IdAASigningCertificate)
                    Dim signed_cert As Asn1.Ess.SigningCertificate = Asn1.Ess.SigningCertificate.GetInstance(signingCertAttr.AttrValues(0))
                    Dim text As String = "{\rtf1\ansi "
                    text += "{\b La entidad de sello de tiempo no ha incluido certificado electrónico en el Sello de Tiempo. }"
                    text += "\par" + Environment.NewLine
                    My.Forms.MainForm.SecondBox.Rtf = text
                    My.Forms.MainForm.SecondBox.BackColor = Color.LightYellow
                    My.Forms.MainForm.showTSCert.Enabled = False
                    My.Forms.MainForm.saveTSCert.Enabled = False

                    Return False

                End If

                'creamos el certificado de tcertificado del tsa
                Dim certX As X509Certificate = DirectCast(tsarray(0), X509Certificate)

                ' creamos la firma en estructura BC para validar la firma y los campos unsignedAttributes del tsr
                '------------------------------------------------------------------------------------------------
                Try
                    ' The token is re-parsed the same way as in procedimientoVerificacion, and its
                    ' certificates go to VerificarCertificados with True to mark the timestamp
                    ' case. gradoBondad and cadena are shared with the caller.
                    Dim tsToken() As Byte = tsresp.TimeStampToken.ToCmsSignedData.GetEncoded()
                    Dim signdata As New CmsSignedDataParser(New CmsTypedStream(New MemoryStream(tsToken, False)), tsToken)
                    signdata.GetSignedContent().Drain()

                    Dim signers As SignerInformationStore = signdata.GetSignerInfos()
                    Dim certs As Store.IX509Store = signdata.GetCertificates("COLLECTION")

                    instanciaV.VerificarCertificados(certs, signers, Siginfo, certX, gradoBondad, cadena, True)

                Catch exception As Exception
                    My.Forms.MainForm.showTSCert.Enabled = False
                    My.Forms.MainForm.saveTSCert.Enabled = False
                    Return False
                End Try

                ' comprobamos que el sellado es correcto
                Try
                    ' Validate throws if the token does not check out against certX, which sends
                    ' control to the "Sello No Válido" branch.
                    tsresp.TimeStampToken.Validate(certX)

                    ' The pale green (200, 235, 200) marks a valid stamp. This is the only path
                    ' that enables the TS certificate buttons.
                    My.Forms.MainForm.signingTimeBox.BackColor = Color.FromArgb(200, 235, 200)
                    My.Forms.MainForm.TextBox1.Text = "Sello Válido"
                    My.Forms.MainForm.TextBox1.BackColor = Color.FromArgb(200, 235, 200)
                    My.Forms.MainForm.showTSCert.Enabled = True
                    My.Forms.MainForm.saveTSCert.Enabled = True

                    Return True

                Catch e As Exception
                    My.Forms.MainForm.signingTimeBox.BackColor = Color.DarkRed
                    My.Forms.MainForm.TextBox1.Text = "Sello No Válido"
                    My.Forms.MainForm.TextBox1.BackColor = Color.LightYellow
                    My.Forms.MainForm.showTSCert.Enabled = False
                    My.Forms.MainForm.saveTSCert.Enabled = False

                    Return False
                End Try

            Next
        Catch e As Exception
            My.Forms.MainForm.signingTimeBox.Text = "Sin sello de tiempo"
            My.Forms.MainForm.showTSCert.Enabled = False
            My.Forms.MainForm.saveTSCert.Enabled = False
            Return False
        End Try

    End Function

End Class
