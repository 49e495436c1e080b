' Windows Forms window that loads a PKCS#7 signature file, checks it and shows the results, then
' lets the user hash another file and compare it with the digest taken from the signature. Loading
' runs leerPKCS7Data through TratamientoBack, which turns raw DER, whole-file Base64 or BEGIN/END
' PKCS7 text into DER bytes. manejoPKCS7Data then hands those bytes to the Seguridad instance for
' signer, timestamp and extra checks and fills the boxes. That second step sets digestName, which
' the comparison needs, so CompareButton stays disabled until it finishes. Comparison runs
' doDigest, reports progress to comunicacion, and showDigest compares the hex strings.
Option Explicit On
Option Infer Off

Imports System
Imports System.IO
Imports pki.certificados
Imports System.Security.Cryptography.X509Certificates
Imports Org.BouncyCastle.X509
Imports Org.BouncyCastle.Cms
Imports Org.BouncyCastle.Asn1
Imports Org.BouncyCastle.Crypto.Digests
Imports System.Text
Imports System.Text.RegularExpressions


Public Class MainForm

    'Variables a nivel de clase/instancia
    Private digest As Org.BouncyCastle.Crypto.IDigest
    ''' <summary>
    ''' Name of the hash algorithm, filled by comprobacionesExtra in manejoPKCS7Data and read by
    ''' doDigest, so no file can be hashed before a signature has been processed.
    ''' </summary>
    Private digestName As String
    ''' <summary>
    ''' Holds the certificates (X509_forVerify, X509_Sello) that the verification calls fill and the
    ''' show and save buttons read.
    ''' </summary>
    Private instanciaVerificacion As New VerificadorCertificados
    Private instanciaSegura As New Seguridad
    ''' <summary>
    ''' Digest result shared between doDigest, which fills it, and showDigest, which formats it
    ''' instead of using its own argument.
    ''' </summary>
    Private output As Byte()
    ''' <summary>
    ''' Whole signature file as read from disk; returned unchanged when no Base64 form is found.
    ''' </summary>
    Private PKCS7Data As Byte()
    Private Wait As WaitForm
    ''' <summary>
    ''' Kept as a field so doDigest can call Report on the same TratamientoBack that
    ''' CompareButton_Click started.
    ''' </summary>
    Private llamada As TratamientoBack
    Private stateTemp As Boolean 'Consede el estado de ejecución y le cede acceso a la clase timer
    Private setin As New My.MySettings


    ''' <summary>
    ''' Kind of result returned by comprobacionesExtra; Fallo stops manejoPKCS7Data before anything
    ''' else is filled.
    ''' </summary>
    Enum resultado
        RSA
        DSA
        Otros
        Fallo
    End Enum

    ''' <summary>
    ''' Verdict returned by the verification calls and mapped to a box background colour in
    ''' manejoPKCS7Data.
    ''' </summary>
    Enum colorpropio
        Valido
        Problemas_Tiempo
        Problemas_Tipo2
        Incierto
        Invalido
    End Enum


    Private Sub LoadCertButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadCertButton.Click

        Dim ARCHIVO_PKCS7 As New OpenFileDialog
        Dim tratamiento As TratamientoBack

        'Se escoge archivo PKCS7
        ARCHIVO_PKCS7.Filter = "Archivo de firma PKCS7 (*.p7b; *.p7s; *.p7m)|*.p7b; *.p7s; *.p7m"

        'Se lee
        If ARCHIVO_PKCS7.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' Everything from a previous signature is cleared and disabled so old results never sit
        ' next to a new file; the buttons come back only as each check succeeds.
        CompareButton.Enabled = False
        SaveCertButton.Enabled = False
        ShowCertButton.Enabled = False
        saveTSCert.Enabled = False
        showTSCert.Enabled = False
        HashBox.Text = ""
        HashFileBox.Text = ""
        HashFileBox.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        HashAlgBox.Text = ""
        SignatureBox.Text = ""
        SignatureAlgBox.Text = ""
        SuccessBox.Text = ""
        signingTimeBox.Text = ""
        signingTimeBox.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        TextBox1.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        TextBox1.Text = ""
        MainBox.Text = ""
        MainBox.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        SecondBox.Text = ""
        SecondBox.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        ' The refresh paints the cleared boxes before reading starts.
        Me.Refresh() 'Muestra todos los cambios antes de la llamada
        ' The path is kept because leerPKCS7Data reopens the file by name to look for BEGIN/END
        ' PKCS7 lines.
        rutaFirma = ARCHIVO_PKCS7.FileName
        Dim archFirma As Stream = ARCHIVO_PKCS7.OpenFile
        ' leerPKCS7Data gets the opened stream and the bytes it returns go on to manejoPKCS7Data.
        tratamiento = New TratamientoBack(AddressOf leerPKCS7Data, AddressOf manejoPKCS7Data, archFirma)
        tratamiento.Start()
        Me.Refresh()


    End Sub

    Private Sub SaveCertButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCertButton.Click

        Dim ARCHIVO_CERTIFICADO As New SaveFileDialog
        Dim derData As Byte()
        Dim archCert As Stream

        'Se especifica el archivo de certificado (*.crt)
        ARCHIVO_CERTIFICADO.Filter = "Archivo de certificado X509 (*.crt)|*.crt"
        'Se guarda el certificado .crt
        If ARCHIVO_CERTIFICADO.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        archCert = ARCHIVO_CERTIFICADO.OpenFile
        ' Export with X509ContentType.Cert gives the DER encoding, which is written as is to the
        ' .crt file.
        derData = instanciaVerificacion.X509_forVerify.Export(X509ContentType.Cert)
        archCert.Write(derData, 0, derData.Length)
        archCert.Close()

    End Sub

    Private Sub ShowCertButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCertButton.Click
        X509Certificate2UI.DisplayCertificate(instanciaVerificacion.X509_forVerify)
    End Sub


    ''' <summary>
    ''' Detects the signature format and returns DER bytes, or Nothing if the bytes cannot be turned
    ''' into text. Marker text has priority over whole-file Base64, which has priority over the raw
    ''' bytes.
    ''' </summary>
    Private Function leerPKCS7Data(ByVal fileId As Object) As Object
        'En esta función lo que se hace es obtener el PKCS7 (la firma) y pasarla a Byte()
        Dim De64 As Byte()
        Dim de64DirPKCS7 As Byte()

        Dim fileBuff As Stream = CType(fileId, Stream)
        ReDim PKCS7Data(fileBuff.Length - 1) 'Para evitar problemas
        Me.UseWaitCursor = True
        ' buffSize counts the bytes still missing; for a 1500-byte file it starts at 1500, and
        ' each Read lowers it and advances the offset.
        Dim buffSize As Integer = PKCS7Data.Length
        If buffSize > 20000 Then
            MsgBox("Se está tratando de abrir un archivo de gran extensión, podría producirse algún retardo", MsgBoxStyle.Information, "Información")
        End If
        Dim totalBytesRead As Integer = 0
        Dim bytesRead As Integer
        Try
            While buffSize > 0
                ' Read may return fewer bytes than asked, so the loop keeps going until the buffer
                ' is full or Read returns 0.
                bytesRead = fileBuff.Read(PKCS7Data, totalBytesRead, buffSize)
                If bytesRead = 0 Then Exit While
                totalBytesRead += bytesRead
                buffSize -= bytesRead
            End While

            fileBuff.Close()
        Catch ex As Exception
            MsgBox("Ha ocurrido un error al leer los datos firmados", MsgBoxStyle.Exclamation, "Error imprevisto")
            End
        End Try

        Dim convString As String

        Try
            Me.UseWaitCursor = True
            ' Bytes outside ASCII become '?' in the string, which is not a Base64 character.
            convString = System.Text.Encoding.ASCII.GetString(PKCS7Data)
        Catch ex As Exception
            MsgBox("Problemas al intentar leer el archivo de firma indicado. Puede ser debido al gran tamaño", MsgBoxStyle.Information, "Error imprevisto")
            Me.UseWaitCursor = False
            Return Nothing
        End Try

        Me.UseWaitCursor = False

        Dim Base64State As Boolean = False
        Dim PKCS7DirState As Boolean = False

        Try
            ' FromBase64String skips whitespace and line breaks, so a Base64 body without headers
            ' decodes here; any text that is not valid Base64 throws and leaves Base64State False.
            De64 = Convert.FromBase64String(convString)
            Base64State = True
        Catch ex As Exception
            Base64State = False
        End Try

        ' Only files that are not plain Base64 are scanned for marker lines.
        If Base64State = False Then
            'Para poder también gestionar firmas en formato directorio(captamos con ".Status_OK")
            Try
                Dim salida As New StringBuilder
                Dim salir As Boolean = False
                Dim streamFirmas As New StreamReader(rutaFirma)
                Dim textLine As String

                Do
                    textLine = streamFirmas.ReadLine
                    If textLine Is Nothing Then
                        salir = True
                        streamFirmas.Close()
                    End If
                    ' Matches a line of at least three dashes, BEGIN PKCS7 and at least three
                    ' dashes, with optional surrounding spaces. A later BEGIN line discards what
                    ' was collected before it.
                    If Regex.IsMatch(textLine, "^[\s]*[-]{3,}BEGIN PKCS7[-]{3,}[\s]*$") Then
                        'Comienzo de comprobación de línea de PKCS7
                        PKCS7DirState = True
                        salida = New StringBuilder
                    ElseIf Regex.IsMatch(textLine, "^[\s]*[-]{3,}END PKCS7[-]{3,}[\s]*$") And PKCS7DirState = True Then
                        ' At the END line the collected Base64 body is complete.
                        salir = True
                        Exit Do
                    ElseIf PKCS7DirState = True Then
                        salida.Append(textLine)
                        salida.AppendLine()
                    End If
                Loop While Not salir
                streamFirmas.Close()
                If PKCS7DirState = True Then
                    de64DirPKCS7 = Convert.FromBase64String(salida.ToString)
                End If

            Catch ex As Exception
                ' If the file ends without an END line, ReadLine returns Nothing, the Regex call
                ' throws and control lands here, so the file is not treated as marker text.
                PKCS7DirState = False
            End Try

        End If


        Me.UseWaitCursor = False

        If PKCS7DirState = True Then 'Formato directorio, pasamos DER directamente
            Return de64DirPKCS7

        ElseIf Base64State = True Then 'PEM haciendo conversión
            Return De64
        Else 'DER puro
            Return PKCS7Data
        End If


    End Function

    ''' <summary>
    ''' Runs the three checks in order. The first must succeed before the timestamp and extra checks
    ''' run, and the last must not return Fallo before the comparison is enabled.
    ''' </summary>
    Private Sub manejoPKCS7Data(ByVal O As Object)
        Dim gradoBondad As colorpropio 'Devuelve el color como parámetro por referencia
        Try
            'Subrutina ejecutada como segundo parámetro tras la función asíncrona "leerPKCS7Data"
            Dim Resp As Boolean
            Dim obtSignerDatosFirma As SignerInformation = Nothing
            Dim MostrarFirma As String = Nothing
            Dim X509_derechos As Org.BouncyCastle.X509.X509Certificate = Nothing 'Para verificar derechos de autor contenidos en el certificado
            ' The Nothing-initialized locals and gradoBondad are filled by this call and used by
            ' the later checks.
            Resp = instanciaSegura.procedimientoVerificacion(O, instanciaVerificacion, obtSignerDatosFirma, X509_derechos, gradoBondad, MostrarFirma)

            If Resp Then
                'Mostrar firma en MainBox
                MainBox.Clear()
                ' Problemas_Tipo2 matches no case, so the box keeps the grey background set when
                ' loading started.
                Select Case gradoBondad
                    Case colorpropio.Valido
                        MainBox.BackColor = Color.FromArgb(200, 235, 200)
                    Case colorpropio.Problemas_Tiempo
                        MainBox.BackColor = Color.Orange
                    Case colorpropio.Incierto
                        MainBox.BackColor = Color.LightYellow
                    Case colorpropio.Invalido
                        MainBox.BackColor = Color.DarkRed
                End Select
                ' The verification text is RTF markup, so it goes into Rtf rather than Text.
                MainBox.Rtf = MostrarFirma
                SaveCertButton.Enabled = True
                ShowCertButton.Enabled = True
            Else
                Exit Sub
            End If

            'Segunda parte, si firma tiene sello de tiempo
            Dim MostrarFirmaTimeStamping As String = Nothing
            Dim Retorno As Boolean
            Dim colorTempIndic As colorpropio 'Para indicador que se pasa por referencia desde checkingTimeStamp
            Retorno = instanciaSegura.checkingTimeStamp(obtSignerDatosFirma, instanciaVerificacion, colorTempIndic, MostrarFirmaTimeStamping)
            ' The timestamp buttons are enabled again only when checkingTimeStamp reports a
            ' timestamp it could process.
            saveTSCert.Enabled = False
            showTSCert.Enabled = False

            If Retorno Then
                SecondBox.Clear()
                Select Case colorTempIndic
                    Case colorpropio.Valido
                        SecondBox.BackColor = Color.FromArgb(200, 235, 200)
                    Case colorpropio.Problemas_Tiempo
                        SecondBox.BackColor = Color.Orange
                    Case colorpropio.Incierto
                        SecondBox.BackColor = Color.LightYellow
                    Case colorpropio.Invalido
                        SecondBox.BackColor = Color.DarkRed
                End Select
                SecondBox.Rtf = MostrarFirmaTimeStamping
                showTSCert.Enabled = True
                saveTSCert.Enabled = True
            End If

            Dim TipoResultado As resultado
            Dim hash() As Byte = Nothing
            Dim SignatureAlgorithm As String = Nothing
            TipoResultado = instanciaSegura.comprobacionesExtra(obtSignerDatosFirma, X509_derechos, hash, digestName, SignatureAlgorithm)
            If TipoResultado <> resultado.Fallo Then
                ' Only reached when comprobacionesExtra did not return Fallo.
                SignatureBox.Text = ToHex(obtSignerDatosFirma.GetSignature)
            Else
                Exit Sub
            End If
            SignatureAlgBox.Text = SignatureAlgorithm

            Select Case TipoResultado
                Case resultado.RSA
                    HashBox.Text = ToHex(hash)
                    HashAlgBox.Text = digestName
                Case resultado.DSA
                    MsgBox("Se ha empleado DSA como algoritmo de encriptación, por lo que no podemos mostrar el resumen desencriptado", MsgBoxStyle.Information, "Aviso informativo")
                Case resultado.Otros
                    MsgBox("No se ha empleado RSA como algoritmo de encriptación, por lo que no podemos mostrar el resumen desencriptado", MsgBoxStyle.Information, "Aviso informativo")
            End Select
            ' A digest taken from the signed attributes is shown whatever the algorithm.
            If hash IsNot Nothing Then HashBox.Text = ToHex(hash) : HashAlgBox.Text = digestName

            ' Enabling this last means a comparison can only start once digestName has been set
            ' above.
            CompareButton.Enabled = True

            'FIN
        Catch ex As Exception
            MsgBox("Ha ocurrido un error imprevisto", MsgBoxStyle.Exclamation, "Error imprevisto")
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' Hashes the chosen file in 64 KiB blocks with the algorithm named by digestName and returns
    ''' the digest, also stored in output. fileId is late-bound, so it must be a stream.
    ''' </summary>
    Private Function doDigest(ByVal fileId As Object) As Object
        Dim data As Byte()
        Dim helper As New CmsSignedHelper

        digest = helper.GetDigestInstance(digestName)

        ' output is sized to the algorithm's digest length, for example 32 bytes for SHA-256.
        ReDim output(digest.GetDigestSize - 1)
        Dim read As Long
        Dim length As Long = fileId.Length
        Dim total As Long = 0
        Dim oldPerCent As Integer = 0
        Dim percent As Integer
        ' Avoids division by zero in the percentage; for an empty file total stays 0, no progress
        ' is reported and the digest is that of empty input.
        If length = 0 Then length = 1
        ReDim data(65535)
        digest.Reset()

        Do
            read = fileId.Read(data, 0, data.Length)
            If read > 0 Then
                total += read
                digest.BlockUpdate(data, 0, CInt(read))
            End If
            ' For a 200000-byte file, the first 65536-byte block gives 32.768, which CInt rounds
            ' to 33.
            percent = CInt(total * 100 / length)
            ' Reporting only when the whole percent grows limits calls to at most about 100 per
            ' file.
            If oldPerCent < percent Then 'Para evitar retraso innecesario
                llamada.Report(AddressOf comunicacion, percent)
                oldPerCent = percent
            End If
        Loop While read <> 0
        fileId.Close()

        digest.DoFinal(output, 0)

        Return output

    End Function

    ''' <summary>
    ''' Runs after doDigest; the button and cursor are restored in both outcomes.
    ''' </summary>
    Private Sub showDigest(ByVal O As Object)
        'A partir del resumen del archivo
        ' Nothing means doDigest failed, so there is nothing to compare.
        If O Is Nothing Then CompareButton.Enabled = True : Me.UseWaitCursor = False : Exit Sub

        Dim cadena As String = ToHex(output)

        CompareButton.Enabled = True

        Me.UseWaitCursor = False

        HashFileBox.Text = cadena

        ' Both strings come from ToHex, so equal digests give identical uppercase text.
        If cadena = HashBox.Text Then
            HashFileBox.BackColor = Color.LightGreen
            SuccessBox.Text = "La comparación ha sido exitosa." & Environment.NewLine & _
                              "El archivo """ & archComp.FileName & """ corresponde a esta firma digital."
            SuccessBox.ForeColor = Color.Black
        Else
            HashFileBox.BackColor = Color.OrangeRed
            SuccessBox.Text = "La comparación ha sido FALLIDA." & Environment.NewLine & _
                              "El archivo """ & archComp.FileName & """ no se corresponde a esta firma digital o se ha alterado el archivo de firma."
            SuccessBox.ForeColor = Color.Maroon
        End If


    End Sub


    ''' <summary>
    ''' valor is the last percentage received; archComp and rutaFirma carry the compared file's
    ''' dialog and the signature path between methods.
    ''' </summary>
    Dim valor As Long
    Dim archComp As OpenFileDialog
    Dim rutaFirma As String

    Private Sub CompareButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompareButton.Click

        Dim ARCHIVO As New OpenFileDialog
        Dim archivo_strm As Stream

        ARCHIVO.Filter = "Todos los archivos (*.*)|*.*"
        'Se lee
        If ARCHIVO.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Wait = New WaitForm
        Wait.FormBorderStyle = FormBorderStyle.FixedDialog
        ' Reset for each comparison so the first progress report starts the one-second timer
        ' again.
        stateTemp = False
        archComp = ARCHIVO
        archivo_strm = ARCHIVO.OpenFile
        CompareButton.Enabled = False
        llamada = New TratamientoBack(AddressOf doDigest, AddressOf showDigest, archivo_strm)
        Me.UseWaitCursor = True
        llamada.Start()
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Handles progress reports from doDigest. The first report starts the timer, and the wait
    ''' window appears only once the timer has fired.
    ''' </summary>
    Private Sub comunicacion(ByVal O As Object)
        valor = CInt(O)
        'Mostrar SOLO cuando el proceso tarda suficiente tiempo (1 sg en principio)
        If Not stateTemp Then
            stateTemp = True
            activaBarra = False
            iniciaTimer()
        End If

        If activaBarra Then 'Si transcurrido un segundo aun no se ha acabado, se indicará el temporizador
            ' Centres the wait window horizontally on the main form and a little above its
            ' vertical centre, since the height is divided by 2.2.
            Dim x1 As Integer = CInt((Me.Width / 2 + Me.Location.X) - (Wait.Width / 2))
            Dim y1 As Integer = CInt((Me.Height / 2.2 + Me.Location.Y) - (Wait.Height / 2))
            Wait.Location = New System.Drawing.Point(x1, y1)
            ' The window is shown only if less than 61 percent is done after the delay, so nearly
            ' finished jobs do not flash a window.
            If valor < 61 Then Wait.Show()
        End If
        If activaBarra Then
            Wait.ProgressBar1.Value = CInt(valor)
            ' At 100 percent the flags are cleared and the window closed, ready for the next
            ' comparison.
            If valor = 100 Then stateTemp = False : activaBarra = False : Wait.Close()
        End If

    End Sub

    ''' <summary>
    ''' One-shot delay: timer_Tick disables the timer on its first tick.
    ''' </summary>
    Public Sub iniciaTimer()
        timer.Interval = 1000 '1 segundo para empezar
        timer.Enabled = True
        timer.Start()
    End Sub

    Private Sub timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer.Tick
        timer.Enabled = False
        activaBarra = True 'Transcurrido el tiempo establecido, activa el WaitForm [NOTA: Me ha sorprendido, pero para lanzar a otro proceso paralelo(BackgroundWorker) o similares conviene usar un posterior Timer que arranque en vez de poner más código aquí]
    End Sub

    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so activaBarra is set on the same thread the
    ''' form uses.
    ''' </summary>
    Private WithEvents timer As New Windows.Forms.Timer
    Private activaBarra As Boolean = False

    ''' <summary>
    ''' Writes each byte as two uppercase hex digits; 171 gives 171 \ 16 = 10 ("A") and 171 Mod 16 =
    ''' 11 ("B"), so "AB", and 15 gives "0F", keeping the leading zero.
    ''' </summary>
    Private Function ToHex(ByVal stin As Byte()) As String
        Dim contador As Integer
        Dim sb As New StringBuilder(stin.Length * 2)
        For contador = 0 To stin.Length - 1
            sb.Append((stin(contador) \ 16).ToString("X") & (stin(contador) Mod 16).ToString("X"))
        Next
        Return sb.ToString
    End Function

    Private Sub AcercaDeMelteDexFreeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeMelteDexFreeToolStripMenuItem.Click, AcercaDeMelteDexToolStripMenuItem3.Click
        AboutBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closing the window and the Salir menu items both go through CerrarAplicacion.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        CerrarAplicacion()
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click, SalirToolStripMenuItem4.Click
        CerrarAplicacion()
    End Sub

    Private Sub AyudaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaToolStripMenuItem1.Click, AyudaToolStripMenuItem13.Click
        Try
            ' The help path is built from the text of the directorioAyuda control plus a fixed
            ' relative file name.
            Dim aRdir As String = directorioAyuda.Text & "\Ayuda\AyudaXF.chm"
            Help.ShowHelp(Me, aRdir)
        Catch ex As Exception
            MsgBox("No se ha podido mostrar la ayuda dinámica", MsgBoxStyle.Information, "Problema con la ayuda")
        End Try
    End Sub

    Private Sub showTSCert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showTSCert.Click
        X509Certificate2UI.DisplayCertificate(instanciaVerificacion.X509_Sello)
    End Sub

    Private Sub saveTSCert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveTSCert.Click

        Dim ARCHIVO_CERTIFICADO As New SaveFileDialog
        Dim derData As Byte()
        Dim archCert As Stream

        'Se especifica el archivo de certificado (*.crt)
        ARCHIVO_CERTIFICADO.Filter = "Archivo de certificado X509 (*.crt)|*.crt"
        'Se guarda el certificado .crt
        If ARCHIVO_CERTIFICADO.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        archCert = ARCHIVO_CERTIFICADO.OpenFile
        ' Same DER export as SaveCertButton_Click, but for the timestamp certificate.
        derData = instanciaVerificacion.X509_Sello.Export(X509ContentType.Cert)
        archCert.Write(derData, 0, derData.Length)
        archCert.Close()

    End Sub


    Private Sub VolverAMostrarBienvenidaToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VolverAMostrarBienvenidaToolStripMenuItem4.Click
        ' The setting is saved at once so the change survives even if the application is closed
        ' abnormally.
        setin.VerExplicacion = True
        setin.Save()
        MsgBox("La próxima vez que inicie la aplicación volverá a aparecer el diálogo de bienvenida", MsgBoxStyle.Information, "Información")
    End Sub

End Class
