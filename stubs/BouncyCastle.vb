' Stand-in for the parts of BouncyCastle that the served BouncyCastle 1.8.1 keeps to itself:
' CmsSignedHelper (Friend there) and SignerInformation.DerDecode (Private there). Only the members
' this program calls; the work is handed on to BouncyCastle's public DigestUtilities,
' SignerUtilities and DigestInfo.
Imports System.Runtime.CompilerServices
Imports Org.BouncyCastle.Asn1
Imports Org.BouncyCastle.Security

Namespace Global.Org.BouncyCastle.Cms

    Public Class CmsSignedHelper

        ' "SHA-256" becomes "SHA256", the name that GetDigestInstance and GetSignatureInstance take.
        Public Function GetDigestAlgName(ByVal digestAlgOid As String) As String
            Dim name As String = DigestUtilities.GetAlgorithmName(New DerObjectIdentifier(digestAlgOid))
            Return If(name Is Nothing, digestAlgOid, name.Replace("-", ""))
        End Function

        ' Key OIDs name the algorithm; signature OIDs ("SHA-256withRSA") give the part after "with".
        Public Function GetEncryptionAlgName(ByVal encryptionAlgOid As String) As String
            Select Case encryptionAlgOid
                Case Asn1.Pkcs.PkcsObjectIdentifiers.RsaEncryption.Id : Return "RSA"
                Case Asn1.Pkcs.PkcsObjectIdentifiers.IdRsassaPss.Id : Return "RSAandMGF1"
                Case Asn1.X9.X9ObjectIdentifiers.IdDsa.Id : Return "DSA"
                Case Asn1.X9.X9ObjectIdentifiers.IdECPublicKey.Id : Return "ECDSA"
            End Select
            Dim name As String = SignerUtilities.GetEncodingName(New DerObjectIdentifier(encryptionAlgOid))
            Return If(name Is Nothing, encryptionAlgOid, name.Substring(name.IndexOf("with") + 4))
        End Function

        Public Function GetSignatureInstance(ByVal algorithm As String) As Crypto.ISigner
            Return SignerUtilities.GetSigner(algorithm)
        End Function

        Public Function GetDigestInstance(ByVal algorithm As String) As Crypto.IDigest
            Return DigestUtilities.GetDigest(algorithm)
        End Function

    End Class

    Public Module SignerInformationExtensions

        <Extension()>
        Public Function DerDecode(ByVal signer As SignerInformation, ByVal encoding As Byte()) As Asn1.X509.DigestInfo
            Return Asn1.X509.DigestInfo.GetInstance(Asn1Object.FromByteArray(encoding))
        End Function

    End Module

End Namespace
