Imports System.Text.RegularExpressions

''' <summary>What a person does with FrmPlayer, driven through its controls.</summary>
Public Class FrmPlayerTests
    Implements IDisposable

    ''' <summary>
    ''' The about caption prefixes every caption; when nothing plays, the caption is exactly this
    ''' text.
    ''' </summary>
    Private ReadOnly acerca As String = "lordaVel - jgarcia, 2002 - " & Date.Now.Year & " | "
    Private ReadOnly base As String = Carpeta()
    Private ReadOnly musica As String = IO.Path.Combine(base, "musica")
    Private form As FrmPlayer

    Public Sub New()
        Mensajes.Clear()
    End Sub

    Private Function Abrir(ByVal ruta As String) As FrmPlayer
        zaldaTro.My.MySettings.Default.Ruta = ruta
        form = Mostrar(New FrmPlayer)
        Return form
    End Function

    ''' <summary>What a person sees while a song under musica plays: its tags, length and folder.</summary>
    Private Function Suena() As Boolean
        ' A song may come from musica, sub or sub/hondo, with either separator; the backreference
        ' \1 makes the performer's number match the title's.
        Dim cancion As Match = Regex.Match(form.Text, "^" & Regex.Escape(acerca) & "Canción (\d) - Intérprete \1 - " & Regex.Escape(musica) & "([/\\]sub([/\\]hondo)?)?$")
        Return cancion.Success AndAlso form.lbTitulo.Text = "Canción " & cancion.Groups(1).Value AndAlso form.lbAutor.Text = "Intérprete " & cancion.Groups(1).Value AndAlso
            form.BtStop.Enabled AndAlso form.BtSaltar.Enabled AndAlso Not form.BtPlay.Enabled AndAlso form.lbTotal.Text = "00:02"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        form?.Dispose()
        IO.Directory.Delete(base, True)
    End Sub

    <Fact>
    Public Sub StartShowsTheAboutCaptionTheDrivesAndThatNoFolderIsSaved()
        zaldaTro.My.MySettings.Default.Ruta = ""
        Dim visto As String = ""
        ' The callback runs only when no message box is open, so the no-folder box has already
        ' been answered.
        Arrancar(GetType(FrmPlayer).Assembly, Sub(f) visto = f.Text & "|" & (CType(f, FrmPlayer).CbDrive.Items.Count > 0))
        Assert.Equal(acerca & "|True", visto)
        ' With no saved folder the form says so in a box.
        Assert.Equal({"No hay ninguna carpeta guardada"}, Mensajes)
    End Sub

    <Fact>
    Public Sub SavedFolderIsToldListedAndPlayed()
        Abrir(musica)
        ' A saved folder is announced in a box, with its path on a new line.
        Assert.Equal({"Última carpeta guardada:" & vbNewLine & musica}, Mensajes)
        Assert.Equal(" 5", form.lbIndex.Text)
        Assert.True(Suena(), form.Text)
    End Sub

    <Fact>
    Public Sub DriveListsItsVisibleFolders()
        Abrir("")
        form.CbDrive.SelectedItem = IO.Path.GetPathRoot(base)
        ' Unlike the other player, the tree skips folders that are dot-named or have the Hidden or
        ' System attribute.
        Dim esperadas = From d In New IO.DirectoryInfo(IO.Path.GetPathRoot(base)).GetDirectories()
                        Where Not d.Name.StartsWith(".") AndAlso (d.Attributes And (IO.FileAttributes.Hidden Or IO.FileAttributes.System)) = 0
                        Select d.FullName
        Assert.Equal(esperadas, form.TvDir.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Sub

    ''' <summary>
    ''' The song list holds musica's own .mp3 and .MP3 files; the count takes every MP3 under it but
    ''' .d.mp3, which is dot-named at the top. musica is selected again, still collapsed, after
    ''' another folder.
    ''' </summary>
    <Fact>
    Public Sub FolderAddsItsVisibleSubfoldersListsItsSongsAndPlays()
        Abrir("")
        Elegir(form.CbDrive, form.TvDir, musica)
        Dim carpeta As TreeNode = form.TvDir.SelectedNode
        form.TvDir.SelectedNode = carpeta.Parent.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "vacio")
        form.TvDir.SelectedNode = carpeta
        ' .oculta is dot-named, so only sub is added.
        Assert.Equal({"sub"}, form.TvDir.SelectedNode.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        ' The list holds musica's own files, dot-named .d.mp3 included but not c.Mp3 or notas.txt;
        ' sorting on lower case puts ".d.mp3" first and B.MP3 after a.mp3.
        Assert.Equal({".d.mp3", "a.mp3", "B.MP3"}, form.CbMp3.Items.Cast(Of String).OrderBy(Function(s) s.ToLower()))
        Assert.Equal(" 5", form.lbIndex.Text)
        Assert.True(Suena(), form.Text)
    End Sub

    <Fact>
    Public Sub FolderWithNoMp3OfItsOwnStartsNothing()
        Abrir("")
        Elegir(form.CbDrive, form.TvDir, IO.Path.Combine(base, "vacio"))
        Assert.Equal({"dentro"}, form.TvDir.SelectedNode.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Esperar(Function() False, 300)
        Assert.Equal(acerca, form.Text)
        Assert.Equal("", form.lbIndex.Text)
        Assert.False(form.BtStop.Enabled)
    End Sub

    <Fact>
    Public Sub PickedSongPlaysThenRandomPlayGoesOnAndTheFolderIsSaved()
        Abrir("")
        Elegir(form.CbDrive, form.TvDir, musica)
        ' Choosing from the list plays that song at once; B.MP3 is a copy of song 2.
        form.CbMp3.SelectedItem = "B.MP3"
        Assert.Equal(acerca & "Canción 2 - Intérprete 2 - " & musica, form.Text)
        Dim cancion As Object = form.OcxPlayer.currentMedia
        ' After the picked song ends, random play goes on within the folder.
        Assert.True(Esperar(Function() form.OcxPlayer.currentMedia IsNot cancion AndAlso Suena()), form.Text)
        form.CancelButton.PerformClick()
        ' No reload here, so this checks the in-memory setting that Esc writes.
        Assert.Equal(musica, zaldaTro.My.MySettings.Default.Ruta)
    End Sub

    <Fact>
    Public Sub NowPlayingShowsTheTagsLengthAndElapsedTime()
        Abrir(musica)
        Assert.True(Suena(), form.Text)
        Assert.Equal({"Título:", "Intérprete:"}, {form.lbTituloa.Text, form.lbAutora.Text})
        Assert.True(Esperar(Function() form.lbTime.Text = "00:01", 1900), form.lbTime.Text)
    End Sub

    ''' <summary>
    ''' roto holds the readable bien.mp3, which random play picks, and the unreadable .roto.mp3,
    ''' which, dot-named, only the song list offers.
    ''' </summary>
    <Fact>
    Public Sub UnreadableTagsShowTheFileName()
        Dim roto As String = IO.Path.Combine(base, "roto")
        ' bien.mp3 copies song 1, so random play is expected to show "Canción 1".
        IO.File.Copy(IO.Path.Combine(musica, "a.mp3"), IO.Path.Combine(roto, "bien.mp3"))
        ' Renamed with a leading dot, the broken file drops out of random play but stays in the
        ' song list.
        IO.File.Move(IO.Path.Combine(roto, "roto.mp3"), IO.Path.Combine(roto, ".roto.mp3"))
        Abrir("")
        Elegir(form.CbDrive, form.TvDir, roto)
        Assert.Equal(acerca & "Canción 1 - Intérprete 1 - " & roto, form.Text)
        form.CbMp3.SelectedItem = ".roto.mp3"
        ' The caption falls back to the name without extension followed by the file's full path.
        Assert.Equal({acerca & ".roto - " & IO.Path.Combine(roto, ".roto.mp3"), "Reproducción en curso:", ".roto", "----------"},
                     {form.Text, form.lbTituloa.Text, form.lbTitulo.Text, form.lbAutor.Text})
        ' Its length can't be read either, which the form reports.
        Assert.True(Esperar(Function() Mensajes.Count = 2))
        Assert.StartsWith("Error en WMPLib.WMPPlayState.wmppsPlaying", Mensajes(1))
    End Sub

    ''' <summary>
    ''' Each click plays a new pick, so over many clicks every one plays a song of the list.
    ''' </summary>
    <Fact>
    Public Sub AleatorioPlaysAnotherSongOfTheList()
        Abrir(musica)
        For vez As Integer = 1 To 60
            Dim antes As Object = form.OcxPlayer.currentMedia
            form.BtSaltar.PerformClick()
            Assert.NotSame(antes, form.OcxPlayer.currentMedia)
            Assert.True(Suena(), form.Text)
        Next
        ' The only box is the one for the saved folder.
        Assert.Single(Mensajes)
    End Sub

    <Fact>
    Public Sub AnEmptyListPlaysNothing()
        Abrir(IO.Path.Combine(musica, ".oculta"))
        Assert.Equal(" 0", form.lbIndex.Text)
        Assert.Equal(acerca, form.Text)
        ' The empty folder adds no box beyond the saved-folder one.
        Assert.Single(Mensajes)
    End Sub

    <Fact>
    Public Sub StopStopsForGoodAndPlayResumes()
        Abrir(musica)
        form.BtStop.PerformClick()
        Dim parado As Func(Of Boolean) = Function() form.Text = acerca AndAlso form.lbTotal.Text = "" AndAlso form.lbTime.Text = "" AndAlso
                                                    form.BtPlay.Enabled AndAlso Not form.BtStop.Enabled
        Assert.True(parado())
        ' Past the song's end nothing chains on.
        Esperar(Function() False, 2600)
        Assert.True(parado())
        Dim cancion As Object = form.OcxPlayer.currentMedia
        form.BtPlay.PerformClick()
        Assert.True(Suena(), form.Text)
        ' Play must resume the stopped song, which then ends and is replaced.
        Assert.True(Esperar(Function() form.OcxPlayer.currentMedia IsNot cancion AndAlso Suena()), form.Text)
    End Sub

    <Fact>
    Public Sub AnotherSongStartsWhenOneEnds()
        Abrir(musica)
        Dim cancion As Object = form.OcxPlayer.currentMedia
        Assert.True(Esperar(Function() form.OcxPlayer.currentMedia IsNot cancion))
        Assert.True(Suena(), form.Text)
    End Sub

    <Fact>
    Public Sub EscStopsClosesAndSavesTheFolder()
        Abrir("")
        Elegir(form.CbDrive, form.TvDir, musica)
        form.CancelButton.PerformClick()
        Assert.True(form.IsDisposed)
        ' Reloading proves the folder reached the persisted settings.
        zaldaTro.My.MySettings.Default.Reload()
        Assert.Equal(musica, zaldaTro.My.MySettings.Default.Ruta)
    End Sub

End Class
