''' <summary>
''' Shows a paged welcome text in a web browser control, then hides itself and opens MainForm as a
''' modal window. Load shows the first page, and each OK click with the checkbox clear loads the
''' next resource page until the fifth page's click opens MainForm. With the checkbox ticked, OK
''' first saves VerExplicacion as False. Cancel opens MainForm without saving. If MainForm's
''' ShowDialog throws, an error box appears and CerrarAplicacion runs.
''' </summary>
Public Class Dialog1
    Private setin As New My.MySettings
    ''' <summary>
    ''' Page counter: Load sets it to 1, and each Continuar click shows the next page and adds 1.
    ''' The click made with pagina = 5 opens the main window instead.
    ''' </summary>
    Private pagina As Int16 = 0

    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Para cuando se abra el Dialog
        My.Forms.MainForm.directorioAyuda.Text = Application.StartupPath
        pagina = 1
        Dim texto As String = My.Resources.Resources.saludo
        WebBrowser1.DocumentText = texto
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If CheckBox.Checked Then
            setin.VerExplicacion = False
            setin.Save()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ' ShowDialog blocks until MainForm closes, so Me.Close only runs after the user leaves
            ' the main window.
            Me.Visible = False
            Try
                My.Forms.MainForm.ShowDialog()
                Me.Close()
            Catch ex As Exception
                MsgBox("Ha ocurrido un error imprevisto. Cerrando la aplicacion", MsgBoxStyle.Exclamation, "Error imprevisto")
                CerrarAplicacion()
            End Try
        Else
            Dim texto As String = Nothing
            Select Case pagina
                Case 1
                    texto = My.Resources.Resources.saludo2
                Case 2
                    texto = My.Resources.Resources.saludo3
                Case 3
                    texto = My.Resources.Resources.saludo4
                Case 4
                    texto = My.Resources.Resources.saludo5
                Case 5
                    Me.Visible = False
                    ' With the increment below, pagina ends at 1 again.
                    pagina = 0
                    Try
                        My.Forms.MainForm.ShowDialog()
                        Me.Close()
                    Catch ex As Exception
                        MsgBox("Ha ocurrido un error imprevisto. Cerrando la aplicacion", MsgBoxStyle.Exclamation, "Error imprevisto")
                        CerrarAplicacion()
                    End Try
            End Select

            WebBrowser1.DocumentText = texto
            ' CShort is needed because Int16 plus an Integer literal yields Integer. For example,
            ' a click at pagina 4 shows saludo5 and sets 5.
            pagina = CShort(pagina + 1)
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Unlike OK with the checkbox ticked, nothing is saved here, so VerExplicacion keeps its
        ' value.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Visible = False
        Try
            My.Forms.MainForm.ShowDialog()
            Me.Close()
        Catch ex As Exception
            MsgBox("Ha ocurrido un error imprevisto. Cerrando la aplicacion", MsgBoxStyle.Exclamation, "Error imprevisto")
            CerrarAplicacion()
        End Try
    End Sub


End Class
