''' <summary>
''' What the tests of both players share: the music folders they open, a person who answers each
''' message box, and a wait that lets the program run meanwhile.
''' </summary>
Public Module Comun

    ''' <summary>The texts of the message boxes answered so far.</summary>
    Public ReadOnly Mensajes As New List(Of String)

    ''' <summary>
    ''' Lays out, in a new temporary folder, copies of the three tagged songs of data/ (2 s each):
    ''' musica/ a.mp3, B.MP3, c.Mp3, .d.mp3, notas.txt and the empty .oculta/; musica/sub/ e.mp3,
    ''' .f.mp3; musica/sub/hondo/g.mp3; vacio/dentro/h.mp3; and roto/roto.mp3, which is no MP3.
    ''' </summary>
    Public Function Carpeta() As String
        Dim base As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        For Each copia As String In {"1musica/a.mp3", "2musica/B.MP3", "3musica/c.Mp3", "1musica/.d.mp3",
                                     "2musica/sub/e.mp3", "3musica/sub/.f.mp3", "3musica/sub/hondo/g.mp3", "1vacio/dentro/h.mp3"}
            Dim destino As String = IO.Path.Combine(base, copia.Substring(1))
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(destino))
            IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "uno" & copia(0) & ".mp3"), destino)
        Next
        IO.Directory.CreateDirectory(IO.Path.Combine(base, "musica", ".oculta"))
        IO.Directory.CreateDirectory(IO.Path.Combine(base, "roto"))
        IO.File.WriteAllText(IO.Path.Combine(base, "musica", "notas.txt"), "mp3")
        IO.File.WriteAllText(IO.Path.Combine(base, "roto", "roto.mp3"), "no es un MP3")
        Return base
    End Function

    ''' <summary>Shows the form, with the person at hand for its message boxes.</summary>
    Public Function Mostrar(Of T As Form)(ByVal form As T) As T
        Dim persona As New Timer With {.Interval = 50}
        AddHandler persona.Tick, AddressOf Responder
        AddHandler form.Disposed, Sub() persona.Dispose()
        persona.Start()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Starts the program through its own start, hands its form to mirar once it is up with no
    ''' message box open, then presses Esc.
    ''' </summary>
    Public Sub Arrancar(ByVal programa As Reflection.Assembly, ByVal mirar As Action(Of Form))
        Using persona As New Timer With {.Interval = 50}
            AddHandler persona.Tick, Sub(sender, e)
                                         Dim abiertos As Form() = Application.OpenForms.Cast(Of Form).ToArray()
                                         If abiertos.Length = 1 AndAlso abiertos(0).Visible AndAlso abiertos(0).GetType().Assembly Is programa Then
                                             persona.Stop()
                                             mirar(abiertos(0))
                                             abiertos(0).CancelButton.PerformClick()
                                         Else
                                             Responder(sender, e)
                                         End If
                                     End Sub
            persona.Start()
            programa.EntryPoint.Invoke(Nothing, Nothing)
        End Using
    End Sub

    Private Sub Responder(ByVal sender As Object, ByVal e As EventArgs)
        For Each caja As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.DialogResult = DialogResult.None).ToArray()
            ' Mono's message box keeps its text in this field; a person reads it on the screen.
            Mensajes.Add(caja.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(caja))
            caja.Controls.OfType(Of Button)().First().PerformClick()
        Next
    End Sub

    ''' <summary>Lets the program run, as time passes for a person, until hecho holds or ms pass.</summary>
    Public Function Esperar(ByVal hecho As Func(Of Boolean), Optional ByVal ms As Integer = 4000) As Boolean
        Dim fin As Date = Date.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            If hecho() Then Return True
            Threading.Thread.Sleep(20)
        Loop While Date.Now < fin
        Return False
    End Function

    ''' <summary>Chooses the drive of ruta, then selects each folder down to ruta in the tree.</summary>
    Public Sub Elegir(ByVal unidades As ComboBox, ByVal arbol As TreeView, ByVal ruta As String)
        unidades.SelectedItem = IO.Path.GetPathRoot(ruta)
        Dim nodos As TreeNodeCollection = arbol.Nodes
        For Each parte As String In ruta.Substring(IO.Path.GetPathRoot(ruta).Length).Split(IO.Path.DirectorySeparatorChar)
            Dim nodo As TreeNode = nodos.Cast(Of TreeNode).First(Function(n) IO.Path.GetFileName(n.Text) = parte)
            arbol.SelectedNode = nodo
            nodos = nodo.Nodes
        Next
    End Sub

End Module
