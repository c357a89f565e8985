''' <summary>
''' Drives the main window's buttons and menus: the two folder pickers, the configuration dialog,
''' the about box, the language tick and exit. Each modal dialog is answered from inside its modal
''' loop by a Respuestas timer. ElegirCarpeta walks the folder dialog's tree the way a user would.
''' The tests check the results in the text boxes, in confi and in UTCacher.ini, which is written to
''' the fresh current directory that DirectorioNuevo provides.
''' </summary>
Public Class MenuTests

    ' Picks a folder in the folder dialog as a user would: opens the tree level by level down to it,
    ' starting from the disk under My Computer that holds its first folder, then clicks OK.
    Private Shared Sub ElegirCarpeta(ByVal dialogo As Form, ByVal carpeta As String)
        Dim arbol As TreeView = dialogo.Controls.OfType(Of TreeView)().Single()
        ' Only "/" separates the parts. For example, "/tmp/utcacher-x" gives {"tmp",
        ' "utcacher-x"}.
        Dim partes As String() = carpeta.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
        Dim nodo As TreeNode = arbol.Nodes(0)
        nodo.Expand()
        ' The disk chosen is the first one that has a child named like the first part.
        nodo = nodo.Nodes.Cast(Of TreeNode)().First(Function(n) Hijo(n, partes(0)) IsNot Nothing)
        For Each parte As String In partes
            ' If a part is not found, Hijo returns Nothing, and the next call then throws, so the
            ' test fails instead of picking a wrong folder.
            nodo = Hijo(nodo, parte)
        Next
        arbol.SelectedNode = nodo
        dialogo.Controls.OfType(Of Button)().Single(Function(b) b.Text = "OK").PerformClick()
    End Sub

    Private Shared Function Hijo(ByVal nodo As TreeNode, ByVal nombre As String) As TreeNode
        ' Each node is expanded before its children are read.
        nodo.Expand()
        Return nodo.Nodes.Cast(Of TreeNode)().FirstOrDefault(Function(n) n.Text = nombre)
    End Function

    <Fact>
    Public Sub SearchPutsTheChosenFolderInItsBoxAndCancelChangesNothing()
        Dim dir As String = DirectorioNuevo()
        Using frm As New frmPrincipal()
            frm.Show()
            Using New Respuestas(Sub(f) ElegirCarpeta(f, dir))
                frm.btnBuscarCache.PerformClick()
            End Using
            Assert.Equal(dir, frm.txtPathCache.Text)
            ' Choosing a folder updates both the box and the setting on confi.
            Assert.Equal(dir, confi.pCache)
            Using New Respuestas(Sub(f) f.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Cancel").PerformClick())
                frm.btnBuscarDest.PerformClick()
            End Using
            ' The fresh registry from DirectorioNuevo holds no install folder, so the destination
            ' still has its default after Cancel.
            Assert.Equal("C:\UnrealTournament", frm.txtPathDest.Text)
            Assert.Equal("C:\UnrealTournament", confi.pDestino)
        End Using
    End Sub

    <Fact>
    Public Sub ConfigurationAcceptSavesTheOptionsAndCancelLeavesTheFile()
        Dim dir As String = DirectorioNuevo()
        ' The "=" in the folder name checks that paths survive the KEY=VALUE lines of
        ' UTCacher.ini, both on writing and, further down, on reading back.
        Dim cache As String = dir & "\a=b\cache"
        Using frm As New frmPrincipal()
            frm.Show()
            Using New Respuestas(Sub(f)
                                     Dim conf = CType(f, frmConfiguracion)
                                     conf.chkSobreescribir.Checked = False
                                     conf.chkCrearLog.Checked = False
                                     conf.txtCache.Text = cache
                                     conf.txtDestino.Text = dir
                                     conf.btnAceptar.PerformClick()
                                 End Sub)
                frm.mnuConf.PerformClick()
            End Using
            ' OVERWRITE and LOG are 0 from the two unticked boxes; the remaining lines keep their
            ' defaults.
            Assert.Equal({"[UTCACHER CONFIGURATION]", "", "OVERWRITE=0", "SUBDIRECTORIES=1", "LOG=0", "SUMMARY=1",
                          "DELETECACHE=0", "LANG=ESP", "CACHE=" & cache, "DESTINATION=" & dir},
                         File.ReadAllLines("UTCacher.ini"))
            Assert.Equal(cache, frm.txtPathCache.Text)
            Assert.Equal(dir, frm.txtPathDest.Text)

            Dim guardado As String = File.ReadAllText("UTCacher.ini")
            Dim leido As String = Nothing
            Using New Respuestas(Sub(f)
                                     Dim conf = CType(f, frmConfiguracion)
                                     leido = conf.txtCache.Text
                                     conf.chkCrearSubdirectorios.Checked = False
                                     conf.txtDestino.Text = "elsewhere"
                                     conf.btnCancelar.PerformClick()
                                 End Sub)
                frm.mnuConf.PerformClick()
            End Using
            ' The dialog reopened with the saved cache path intact, "=" and all.
            Assert.Equal(cache, leido)
            Assert.Equal(guardado, File.ReadAllText("UTCacher.ini"))
            Assert.Equal(dir, frm.txtPathDest.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AboutLinksReachTheOpenerAndAcceptCloses()
        DirectorioNuevo()
        Dim abiertos As String = Path.Combine(Directory.GetCurrentDirectory(), "opened.txt")
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", abiertos)
        ' OnLinkClicked is protected, so it is called through reflection to raise LinkClicked as a
        ' real click would.
        Dim pulsar = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim vistos As New List(Of Form)
        Using frm As New frmPrincipal()
            frm.Show()
            Using New Respuestas(Sub(f)
                                     Dim acerca = CType(f, frmAcerca)
                                     vistos.Add(acerca)
                                     For Each enlace As LinkLabel In {acerca.lnkWeb, acerca.lnkMadWeb, acerca.lnkCorreo}
                                         pulsar.Invoke(enlace, {New LinkLabelLinkClickedEventArgs(enlace.Links(0))})
                                     Next
                                     acerca.btnAceptar.PerformClick()
                                 End Sub)
                frm.btnAcerca.PerformClick()
                ' The button and the menu each open an about box, so two boxes give six link
                ' clicks in total.
                frm.mnuAcerca.PerformClick()
            End Using
        End Using
        Assert.Equal(2, vistos.Count)
        Assert.All(vistos, Sub(f) Assert.False(f.Visible))
        Dim espera As Stopwatch = Stopwatch.StartNew()
        ' Lines reach the file without the test waiting on them, so it polls every 100 ms for six
        ' lines or gives up after 10 seconds.
        Do Until File.Exists(abiertos) AndAlso File.ReadAllLines(abiertos).Length = 6 OrElse espera.Elapsed.TotalSeconds > 10
            Threading.Thread.Sleep(100)
        Loop
        ' Each link was clicked twice, once per box, so duplicates are removed and the rest sorted
        ' before comparing.
        Assert.Equal({"http://clan.example/", "http://friends.example/", "mailto:author@mail.example"},
                     File.ReadAllLines(abiertos).Distinct().OrderBy(Function(l) l))
    End Sub

    <Fact>
    Public Sub LanguageTogglesItsTickAndExitClosesTheWindow()
        DirectorioNuevo()
        Using frm As New frmPrincipal()
            frm.Show()
            frm.mnuEsp.PerformClick()
            Assert.True(frm.mnuEsp.Checked)
            frm.mnuEsp.PerformClick()
            Assert.False(frm.mnuEsp.Checked)
            frm.btnSalir.PerformClick()
            ' Exit disposes the window, not just hides it.
            Assert.True(frm.IsDisposed)
        End Using
        Using frm As New frmPrincipal()
            frm.Show()
            frm.mnuSalir.PerformClick()
            Assert.True(frm.IsDisposed)
        End Using
    End Sub

End Class
