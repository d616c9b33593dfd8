<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPlayer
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

    Friend WithEvents OcxPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbTitulo As System.Windows.Forms.Label
    Friend WithEvents lbTituloa As System.Windows.Forms.Label
    Friend WithEvents lbAutora As System.Windows.Forms.Label
    Friend WithEvents lbAutor As System.Windows.Forms.Label
    Friend WithEvents BtPlay As System.Windows.Forms.Button
    Friend WithEvents BtStop As System.Windows.Forms.Button
    Friend WithEvents BtCerrar As System.Windows.Forms.Button
    Friend WithEvents lbTotal As System.Windows.Forms.Label
    Friend WithEvents lbTime As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbtotal1 As System.Windows.Forms.Label
    Friend WithEvents lbTime1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtSaltar As System.Windows.Forms.Button
    Friend WithEvents lbIndex As System.Windows.Forms.Label
    Friend WithEvents folderDlg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lbIndex0 As System.Windows.Forms.Label
    Friend WithEvents CbDrive As System.Windows.Forms.ComboBox
    Friend WithEvents TvDir As System.Windows.Forms.TreeView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CbMp3 As System.Windows.Forms.ComboBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPlayer))
        Me.OcxPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbTitulo = New System.Windows.Forms.Label()
        Me.lbTituloa = New System.Windows.Forms.Label()
        Me.lbAutora = New System.Windows.Forms.Label()
        Me.lbAutor = New System.Windows.Forms.Label()
        Me.BtPlay = New System.Windows.Forms.Button()
        Me.BtStop = New System.Windows.Forms.Button()
        Me.BtCerrar = New System.Windows.Forms.Button()
        Me.lbTotal = New System.Windows.Forms.Label()
        Me.lbTime = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbtotal1 = New System.Windows.Forms.Label()
        Me.lbTime1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtSaltar = New System.Windows.Forms.Button()
        Me.lbIndex = New System.Windows.Forms.Label()
        Me.lbIndex0 = New System.Windows.Forms.Label()
        Me.CbDrive = New System.Windows.Forms.ComboBox()
        Me.TvDir = New System.Windows.Forms.TreeView()
        Me.CbMp3 = New System.Windows.Forms.ComboBox()
        Me.folderDlg = New System.Windows.Forms.FolderBrowserDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.OcxPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OcxPlayer
        '
        Me.OcxPlayer.Enabled = True
        Me.OcxPlayer.Location = New System.Drawing.Point(32, 148)
        Me.OcxPlayer.Name = "OcxPlayer"
        Me.OcxPlayer.OcxState = CType(resources.GetObject("OcxPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.OcxPlayer.Size = New System.Drawing.Size(2, 2)
        Me.OcxPlayer.TabIndex = 1
        Me.OcxPlayer.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbTitulo)
        Me.Panel2.Controls.Add(Me.lbTituloa)
        Me.Panel2.Controls.Add(Me.OcxPlayer)
        Me.Panel2.Controls.Add(Me.lbAutora)
        Me.Panel2.Controls.Add(Me.lbAutor)
        Me.Panel2.Location = New System.Drawing.Point(688, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(717, 168)
        Me.Panel2.TabIndex = 2
        '
        'lbTitulo
        '
        Me.lbTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lbTitulo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbTitulo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitulo.ForeColor = System.Drawing.Color.Navy
        Me.lbTitulo.Location = New System.Drawing.Point(17, 47)
        Me.lbTitulo.Name = "lbTitulo"
        Me.lbTitulo.Size = New System.Drawing.Size(678, 29)
        Me.lbTitulo.TabIndex = 4
        Me.lbTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbTitulo, "Título")
        Me.lbTitulo.UseMnemonic = False
        '
        'lbTituloa
        '
        Me.lbTituloa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTituloa.BackColor = System.Drawing.SystemColors.Control
        Me.lbTituloa.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbTituloa.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTituloa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbTituloa.Location = New System.Drawing.Point(17, 17)
        Me.lbTituloa.Name = "lbTituloa"
        Me.lbTituloa.Size = New System.Drawing.Size(678, 30)
        Me.lbTituloa.TabIndex = 3
        Me.lbTituloa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbTituloa, "Título")
        Me.lbTituloa.UseMnemonic = False
        '
        'lbAutora
        '
        Me.lbAutora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbAutora.BackColor = System.Drawing.SystemColors.Control
        Me.lbAutora.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbAutora.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAutora.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbAutora.Location = New System.Drawing.Point(17, 91)
        Me.lbAutora.Name = "lbAutora"
        Me.lbAutora.Size = New System.Drawing.Size(678, 29)
        Me.lbAutora.TabIndex = 0
        Me.lbAutora.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbAutora, "Autor")
        Me.lbAutora.UseMnemonic = False
        '
        'lbAutor
        '
        Me.lbAutor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbAutor.BackColor = System.Drawing.SystemColors.Control
        Me.lbAutor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbAutor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAutor.ForeColor = System.Drawing.Color.Navy
        Me.lbAutor.Location = New System.Drawing.Point(17, 120)
        Me.lbAutor.Name = "lbAutor"
        Me.lbAutor.Size = New System.Drawing.Size(678, 30)
        Me.lbAutor.TabIndex = 2
        Me.lbAutor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbAutor, "Autor")
        Me.lbAutor.UseMnemonic = False
        '
        'BtPlay
        '
        Me.BtPlay.BackColor = System.Drawing.SystemColors.Control
        Me.BtPlay.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtPlay.Enabled = False
        Me.BtPlay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtPlay.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtPlay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtPlay.Location = New System.Drawing.Point(730, 248)
        Me.BtPlay.Name = "BtPlay"
        Me.BtPlay.Size = New System.Drawing.Size(128, 44)
        Me.BtPlay.TabIndex = 7
        Me.BtPlay.Text = "&Play"
        Me.ToolTip1.SetToolTip(Me.BtPlay, "Iniciar la reproducción")
        Me.BtPlay.UseVisualStyleBackColor = False
        '
        'BtStop
        '
        Me.BtStop.BackColor = System.Drawing.SystemColors.Control
        Me.BtStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtStop.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtStop.Enabled = False
        Me.BtStop.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtStop.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtStop.Location = New System.Drawing.Point(870, 248)
        Me.BtStop.Name = "BtStop"
        Me.BtStop.Size = New System.Drawing.Size(128, 44)
        Me.BtStop.TabIndex = 8
        Me.BtStop.Text = "S&top"
        Me.ToolTip1.SetToolTip(Me.BtStop, "Detener la reproducción")
        Me.BtStop.UseVisualStyleBackColor = False
        '
        'BtCerrar
        '
        Me.BtCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BtCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtCerrar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtCerrar.Location = New System.Drawing.Point(1218, 248)
        Me.BtCerrar.Name = "BtCerrar"
        Me.BtCerrar.Size = New System.Drawing.Size(142, 44)
        Me.BtCerrar.TabIndex = 10
        Me.BtCerrar.Text = "&Salir"
        Me.ToolTip1.SetToolTip(Me.BtCerrar, "Salir del programa")
        Me.BtCerrar.UseVisualStyleBackColor = False
        '
        'lbTotal
        '
        Me.lbTotal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbTotal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTotal.ForeColor = System.Drawing.Color.Green
        Me.lbTotal.Location = New System.Drawing.Point(872, 201)
        Me.lbTotal.Name = "lbTotal"
        Me.lbTotal.Size = New System.Drawing.Size(109, 28)
        Me.lbTotal.TabIndex = 4
        Me.lbTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbTotal, "Duración total de la canción")
        '
        'lbTime
        '
        Me.lbTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbTime.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTime.ForeColor = System.Drawing.Color.Green
        Me.lbTime.Location = New System.Drawing.Point(1292, 201)
        Me.lbTime.Name = "lbTime"
        Me.lbTime.Size = New System.Drawing.Size(113, 29)
        Me.lbTime.TabIndex = 6
        Me.lbTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbTime, "Tiempo de reproducción")
        '
        'Timer1
        '
        '
        'lbtotal1
        '
        Me.lbtotal1.AutoSize = True
        Me.lbtotal1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbtotal1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtotal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbtotal1.Location = New System.Drawing.Point(687, 201)
        Me.lbtotal1.Name = "lbtotal1"
        Me.lbtotal1.Size = New System.Drawing.Size(177, 26)
        Me.lbtotal1.TabIndex = 3
        Me.lbtotal1.Text = "Duración total:"
        Me.lbtotal1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbtotal1, "Duración total de la canción")
        '
        'lbTime1
        '
        Me.lbTime1.AutoSize = True
        Me.lbTime1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbTime1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTime1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbTime1.Location = New System.Drawing.Point(1041, 201)
        Me.lbTime1.Name = "lbTime1"
        Me.lbTime1.Size = New System.Drawing.Size(243, 26)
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
        'BtSaltar
        '
        Me.BtSaltar.BackColor = System.Drawing.SystemColors.Control
        Me.BtSaltar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtSaltar.Enabled = False
        Me.BtSaltar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtSaltar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtSaltar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtSaltar.Location = New System.Drawing.Point(1010, 248)
        Me.BtSaltar.Name = "BtSaltar"
        Me.BtSaltar.Size = New System.Drawing.Size(176, 44)
        Me.BtSaltar.TabIndex = 9
        Me.BtSaltar.Text = "&Aleatorio"
        Me.ToolTip1.SetToolTip(Me.BtSaltar, "Canción siguiente al azar")
        Me.BtSaltar.UseVisualStyleBackColor = False
        '
        'lbIndex
        '
        Me.lbIndex.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbIndex.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIndex.ForeColor = System.Drawing.Color.Navy
        Me.lbIndex.Location = New System.Drawing.Point(1103, 310)
        Me.lbIndex.Name = "lbIndex"
        Me.lbIndex.Size = New System.Drawing.Size(184, 29)
        Me.lbIndex.TabIndex = 12
        Me.lbIndex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbIndex, "Canciones en esta carpeta")
        '
        'lbIndex0
        '
        Me.lbIndex0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbIndex0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIndex0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbIndex0.Location = New System.Drawing.Point(882, 309)
        Me.lbIndex0.Name = "lbIndex0"
        Me.lbIndex0.Size = New System.Drawing.Size(203, 30)
        Me.lbIndex0.TabIndex = 11
        Me.lbIndex0.Text = "Nº de canciones:"
        Me.lbIndex0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbIndex0, "Canciones en esta carpeta")
        '
        'CbDrive
        '
        Me.CbDrive.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CbDrive.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbDrive.Location = New System.Drawing.Point(24, 9)
        Me.CbDrive.Name = "CbDrive"
        Me.CbDrive.Size = New System.Drawing.Size(274, 40)
        Me.CbDrive.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.CbDrive, "Unidades de este ordenador.")
        '
        'TvDir
        '
        Me.TvDir.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TvDir.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TvDir.Location = New System.Drawing.Point(24, 55)
        Me.TvDir.Name = "TvDir"
        Me.TvDir.PathSeparator = IO.Path.DirectorySeparatorChar
        Me.TvDir.Size = New System.Drawing.Size(633, 477)
        Me.TvDir.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TvDir, "Arbol de carpetas y subcarpetas.")
        '
        'CbMp3
        '
        Me.CbMp3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CbMp3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbMp3.FormattingEnabled = True
        Me.CbMp3.Location = New System.Drawing.Point(24, 538)
        Me.CbMp3.MaxDropDownItems = 6
        Me.CbMp3.Name = "CbMp3"
        Me.CbMp3.Size = New System.Drawing.Size(633, 33)
        Me.CbMp3.Sorted = True
        Me.CbMp3.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.CbMp3, "Archivos MP3 en la carpeta elegida")
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(688, 351)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(717, 220)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'FrmPlayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.BtCerrar
        Me.ClientSize = New System.Drawing.Size(1426, 593)
        Me.Controls.Add(Me.CbMp3)
        Me.Controls.Add(Me.TvDir)
        Me.Controls.Add(Me.CbDrive)
        Me.Controls.Add(Me.lbIndex0)
        Me.Controls.Add(Me.lbIndex)
        Me.Controls.Add(Me.lbTime1)
        Me.Controls.Add(Me.lbtotal1)
        Me.Controls.Add(Me.lbTime)
        Me.Controls.Add(Me.lbTotal)
        Me.Controls.Add(Me.BtCerrar)
        Me.Controls.Add(Me.BtStop)
        Me.Controls.Add(Me.BtPlay)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.BtSaltar)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmPlayer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "lordaVel"
        CType(Me.OcxPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
