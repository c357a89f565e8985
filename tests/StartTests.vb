Imports Microsoft.Win32

Public Class StartTests

    ''' <summary>
    ''' The first start reads the "Folder" value of this key to find the game folder.
    ''' </summary>
    Private Const Clave As String = "SOFTWARE\Unreal Technology\Installed Apps\UnrealTournament"

    Private Shared Sub ComprobarPrimerInicio(ByVal carpeta As String)
        Using frm As New frmPrincipal()
            frm.Show()
            ' With no UTCacher.ini yet, the first start writes these defaults, and CACHE is the
            ' game folder plus "\cache".
            Assert.Equal({"[UTCACHER CONFIGURATION]", "", "OVERWRITE=1", "SUBDIRECTORIES=1", "LOG=1", "SUMMARY=1",
                          "DELETECACHE=0", "LANG=ESP", "CACHE=" & carpeta & "\cache", "DESTINATION=" & carpeta},
                         File.ReadAllLines("UTCacher.ini"))
            Assert.Equal(carpeta & "\cache", frm.txtPathCache.Text)
            Assert.Equal(carpeta, frm.txtPathDest.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FirstStartWritesTheDefaultsAndFillsThePathBoxes()
        DirectorioNuevo()
        ' Under Mono this key goes into the temporary registry that DirectorioNuevo pointed to.
        Registry.LocalMachine.CreateSubKey(Clave).SetValue("Folder", "D:\Games\UT")
        Try
            ComprobarPrimerInicio("D:\Games\UT")
        Finally
            Registry.LocalMachine.DeleteSubKeyTree(Clave)
        End Try

        DirectorioNuevo()
        ' Without the key, the game folder falls back to C:\UnrealTournament.
        ComprobarPrimerInicio("C:\UnrealTournament")
    End Sub

End Class
