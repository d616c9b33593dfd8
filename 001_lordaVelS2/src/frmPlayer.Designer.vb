Partial Class frmPlayer
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents ocxPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbTitulo As System.Windows.Forms.Label
    Friend WithEvents lbTituloa As System.Windows.Forms.Label
    Friend WithEvents lbAutora As System.Windows.Forms.Label
    Friend WithEvents lbAutor As System.Windows.Forms.Label
    Friend WithEvents btPlay As System.Windows.Forms.Button
    Friend WithEvents btStop As System.Windows.Forms.Button
    Friend WithEvents btCerrar As System.Windows.Forms.Button
    Friend WithEvents btAbrir As System.Windows.Forms.Button
    Friend WithEvents lbTotal As System.Windows.Forms.Label
    Friend WithEvents lbTime As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbtotal1 As System.Windows.Forms.Label
    Friend WithEvents lbTime1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btSaltar As System.Windows.Forms.Button
    Friend WithEvents lbIndex As System.Windows.Forms.Label
    Friend WithEvents folderDlg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lbAbout As System.Windows.Forms.Label
    Friend WithEvents lbIndex0 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbAlbuma As System.Windows.Forms.Label
    Friend WithEvents cbDrive As System.Windows.Forms.ComboBox
    Friend WithEvents tvDir As System.Windows.Forms.TreeView
    Friend WithEvents lvMp3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbAlbum As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlayer))
        Me.ocxPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbAlbuma = New System.Windows.Forms.Label()
        Me.lbAlbum = New System.Windows.Forms.Label()
        Me.lbTitulo = New System.Windows.Forms.Label()
        Me.lbTituloa = New System.Windows.Forms.Label()
        Me.lbAutora = New System.Windows.Forms.Label()
        Me.lbAutor = New System.Windows.Forms.Label()
        Me.btPlay = New System.Windows.Forms.Button()
        Me.btStop = New System.Windows.Forms.Button()
        Me.btCerrar = New System.Windows.Forms.Button()
        Me.btAbrir = New System.Windows.Forms.Button()
        Me.lbTotal = New System.Windows.Forms.Label()
        Me.lbTime = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbtotal1 = New System.Windows.Forms.Label()
        Me.lbTime1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btSaltar = New System.Windows.Forms.Button()
        Me.lbIndex = New System.Windows.Forms.Label()
        Me.lbAbout = New System.Windows.Forms.Label()
        Me.lbIndex0 = New System.Windows.Forms.Label()
        Me.cbDrive = New System.Windows.Forms.ComboBox()
        Me.tvDir = New System.Windows.Forms.TreeView()
        Me.folderDlg = New System.Windows.Forms.FolderBrowserDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lvMp3 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        CType(Me.ocxPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ocxPlayer
        '
        Me.ocxPlayer.Enabled = True
        Me.ocxPlayer.Location = New System.Drawing.Point(16, 80)
        Me.ocxPlayer.Name = "ocxPlayer"
        Me.ocxPlayer.OcxState = CType(resources.GetObject("ocxPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ocxPlayer.Size = New System.Drawing.Size(1, 1)
        Me.ocxPlayer.TabIndex = 1
        Me.ocxPlayer.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lbAlbuma)
        Me.Panel2.Controls.Add(Me.lbAlbum)
        Me.Panel2.Controls.Add(Me.lbTitulo)
        Me.Panel2.Controls.Add(Me.lbTituloa)
        Me.Panel2.Controls.Add(Me.ocxPlayer)
        Me.Panel2.Controls.Add(Me.lbAutora)
        Me.Panel2.Controls.Add(Me.lbAutor)
        Me.Panel2.Location = New System.Drawing.Point(274, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(370, 128)
        Me.Panel2.TabIndex = 2
        '
        'lbAlbuma
        '
        Me.lbAlbuma.BackColor = System.Drawing.SystemColors.Control
        Me.lbAlbuma.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbAlbuma.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAlbuma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbAlbuma.Location = New System.Drawing.Point(13, 86)
        Me.lbAlbuma.Name = "lbAlbuma"
        Me.lbAlbuma.Size = New System.Drawing.Size(339, 16)
        Me.lbAlbuma.TabIndex = 5
        Me.lbAlbuma.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbAlbuma, "Album")
        Me.lbAlbuma.UseMnemonic = False
        '
        'lbAlbum
        '
        Me.lbAlbum.BackColor = System.Drawing.SystemColors.Control
        Me.lbAlbum.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbAlbum.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAlbum.ForeColor = System.Drawing.Color.Navy
        Me.lbAlbum.Location = New System.Drawing.Point(13, 102)
        Me.lbAlbum.Name = "lbAlbum"
        Me.lbAlbum.Size = New System.Drawing.Size(339, 16)
        Me.lbAlbum.TabIndex = 6
        Me.lbAlbum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbAlbum, "Album")
        Me.lbAlbum.UseMnemonic = False
        '
        'lbTitulo
        '
        Me.lbTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lbTitulo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbTitulo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitulo.ForeColor = System.Drawing.Color.Navy
        Me.lbTitulo.Location = New System.Drawing.Point(16, 22)
        Me.lbTitulo.Name = "lbTitulo"
        Me.lbTitulo.Size = New System.Drawing.Size(336, 16)
        Me.lbTitulo.TabIndex = 4
        Me.lbTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbTitulo, "Título")
        Me.lbTitulo.UseMnemonic = False
        '
        'lbTituloa
        '
        Me.lbTituloa.BackColor = System.Drawing.SystemColors.Control
        Me.lbTituloa.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbTituloa.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTituloa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbTituloa.Location = New System.Drawing.Point(13, 6)
        Me.lbTituloa.Name = "lbTituloa"
        Me.lbTituloa.Size = New System.Drawing.Size(339, 16)
        Me.lbTituloa.TabIndex = 3
        Me.lbTituloa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbTituloa, "Título")
        Me.lbTituloa.UseMnemonic = False
        '
        'lbAutora
        '
        Me.lbAutora.BackColor = System.Drawing.SystemColors.Control
        Me.lbAutora.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbAutora.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAutora.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbAutora.Location = New System.Drawing.Point(13, 46)
        Me.lbAutora.Name = "lbAutora"
        Me.lbAutora.Size = New System.Drawing.Size(339, 16)
        Me.lbAutora.TabIndex = 0
        Me.lbAutora.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbAutora, "Autor")
        Me.lbAutora.UseMnemonic = False
        '
        'lbAutor
        '
        Me.lbAutor.BackColor = System.Drawing.SystemColors.Control
        Me.lbAutor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbAutor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAutor.ForeColor = System.Drawing.Color.Navy
        Me.lbAutor.Location = New System.Drawing.Point(13, 62)
        Me.lbAutor.Name = "lbAutor"
        Me.lbAutor.Size = New System.Drawing.Size(339, 16)
        Me.lbAutor.TabIndex = 2
        Me.lbAutor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbAutor, "Autor")
        Me.lbAutor.UseMnemonic = False
        '
        'btPlay
        '
        Me.btPlay.BackColor = System.Drawing.SystemColors.Control
        Me.btPlay.Cursor = System.Windows.Forms.Cursors.Default
        Me.btPlay.Enabled = False
        Me.btPlay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btPlay.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPlay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btPlay.Location = New System.Drawing.Point(303, 172)
        Me.btPlay.Name = "btPlay"
        Me.btPlay.Size = New System.Drawing.Size(64, 24)
        Me.btPlay.TabIndex = 7
        Me.btPlay.Text = "&Play"
        Me.ToolTip1.SetToolTip(Me.btPlay, "Iniciar la reproducción")
        Me.btPlay.UseVisualStyleBackColor = False
        '
        'btStop
        '
        Me.btStop.BackColor = System.Drawing.SystemColors.Control
        Me.btStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.btStop.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btStop.Enabled = False
        Me.btStop.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btStop.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btStop.Location = New System.Drawing.Point(373, 172)
        Me.btStop.Name = "btStop"
        Me.btStop.Size = New System.Drawing.Size(64, 24)
        Me.btStop.TabIndex = 8
        Me.btStop.Text = "S&top"
        Me.ToolTip1.SetToolTip(Me.btStop, "Detener la reproducción")
        Me.btStop.UseVisualStyleBackColor = False
        '
        'btCerrar
        '
        Me.btCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.btCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.btCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btCerrar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btCerrar.Location = New System.Drawing.Point(537, 172)
        Me.btCerrar.Name = "btCerrar"
        Me.btCerrar.Size = New System.Drawing.Size(80, 24)
        Me.btCerrar.TabIndex = 10
        Me.btCerrar.Text = "&Salir"
        Me.ToolTip1.SetToolTip(Me.btCerrar, "Salir del programa")
        Me.btCerrar.UseVisualStyleBackColor = False
        '
        'btAbrir
        '
        Me.btAbrir.BackColor = System.Drawing.SystemColors.Control
        Me.btAbrir.Cursor = System.Windows.Forms.Cursors.Default
        Me.btAbrir.Enabled = False
        Me.btAbrir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btAbrir.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAbrir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btAbrir.Location = New System.Drawing.Point(469, 245)
        Me.btAbrir.Name = "btAbrir"
        Me.btAbrir.Size = New System.Drawing.Size(88, 24)
        Me.btAbrir.TabIndex = 14
        Me.btAbrir.Text = "Abrir"
        Me.ToolTip1.SetToolTip(Me.btAbrir, "Abrir un archivo")
        Me.btAbrir.UseVisualStyleBackColor = False
        Me.btAbrir.Visible = False
        '
        'lbTotal
        '
        Me.lbTotal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbTotal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTotal.ForeColor = System.Drawing.Color.Green
        Me.lbTotal.Location = New System.Drawing.Point(373, 144)
        Me.lbTotal.Name = "lbTotal"
        Me.lbTotal.Size = New System.Drawing.Size(56, 16)
        Me.lbTotal.TabIndex = 4
        Me.lbTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbTotal, "Duración total de la canción")
        '
        'lbTime
        '
        Me.lbTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbTime.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTime.ForeColor = System.Drawing.Color.Green
        Me.lbTime.Location = New System.Drawing.Point(586, 144)
        Me.lbTime.Name = "lbTime"
        Me.lbTime.Size = New System.Drawing.Size(59, 16)
        Me.lbTime.TabIndex = 6
        Me.lbTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbTime, "Tiempo de reproducción")
        '
        'lbtotal1
        '
        Me.lbtotal1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbtotal1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtotal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbtotal1.Location = New System.Drawing.Point(274, 144)
        Me.lbtotal1.Name = "lbtotal1"
        Me.lbtotal1.Size = New System.Drawing.Size(93, 16)
        Me.lbtotal1.TabIndex = 3
        Me.lbtotal1.Text = "Duración total:"
        Me.lbtotal1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbtotal1, "Duración total de la canción")
        '
        'lbTime1
        '
        Me.lbTime1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbTime1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTime1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbTime1.Location = New System.Drawing.Point(476, 144)
        Me.lbTime1.Name = "lbTime1"
        Me.lbTime1.Size = New System.Drawing.Size(128, 16)
        Me.lbTime1.TabIndex = 5
        Me.lbTime1.Text = "Tiempo transcurrido:"
        Me.lbTime1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbTime1, "Tiempo de reproducción")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 1000
        Me.ToolTip1.AutoPopDelay = 3000
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.ReshowDelay = 1000
        '
        'btSaltar
        '
        Me.btSaltar.BackColor = System.Drawing.SystemColors.Control
        Me.btSaltar.Cursor = System.Windows.Forms.Cursors.Default
        Me.btSaltar.Enabled = False
        Me.btSaltar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btSaltar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSaltar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btSaltar.Location = New System.Drawing.Point(443, 172)
        Me.btSaltar.Name = "btSaltar"
        Me.btSaltar.Size = New System.Drawing.Size(88, 24)
        Me.btSaltar.TabIndex = 9
        Me.btSaltar.Text = "&Aleatorio"
        Me.ToolTip1.SetToolTip(Me.btSaltar, "Canción siguiente al azar")
        Me.btSaltar.UseVisualStyleBackColor = False
        '
        'lbIndex
        '
        Me.lbIndex.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbIndex.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIndex.ForeColor = System.Drawing.Color.Navy
        Me.lbIndex.Location = New System.Drawing.Point(277, 243)
        Me.lbIndex.Name = "lbIndex"
        Me.lbIndex.Size = New System.Drawing.Size(98, 16)
        Me.lbIndex.TabIndex = 12
        Me.lbIndex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbIndex, "Canciones en esta carpeta")
        '
        'lbAbout
        '
        Me.lbAbout.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbAbout.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAbout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbAbout.Location = New System.Drawing.Point(532, 208)
        Me.lbAbout.Name = "lbAbout"
        Me.lbAbout.Size = New System.Drawing.Size(112, 16)
        Me.lbAbout.TabIndex = 13
        Me.lbAbout.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbAbout, "Autor")
        '
        'lbIndex0
        '
        Me.lbIndex0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbIndex0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIndex0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbIndex0.Location = New System.Drawing.Point(271, 227)
        Me.lbIndex0.Name = "lbIndex0"
        Me.lbIndex0.Size = New System.Drawing.Size(104, 16)
        Me.lbIndex0.TabIndex = 11
        Me.lbIndex0.Text = "Nº de canciones:"
        Me.lbIndex0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbIndex0, "Canciones en esta carpeta")
        '
        'cbDrive
        '
        Me.cbDrive.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDrive.Location = New System.Drawing.Point(12, 5)
        Me.cbDrive.Name = "cbDrive"
        Me.cbDrive.Size = New System.Drawing.Size(119, 24)
        Me.cbDrive.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbDrive, "Unidades de este ordenador.")
        '
        'tvDir
        '
        Me.tvDir.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvDir.Location = New System.Drawing.Point(12, 34)
        Me.tvDir.Name = "tvDir"
        Me.tvDir.PathSeparator = IO.Path.DirectorySeparatorChar
        Me.tvDir.Size = New System.Drawing.Size(248, 243)
        Me.tvDir.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tvDir, "Arbol de carpetas y subcarpetas.")
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(386, 227)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(259, 52)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lvMp3
        '
        Me.lvMp3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvMp3.Enabled = False
        Me.lvMp3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMp3.Location = New System.Drawing.Point(12, 5)
        Me.lvMp3.MultiSelect = False
        Me.lvMp3.Name = "lvMp3"
        Me.lvMp3.Size = New System.Drawing.Size(354, 200)
        Me.lvMp3.TabIndex = 15
        Me.lvMp3.TabStop = False
        Me.lvMp3.UseCompatibleStateImageBehavior = False
        Me.lvMp3.View = System.Windows.Forms.View.SmallIcon
        Me.lvMp3.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Elegir MP3"
        Me.ColumnHeader1.Width = 354
        '
        'frmPlayer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btCerrar
        Me.ClientSize = New System.Drawing.Size(654, 286)
        Me.Controls.Add(Me.tvDir)
        Me.Controls.Add(Me.cbDrive)
        Me.Controls.Add(Me.lbIndex0)
        Me.Controls.Add(Me.lbAbout)
        Me.Controls.Add(Me.lbIndex)
        Me.Controls.Add(Me.lbTime1)
        Me.Controls.Add(Me.lbtotal1)
        Me.Controls.Add(Me.lbTime)
        Me.Controls.Add(Me.lbTotal)
        Me.Controls.Add(Me.btCerrar)
        Me.Controls.Add(Me.btStop)
        Me.Controls.Add(Me.btPlay)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btSaltar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lvMp3)
        Me.Controls.Add(Me.btAbrir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPlayer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "lordaVel"
        CType(Me.ocxPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
