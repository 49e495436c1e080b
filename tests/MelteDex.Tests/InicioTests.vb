Imports System.Reflection
Imports MelteDex.My

' The start, the welcome pages, their setting and the quit.
Public Class InicioTests

    <Test()>
    Public Sub Inicio_CreaSusVentanasConSusRecursos()
        ' Setting the default instance to Nothing makes the next access through My.Forms build a
        ' fresh one, so its resources are loaded anew.
        Forms.PantallaBienvenida = Nothing
        Dim bienvenida As PantallaBienvenida = Forms.PantallaBienvenida
        ' Dialog is a private field, so it is read by reflection.
        Dim dialogo As Dialog1 = CType(GetType(PantallaBienvenida).GetField("Dialog", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(bienvenida), Dialog1)

        Assert.IsNotNull(bienvenida.MainLayoutPanel.BackgroundImage)
        Assert.IsNotNull(dialogo.PictureBox1.BackgroundImage)
        Assert.AreEqual("Verificador Melrotor para Firma", Forms.MainForm.Text)
        ' Each of these menu items must have its image loaded from the resources.
        For Each opcion As ToolStripMenuItem In {Forms.MainForm.SalirToolStripMenuItem, Forms.MainForm.SalirToolStripMenuItem4, Forms.MainForm.AyudaToolStripMenuItem13}
            Assert.IsNotNull(opcion.Image, opcion.Name)
        Next
    End Sub

    <Test()>
    Public Sub Inicio_CincoPaginasDeBienvenidaLlevanALaVentanaPrincipalYSalirTermina()
        Dim programa As New Programa()
        ' Four presses of Return leave the welcome window still shown and the main window not yet
        ' shown.
        programa.Teclear("Bienvenido", "key Return sleep 0.3 key Return sleep 0.3 key Return sleep 0.3 key Return sleep 1")
        Assert.IsNotEmpty(programa.Ventana("Bienvenido", False))
        Assert.IsEmpty(programa.Ventana("Verificador Melrotor para Firma", False))

        ' The fifth Return reaches the main window, from which Salir quits with exit code 0.
        programa.Teclear("Bienvenido", "key Return")
        programa.Salir()
    End Sub

    <Test()>
    Public Sub NoVolverAMostrar_ElSiguienteInicioVaDirectoALaVentanaPrincipal()
        Dim primero As New Programa()
        ' Tab, Tab and space tick the control reached, and Return then goes on. Its saved setting
        ' must skip the welcome on the next start.
        primero.Teclear("Bienvenido", "key Tab sleep 0.3 key Tab sleep 0.3 key space sleep 0.3 key Return")
        primero.Salir()

        ' The second process runs with the first one's HOME, so it reads the settings the first
        ' one saved.
        Dim segundo As New Programa(primero)
        Assert.IsNotEmpty(segundo.Ventana("Verificador Melrotor para Firma"))
        Assert.IsEmpty(segundo.Ventana("Bienvenido", False))
        segundo.Salir()
    End Sub

    <Test()>
    Public Sub VolverAMostrarBienvenida_GuardaQueSeMuestre()
        MySettings.Default.VerExplicacion = False
        ' Saving False first means a True read back can only come from the menu item.
        MySettings.Default.Save()
        Dim aviso As String = Nothing
        AlAbrirse(Sub(caja)
                      aviso = TextoDe(caja)
                      caja.Close()
                  End Sub)
        Forms.MainForm.VolverAMostrarBienvenidaToolStripMenuItem4.PerformClick()

        StringAssert.StartsWith("La próxima vez que inicie la aplicación volverá a aparecer", aviso)
        ' A new MySettings reads the stored values, not the in-memory Default, so this proves the
        ' value was saved.
        Assert.IsTrue(New MySettings().VerExplicacion)
    End Sub

    <Test()>
    Public Sub Bienvenida_UnClicYElDialogoCerradoDejanLaVentanaPrincipal()
        MySettings.Default.VerExplicacion = True
        Forms.MainForm.Hide()
        Forms.PantallaBienvenida = Nothing
        Forms.PantallaBienvenida.Show()
        AlAbrirse(Sub(dialogo) dialogo.Close())
        ' OnClick is protected, so it is invoked by reflection to click the welcome control. The
        ' dialog this opens is closed at once.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Forms.PantallaBienvenida.VerificadorMelteDex, {EventArgs.Empty})
        Esperar(Function() Forms.MainForm.Visible)
        Forms.MainForm.Hide()
    End Sub

    <Test()>
    Public Sub SinBienvenida_LaVentanaMostradaEsLaQueRecibeLosResultados()
        ' With the welcome turned off, showing the welcome form must lead straight to the main
        ' window.
        MySettings.Default.VerExplicacion = False
        Forms.MainForm.Hide()
        Forms.PantallaBienvenida = Nothing
        Forms.PantallaBienvenida.Show()
        Esperar(Function() Forms.MainForm.Visible)
        Forms.MainForm.Hide()
    End Sub

End Class
