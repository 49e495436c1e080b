' Checks the certificates of every signer in a CMS signature by building a Windows X509Chain with
' online revocation checking. The results go into cadena as RTF text, and gradoBondad is raised to
' the worst rating found. For each signer, the matching BouncyCastle certificate is taken from the
' store, its direct issuer is added as an intermediate, and its names and validity dates are
' appended. The certificate is then converted to an X509Certificate2 and kept in X509_Sello or
' X509_forVerify, depending on isTS. After the loop, the key usage of the last certificate can
' lower the rating to Incierto, and any exception closes the application.
Imports System.Security.Cryptography.X509Certificates
Imports Org.BouncyCastle.Cms
Imports Org.BouncyCastle.X509
Imports Org.BouncyCastle.X509.Store
Imports Org.BouncyCastle.Asn1.X509

Public Class VerificadorCertificados

    ''' <summary>
    ''' Holds the certificate of the last non-timestamp signer examined, replaced on each pass when
    ''' isTS is False, for callers to read after the check.
    ''' </summary>
    Public X509_forVerify As New X509Certificate2
    ''' <summary>
    ''' Plays the same role as X509_forVerify for timestamp signers and is filled only when isTS is
    ''' True.
    ''' </summary>
    Public X509_Sello As New X509Certificate2

    ''' <summary>
    ''' gradoBondad is only ever raised through Math.Max, so the value the caller passes in acts as
    ''' a floor on the result; isTS picks which public field becomes the chain's end certificate.
    ''' </summary>
    Public Sub VerificarCertificados(ByVal grupoCertificados As IX509Store, ByVal infoFirmas As SignerInformationStore, ByRef Siginfo As SignerInformation, ByRef certificado As Org.BouncyCastle.X509.X509Certificate, ByRef gradoBondad As MainForm.colorpropio, ByRef cadena As String, ByVal isTS As Boolean)
        ' One chain object is shared by all signers, so an intermediate added to its ExtraStore
        ' for one signer stays there when later signers are built.
        Dim x509chain As X509Chain = New X509Chain(False)

        Try

            Dim coleccionCertificadosFirmantes As ArrayList
            Dim coleccionTodosCertificados As ArrayList

            Dim certificadoX509 As Org.BouncyCastle.X509.X509Certificate

            ' Siginfo and certificado are ByRef, so the caller receives those of the last signer;
            ' cadena gathers the text of every signer.
            cadena = "{\rtf1\ansi "
            For Each Siginfo In infoFirmas.GetSigners
                coleccionCertificadosFirmantes = grupoCertificados.GetMatches(Siginfo.SignerID)
                ' The first match is taken. With no match, certificado keeps its previous value.
                If coleccionCertificadosFirmantes.Count > 0 Then
                    certificado = coleccionCertificadosFirmantes.Item(0)
                End If
                ' GetMatches(Nothing) returns every certificate in the store, and this list is
                ' searched for the signer's issuer.
                coleccionTodosCertificados = grupoCertificados.GetMatches(Nothing)

                For i As Integer = 0 To coleccionTodosCertificados.Count - 1
                    certificadoX509 = coleccionTodosCertificados(i)
                    If certificadoX509.SubjectDN.ToString.Equals(certificado.SubjectDN.ToString) Then Continue For 'No considerar el firmante dentro de los certificados intermedios
                    ' Only a certificate whose subject equals the signer's issuer is added, so
                    ' only the level directly above the signer is supplied from the signature.
                    If certificadoX509.SubjectDN.ToString.Equals(certificado.IssuerDN.ToString) Then
                        x509chain.ChainPolicy.ExtraStore.Add(New X509Certificate2(certificadoX509.GetEncoded))
                    End If
                Next

                Try
                    ' The subject CN is preferred. If the DN has no CN, Item(0) throws and the
                    ' first DN value of any type is used; if that also fails, the line is left
                    ' out.
                    cadena = cadena & "{\b Firmado por: }" & certificado.SubjectDN.GetValueList(X509Name.CN).Item(0) & "\par" & Environment.NewLine
                Catch ex As Exception
                    Try
                        cadena = cadena & "{\b Firmado por: }" & certificado.SubjectDN.GetValueList.Item(0) & "\par" & Environment.NewLine
                    Catch
                    End Try
                End Try

                Try
                    ' Applies the same CN-then-first-value fallback to the issuer DN.
                    cadena = cadena & "{\b Avalado por: }" & certificado.IssuerDN.GetValueList(X509Name.CN).Item(0) & "\par" & Environment.NewLine
                Catch ex As Exception
                    Try
                        cadena = cadena & "{\b Avalado por: }" & certificado.IssuerDN.GetValueList.Item(0) & "\par" & Environment.NewLine
                    Catch
                    End Try
                End Try
                cadena = cadena & "{\b Válido desde }"
                ' Validity dates are shown in local time as day/month/year.
                cadena = cadena & certificado.NotBefore.ToLocalTime.ToString("dd/MM/yyyy")
                cadena = cadena & " {\b hasta} "
                cadena = cadena & certificado.NotAfter.ToLocalTime.ToString("dd/MM/yyyy")
                cadena = cadena & "\par" & Environment.NewLine

                If isTS Then
                    ' Rebuilding from the DER encoding turns the BouncyCastle certificate into the
                    ' type that X509Chain.Build accepts.
                    X509_Sello = New X509Certificate2(certificado.GetEncoded)
                Else
                    X509_forVerify = New X509Certificate2(certificado.GetEncoded)
                End If

                ' The verification flags affect only the Boolean that Build returns; the rating
                ' below is taken from the ChainStatus entries.
                x509chain.ChainPolicy.VerificationFlags = X509VerificationFlags.AllFlags
                ' Revocation is checked over the network for the end certificate only, so a failed
                ' lookup shows up as OfflineRevocation or RevocationStatusUnknown.
                x509chain.ChainPolicy.RevocationMode = X509RevocationMode.Online
                x509chain.ChainPolicy.RevocationFlag = X509RevocationFlag.EndCertificateOnly

                With x509chain.ChainPolicy
                    ' Each revocation or certificate download is limited to five seconds.
                    .UrlRetrievalTimeout = New TimeSpan(0, 0, 5)
                End With

                Dim BuildOK As Boolean
                If isTS Then
                    BuildOK = x509chain.Build(X509_Sello)
                Else
                    BuildOK = x509chain.Build(X509_forVerify)
                End If

                ' An empty ChainStatus means no problem was reported and gives Valido; otherwise
                ' each entry adds a line of text and raises the rating.
                If x509chain.ChainStatus.Length > 0 Then
                    Dim i As Integer
                    Dim errores As String
                    ' colorpropio goes from best to worst, and Math.Max keeps the worst rating of
                    ' every status and signer. For example, Revoked followed by OfflineRevocation
                    ' stays Invalido.
                    For i = 0 To x509chain.ChainStatus.Length - 1
                        errores = x509chain.ChainStatus(i).Status.ToString
                        ' Statuses are matched by their enum names as strings, and any status not
                        ' listed, for example NotValidForUsage, counts as Invalido.
                        Select Case errores
                            Case "NotTimeValid"
                                cadena = cadena & x509chain.ChainStatus(i).StatusInformation
                                cadena = cadena & "\par" & Environment.NewLine
                                gradoBondad = Math.Max(gradoBondad, MainForm.colorpropio.Problemas_Tiempo)
                            Case "NotSignatureValid"
                                cadena = cadena & x509chain.ChainStatus(i).StatusInformation
                                cadena = cadena & "\par" & Environment.NewLine
                                gradoBondad = Math.Max(gradoBondad, MainForm.colorpropio.Invalido)
                            Case "UntrustedRoot"
                                cadena = cadena & x509chain.ChainStatus(i).StatusInformation
                                cadena = cadena & "\par" & Environment.NewLine
                                gradoBondad = Math.Max(gradoBondad, MainForm.colorpropio.Incierto)
                            Case "PartialChain"
                                ' Replaces the system's status text with a hint that the root or
                                ' an intermediate certificate is not installed.
                                cadena = cadena & "No se ha podido construir la cadena de certificación. \par" & Environment.NewLine & " Probablemente no tenga instalado el certificado raiz o algún certificado intermedio."
                                cadena = cadena & "\par" & Environment.NewLine
                                gradoBondad = Math.Max(gradoBondad, MainForm.colorpropio.Incierto)
                            Case "OfflineRevocation"
                                cadena = cadena & "No se ha podido conectar con servidor de revocación del certificado"
                                cadena = cadena & "\par" & Environment.NewLine
                                gradoBondad = Math.Max(gradoBondad, MainForm.colorpropio.Incierto)
                            Case "Revoked"
                                cadena = cadena & x509chain.ChainStatus(i).StatusInformation
                                cadena = cadena & "\par" & Environment.NewLine
                                gradoBondad = Math.Max(gradoBondad, MainForm.colorpropio.Invalido)
                            Case "RevocationStatusUnknown"
                                cadena = cadena & "No se conoce el estado de la revocación para el certificado firmante"
                                cadena = cadena & "\par" & Environment.NewLine
                                gradoBondad = Math.Max(gradoBondad, MainForm.colorpropio.Incierto)
                            Case Else
                                cadena = cadena & x509chain.ChainStatus(i).StatusInformation
                                cadena = cadena & "\par" & Environment.NewLine
                                gradoBondad = Math.Max(gradoBondad, MainForm.colorpropio.Invalido)
                        End Select
                    Next

                Else
                    cadena = cadena & "Certificado válido"
                    gradoBondad = Math.Max(gradoBondad, MainForm.colorpropio.Valido)
                End If

            Next

            ' Key usage is read only from certificado as the loop left it, the last signer's
            ' certificate. BouncyCastle returns Nothing when the key usage extension is absent.
            Dim usages() As Boolean = certificado.GetKeyUsage
            If Not usages Is Nothing Then
                ' Bit 0 is digitalSignature. A missing bit or a missing extension makes a better
                ' chain rating Incierto.
                If Not usages(0) Then 'Si no tiene firma digital
                    cadena = cadena & "{Entre los propósitos del certificado firmante no se encuentra la firma de documentos}"
                    gradoBondad = Math.Max(gradoBondad, MainForm.colorpropio.Incierto)
                    ' Exit Sub skips nothing further here; when bit 0 is set, execution falls
                    ' through and adds no text.
                    Exit Sub
                End If
            Else
                cadena = cadena & "{El certificado firmante no tiene propósitos especificados}"
                gradoBondad = Math.Max(gradoBondad, MainForm.colorpropio.Incierto)
                Exit Sub
            End If

        Catch ex As Exception
            ' Shows a generic message and then the exception text before closing the application,
            ' so no exception reaches the caller.
            MsgBox("Ha ocurrido un error imprevisto en la verificacion de certificado. Saliendo de la aplicacion", MsgBoxStyle.Exclamation, "Error imprevisto")
            MsgBox(ex.Message)
            MelteDex.Principal.CerrarAplicacion()
        End Try

    End Sub

End Class
