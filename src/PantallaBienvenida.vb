''' <summary>
''' Splash form shown at startup that hands control to the main form once, on whichever comes first:
''' a click on VerificadorMelteDex or the first timer tick after three seconds. On load it writes
''' the startup path into the main form's directorioAyuda box and starts the timer. Both handlers
''' hide the splash, show Dialog1 modally if it is enabled, then show the main form; if showing
''' fails, a message is shown and the process ends. The pendiente flag keeps the handoff from
''' running twice.
''' </summary>
Public NotInheritable Class PantallaBienvenida
    Inherits System.Windows.Forms.Form

    Private WithEvents Timer1 As New System.Windows.Forms.Timer
    ' Buscamos una explicacion sobre la aplicacion
    Dim MainForm As Global.MelteDex.MainForm = _
        My.Forms.MainForm
    Dim Dialog As Global.MelteDex.Dialog1 = _
        New Global.MelteDex.Dialog1()
    ''' <summary>
    ''' Stays True until one handler has done the handoff.
    ''' </summary>
    Dim pendiente As Boolean = True
#Region "Carga Formulario"
    Private Sub PantallaBienvenida_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MainForm.directorioAyuda.Text = Application.StartupPath
        ' 3000 ms, so the first tick comes three seconds after load.
        Timer1.Interval = 3000
        Timer1.Start()
    End Sub
#End Region

#Region "Funciones Ratón"
    ' Si el usuario presiona el boton izquierdo del mouse o hace click sobre la imagen...
    Private Sub VerificadorMelteDex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerificadorMelteDex.Click
        Me.Visible = False
        ' The timer is not stopped here, so its later tick still fires; clearing the flag first
        ' means that tick only hides the form.
        pendiente = False
        If Dialog.Enabled = True Then
            Dialog.ShowDialog()
        End If
        Try
            MainForm.Show()
        Catch ex As Exception
            MsgBox("Ha ocurrido un error imprevisto. Cerrando la aplicacion", MsgBoxStyle.Exclamation, "Error imprevisto")
            CerrarAplicacion()
        End Try
    End Sub
#End Region

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling first makes this handler run once, even while ShowDialog below keeps
        ' processing messages.
        Timer1.Enabled = False
        Me.Visible = False
        If pendiente = True Then
            pendiente = False
            If Dialog.Enabled = True Then
                Dialog.ShowDialog()
            End If
            Try
                MainForm.Show()
            Catch ex As Exception
                MsgBox("Ha ocurrido un error imprevisto. Cerrando la aplicacion", MsgBoxStyle.Exclamation, "Error imprevisto")
                CerrarAplicacion()
            End Try
        End If
    End Sub

End Class
