Imports System.Reflection
Imports MelteDex.My

' Jobs 1 to 4: the start, the welcome pages and their setting.
Public Class InicioTests

    <Test()>
    Public Sub Inicio_CreaSusVentanasConSusRecursos()
        Forms.PantallaBienvenida = Nothing
        Dim bienvenida As PantallaBienvenida = Forms.PantallaBienvenida
        Dim dialogo As Dialog1 = CType(GetType(PantallaBienvenida).GetField("Dialog", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(bienvenida), Dialog1)

        Assert.IsNotNull(bienvenida.MainLayoutPanel.BackgroundImage)
        Assert.IsNotNull(dialogo.PictureBox1.BackgroundImage)
        Assert.AreEqual("Verificador Melrotor para Firma", Forms.MainForm.Text)
        For Each opcion As ToolStripMenuItem In {Forms.MainForm.SalirToolStripMenuItem, Forms.MainForm.SalirToolStripMenuItem4, Forms.MainForm.AyudaToolStripMenuItem13}
            Assert.IsNotNull(opcion.Image, opcion.Name)
        Next
    End Sub

End Class
