<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.LoadCertButton = New System.Windows.Forms.Button()
        Me.MainBox = New System.Windows.Forms.RichTextBox()
        Me.SignatureBox = New System.Windows.Forms.TextBox()
        Me.SignatureAlgBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HashBox = New System.Windows.Forms.TextBox()
        Me.HashAlgBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SaveCertButton = New System.Windows.Forms.Button()
        Me.ShowCertButton = New System.Windows.Forms.Button()
        Me.HashFileBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CompareButton = New System.Windows.Forms.Button()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SdToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AcercaDeMelteDexFreeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivoToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolverAMostrarBienvenidaToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeMelteDexToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.directorioAyuda = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuccessBox = New System.Windows.Forms.TextBox()
        Me.ArchivoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeMelteDexFreeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolverAMostrarBienvenidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeMelteDexFreeToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolverAMostrarBienvenidaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeMelteDexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolverAMostrarBienvenidaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeMelteDexToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeMelteDexToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolverAMostrarBienvenidaToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.signingTimeBox = New System.Windows.Forms.TextBox()
        Me.showTSCert = New System.Windows.Forms.Button()
        Me.saveTSCert = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SecondBox = New System.Windows.Forms.RichTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LoadCertButton
        '
        Me.LoadCertButton.Location = New System.Drawing.Point(12, 46)
        Me.LoadCertButton.Name = "LoadCertButton"
        Me.LoadCertButton.Size = New System.Drawing.Size(161, 51)
        Me.LoadCertButton.TabIndex = 0
        Me.LoadCertButton.Text = "Cargar archivo de &firma"
        Me.LoadCertButton.UseVisualStyleBackColor = True
        '
        'MainBox
        '
        Me.MainBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.MainBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MainBox.Location = New System.Drawing.Point(179, 46)
        Me.MainBox.Name = "MainBox"
        Me.MainBox.ReadOnly = True
        Me.MainBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.MainBox.Size = New System.Drawing.Size(507, 91)
        Me.MainBox.TabIndex = 1
        Me.MainBox.TabStop = False
        Me.MainBox.Text = ""
        '
        'SignatureBox
        '
        Me.SignatureBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SignatureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SignatureBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SignatureBox.Location = New System.Drawing.Point(148, 324)
        Me.SignatureBox.Multiline = True
        Me.SignatureBox.Name = "SignatureBox"
        Me.SignatureBox.ReadOnly = True
        Me.SignatureBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.SignatureBox.Size = New System.Drawing.Size(392, 70)
        Me.SignatureBox.TabIndex = 2
        Me.SignatureBox.TabStop = False
        '
        'SignatureAlgBox
        '
        Me.SignatureAlgBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SignatureAlgBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SignatureAlgBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SignatureAlgBox.Location = New System.Drawing.Point(546, 346)
        Me.SignatureAlgBox.Name = "SignatureAlgBox"
        Me.SignatureAlgBox.ReadOnly = True
        Me.SignatureAlgBox.Size = New System.Drawing.Size(144, 20)
        Me.SignatureAlgBox.TabIndex = 3
        Me.SignatureAlgBox.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 353)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Extracto de Firma:"
        '
        'HashBox
        '
        Me.HashBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.HashBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HashBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HashBox.Location = New System.Drawing.Point(148, 414)
        Me.HashBox.Multiline = True
        Me.HashBox.Name = "HashBox"
        Me.HashBox.ReadOnly = True
        Me.HashBox.Size = New System.Drawing.Size(392, 36)
        Me.HashBox.TabIndex = 2
        Me.HashBox.TabStop = False
        '
        'HashAlgBox
        '
        Me.HashAlgBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.HashAlgBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HashAlgBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HashAlgBox.Location = New System.Drawing.Point(548, 430)
        Me.HashAlgBox.Name = "HashAlgBox"
        Me.HashAlgBox.ReadOnly = True
        Me.HashAlgBox.Size = New System.Drawing.Size(144, 20)
        Me.HashAlgBox.TabIndex = 3
        Me.HashAlgBox.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 410)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 32)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Resumen contenido en la firma:"
        '
        'SaveCertButton
        '
        Me.SaveCertButton.Enabled = False
        Me.SaveCertButton.Location = New System.Drawing.Point(542, 143)
        Me.SaveCertButton.Name = "SaveCertButton"
        Me.SaveCertButton.Size = New System.Drawing.Size(144, 24)
        Me.SaveCertButton.TabIndex = 3
        Me.SaveCertButton.Text = "&Guardar certificado"
        Me.SaveCertButton.UseVisualStyleBackColor = True
        '
        'ShowCertButton
        '
        Me.ShowCertButton.Enabled = False
        Me.ShowCertButton.Location = New System.Drawing.Point(392, 143)
        Me.ShowCertButton.Name = "ShowCertButton"
        Me.ShowCertButton.Size = New System.Drawing.Size(144, 24)
        Me.ShowCertButton.TabIndex = 2
        Me.ShowCertButton.Text = "&Ver certificado"
        Me.ShowCertButton.UseVisualStyleBackColor = True
        '
        'HashFileBox
        '
        Me.HashFileBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.HashFileBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HashFileBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HashFileBox.Location = New System.Drawing.Point(148, 480)
        Me.HashFileBox.Multiline = True
        Me.HashFileBox.Name = "HashFileBox"
        Me.HashFileBox.ReadOnly = True
        Me.HashFileBox.Size = New System.Drawing.Size(392, 30)
        Me.HashFileBox.TabIndex = 2
        Me.HashFileBox.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 482)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Resumen de archivo:"
        '
        'CompareButton
        '
        Me.CompareButton.Enabled = False
        Me.CompareButton.Location = New System.Drawing.Point(546, 466)
        Me.CompareButton.Name = "CompareButton"
        Me.CompareButton.Size = New System.Drawing.Size(144, 45)
        Me.CompareButton.TabIndex = 1
        Me.CompareButton.Text = "Obtener &resumen de un archivo:"
        Me.CompareButton.UseVisualStyleBackColor = True
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SdToolStripMenuItem, Me.SalirToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem.Text = "&Archivo"
        '
        'SdToolStripMenuItem
        '
        Me.SdToolStripMenuItem.Image = CType(resources.GetObject("SdToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SdToolStripMenuItem.Name = "SdToolStripMenuItem"
        Me.SdToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SdToolStripMenuItem.Text = "Volver a mostrar Bienvenida"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Image = CType(resources.GetObject("SalirToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SalirToolStripMenuItem.Text = "Salir"
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaToolStripMenuItem1, Me.ToolStripSeparator1, Me.AcercaDeMelteDexFreeToolStripMenuItem})
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.AyudaToolStripMenuItem.Text = "Ay&uda"
        '
        'AyudaToolStripMenuItem1
        '
        Me.AyudaToolStripMenuItem1.Name = "AyudaToolStripMenuItem1"
        Me.AyudaToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.AyudaToolStripMenuItem1.Size = New System.Drawing.Size(218, 22)
        Me.AyudaToolStripMenuItem1.Text = "Ayuda"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(215, 6)
        '
        'AcercaDeMelteDexFreeToolStripMenuItem
        '
        Me.AcercaDeMelteDexFreeToolStripMenuItem.Image = CType(resources.GetObject("AcercaDeMelteDexFreeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AcercaDeMelteDexFreeToolStripMenuItem.Name = "AcercaDeMelteDexFreeToolStripMenuItem"
        Me.AcercaDeMelteDexFreeToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.AcercaDeMelteDexFreeToolStripMenuItem.Text = "&Acerca de MelteDex Free"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.MenuStrip1.AllowMerge = False
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem6, Me.AyudaToolStripMenuItem12})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(703, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArchivoToolStripMenuItem6
        '
        Me.ArchivoToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VolverAMostrarBienvenidaToolStripMenuItem4, Me.SalirToolStripMenuItem4})
        Me.ArchivoToolStripMenuItem6.Name = "ArchivoToolStripMenuItem6"
        Me.ArchivoToolStripMenuItem6.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem6.Text = "Archivo"
        '
        'VolverAMostrarBienvenidaToolStripMenuItem4
        '
        Me.VolverAMostrarBienvenidaToolStripMenuItem4.Image = My.Resources.Resources.volver
        Me.VolverAMostrarBienvenidaToolStripMenuItem4.Name = "VolverAMostrarBienvenidaToolStripMenuItem4"
        Me.VolverAMostrarBienvenidaToolStripMenuItem4.Size = New System.Drawing.Size(219, 22)
        Me.VolverAMostrarBienvenidaToolStripMenuItem4.Text = "Volver a mostrar Bienvenida"
        Me.VolverAMostrarBienvenidaToolStripMenuItem4.ToolTipText = "Volver a mostrar cuadro de bienvenida"
        '
        'SalirToolStripMenuItem4
        '
        Me.SalirToolStripMenuItem4.Image = My.Resources.Resources.salir
        Me.SalirToolStripMenuItem4.Name = "SalirToolStripMenuItem4"
        Me.SalirToolStripMenuItem4.Size = New System.Drawing.Size(219, 22)
        Me.SalirToolStripMenuItem4.Text = "Salir"
        Me.SalirToolStripMenuItem4.ToolTipText = "Salir de la aplicación"
        '
        'AyudaToolStripMenuItem12
        '
        Me.AyudaToolStripMenuItem12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AcercaDeMelteDexToolStripMenuItem3, Me.AyudaToolStripMenuItem13})
        Me.AyudaToolStripMenuItem12.Name = "AyudaToolStripMenuItem12"
        Me.AyudaToolStripMenuItem12.Size = New System.Drawing.Size(50, 20)
        Me.AyudaToolStripMenuItem12.Text = "Ayuda"
        '
        'AcercaDeMelteDexToolStripMenuItem3
        '
        Me.AcercaDeMelteDexToolStripMenuItem3.Image = My.Resources.Resources.acercade
        Me.AcercaDeMelteDexToolStripMenuItem3.Name = "AcercaDeMelteDexToolStripMenuItem3"
        Me.AcercaDeMelteDexToolStripMenuItem3.Size = New System.Drawing.Size(247, 22)
        Me.AcercaDeMelteDexToolStripMenuItem3.Text = "Acerca de Verificador MelteDex"
        Me.AcercaDeMelteDexToolStripMenuItem3.ToolTipText = "Acerca de ..."
        '
        'AyudaToolStripMenuItem13
        '
        Me.AyudaToolStripMenuItem13.Image = My.Resources.Resources.ayuda
        Me.AyudaToolStripMenuItem13.Name = "AyudaToolStripMenuItem13"
        Me.AyudaToolStripMenuItem13.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.AyudaToolStripMenuItem13.Size = New System.Drawing.Size(247, 22)
        Me.AyudaToolStripMenuItem13.Text = "Ayuda"
        Me.AyudaToolStripMenuItem13.ToolTipText = "Ayuda de MelteDex"
        '
        'directorioAyuda
        '
        Me.directorioAyuda.AutoSize = True
        Me.directorioAyuda.Location = New System.Drawing.Point(19, 393)
        Me.directorioAyuda.Name = "directorioAyuda"
        Me.directorioAyuda.Size = New System.Drawing.Size(0, 13)
        Me.directorioAyuda.TabIndex = 6
        Me.directorioAyuda.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(543, 410)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Algoritmo Resumen:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(545, 324)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Algoritmo Firma:"
        '
        'SuccessBox
        '
        Me.SuccessBox.BackColor = System.Drawing.SystemColors.Control
        Me.SuccessBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SuccessBox.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.SuccessBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuccessBox.Location = New System.Drawing.Point(148, 517)
        Me.SuccessBox.Multiline = True
        Me.SuccessBox.Name = "SuccessBox"
        Me.SuccessBox.ReadOnly = True
        Me.SuccessBox.Size = New System.Drawing.Size(392, 57)
        Me.SuccessBox.TabIndex = 9
        '
        'ArchivoToolStripMenuItem1
        '
        Me.ArchivoToolStripMenuItem1.Name = "ArchivoToolStripMenuItem1"
        Me.ArchivoToolStripMenuItem1.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem1.Text = "Archivo"
        '
        'AyudaToolStripMenuItem2
        '
        Me.AyudaToolStripMenuItem2.Name = "AyudaToolStripMenuItem2"
        Me.AyudaToolStripMenuItem2.Size = New System.Drawing.Size(49, 20)
        Me.AyudaToolStripMenuItem2.Text = "Ayuda"
        '
        'AyudaToolStripMenuItem3
        '
        Me.AyudaToolStripMenuItem3.Name = "AyudaToolStripMenuItem3"
        Me.AyudaToolStripMenuItem3.Size = New System.Drawing.Size(210, 22)
        Me.AyudaToolStripMenuItem3.Text = "Ayuda"
        '
        'AcercaDeMelteDexFreeToolStripMenuItem1
        '
        Me.AcercaDeMelteDexFreeToolStripMenuItem1.Name = "AcercaDeMelteDexFreeToolStripMenuItem1"
        Me.AcercaDeMelteDexFreeToolStripMenuItem1.Size = New System.Drawing.Size(210, 22)
        Me.AcercaDeMelteDexFreeToolStripMenuItem1.Text = "Acerca de MelteDex Free"
        '
        'VolverAMostrarBienvenidaToolStripMenuItem
        '
        Me.VolverAMostrarBienvenidaToolStripMenuItem.Name = "VolverAMostrarBienvenidaToolStripMenuItem"
        Me.VolverAMostrarBienvenidaToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.VolverAMostrarBienvenidaToolStripMenuItem.Text = "Volver a mostrar Bienvenida"
        '
        'SalirToolStripMenuItem1
        '
        Me.SalirToolStripMenuItem1.Name = "SalirToolStripMenuItem1"
        Me.SalirToolStripMenuItem1.Size = New System.Drawing.Size(209, 22)
        Me.SalirToolStripMenuItem1.Text = "Salir"
        '
        'ArchivoToolStripMenuItem2
        '
        Me.ArchivoToolStripMenuItem2.Name = "ArchivoToolStripMenuItem2"
        Me.ArchivoToolStripMenuItem2.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem2.Text = "Archivo"
        '
        'AyudaToolStripMenuItem4
        '
        Me.AyudaToolStripMenuItem4.Name = "AyudaToolStripMenuItem4"
        Me.AyudaToolStripMenuItem4.Size = New System.Drawing.Size(49, 20)
        Me.AyudaToolStripMenuItem4.Text = "Ayuda"
        '
        'AyudaToolStripMenuItem5
        '
        Me.AyudaToolStripMenuItem5.Name = "AyudaToolStripMenuItem5"
        Me.AyudaToolStripMenuItem5.Size = New System.Drawing.Size(210, 22)
        Me.AyudaToolStripMenuItem5.Text = "Ayuda"
        '
        'AcercaDeMelteDexFreeToolStripMenuItem2
        '
        Me.AcercaDeMelteDexFreeToolStripMenuItem2.Name = "AcercaDeMelteDexFreeToolStripMenuItem2"
        Me.AcercaDeMelteDexFreeToolStripMenuItem2.Size = New System.Drawing.Size(210, 22)
        Me.AcercaDeMelteDexFreeToolStripMenuItem2.Text = "Acerca de MelteDex Free"
        '
        'ArchivoToolStripMenuItem3
        '
        Me.ArchivoToolStripMenuItem3.Name = "ArchivoToolStripMenuItem3"
        Me.ArchivoToolStripMenuItem3.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem3.Text = "Archivo"
        '
        'VolverAMostrarBienvenidaToolStripMenuItem1
        '
        Me.VolverAMostrarBienvenidaToolStripMenuItem1.Name = "VolverAMostrarBienvenidaToolStripMenuItem1"
        Me.VolverAMostrarBienvenidaToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.VolverAMostrarBienvenidaToolStripMenuItem1.Text = "Volver a mostrar bienvenida"
        '
        'SalirToolStripMenuItem2
        '
        Me.SalirToolStripMenuItem2.Name = "SalirToolStripMenuItem2"
        Me.SalirToolStripMenuItem2.Size = New System.Drawing.Size(208, 22)
        Me.SalirToolStripMenuItem2.Text = "Salir"
        '
        'AyudaToolStripMenuItem6
        '
        Me.AyudaToolStripMenuItem6.Name = "AyudaToolStripMenuItem6"
        Me.AyudaToolStripMenuItem6.Size = New System.Drawing.Size(49, 20)
        Me.AyudaToolStripMenuItem6.Text = "Ayuda"
        '
        'AyudaToolStripMenuItem7
        '
        Me.AyudaToolStripMenuItem7.Name = "AyudaToolStripMenuItem7"
        Me.AyudaToolStripMenuItem7.Size = New System.Drawing.Size(186, 22)
        Me.AyudaToolStripMenuItem7.Text = "Ayuda"
        '
        'AcercaDeMelteDexToolStripMenuItem
        '
        Me.AcercaDeMelteDexToolStripMenuItem.Name = "AcercaDeMelteDexToolStripMenuItem"
        Me.AcercaDeMelteDexToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.AcercaDeMelteDexToolStripMenuItem.Text = "Acerca de MelteDex"
        '
        'ArchivoToolStripMenuItem4
        '
        Me.ArchivoToolStripMenuItem4.Name = "ArchivoToolStripMenuItem4"
        Me.ArchivoToolStripMenuItem4.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem4.Text = "Archivo"
        '
        'VolverAMostrarBienvenidaToolStripMenuItem2
        '
        Me.VolverAMostrarBienvenidaToolStripMenuItem2.Name = "VolverAMostrarBienvenidaToolStripMenuItem2"
        Me.VolverAMostrarBienvenidaToolStripMenuItem2.Size = New System.Drawing.Size(209, 22)
        Me.VolverAMostrarBienvenidaToolStripMenuItem2.Text = "Volver a mostrar Bienvenida"
        '
        'SalirToolStripMenuItem3
        '
        Me.SalirToolStripMenuItem3.Name = "SalirToolStripMenuItem3"
        Me.SalirToolStripMenuItem3.Size = New System.Drawing.Size(209, 22)
        Me.SalirToolStripMenuItem3.Text = "Salir"
        '
        'AyudaToolStripMenuItem8
        '
        Me.AyudaToolStripMenuItem8.Name = "AyudaToolStripMenuItem8"
        Me.AyudaToolStripMenuItem8.Size = New System.Drawing.Size(49, 20)
        Me.AyudaToolStripMenuItem8.Text = "Ayuda"
        '
        'AyudaToolStripMenuItem9
        '
        Me.AyudaToolStripMenuItem9.Name = "AyudaToolStripMenuItem9"
        Me.AyudaToolStripMenuItem9.Size = New System.Drawing.Size(186, 22)
        Me.AyudaToolStripMenuItem9.Text = "Ayuda"
        '
        'AcercaDeMelteDexToolStripMenuItem1
        '
        Me.AcercaDeMelteDexToolStripMenuItem1.Name = "AcercaDeMelteDexToolStripMenuItem1"
        Me.AcercaDeMelteDexToolStripMenuItem1.Size = New System.Drawing.Size(186, 22)
        Me.AcercaDeMelteDexToolStripMenuItem1.Text = "Acerca de MelteDex"
        '
        'ArchivoToolStripMenuItem5
        '
        Me.ArchivoToolStripMenuItem5.Name = "ArchivoToolStripMenuItem5"
        Me.ArchivoToolStripMenuItem5.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem5.Text = "Archivo"
        '
        'AyudaToolStripMenuItem10
        '
        Me.AyudaToolStripMenuItem10.Name = "AyudaToolStripMenuItem10"
        Me.AyudaToolStripMenuItem10.Size = New System.Drawing.Size(49, 20)
        Me.AyudaToolStripMenuItem10.Text = "Ayuda"
        '
        'AyudaToolStripMenuItem11
        '
        Me.AyudaToolStripMenuItem11.Image = CType(resources.GetObject("AyudaToolStripMenuItem11.Image"), System.Drawing.Image)
        Me.AyudaToolStripMenuItem11.Name = "AyudaToolStripMenuItem11"
        Me.AyudaToolStripMenuItem11.Size = New System.Drawing.Size(186, 22)
        Me.AyudaToolStripMenuItem11.Text = "Ayuda"
        '
        'AcercaDeMelteDexToolStripMenuItem2
        '
        Me.AcercaDeMelteDexToolStripMenuItem2.Image = CType(resources.GetObject("AcercaDeMelteDexToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.AcercaDeMelteDexToolStripMenuItem2.Name = "AcercaDeMelteDexToolStripMenuItem2"
        Me.AcercaDeMelteDexToolStripMenuItem2.Size = New System.Drawing.Size(186, 22)
        Me.AcercaDeMelteDexToolStripMenuItem2.Text = "Acerca de MelteDex"
        '
        'VolverAMostrarBienvenidaToolStripMenuItem3
        '
        Me.VolverAMostrarBienvenidaToolStripMenuItem3.Image = CType(resources.GetObject("VolverAMostrarBienvenidaToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.VolverAMostrarBienvenidaToolStripMenuItem3.Name = "VolverAMostrarBienvenidaToolStripMenuItem3"
        Me.VolverAMostrarBienvenidaToolStripMenuItem3.Size = New System.Drawing.Size(209, 22)
        Me.VolverAMostrarBienvenidaToolStripMenuItem3.Text = "Volver a mostrar Bienvenida"
        '
        'SalidaToolStripMenuItem
        '
        Me.SalidaToolStripMenuItem.Image = CType(resources.GetObject("SalidaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SalidaToolStripMenuItem.Name = "SalidaToolStripMenuItem"
        Me.SalidaToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.SalidaToolStripMenuItem.Text = "Salida"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 181)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(168, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Marca de tiempo de la firma:"
        '
        'signingTimeBox
        '
        Me.signingTimeBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.signingTimeBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.signingTimeBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.signingTimeBox.Location = New System.Drawing.Point(12, 197)
        Me.signingTimeBox.Multiline = True
        Me.signingTimeBox.Name = "signingTimeBox"
        Me.signingTimeBox.ReadOnly = True
        Me.signingTimeBox.Size = New System.Drawing.Size(161, 24)
        Me.signingTimeBox.TabIndex = 11
        Me.signingTimeBox.TabStop = False
        '
        'showTSCert
        '
        Me.showTSCert.Enabled = False
        Me.showTSCert.Location = New System.Drawing.Point(392, 294)
        Me.showTSCert.Name = "showTSCert"
        Me.showTSCert.Size = New System.Drawing.Size(144, 24)
        Me.showTSCert.TabIndex = 12
        Me.showTSCert.Text = "&Ver certificado"
        Me.showTSCert.UseVisualStyleBackColor = True
        '
        'saveTSCert
        '
        Me.saveTSCert.Enabled = False
        Me.saveTSCert.Location = New System.Drawing.Point(542, 294)
        Me.saveTSCert.Name = "saveTSCert"
        Me.saveTSCert.Size = New System.Drawing.Size(144, 24)
        Me.saveTSCert.TabIndex = 13
        Me.saveTSCert.Text = "&Guardar certificado"
        Me.saveTSCert.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(347, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(151, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Información del firmante: "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(292, 181)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(269, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Información de la entidad de sellado temporal:"
        '
        'SecondBox
        '
        Me.SecondBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SecondBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecondBox.Location = New System.Drawing.Point(179, 197)
        Me.SecondBox.Name = "SecondBox"
        Me.SecondBox.ReadOnly = True
        Me.SecondBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.SecondBox.Size = New System.Drawing.Size(507, 91)
        Me.SecondBox.TabIndex = 16
        Me.SecondBox.TabStop = False
        Me.SecondBox.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 238)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(162, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Correspondencia con firma:"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(12, 254)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(161, 24)
        Me.TextBox1.TabIndex = 18
        Me.TextBox1.TabStop = False
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(703, 579)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.SecondBox)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.showTSCert)
        Me.Controls.Add(Me.saveTSCert)
        Me.Controls.Add(Me.signingTimeBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SuccessBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.directorioAyuda)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.HashAlgBox)
        Me.Controls.Add(Me.SignatureAlgBox)
        Me.Controls.Add(Me.HashFileBox)
        Me.Controls.Add(Me.HashBox)
        Me.Controls.Add(Me.SignatureBox)
        Me.Controls.Add(Me.MainBox)
        Me.Controls.Add(Me.ShowCertButton)
        Me.Controls.Add(Me.SaveCertButton)
        Me.Controls.Add(Me.CompareButton)
        Me.Controls.Add(Me.LoadCertButton)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verificador Melrotor para Firma"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LoadCertButton As System.Windows.Forms.Button
    Friend WithEvents MainBox As System.Windows.Forms.RichTextBox
    Friend WithEvents SignatureBox As System.Windows.Forms.TextBox
    Friend WithEvents SignatureAlgBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HashBox As System.Windows.Forms.TextBox
    Friend WithEvents HashAlgBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SaveCertButton As System.Windows.Forms.Button
    Friend WithEvents ShowCertButton As System.Windows.Forms.Button
    Friend WithEvents HashFileBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CompareButton As System.Windows.Forms.Button
    Friend WithEvents ArchivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AcercaDeMelteDexFreeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SdToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents directorioAyuda As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SuccessBox As System.Windows.Forms.TextBox
    Friend WithEvents ArchivoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VolverAMostrarBienvenidaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDeMelteDexFreeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDeMelteDexFreeToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivoToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VolverAMostrarBienvenidaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDeMelteDexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivoToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VolverAMostrarBienvenidaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDeMelteDexToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivoToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VolverAMostrarBienvenidaToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalidaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDeMelteDexToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents signingTimeBox As System.Windows.Forms.TextBox
    Friend WithEvents showTSCert As System.Windows.Forms.Button
    Friend WithEvents saveTSCert As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SecondBox As System.Windows.Forms.RichTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ArchivoToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VolverAMostrarBienvenidaToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDeMelteDexToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem

End Class
