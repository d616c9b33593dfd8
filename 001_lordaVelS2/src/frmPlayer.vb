''' <summary>
''' A Windows Forms player that plays randomly chosen MP3 files through an embedded Windows Media
''' Player control. Picking a drive lists its folders in the tree. Selecting a folder that holds MP3
''' files directly collects every MP3 beneath it into listaMp3 and starts a random one. The shared
''' flag blShuffle decides whether a Transitioning state change picks another random track, and a
''' Stopped state with the flag set clears it until Play sets it again. The folder in use is saved
''' to settings on close and reloaded on start.
''' </summary>
Public Class frmPlayer

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Folder whose MP3 files are loaded; it is written to My.Settings.Ruta when the form closes.
    ''' </summary>
    Dim strPath As String
    ''' <summary>
    ''' When True, a Transitioning state change calls Aleatorio; Aleatorio itself clears the flag
    ''' while it sets a new URL.
    ''' </summary>
    Dim blShuffle As Boolean = False
    Dim strTitulo, strAutor, strAlbum As String
    ''' <summary>
    ''' Start moment of the elapsed-time clock, reset on Transitioning or whenever the timer is off.
    ''' </summary>
    Dim dtTime As Date
    ''' <summary>
    ''' strArchivo is the full path of the current track; strArchivo_sin is its file name without
    ''' the folder and without its last four characters.
    ''' </summary>
    Private strArchivo, strArchivo_sin As String
    ''' <summary>
    ''' Full paths gathered by listarArchivos; the walk appends, so callers clear it before a
    ''' reload.
    ''' </summary>
    Private listaMp3 As ArrayList
    ''' <summary>
    ''' Zero-based index of the current track in listaMp3, shown in the window title.
    ''' </summary>
    Private intCancion As Integer
    Private i, j As Integer

    Private Sub frmPlayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) \ 2
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) \ 2
        Me.CancelButton = Me.btCerrar
        Me.lbAbout.Text = "Fulanito, 2002-" + DateTime.Now.Year.ToString

        ' Inicializaciones
        listaMp3 = New ArrayList

        Dim drives As String() = System.Environment.GetLogicalDrives
        Me.cbDrive.Items.AddRange(drives)

        If My.Settings.Ruta.Length > 0 Then

            strPath = My.Settings.Ruta
            ' Builds the drive entry from the first character of the saved path, e.g. "D:\Music"
            ' gives "D:\". Selecting that entry fires cbDrive_SelectedIndexChanged, which fills
            ' the tree.
            Me.cbDrive.SelectedItem = strPath.Substring(0, 1) + ":\"

            If listaMp3.Count > 0 Then listaMp3.Clear()
            listarArchivos(strPath)
            blShuffle = True
            Aleatorio()

        Else

            ' This selection also raises SelectedIndexChanged and fills the tree with the folders
            ' of C:.
            Me.cbDrive.SelectedItem = "C:\"

        End If

    End Sub

    Private Sub cbDrive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDrive.SelectedIndexChanged

        Try

            Dim di As New System.IO.DirectoryInfo(Me.cbDrive.Text)
            Dim aryDi As System.IO.DirectoryInfo() = di.GetDirectories

            Me.tvDir.Nodes.Clear()

            Dim dri As System.IO.DirectoryInfo
            For Each dri In aryDi
                ' Root nodes hold absolute paths, so TreeNode.FullPath of a child forms a real
                ' path, e.g. "C:\Music" plus "Rock" gives "C:\Music\Rock".
                Dim nodeDir As New TreeNode(dri.FullName)
                Me.tvDir.Nodes.Add(nodeDir)
            Next

        Catch ex As Exception

            MessageBox.Show("Mensaje de error: " + ex.Message, "Error al leer la unidad " + Me.cbDrive.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.cbDrive.Text = "C:\"

        End Try

    End Sub

    Private Sub tvDir_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvDir.AfterSelect

        Try

            Dim di As New System.IO.DirectoryInfo(e.Node.FullPath)
            ' Children are rebuilt only while the node is collapsed, so each selection lists the
            ' current subfolders without wiping an expanded branch.
            If e.Node.IsExpanded = False Then

                e.Node.Nodes.Clear()
                Dim aryDi As System.IO.DirectoryInfo() = di.GetDirectories
                Dim subdi As System.IO.DirectoryInfo
                For Each subdi In aryDi
                    e.Node.Nodes.Add(subdi.Name)
                Next

            End If

            Dim filArray As System.IO.FileInfo() = di.GetFiles
            Dim fil As System.IO.FileInfo
            Me.lvMp3.Items.Clear()
            For Each fil In filArray
                ' Only the exact spellings ".MP3" and ".mp3" are counted here.
                Select Case fil.Extension
                    Case ".MP3", ".mp3"
                        lvMp3.Items.Add(fil.Name)
                End Select
            Next fil

            ' lvMp3 is hidden. Its count only decides whether selecting a folder starts playback.
            If lvMp3.Items.Count > 0 Then
                abrirCarpeta()
            End If

        Catch ex As Exception

            MessageBox.Show("Mensaje de error: " + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub btAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAbrir.Click

        abrirCarpeta()

    End Sub

    ''' <summary>
    ''' Stops playback, rebuilds listaMp3 from the selected node's path and plays a random track. If
    ''' no node is selected, the error goes to the message box.
    ''' </summary>
    Private Sub abrirCarpeta()

        Try

            ocxPlayer.Ctlcontrols.stop()
            ocxPlayer.URL = ""
            strPath = tvDir.SelectedNode.FullPath
            lbIndex.Text = ""
            If listaMp3.Count > 0 Then listaMp3.Clear()
            listarArchivos(strPath)
            blShuffle = True
            Aleatorio()

        Catch ex As Exception

            MsgBox("Error en abrirCarpeta(): " + vbCrLf & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Scans the top folder, skipping names that start with ".", then hands each subfolder to the
    ''' overload below. Callers ignore the return value and read listaMp3 instead.
    ''' </summary>
    Private Function listarArchivos(ByVal strPath As String) As ArrayList

        Try

            ' obtén los archivos del directorio actual
            Dim di As New IO.DirectoryInfo(strPath)
            Dim aryFi As IO.FileInfo() = di.GetFiles()
            Dim i As Integer

            For i = 0 To aryFi.Length - 1

                If Not aryFi(i).Name.StartsWith(".") Then
                    ' The test looks only at the end of the name, so "song.mp3" matches and so
                    ' does any name that ends in those three letters.
                    If aryFi(i).Name.EndsWith("mp3") OrElse aryFi(i).Name.EndsWith("MP3") Then
                        listaMp3.Add(aryFi(i).FullName)
                    End If

                End If
            Next

            ' para cada subdirectorio de strPath, crea un recursivo
            Dim aryDi As IO.DirectoryInfo() = di.GetDirectories()
            For i = 0 To aryDi.Length - 1
                ' A folder that cannot be read fails inside the overload's own Try, so the loop
                ' goes on with its siblings.
                listarArchivos(aryDi(i), 1)
            Next

            lbIndex0.Text = "Nº de canciones:"
            lbIndex.Text = " " & listaMp3.Count

        Catch ex As Exception

            MsgBox("Error en Recursive(strPath): " + vbCrLf & ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Recursive walk below the top folder. Here names starting with "." are kept, and nivel is
    ''' only passed on one level deeper.
    ''' </summary>
    Private Function listarArchivos(ByVal oDir As IO.DirectoryInfo, ByVal nivel As Integer) As ArrayList

        Try

            Dim i As Integer

            Dim filArray As System.IO.FileInfo() = oDir.GetFiles()

            For i = 0 To filArray.Length - 1
                If filArray(i).Name.EndsWith("mp3") OrElse filArray(i).Name.EndsWith("MP3") Then
                    listaMp3.Add(filArray(i).FullName)
                End If
            Next

            Dim aryDi As IO.DirectoryInfo() = oDir.GetDirectories()
            For i = 0 To aryDi.Length - 1
                listarArchivos(aryDi(i), nivel + 1)
            Next

        Catch ex As Exception

            MsgBox("Error en Recursive(oDir, nivel): " + vbCrLf & ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' The flag is cleared before the URL is set because setting it raises Transitioning, and that
    ''' handler would call this method again. The flag is set True again at the end.
    ''' </summary>
    Private Sub Aleatorio()

        Try

            If blShuffle Then

                blShuffle = False
                Randomize()
                Dim numCanciones As Integer = listaMp3.Count
                ' Rnd() is in [0, 1) and Int drops the fraction, so every index from 0 to the
                ' count - 1 is equally likely.
                intCancion = Int(numCanciones * Rnd() + 1) - 1
                ' With an empty list the formula gives Int(0 * Rnd() + 1) - 1 = 0, which is not
                ' below a count of 0. The ElseIf is False too, so nothing plays.
                If intCancion >= 0 And intCancion < listaMp3.Count Then
                    strArchivo = listaMp3(intCancion)
                    ocxPlayer.URL = strArchivo
                ElseIf listaMp3.Count > 0 Then
                    blShuffle = True
                    Aleatorio()
                End If
                blShuffle = True
            End If
        Catch ex As Exception
            MsgBox("Error en Aleatorio(): " + vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub ocxPlayer_PlayStateChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles ocxPlayer.PlayStateChange

        Try

            Dim sec As Integer
            Dim mins As Integer

            ' The timer counts from the start of a track, or of play after a stop, so a pause or
            ' buffering does not restart it.
            If e.newState = WMPLib.WMPPlayState.wmppsTransitioning Or Not Timer1.Enabled Then dtTime = Now
            ' The labels are blanked on every state change and refilled only by the Playing
            ' branch.
            lbTitulo.Text = ""
            lbTituloa.Text = "Título:"
            lbAutor.Text = ""
            lbAutora.Text = "Intérprete:"
            lbAlbum.Text = ""
            lbAlbuma.Text = "Album:"

            Select Case e.newState

                Case WMPLib.WMPPlayState.wmppsPlaying

                    Try

                        Try

                            ' The tag reads can throw, and the Catch below then builds the title
                            ' from the file name instead.
                            Me.Text = intCancion & ".- " & ocxPlayer.currentMedia.getItemInfobyType("title", "", 0) & " - " & strPath
                            strAutor = ocxPlayer.currentMedia.getItemInfobyType("author", "", 0)
                            strTitulo = ocxPlayer.currentMedia.getItemInfobyType("title", "", 0)
                            strAlbum = ocxPlayer.currentMedia.getItemInfobyType("album", "", 0)
                            lbAutora.Text = "Intérprete:"
                            lbAutor.Text = strAutor
                            lbTituloa.Text = "Título:"
                            lbTitulo.Text = strTitulo
                            lbAlbuma.Text = "Album:"
                            lbAlbum.Text = strAlbum

                        Catch ex As Exception

                            ' Worked example: "C:\M\song.mp3" gives "song.mp3" after the last
                            ' separator, then "song" once the last four characters are removed.
                            i = strArchivo.LastIndexOf(IO.Path.DirectorySeparatorChar)
                            strArchivo_sin = strArchivo.Substring(i + 1)
                            j = strArchivo_sin.Length
                            strArchivo_sin = strArchivo_sin.Remove(j - 4, 4)
                            Me.Text = intCancion & ".- " & strArchivo_sin
                            lbAutora.Text = "Intérprete:"
                            lbAutor.Text = "----------"
                            lbTituloa.Text = "Reproducción en curso:"
                            lbTitulo.Text = strArchivo_sin
                            lbAlbuma.Text = "Album:"
                            lbAlbum.Text = "----------"

                        End Try

                        ' duration is in seconds. For 245.6, CLng rounds to 246 and 246 \ 60 = 4,
                        ' then CInt(245.6 - 240) = 6, giving "04:06".
                        mins = CInt(CLng(ocxPlayer.currentMedia.duration) \ 60)

                        sec = CInt(ocxPlayer.currentMedia.duration - (mins * 60))
                        lbTotal.Text = Format(mins, "00") & ":" & Format(sec, "00")

                        ' While a track plays, Open and Play are disabled, and Stop and Skip are
                        ' enabled.
                        Timer1.Enabled = True
                        Timer1.Start()
                        btAbrir.Enabled = False
                        btStop.Enabled = True
                        btPlay.Enabled = False
                        btSaltar.Enabled = True

                    Catch ex As Exception

                        MsgBox("Error en WMPLib.WMPPlayState.wmppsPlaying: " + vbCrLf & ex.Message)

                    End Try

                Case WMPLib.WMPPlayState.wmppsStopped

                    btAbrir.Enabled = True
                    btStop.Enabled = False
                    btPlay.Enabled = True
                    btSaltar.Enabled = False

                    Me.Text = "lordaVel"
                    Timer1.Stop()
                    Timer1.Enabled = False
                    lbTotal.Text = ""
                    lbTime.Text = ""

                    ' A stop consumes the flag, so later transitions do not pick tracks until Play
                    ' sets it again.
                    If blShuffle Then
                        blShuffle = False
                        Return
                    End If

                Case WMPLib.WMPPlayState.wmppsTransitioning

                    ' Picks and loads a random track; the nested Transitioning raised by that load
                    ' sees the flag cleared and does nothing.
                    If blShuffle Then
                        Aleatorio()
                    End If

            End Select

        Catch ex As Exception
            MsgBox("Error en ocxPlayer.PlayStateChange: " + vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Inicializa las variables segundos y minutos

        Dim mins As Integer
        Dim sec As Integer

        ' Whole seconds since dtTime. For example, 125 gives 2 minutes, then 125 - 120 = 5
        ' seconds, shown as "02:05".
        sec = DateDiff(DateInterval.Second, dtTime, DateTime.Now)


        ' Rutina para formatear el cronómetro mm:ss

        mins = sec \ 60
        sec = sec - (mins * 60)
        lbTime.Text = Format(mins, "00") & ":" & Format(sec, "00")

    End Sub


    Private Sub btPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPlay.Click

        ocxPlayer.Ctlcontrols.play()
        ' Re-arms shuffling after Play, so the next Transitioning picks a track again.
        blShuffle = True

    End Sub

    Private Sub btStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btStop.Click

        ocxPlayer.Ctlcontrols.stop()

    End Sub


    Private Sub btCerrar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCerrar.Click

        ocxPlayer.Ctlcontrols.stop()
        ' Close raises FormClosing, which saves strPath.
        Me.Close()

    End Sub

    Private Sub btSaltar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSaltar.Click

        ' Acts only when blShuffle is True; otherwise Aleatorio returns without changing the
        ' track.
        Aleatorio()
    End Sub

    Private Sub frmPlayer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ChangeAndPersistSettings()
    End Sub

    ''' <summary>
    ''' Stores the current folder so that frmPlayer_Load can reload and shuffle it at the next
    ''' start.
    ''' </summary>
    Public Sub ChangeAndPersistSettings()

        My.Settings.Ruta = strPath
        My.Settings.Save()

    End Sub

End Class
