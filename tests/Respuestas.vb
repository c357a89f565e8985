' Test helpers: a fresh current directory for UTCacher.ini and Logs/, and a timer that answers the
' dialogs and message boxes that the program opens while a test waits in their modal loop.
Friend Module Ayuda

    Public ReadOnly Property CacheDePrueba As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cache")

    ' Also points Mono's registry at a temporary folder before the program first reads it.
    Public Function DirectorioNuevo() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "utcacher-" & Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(dir, "registry"))
        Directory.SetCurrentDirectory(dir)
        Return dir
    End Function

End Module

' Every modal form that opens while this lives is handed to the answer once; a message box is
' recorded in Mensajes and closed.
Friend Class Respuestas
    Implements IDisposable

    Public ReadOnly Mensajes As New List(Of String)
    Private ReadOnly respuesta As Action(Of Form)
    Private ReadOnly vistos As New HashSet(Of Form)
    Private esperas As Integer
    Private WithEvents reloj As New Timer With {.Interval = 50}

    Public Sub New(ByVal respuesta As Action(Of Form))
        Me.respuesta = respuesta
        reloj.Start()
    End Sub

    ' Only the dialog on top is answered, as a user would; one that stays open after its answer is
    ' closed after a few seconds, so the test fails instead of hanging.
    Private Sub reloj_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles reloj.Tick
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
        If f Is Nothing Then Return
        If Not vistos.Add(f) Then
            esperas += 1
            If esperas Mod 100 = 0 Then f.Close()
            Return
        End If
        Dim texto = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If texto IsNot Nothing Then
            Mensajes.Add(CStr(texto.GetValue(f)))
            f.Close()
        Else
            respuesta(f)
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        reloj.Dispose()
    End Sub

End Class
