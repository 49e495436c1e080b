Imports System.Reflection

' Shared by the tests: a temporary HOME, so that settings and certificate stores are not the
' user's, and the means to answer the modal windows the program opens.
<Assembly: Apartment(Threading.ApartmentState.STA)>

<SetUpFixture()>
Public Class Entorno

    Public Shared Carpeta As String

    <OneTimeSetUp()>
    Public Sub Preparar()
        Carpeta = Path.Combine(Path.GetTempPath(), "MelteDex.Tests." & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Carpeta)
        Environment.SetEnvironmentVariable("HOME", Carpeta)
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
        dialogo.Controls.OfType(Of ComboBox).First.Text = ruta
        dialogo.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
    End Sub

    ' Lets the message loop run until condicion holds, for at most 30 seconds.
    Public Sub Esperar(ByVal condicion As Func(Of Boolean))
        Dim limite As Date = Date.Now.AddSeconds(30)
        Do Until condicion() OrElse Date.Now > limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.That(condicion(), "no llegó a tiempo")
    End Sub

End Module

' MelteDex.exe started as a user starts it, in a HOME of its own, driven with xdotool on the
' test's display.
Public Class Programa

    Public Proceso As Process

    Public Sub New()
        Dim inicio As New ProcessStartInfo("mono", """" & GetType(MainForm).Assembly.Location & """") With {.UseShellExecute = False}
        inicio.EnvironmentVariables("HOME") = Path.Combine(Entorno.Carpeta, Guid.NewGuid.ToString("N"))
        Proceso = Process.Start(inicio)
    End Sub

    Public Sub New(ByVal anterior As Programa)
        Dim inicio As New ProcessStartInfo("mono", """" & GetType(MainForm).Assembly.Location & """") With {.UseShellExecute = False}
        inicio.EnvironmentVariables("HOME") = anterior.Proceso.StartInfo.EnvironmentVariables("HOME")
        Proceso = Process.Start(inicio)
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

    ' Archivo → Salir in the main window, and the process has ended without a fault.
    Public Sub Salir()
        Dim principal As String = Ventana("Verificador Melrotor para Firma")
        Xdotool("mousemove --window " & principal & " 50 12 click 1 sleep 1 mousemove --window " & principal & " 70 57 click 1")
        Assert.IsTrue(Proceso.WaitForExit(10000), "el proceso no terminó")
        Assert.AreEqual(0, Proceso.ExitCode)
    End Sub

End Class
