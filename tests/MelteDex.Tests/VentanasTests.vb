Imports MelteDex.My

' The certificate windows, About and Help.
Public Class VentanasTests

    <Test()>
    Public Sub VerCertificado_DelFirmanteYDeLaEntidadDeSellado()
        Cargar(Archivo("vista.p7s", Sellar(Firmar(False), ClavesSello.Private, True)))
        ' The same check runs for the signer's certificate and for the time-stamp authority's
        ' certificate.
        For Each caso In {New With {.Boton = Forms.MainForm.ShowCertButton, .Certificado = Firmante}, New With {.Boton = Forms.MainForm.showTSCert, .Certificado = Sello}}
            Dim detalles As String = Nothing
            AlAbrirse(Sub(ventana)
                          ' The certificate window puts all its details in one TextBox, read here
                          ' before the window is closed.
                          detalles = ventana.Controls.OfType(Of TextBox).First.Text
                          ventana.Close()
                      End Sub)
            caso.Boton.PerformClick()

            StringAssert.Contains("Emitido para: " & caso.Certificado.SubjectDN.ToString, detalles)
            StringAssert.Contains("Emitido por: " & caso.Certificado.IssuerDN.ToString, detalles)
            ' The serial number appears as uppercase hexadecimal, so BigInteger.ToString(16) is
            ' upper-cased to match.
            StringAssert.Contains(caso.Certificado.SerialNumber.ToString(16).ToUpper, detalles)
        Next
    End Sub

    <Test()>
    Public Sub AcercaDe_MuestraNombreYVersion()
        Dim titulo As String = Nothing
        Dim producto As String = Nothing
        AlAbrirse(Sub(caja)
                      titulo = caja.Text
                      ' The label is read before OK closes the box, so the version line can be
                      ' checked afterwards.
                      producto = CType(caja, AboutBox).LabelProducto.Text
                      CType(caja, AboutBox).OKButton.PerformClick()
                  End Sub)
        Forms.MainForm.AcercaDeMelteDexToolStripMenuItem3.PerformClick()

        Assert.AreEqual("Acerca de Verificador MelteDex", titulo)
        StringAssert.StartsWith("Verificador MelteDex", producto)
        ' The version text comes from the assembly version.
        StringAssert.Contains("1.0.0", producto)
        Assert.IsFalse(Forms.AboutBox.Visible)
    End Sub

    <Test()>
    Public Sub Ayuda_F1AbreElArchivoDeAyudaConElVisor()
        Dim visor As String = Path.Combine(Entorno.Carpeta, "visor.sh")
        Dim abierto As String = Path.Combine(Entorno.Carpeta, "visor.txt")
        ' This shell script writes the path it receives into visor.txt. Set as MONO_HELP_VIEWER,
        ' it records which file Help opened.
        File.WriteAllText(visor, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & abierto & """" & vbLf)
        Process.Start("chmod", "+x " & visor).WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", visor)
        ' Pointing the help directory at the program's folder makes Help look for
        ' Ayuda/AyudaXF.chm there.
        Forms.MainForm.directorioAyuda.Text = Path.GetDirectoryName(GetType(MainForm).Assembly.Location)

        Forms.MainForm.AyudaToolStripMenuItem13.PerformClick()
        Esperar(Function() File.Exists(abierto))

        Dim ayuda As String = File.ReadAllText(abierto).Trim()
        StringAssert.EndsWith("/Ayuda/AyudaXF.chm", ayuda)
        ' The path given to the viewer must name a file that exists.
        Assert.IsTrue(File.Exists(ayuda), ayuda)
    End Sub

End Class
