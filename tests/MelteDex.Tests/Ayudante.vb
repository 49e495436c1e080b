Imports System.Reflection

' Shared by the tests: a folder for their files, and the means to answer the modal windows the
' program opens. The README's test command gives the run a HOME of its own, so that the settings
' and certificate stores that Mono finds there are not the user's.
<Assembly: Apartment(Threading.ApartmentState.STA)>

<SetUpFixture()>
Public Class Entorno

    Public Shared Carpeta As String

    <OneTimeSetUp()>
    Public Sub Preparar()
        Carpeta = Path.Combine(Path.GetTempPath(), "MelteDex.Tests." & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Carpeta)
    End Sub

    <OneTimeTearDown()>
    Public Sub Limpiar()
        Directory.Delete(Carpeta, True)
    End Sub

End Class

Public Module Ayudante

    ' Runs accion on the next modal window that opens, once it is shown.
    Public Sub AlAbrirse(ByVal accion As Action(Of Form))
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   Dim modal As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If modal Is Nothing Then Return
                                   reloj.Dispose()
                                   accion(modal)
                               End Sub
        reloj.Start()
    End Sub

    ' The text of a MsgBox: Mono's message box draws it from a field of its own.
    Public Function TextoDe(ByVal caja As Form) As String
        Return CStr(caja.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(caja))
    End Function

    ' Answers Mono's file dialog with a path, as a user typing it and pressing Open or Save.
    Public Sub Elegir(ByVal dialogo As Form, ByVal ruta As String)
        dialogo.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = ruta
        dialogo.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
    End Sub

    ' Lets the message loop run until condicion holds, for at most 30 seconds; a window left
    ' modal by then is closed and named in the failure.
    Public Sub Esperar(ByVal condicion As Func(Of Boolean))
        Dim limite As Date = Date.Now.AddSeconds(30)
        Dim inesperadas As String = ""
        Dim reloj As New Timer With {.Interval = 1000}
        AddHandler reloj.Tick, Sub()
                                   If Date.Now < limite Then Return
                                   For Each modal As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible).ToList()
                                       inesperadas &= " " & modal.Text
                                       modal.Close()
                                   Next
                               End Sub
        reloj.Start()
        Do Until condicion() OrElse Date.Now > limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        reloj.Dispose()
        Assert.That(condicion(), "no llegó a tiempo" & inesperadas)
    End Sub

End Module

' MelteDex.exe started as a user starts it, in a HOME of its own, driven with xdotool on the
' test's display.
Public Class Programa

    Public Proceso As Process
    Private Shared Ultimo As Process

    ' Starts it in a new HOME, or in that of an earlier one; the test's own windows are hidden
    ' first, so that the keys reach the program's, and one left running by a failed test is ended.
    Public Sub New(Optional ByVal anterior As Programa = Nothing)
        For Each ventana As Form In Application.OpenForms.Cast(Of Form).ToList()
            ventana.Hide()
        Next
        Application.DoEvents()
        Dim inicio As New ProcessStartInfo("mono", """" & GetType(MainForm).Assembly.Location & """") With {.UseShellExecute = False}
        inicio.EnvironmentVariables("HOME") = If(anterior Is Nothing, Path.Combine(Entorno.Carpeta, Guid.NewGuid.ToString("N")), anterior.Proceso.StartInfo.EnvironmentVariables("HOME"))
        If Ultimo IsNot Nothing AndAlso Not Ultimo.HasExited Then Ultimo.Kill()
        Proceso = Process.Start(inicio)
        Ultimo = Proceso
    End Sub

    Public Shared Function Xdotool(ByVal argumentos As String) As String
        Dim inicio As New ProcessStartInfo("timeout", "20 xdotool " & argumentos) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using orden As Process = Process.Start(inicio)
            Dim salida As String = orden.StandardOutput.ReadToEnd()
            orden.WaitForExit()
            Return salida.Trim()
        End Using
    End Function

    ' The id of the visible window with this title, waiting for it when esperar is set.
    Public Function Ventana(ByVal titulo As String, Optional ByVal esperar As Boolean = True) As String
        Return Xdotool(If(esperar, "search --sync", "search") & " --onlyvisible --pid " & Proceso.Id & " --name ""^" & titulo & "$""")
    End Function

    ' Types the keys into the visible window with this title.
    Public Sub Teclear(ByVal titulo As String, ByVal teclas As String)
        Xdotool("windowfocus " & Ventana(titulo) & " sleep 0.3 " & teclas)
    End Sub

    ' Archivo → Salir in the main window, and the process has ended without a fault.
    Public Sub Salir()
        Dim principal As String = Ventana("Verificador Melrotor para Firma")
        Xdotool("mousemove --window " & principal & " 50 12 click 1 sleep 1 mousemove --window " & principal & " 70 57 click 1")
        Assert.IsTrue(Proceso.WaitForExit(10000), "el proceso no terminó")
        Assert.AreEqual(0, Proceso.ExitCode)
    End Sub

End Class
