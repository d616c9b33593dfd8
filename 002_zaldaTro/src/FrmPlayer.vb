''' <summary>
''' Implements an MP3 player form that plays songs at random from a folder and all its subfolders,
''' using the embedded Windows Media Player control. Choosing a drive fills the tree with that
''' drive's top-level folders. Selecting a tree node loads its subfolders and lists its MP3 files.
''' If the node's own folder holds any, the whole folder tree is scanned into listaMp3 and one entry
''' is picked at random. The blShuffle flag is shared by Aleatorio, the play-state handler and the
''' buttons, and decides whether a media transition starts a new random pick. The current folder in
''' strPath is saved to the settings on closing and reloaded at start.
''' </summary>
Public Class FrmPlayer

    '------------DECLARACIÓN DE VARIABLES------------'
    Private strPath As String
    ''' <summary>
    ''' When True, a transition of the player picks another random song; Aleatorio clears it while
    ''' it picks, and the Stopped state clears it so no new song starts.
    ''' </summary>
    Dim blShuffle As Boolean = False
    Dim acerca As String
    Dim strTitulo As String
    Dim strAutor As String
    ''' <summary>
    ''' Moment the current song started playing; Timer1_Tick measures the elapsed time against it.
    ''' </summary>
    Dim dtTime As Date
    Dim strArchivo As String, strCarpeta As String, strArchivo_sin As String
    ''' <summary>
    ''' Full paths of every MP3 found under the current folder, subfolders included; Aleatorio picks
    ''' from it by index.
    ''' </summary>
    Dim listaMp3 As ArrayList
    Dim nodo As TreeNode
    ''' <summary>
    ''' h, i, j and k are only scratch positions and lengths for the title parsing in the play-state
    ''' handler.
    ''' </summary>
    Dim intCancion As Integer, h As Integer, i As Integer, j As Integer, k As Integer

    '-----FIN DECL.VARIABLES-----'


    '----CARGA DEL FORMULARIO----'
    Private Sub FrmPlayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        Try
            ' Integer division centres the form in the primary screen's working area, which leaves
            ' out the taskbar.
            Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) \ 2
            Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) \ 2
            acerca = "lordaVel - jgarcia, 2002 - " & DateTime.Now.Year.ToString & " | "
            Me.Text = acerca
            ' Pressing Esc clicks BtCerrar, which stops playback before closing.
            Me.CancelButton = BtCerrar
            ' Must be created before ListarArchivos runs below, because that method only adds to
            ' this list.
            listaMp3 = New ArrayList

            If My.Settings.Ruta <> "" Then
                MsgBox("Última carpeta guardada:" & vbNewLine & My.Settings.Ruta)
            Else
                MsgBox("No hay ninguna carpeta guardada")
            End If

            Dim dr() As String = Environment.GetLogicalDrives()
            CbDrive.Items.AddRange(dr)

            If My.Settings.Ruta <> "" Then
                strPath = My.Settings.Ruta
                ' The drive is taken from the first character of the saved path, so a saved path
                ' must start with a drive letter.
                CbDrive.Text = strPath.Substring(0, 1) & ":\"
                ListarArchivos(strPath)
                ' The flag has to be True first, or Aleatorio does nothing and no song starts.
                blShuffle = True
                Aleatorio()
            Else
                CbDrive.SelectedItem = "C:\"
            End If
        Catch ex As Exception
            MessageBox.Show("Error en FrmPlayer_Load:" & vbNewLine & ex.Message)
        End Try
    End Sub

    '----UNIDADES DE DISCO----'
    Private Sub CbDrive_SelectedIndexChanged(ByVal sender As System.Object,
        ByVal e As System.EventArgs) Handles CbDrive.SelectedIndexChanged

        Try
            ' Each root node's text is this full path, so the FullPath of any child node built
            ' later is an absolute path.
            Dim dirInfo As New IO.DirectoryInfo(CbDrive.Text)
            Dim subDirs As IO.DirectoryInfo()

            subDirs = dirInfo.GetDirectories()
            TvDir.Nodes.Clear()
            For Each itemInfo As IO.DirectoryInfo In subDirs
                ' Hidden folders, system folders and names starting with a dot are left out of the
                ' tree.
                If ((itemInfo.Attributes And IO.FileAttributes.Hidden) <> IO.FileAttributes.Hidden) And
                    ((itemInfo.Attributes And IO.FileAttributes.System) <> IO.FileAttributes.System) And
                    (Not itemInfo.Name.StartsWith(".")) Then
                    nodo = New TreeNode(itemInfo.FullName)
                    TvDir.Nodes.Add(nodo)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Error en CbDrive_SelectedIndexChanged:" & vbNewLine & ex.Message)
            ' If the drive cannot be read, for example an empty drive, the combo goes back to C:.
            CbDrive.Text = "C:\"
        End Try

    End Sub

    '----CARPETAS CON SUBCARPETAS----'
    Private Sub TvDir_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TvDir.AfterSelect
        Try
            ' Subfolders are read only when the node is collapsed; its files every time.
            Dim dirInfo As New IO.DirectoryInfo(e.Node.FullPath)
            If Not e.Node.IsExpanded Then
                e.Node.Nodes.Clear()
                For Each objDirInfo As IO.DirectoryInfo In dirInfo.GetDirectories
                    If ((objDirInfo.Attributes And IO.FileAttributes.Hidden) <> IO.FileAttributes.Hidden) And
                        ((objDirInfo.Attributes And IO.FileAttributes.System) <> IO.FileAttributes.System) And
                        (Not objDirInfo.Name.StartsWith(".")) Then
                        ' Children are added by name only; TreeNode.FullPath joins them to the
                        ' root's full path with the tree's path separator.
                        e.Node.Nodes.Add(objDirInfo.Name)
                    End If
                Next
            End If

            '----ARCHIVOS DE MUSICA----'
            Dim f As IO.FileInfo
            Dim arrArchivos As IO.FileInfo() = dirInfo.GetFiles
            CbMp3.Items.Clear()
            For Each f In arrArchivos
                ' The extension match is exact, so only ".MP3" and ".mp3" are listed here.
                Select Case f.Extension
                    Case ".MP3", ".mp3"
                        CbMp3.Items.Add(f.Name)
                End Select
            Next
            If CbMp3.Items.Count > 0 Then
                ' A folder whose MP3 files are all in subfolders does not start playback here,
                ' because only this folder's own files are counted.
                AbrirCarpeta()
            End If

        Catch ex As Exception
            MessageBox.Show("Error en TvDir_AfterSelect:" & vbNewLine & ex.Message)
        End Try
    End Sub

    '-----ABRIR CARPETA AL SELECCIONAR AQUÍ-----'
    Private Sub AbrirCarpeta()
        Try
            OcxPlayer.Ctlcontrols.stop()
            OcxPlayer.URL = ""
            ' strPath is the value saved on closing, so the last folder opened is the one restored
            ' at the next start.
            strPath = TvDir.SelectedNode.FullPath
            lbIndex.Text = ""
            ' The list is cleared before the recursive scan, or songs from the previous folder
            ' would stay in the pool.
            If listaMp3.Count > 0 Then listaMp3.Clear()
            ListarArchivos(strPath)
            blShuffle = True
            Aleatorio()
        Catch ex As Exception
            MsgBox("Error en AbrirCarpeta:" & vbNewLine & ex.Message)
        End Try

    End Sub

    '----RECORRER CARPETA Y ARCHIVOS----'
    Private Function ListarArchivos(ByVal strPath As String) As ArrayList
        Try
            Dim dirInfo As New IO.DirectoryInfo(strPath)
            Dim arrArchivos As IO.FileInfo() = dirInfo.GetFiles()
            Dim i As Integer
            For i = 0 To arrArchivos.Length - 1
                If Not arrArchivos(i).Name.StartsWith(".") Then
                    ' Only names ending in "mp3" or "MP3" are added; the check is case-sensitive
                    ' and has no dot.
                    If arrArchivos(i).Name.EndsWith("mp3") OrElse arrArchivos(i).Name.EndsWith("MP3") Then
                        listaMp3.Add(arrArchivos(i).FullName)
                    End If
                End If
            Next
            ' Each subfolder is handed to the overload below, which recurses through the whole
            ' tree depth-first.
            Dim arrCarpetas As IO.DirectoryInfo() = dirInfo.GetDirectories()
            For i = 0 To arrCarpetas.Length - 1
                ListarArchivos(arrCarpetas(i), 1)
            Next
            lbIndex0.Text = "Nº de canciones:"
            ' The count is shown only after the whole tree has been walked.
            lbIndex.Text = " " & listaMp3.Count
        Catch ex As Exception
            MsgBox("Error en Recursive(strPath):" & vbNewLine & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Each call has its own Try, so an unreadable subfolder shows its error and the walk goes on
    ''' with its sibling folders.
    ''' </summary>
    Private Function ListarArchivos(ByVal oDir As IO.DirectoryInfo, ByVal nivel As Integer) As ArrayList
        Try
            Dim i As Integer
            Dim arrArchivos As IO.FileInfo() = oDir.GetFiles()
            For i = 0 To arrArchivos.Length - 1
                If arrArchivos(i).Name.EndsWith("mp3") OrElse arrArchivos(i).Name.EndsWith("MP3") Then
                    listaMp3.Add(arrArchivos(i).FullName)
                End If
            Next
            Dim arrCarpetas As IO.DirectoryInfo() = oDir.GetDirectories()
            For i = 0 To arrCarpetas.Length - 1
                ListarArchivos(arrCarpetas(i), nivel + 1)
            Next
        Catch ex As Exception
            MsgBox("Error en Recursive(oDir, nivel):" & vbNewLine & ex.Message)
        End Try
    End Function

    Private Sub BtSaltar_Click(sender As Object, e As EventArgs) Handles BtSaltar.Click
        Aleatorio()
    End Sub

    '---ARCHIVO SONORO ALEATORIO---'
    Private Sub Aleatorio()
        Try
            If blShuffle = True AndAlso listaMp3.Count > 0 Then
                ' Cleared while picking, so a Transitioning state reported during this pick does
                ' not start a second pick.
                blShuffle = False
                Randomize()
                ' Worked example: with max = 4 and Rnd() = 0.6, 4 * 0.6 + 1 = 3.4, Int gives 3,
                ' and minus 1 gives index 2.
                Dim max As Integer = listaMp3.Count
                ' Rnd returns 0 up to but not including 1, and Int drops the fraction, so every
                ' index from 0 to max - 1 is equally likely.
                intCancion = Int((max * Rnd()) + 1) - 1
                If intCancion >= 0 And intCancion < listaMp3.Count Then

                    strArchivo = listaMp3(intCancion)
                    ' Setting the URL loads the chosen file into the control.
                    OcxPlayer.URL = strArchivo

                Else
                    blShuffle = True
                    ' Retries with the flag set again, but only if the index ever falls outside
                    ' the list.
                    Aleatorio()
                End If
                ' Restored after the pick, so the next transition of the player chooses another
                ' song.
                blShuffle = True
            End If
        Catch ex As Exception
            MsgBox("Error en Aleatorio:" & vbNewLine & ex.Message)
        End Try
    End Sub

    '-----ESTADOS DEL PLAYER-----'
    Private Sub OcxPlayer_PlayStateChange(ByVal sender As System.Object,
        ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles OcxPlayer.PlayStateChange

        Try
            ' Reset when a song starts, or play starts after a stop, so the elapsed time counts
            ' wall-clock seconds from there, not the player position, through a pause or buffering.
            If e.newState = WMPLib.WMPPlayState.wmppsTransitioning Or Not Timer1.Enabled Then dtTime = Date.Now
            ' The title and author labels are blanked on every state change and filled again only
            ' in the Playing case.
            lbTitulo.Text = ""
            lbTituloa.Text = "Título:"
            lbAutor.Text = ""
            lbAutora.Text = "Intérprete:"

            Select Case e.newState

                Case WMPLib.WMPPlayState.wmppsPlaying
                    Try
                        Dim intmins As Integer, intsecs As Integer
                        Try
                            strAutor = OcxPlayer.currentMedia.getItemInfobyType("author", "", 0)
                            strTitulo = OcxPlayer.currentMedia.getItemInfobyType("title", "", 0)
                            lbAutora.Text = "Intérprete:"
                            lbAutor.Text = strAutor
                            lbTituloa.Text = "Título:"
                            lbTitulo.Text = strTitulo
                            ' Everything from the last separator onwards is removed, leaving the
                            ' folder: for "D:\Musica\a.mp3", h = 9 and k = 15, so Remove(9, 6)
                            ' gives "D:\Musica".
                            h = OcxPlayer.currentMedia.sourceURL.LastIndexOf(IO.Path.DirectorySeparatorChar)
                            k = OcxPlayer.currentMedia.sourceURL.Length
                            strCarpeta = OcxPlayer.currentMedia.sourceURL.Remove(h, k - h)
                            Me.Text = acerca & strTitulo & " - " & strAutor & " - " & strCarpeta
                        Catch ex1 As Exception
                            ' If reading the metadata fails, the file name without its last four
                            ' characters is shown instead: "D:\Musica\a.mp3" gives "a.mp3", j = 5,
                            ' then "a".
                            i = strArchivo.LastIndexOf(IO.Path.DirectorySeparatorChar)
                            strArchivo_sin = strArchivo.Substring(i + 1)
                            j = strArchivo_sin.Length
                            strArchivo_sin = strArchivo_sin.Remove(j - 4, 4)
                            Me.Text = acerca & strArchivo_sin & " - " & strArchivo

                            lbAutora.Text = "Intérprete:"
                            lbAutor.Text = "----------"
                            lbTituloa.Text = "Reproducción en curso:"
                            lbTitulo.Text = strArchivo_sin
                        End Try
                        ' Worked example: a duration of 245.7 s gives CLng = 246, then 246 \ 60 =
                        ' 4 minutes; 245.7 - 240 = 5.7 rounds to 6, so the label shows "04:06".
                        intmins = CInt(CLng(OcxPlayer.currentMedia.duration) \ 60)
                        intsecs = CInt(OcxPlayer.currentMedia.duration - intmins * 60)
                        lbTotal.Text = Format(intmins, "00") & ":" & Format(intsecs, "00")
                        Timer1.Enabled = True
                        Timer1.Start()
                        BtStop.Enabled = True
                        BtPlay.Enabled = False
                        BtSaltar.Enabled = True
                    Catch ex As Exception
                        MsgBox("Error en WMPLib.WMPPlayState.wmppsPlaying:" & vbNewLine & ex.Message)
                    End Try

                Case WMPLib.WMPPlayState.wmppsStopped
                    BtStop.Enabled = False
                    BtPlay.Enabled = True
                    ' Skipping is only allowed while a song is playing.
                    BtSaltar.Enabled = False
                    Me.Text = acerca
                    Timer1.Stop()
                    Timer1.Enabled = False

                    lbTotal.Text = ""
                    lbTime.Text = ""
                    If blShuffle = True Then
                        ' Clearing the flag keeps a later transition from starting a random song
                        ' after the user has stopped playback; BtPlay sets it again.
                        blShuffle = False
                    End If

                Case WMPLib.WMPPlayState.wmppsTransitioning
                    If blShuffle = True Then
                        ' With the flag set, each transition of the player starts a new random
                        ' song from listaMp3.
                        Aleatorio()
                    End If

            End Select
        Catch ex As Exception
            MsgBox("Error en OcxPlayer.PlayStateChange:" & vbNewLine & ex.Message)
        End Try
    End Sub

    '----CALCULO DE TIEMPO EXACTO----'
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Whole seconds since dtTime, split into minutes and seconds: 125 s gives 2 and 5, shown
        ' as "02:05".
        Dim intSecs As Integer = DateDiff(DateInterval.Second, dtTime, Date.Now)
        Dim intMinutos As Integer = intSecs \ 60
        intSecs = intSecs - (intMinutos * 60)
        lbTime.Text = Format(intMinutos, "00") & ":" & Format(intSecs, "00")
    End Sub

    '----BOTÓN PLAY----'
    Private Sub BtPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtPlay.Click
        OcxPlayer.Ctlcontrols.play()
        ' Set after play() is called so that, from here on, transitions pick random songs again.
        blShuffle = True
    End Sub

    '----BOTÓN STOP----'
    Private Sub BtStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtStop.Click

        OcxPlayer.Ctlcontrols.stop()

    End Sub

    '----CANCIONES MP3 DE UNA CARPETA----'
    Private Sub CbMp3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbMp3.SelectedIndexChanged
        Try
            OcxPlayer.Ctlcontrols.stop()
            OcxPlayer.URL = ""
            ' The file path is built from the current folder and the chosen name; CbMp3 lists only
            ' files directly in that folder.
            strPath = strPath & IO.Path.DirectorySeparatorChar & CbMp3.SelectedItem
            strArchivo = strPath
            OcxPlayer.URL = strPath
            blShuffle = True
            ' strPath goes back to the folder right after the file is opened, so the next choice
            ' builds on the folder and the folder is what gets saved.
            strPath = TvDir.SelectedNode.FullPath
        Catch ex As Exception
            MsgBox("Error en CbMp3_SelectedIndexChanged:" & vbNewLine & ex.Message)
        End Try
    End Sub

    '-----BOTÓN SALIR-----'
    Private Sub BtCerrar_Click_1(sender As Object, e As EventArgs) Handles BtCerrar.Click
        Try
            OcxPlayer.Ctlcontrols.stop()
        Catch ex As Exception
            MsgBox("Error en BtCerrar_Click_1:" & vbNewLine & ex.Message)
        End Try
        ' Close is called even if stop fails, and FormClosing then saves the folder.
        Close()
    End Sub

    '-----GUARDAR RUTA-----'
    Private Sub FrmPlayer_FormClosing(ByVal sender As Object,
        ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ChangeAndPersistSettings()
    End Sub
    Public Sub ChangeAndPersistSettings()
        ' Stores the current folder, which FrmPlayer_Load reads back to rescan it and start a
        ' random song.
        My.Settings.Ruta = strPath
        My.Settings.Save()
    End Sub

End Class
