' Holds the program settings in public module fields and stores them as KEY=value lines in
' UTCacher.ini in the current working directory. CreaFicheroConf writes a default file based on
' the Unreal Tournament folder found in the registry. CargarConfiguracion reads the file back into
' the fields, and GuardarConfiguracion rewrites the file from those fields in the same layout.
' Loading sets only the keys it finds, so any field whose key is absent keeps its earlier value.
Option Strict On
Option Explicit On 

Imports Microsoft.Win32
Imports System
Imports System.IO

Module confi

    Public tabla As System.Data.DataTable
    Public tResumen As System.Data.DataTable
    ''' <summary>
    ''' Each flag is stored in the file as "1" for True and "0" for False.
    ''' </summary>
    Public pOverwrite, pSubdirectorios, pLog, pResumen, pEliminar As Boolean
    Public pIdioma, pCache, pDestino As String

    Public Sub CreaFicheroConf()

        Dim clave, path As String
        Dim fs As FileStream

        ' The path follows the process working directory, not the executable's folder.
        path = Directory.GetCurrentDirectory + "\UTCacher.ini"

        Try
            ' If the key is missing, r is Nothing and GetValue throws, so the inner Catch falls
            ' back to the default folder.
            Dim r As RegistryKey = Registry.LocalMachine.OpenSubKey _
                                    ("SOFTWARE\Unreal Technology\Installed Apps\UnrealTournament", False)


            Try
                clave = CStr(r.GetValue("Folder"))
            Catch ex As Exception
                clave = "C:\UnrealTournament"
            End Try
            If Not r Is Nothing Then r.Close()

            ' Create empties any existing file, so after the appends it holds only these lines.
            fs = File.Create(path)
            fs.Close()

            Dim output As StreamWriter = File.AppendText(path)

            output.WriteLine("[UTCACHER CONFIGURATION]")
            output.WriteLine()

            output.WriteLine("OVERWRITE=1")
            output.WriteLine("SUBDIRECTORIES=1")
            output.WriteLine("LOG=1")
            output.WriteLine("SUMMARY=1")
            output.WriteLine("DELETECACHE=0")
            output.WriteLine("LANG=ESP")
            ' For a folder of C:\UnrealTournament this writes CACHE=C:\UnrealTournament\cache.
            output.WriteLine("CACHE=" + clave + "\cache")
            output.WriteLine("DESTINATION=" + clave)

            output.Flush()
            output.Close()

        Catch ex As Exception
            MessageBox.Show("Error creating the UT Cacher Configuration file.")
        End Try
    End Sub

    Public Sub CargarConfiguracion()

        Dim line As String
        Const equal As Char = "="c
        Dim parse() As String
        Dim path As String

        path = Directory.GetCurrentDirectory + "\UTCacher.ini"

        ' The file must already exist, because a missing file makes this constructor throw outside
        ' the Try.
        Dim fileIn As StreamReader = New StreamReader(path)

        Do
            Try
                ' At end of file ReadLine returns Nothing and Split throws, which the Catch
                ' absorbs before the loop test stops. A known key with no "=" also throws on
                ' parse(1) and is skipped. The header and blank lines fall to Case Else. Keys are
                ' trimmed but values are not, so "OVERWRITE= 1" reads as False.
                line = fileIn.ReadLine
                ' Only the first "=" splits the line, so a value that holds "=" stays whole.
                parse = line.Split(New Char() {equal}, 2)

                Select Case (parse(0).Trim)
                    Case "OVERWRITE"
                        ' Any value other than exactly "1", including an empty one, gives False.
                        If parse(1) = "1" Then
                            pOverwrite = True
                        Else
                            pOverwrite = False
                        End If

                    Case "SUBDIRECTORIES"
                        If parse(1) = "1" Then
                            pSubdirectorios = True
                        Else
                            pSubdirectorios = False
                        End If

                    Case "LOG"
                        If parse(1) = "1" Then
                            pLog = True
                        Else
                            pLog = False
                        End If

                    Case "SUMMARY"
                        If parse(1) = "1" Then
                            pResumen = True
                        Else
                            pResumen = False
                        End If

                    Case "DELETECACHE"
                        If parse(1) = "1" Then
                            pEliminar = True
                        Else
                            pEliminar = False
                        End If

                    Case "LANG"
                        pIdioma = parse(1)

                    Case "CACHE"
                        pCache = parse(1)

                    Case "DESTINATION"
                        pDestino = parse(1)

                    Case Else
                        ' we have an invalid line.
                End Select

            Catch ex As Exception
                ' we are at the end of the file
            End Try
        Loop While Not line Is Nothing

        fileIn.Close()

    End Sub

    Public Sub GuardarConfiguracion()

        Dim key As RegistryKey
        Dim path As String
        Dim fs As FileStream

        key = Registry.LocalMachine.OpenSubKey _
                    ("SOFTWARE\Unreal Technology\Installed Apps\UnrealTournament", False)
        If Not key Is Nothing Then key.Close()

        Try


            path = Directory.GetCurrentDirectory + "\UTCacher.ini"

            ' Deleting and then creating leaves an empty file for the appends below.
            If File.Exists(path) Then
                File.Delete(path)
            End If


            fs = File.Create(path)
            fs.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message + "  |  Please report the Exception to author@mail.example. Thanks")
        End Try

        ' This block still runs if the previous one failed, and it writes to the same path.
        Try

            Dim output As StreamWriter = File.AppendText(path)

            output.WriteLine("[UTCACHER CONFIGURATION]")
            output.WriteLine()

            ' The lines are written in the same format that CargarConfiguracion parses, so a save
            ' followed by a load restores the fields.
            If pOverwrite = True Then
                output.WriteLine("OVERWRITE=1")
            Else
                output.WriteLine("OVERWRITE=0")
            End If

            If pSubdirectorios = True Then
                output.WriteLine("SUBDIRECTORIES=1")
            Else
                output.WriteLine("SUBDIRECTORIES=0")
            End If

            If pLog = True Then
                output.WriteLine("LOG=1")
            Else
                output.WriteLine("LOG=0")
            End If

            If pResumen = True Then
                output.WriteLine("SUMMARY=1")
            Else
                output.WriteLine("SUMMARY=0")
            End If

            If pEliminar = True Then
                output.WriteLine("DELETECACHE=1")
            Else
                output.WriteLine("DELETECACHE=0")
            End If

            ' A field that was never set is concatenated as an empty string and written as, for
            ' example, "LANG=".
            output.WriteLine("LANG=" + pIdioma)
            output.WriteLine("CACHE=" + pCache)
            output.WriteLine("DESTINATION=" + pDestino)

            output.Flush()
            output.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message + "  |  Please report the Exception to author@mail.example. Thanks")
        End Try

    End Sub

End Module
