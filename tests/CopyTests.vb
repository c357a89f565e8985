''' <summary>
''' Tests how START copies the cache into the destination. Preparar copies the sample cache into a
''' new temporary folder, stores both paths in the cache and destino fields, and opens the main
''' window with those paths typed in. Empezar clicks START while a Respuestas timer answers the
''' selection dialog and records any message boxes. Registro reads the run's log from Logs in the
''' current directory, which DirectorioNuevo makes fresh for each test. Some tests change settings
''' on confi directly before starting.
''' </summary>
Public Class CopyTests

    ''' <summary>
    ''' One row per sample cache entry: column 0 is the subfolder the file must land in and column 1
    ''' its real name, six rows in all.
    ''' </summary>
    Private Shared ReadOnly Esperados As String(,) = {
        {"maps", "DM-Stand.unr"}, {"music", "StandTheme.umx"}, {"sounds", "StandSounds.uax"},
        {"textures", "StandTextures.utx"}, {"system", "StandCore.u"}, {"Others", "StandReadme.txt"}}

    Private destino As String
    Private cache As String

    ' The stand-in cache copied to a temporary folder, and the main window with both paths typed
    ' into its boxes.
    Private Function Preparar() As frmPrincipal
        ' DirectorioNuevo also makes this folder the current directory, so Logs and UTCacher.ini
        ' for this test are created here.
        Dim dir As String = DirectorioNuevo()
        cache = Path.Combine(dir, "cache")
        destino = Path.Combine(dir, "UT")
        Directory.CreateDirectory(cache)
        ' GetFiles is not recursive, so only the top-level files of the sample cache, cache.ini
        ' among them, are copied.
        For Each fichero As String In Directory.GetFiles(CacheDePrueba)
            File.Copy(fichero, Path.Combine(cache, Path.GetFileName(fichero)))
        Next
        Dim frm As New frmPrincipal()
        frm.Show()
        ' The boxes are filled after Show, so these paths replace whatever the window put there
        ' when it opened.
        frm.txtPathCache.Text = cache
        frm.txtPathDest.Text = destino
        Return frm
    End Function

    ' Clicks START and answers the selection dialog; returns the message boxes shown.
    Private Shared Function Empezar(ByVal frm As frmPrincipal, ByVal respuesta As Action(Of frmSeleccion)) As List(Of String)
        ' Message boxes are closed and recorded by Respuestas itself, so the cast only ever sees
        ' the selection dialog. Disposing stops the timer, so later dialogs are not answered.
        Using r As New Respuestas(Sub(f) respuesta(CType(f, frmSeleccion)))
            frm.btnEmpezar.PerformClick()
            Return r.Mensajes
        End Using
    End Function

    Private Shared Function Registro() As String
        ' Single throws unless exactly one log file exists.
        Return File.ReadAllText(Directory.GetFiles("Logs").Single())
    End Function

    <Fact>
    Public Sub StartCopiesEachTickedFileUnderItsRealNameAndLogsTheTotals()
        Using frm As frmPrincipal = Preparar()
            ' An empty list means that no message box appeared during the run.
            Assert.Empty(Empezar(frm, Sub(d) d.btnAceptar.PerformClick()))
            ' Both readers of cache.ini are closed, so it can be written again.
            File.AppendAllText(Path.Combine(cache, "cache.ini"), "")
        End Using
        For i As Integer = 0 To Esperados.GetLength(0) - 1
            Assert.Equal("stand-in content of " & Esperados(i, 1),
                         File.ReadAllText(Path.Combine(destino, Esperados(i, 0), Esperados(i, 1))).TrimEnd())
        Next
        ' Exactly six files means that nothing else from the cache, such as cache.ini, was copied.
        Assert.Equal(6, Directory.GetFiles(destino, "*", SearchOption.AllDirectories).Length)
        Dim texto As String = Registro()
        Assert.Contains("TOTAL:     6", texto)
        Assert.Contains("Copied:    6", texto)
        Assert.Contains("Errors:    0", texto)
    End Sub

    <Fact>
    Public Sub SelectNothingCancelAndTheCloseBoxCopyNothing()
        ' These are three ways of refusing: accept with nothing ticked, Cancel, and the close box.
        Dim respuestas As Action(Of frmSeleccion)() = {
            Sub(d)
                d.btnDeselTodo.PerformClick()
                d.btnAceptar.PerformClick()
            End Sub,
            Sub(d) d.btnCancelar.PerformClick(),
            Sub(d) d.Close()}
        For Each respuesta As Action(Of frmSeleccion) In respuestas
            Using frm As frmPrincipal = Preparar()
                Assert.Empty(Empezar(frm, respuesta))
            End Using
            ' GetFileSystemEntries throws if the folder is absent, so this also requires the
            ' destination folder to exist while it stays empty.
            Assert.Empty(Directory.GetFileSystemEntries(destino))
            ' The relative path is resolved in this round's fresh current directory, so no log was
            ' started.
            Assert.False(Directory.Exists("Logs"))
        Next
    End Sub

    <Fact>
    Public Sub MissingCacheIniIsReportedAndNothingIsCopied()
        Using frm As frmPrincipal = Preparar()
            File.Delete(Path.Combine(cache, "cache.ini"))
            ' The run stops with exactly one message box, and this is its text.
            Assert.Equal({"Cache.ini not exists in selected directory."}, Empezar(frm, Sub(d) d.btnAceptar.PerformClick()))
        End Using
        ' Unlike a refused selection, a missing cache.ini leaves even the destination folder
        ' uncreated.
        Assert.False(Directory.Exists(destino))
    End Sub

    <Fact>
    Public Sub OverwriteOnReplacesAnExistingFileAndOffKeepsIt()
        Dim mapa As String
        Using frm As frmPrincipal = Preparar()
            mapa = Path.Combine(destino, "maps", "DM-Stand.unr")
            Directory.CreateDirectory(Path.GetDirectoryName(mapa))
            ' The same window runs START twice and the map is reset to "old" each time. With True
            ' the copy replaces it, and with False the old text survives.
            For Each sobreescribir As Boolean In {True, False}
                File.WriteAllText(mapa, "old")
                confi.pOverwrite = sobreescribir
                Empezar(frm, Sub(d) d.btnAceptar.PerformClick())
                Assert.Equal(If(sobreescribir, "stand-in content of DM-Stand.unr", "old"), File.ReadAllText(mapa).TrimEnd())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SubdirectoriesOffPutsTheFilesStraightIntoTheDestination()
        Using frm As frmPrincipal = Preparar()
            confi.pSubdirectorios = False
            Empezar(frm, Sub(d) d.btnAceptar.PerformClick())
        End Using
        ' Entries include folders, so any subfolder made under the destination would break this
        ' sorted comparison.
        Assert.Equal(Enumerable.Range(0, 6).Select(Function(i) Esperados(i, 1)).OrderBy(Function(n) n),
                     Directory.GetFileSystemEntries(destino).Select(Function(n) Path.GetFileName(n)).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub ANameThatClimbsOutOfTheDestinationIsAnError()
        Using frm As frmPrincipal = Preparar()
            ' cache.ini is replaced by a header and a single well-formed entry whose name climbs
            ' one level with "..".
            File.WriteAllLines(Path.Combine(cache, "cache.ini"), {"[Cache]", "814E0026E532A7FF2B90C96458785E69=../Escaped.unr"})
            Empezar(frm, Sub(d) d.btnAceptar.PerformClick())
        End Using
        Assert.Contains("Errors:    1", Registro())
        ' The search starts at the parent of the destination and covers all folders below it, so
        ' no Escaped.unr may have been written anywhere in the test folder.
        Assert.Empty(Directory.GetFiles(Path.GetDirectoryName(destino), "Escaped.unr", SearchOption.AllDirectories))
    End Sub

    <Fact>
    Public Sub CacheLinesAreSplitIntoCodeNameAndExtension()
        Dim linea As String = "814E0026E532A7FF2B90C96458785E69=DM-Stand.unr"
        Assert.True(CompCadenaValida(linea))
        Assert.Equal("814E0026E532A7FF2B90C96458785E69", DevuelveCodigo(linea))
        Assert.Equal("DM-Stand.unr", DevuelveNombre(linea))
        ' Each of these fails validation: a section header, a 16-character code, a colon instead
        ' of "=", an empty name, and Nothing. Both getters answer "error" for all of them.
        For Each mala As String In {"[Cache]", "0123456789ABCDEF=TooShort.unr", "814E0026E532A7FF2B90C96458785E69:DM-Stand.unr", "814E0026E532A7FF2B90C96458785E69=", Nothing}
            Assert.False(CompCadenaValida(mala))
            Assert.Equal("error", DevuelveCodigo(mala))
            Assert.Equal("error", DevuelveNombre(mala))
        Next
        ' The expected values take a name's extension from its dot, dot included; a name with no
        ' dot yields its last four characters.
        Assert.Equal({".unr", ".u", ".ua", "ADME"}, {"DM-Stand.unr", "Core.u", "Engine.ua", "README"}.Select(AddressOf ObtenerExtension))
    End Sub

    <Fact>
    Public Sub SortingByExtensionIgnoresCase()
        Dim dir As String = DirectorioNuevo()
        ' CrearDirectorio creates the folder for the extension and returns the file's path inside
        ' it. The upper-case ".UNR" lands in the same "maps" folder as ".unr".
        Assert.Equal(dir & "\maps\DM-BIG.UNR", CrearDirectorio(".UNR", dir & "\DM-BIG.UNR"))
        Assert.Equal(dir & "\system\CORE.U", CrearDirectorio(".U", dir & "\CORE.U"))
        Assert.True(Directory.Exists(Path.Combine(dir, "maps")))
    End Sub

End Class
