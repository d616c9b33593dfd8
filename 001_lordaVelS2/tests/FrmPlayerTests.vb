Imports System.Text.RegularExpressions

''' <summary>What a person does with frmPlayer, driven through its controls.</summary>
Public Class FrmPlayerTests
    Implements IDisposable

    ''' <summary>
    ''' Carpeta builds a new temporary tree for every instance, and xUnit makes one instance per
    ''' test, so no test sees another's files; Dispose deletes the tree.
    ''' </summary>
    Private ReadOnly base As String = Carpeta()
    Private ReadOnly musica As String = IO.Path.Combine(base, "musica")
    Private form As frmPlayer

    Public Sub New()
        ' Mensajes is shared module state that the message-box answerer keeps appending to, so it
        ' is cleared here so that each test counts only its own boxes.
        Mensajes.Clear()
    End Sub

    Private Function Abrir(ByVal ruta As String) As frmPlayer
        ' The saved folder is set before the form is built so that the form starts from it; an
        ' empty value leaves no folder to open.
        lordaVel_S2.My.MySettings.Default.Ruta = ruta
        ' Mostrar starts a 50 ms timer that answers any message box, so a box the form opens never
        ' blocks the test.
        form = Mostrar(New frmPlayer)
        Return form
    End Function

    ''' <summary>What a person sees while a song of the test's own plays from musica.</summary>
    Private Function Suena() As Boolean
        ' Each song lasts 2 s, hence "00:02"; the index 0–4 covers the five listed songs; the
        ' caption ends with musica itself, escaped because temp paths hold backslashes and dots.
        Return Regex.IsMatch(form.Text, "^[0-4]\.- Canción \d - " & Regex.Escape(musica) & "$") AndAlso
            form.btStop.Enabled AndAlso form.btSaltar.Enabled AndAlso Not form.btPlay.Enabled AndAlso form.lbTotal.Text = "00:02"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The null check covers the test that starts the program through Arrancar and never sets
        ' form.
        form?.Dispose()
        IO.Directory.Delete(base, True)
    End Sub

    <Fact>
    Public Sub StartOpensCentredWithTheDrivesAndPlaysNothing()
        lordaVel_S2.My.MySettings.Default.Ruta = ""
        Dim visto As String = ""
        ' Arrancar runs the program's own entry point and calls back only once its single form is
        ' visible with no box open, then presses Esc, so visto is filled before the call returns.
        Arrancar(GetType(frmPlayer).Assembly, Sub(f)
                                                  Dim p As frmPlayer = CType(f, frmPlayer)
                                                  Dim centro As Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea
                                                  visto = String.Join("|", p.Text, p.lbAbout.Text, p.cbDrive.Items.Count > 0, p.btStop.Enabled,
                                                                      p.Left = (centro.Width - p.Width) \ 2, p.Top = (centro.Height - p.Height) \ 2)
                                              End Sub)
        ' The booleans join as True/False: drives listed, Stop disabled, and both centring checks
        ' true.
        Assert.Equal("lordaVel|Fulanito, 2002-" & Date.Now.Year & "|True|False|True|True", visto)
    End Sub

    <Fact>
    Public Sub SavedFolderIsListedAndPlayed()
        Abrir(musica)
        Assert.Equal(" 5", form.lbIndex.Text)
        Assert.Equal("Nº de canciones:", form.lbIndex0.Text)
        ' Esperar pumps the message loop for up to 4000 ms, so play can start before Suena is
        ' checked.
        Assert.True(Esperar(Function() Suena()), form.Text)
    End Sub

    <Fact>
    Public Sub DriveListsItsFoldersByFullPath()
        Abrir("")
        ' Nodes hold full paths, and all of the root's folders are expected, including hidden and
        ' dot-named ones.
        form.cbDrive.SelectedItem = IO.Path.GetPathRoot(base)
        Dim esperadas As String() = New IO.DirectoryInfo(IO.Path.GetPathRoot(base)).GetDirectories().Select(Function(d) d.FullName).ToArray()
        Assert.Equal(esperadas, form.tvDir.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Sub

    ''' <summary>
    ''' Of musica's files only a.mp3 and B.MP3 count at the top (not c.Mp3, .d.mp3 or notas.txt);
    ''' below it e.mp3, .f.mp3 and g.mp3 do. musica is selected again, still collapsed, after
    ''' another folder.
    ''' </summary>
    <Fact>
    Public Sub FolderAddsItsSubfoldersAndPlaysEveryMp3UnderIt()
        Abrir("")
        Elegir(form.cbDrive, form.tvDir, musica)
        Dim carpeta As TreeNode = form.tvDir.SelectedNode
        ' Selecting a sibling and then musica again checks that reselecting a folder adds no
        ' duplicate subfolders.
        form.tvDir.SelectedNode = carpeta.Parent.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "vacio")
        form.tvDir.SelectedNode = carpeta
        ' The order is not asserted, so both sides are sorted.
        Assert.Equal({".oculta", "sub"}, form.tvDir.SelectedNode.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(s) s))
        Assert.Equal(" 5", form.lbIndex.Text)
        Assert.True(Esperar(Function() Suena()), form.Text)
    End Sub

    <Fact>
    Public Sub FolderWithNoMp3OfItsOwnStartsNothing()
        Abrir("")
        Elegir(form.cbDrive, form.tvDir, IO.Path.Combine(base, "vacio"))
        Assert.Equal({"dentro"}, form.tvDir.SelectedNode.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        ' A condition that never holds just lets 300 ms pass, giving any late play a chance to
        ' start before nothing is asserted.
        Esperar(Function() False, 300)
        Assert.Equal("lordaVel", form.Text)
        Assert.Equal("", form.lbIndex.Text)
        Assert.False(form.btStop.Enabled)
    End Sub

    <Fact>
    Public Sub NowPlayingShowsTheTagsLengthAndElapsedTime()
        Abrir(musica)
        ' Each test song's tags carry its number, for example song 2 has title "Canción 2",
        ' performer "Intérprete 2" and album "Album 2".
        Dim cancion As Match = Regex.Match(form.Text, "^\d\.- Canción (\d) - ")
        Assert.True(cancion.Success, form.Text)
        Dim n As String = cancion.Groups(1).Value
        Assert.Equal({"Título:", "Canción " & n, "Intérprete:", "Intérprete " & n, "Album:", "Album " & n, "00:02"},
                     {form.lbTituloa.Text, form.lbTitulo.Text, form.lbAutora.Text, form.lbAutor.Text, form.lbAlbuma.Text, form.lbAlbum.Text, form.lbTotal.Text})
        ' 1900 ms is short of the 2 s length, so the elapsed time is read before the next song
        ' replaces this one.
        Assert.True(Esperar(Function() form.lbTime.Text = "00:01", 1900), form.lbTime.Text)
        Assert.True(Suena())
    End Sub

    <Fact>
    Public Sub UnreadableTagsShowTheFileName()
        Abrir("")
        Elegir(form.cbDrive, form.tvDir, IO.Path.Combine(base, "roto"))
        ' With no readable tags, the caption and title fall back to the file name "roto", and the
        ' other labels show dashes.
        Assert.Equal({"0.- roto", "Reproducción en curso:", "roto", "----------", "----------"},
                     {form.Text, form.lbTituloa.Text, form.lbTitulo.Text, form.lbAutor.Text, form.lbAlbum.Text})
        ' Its length can't be read either, which the form reports.
        Assert.True(Esperar(Function() Mensajes.Count = 1))
        ' The length is read when Playing is raised and throws for this file; the form's box names
        ' that state.
        Assert.StartsWith("Error en WMPLib.WMPPlayState.wmppsPlaying", Mensajes(0))
    End Sub

    ''' <summary>
    ''' Each click plays a new pick, so over many clicks every one plays a song of the list.
    ''' </summary>
    <Fact>
    Public Sub AleatorioPlaysAnotherSongOfTheList()
        Abrir(musica)
        For vez As Integer = 1 To 60
            Dim antes As Object = form.ocxPlayer.currentMedia
            form.btSaltar.PerformClick()
            ' The player builds a new media object on every URL assignment, so this holds even
            ' when the same file is picked twice in a row.
            Assert.NotSame(antes, form.ocxPlayer.currentMedia)
            Assert.True(Suena(), form.Text)
        Next
        Assert.Empty(Mensajes)
    End Sub

    <Fact>
    Public Sub AnEmptyListPlaysNothing()
        ' .oculta is empty, so the count is 0 and no error box appears.
        Abrir(IO.Path.Combine(musica, ".oculta"))
        Assert.Equal(" 0", form.lbIndex.Text)
        Assert.Equal("lordaVel", form.Text)
        Assert.Empty(Mensajes)
    End Sub

    <Fact>
    Public Sub StopStopsForGoodAndPlayResumes()
        Abrir(musica)
        form.btStop.PerformClick()
        Dim parado As Func(Of Boolean) = Function() form.Text = "lordaVel" AndAlso form.lbTotal.Text = "" AndAlso form.lbTime.Text = "" AndAlso
                                                    form.btPlay.Enabled AndAlso Not form.btStop.Enabled
        Assert.True(parado())
        ' Past the song's end nothing chains on.
        Esperar(Function() False, 2600)
        Assert.True(parado())
        Dim cancion As Object = form.ocxPlayer.currentMedia
        form.btPlay.PerformClick()
        Assert.True(Suena(), form.Text)
        ' After Play, the resumed song must end by itself and be replaced.
        Assert.True(Esperar(Function() form.ocxPlayer.currentMedia IsNot cancion AndAlso Suena()), form.Text)
    End Sub

    <Fact>
    Public Sub AnotherSongStartsWhenOneEnds()
        Abrir(musica)
        Dim cancion As Object = form.ocxPlayer.currentMedia
        Assert.True(Esperar(Function() form.ocxPlayer.currentMedia IsNot cancion))
        Assert.True(Suena(), form.Text)
    End Sub

    <Fact>
    Public Sub EscStopsClosesAndSavesTheFolder()
        Abrir("")
        Elegir(form.cbDrive, form.tvDir, musica)
        ' Esc is the form's CancelButton.
        form.CancelButton.PerformClick()
        Assert.True(form.IsDisposed)
        ' Reloading re-reads the persisted settings, which proves the folder was saved rather than
        ' only held in memory.
        lordaVel_S2.My.MySettings.Default.Reload()
        Assert.Equal(musica, lordaVel_S2.My.MySettings.Default.Ruta)
    End Sub

End Class
