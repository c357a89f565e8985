''' <summary>
''' Splits a packed string into a 32-character code and a name, takes a short extension off a file
''' path, and copies files. CopiarFichero reads the extension from the destination path. When
''' confi.pSubdirectorios is set, it sends that path through CrearDirectorio, which places the file
''' in a subfolder picked by the extension. It then copies the file, or overwrites or keeps an
''' existing one according to confi.pOverwrite, and returns a numeric status.
''' </summary>
Module Varios
    Public Function DevuelveCodigo(ByVal cadena As String) As String
        If CompCadenaValida(cadena) Then
            cadena = cadena.Substring(0, 32)
            Return cadena
        End If
        Return "error"
    End Function
    Public Function DevuelveNombre(ByVal cadena As String) As String
        If CompCadenaValida(cadena) Then
            ' Starting at index 33 skips the 32-character code and one separator character at
            ' index 32, so a 40-character string yields its last 7 characters.
            cadena = cadena.Substring(33)
            Return cadena
        End If
        Return "error"
    End Function
    Public Function ObtenerExtension(ByVal cadena As String) As String
        ' Looks for a dot two, then three, places from the end, otherwise takes the last four
        ' characters: "f.u" gives ".u", "f.ua" gives ".ua", "f.int" gives ".int". Inputs shorter
        ' than the position being tested throw ArgumentOutOfRangeException.
        If cadena.Substring(cadena.Length - 2, 1) = "." Then
            Return cadena.Substring(cadena.Length - 2)
        ElseIf cadena.Substring(cadena.Length - 3, 1) = "." Then
            Return cadena.Substring(cadena.Length - 3)
        Else
            Return cadena.Substring(cadena.Length - 4)
        End If
    End Function

    Public Function CrearDirectorio(ByVal extension As String, ByVal destino As String) As String
        Dim cont As Integer = 0
        Do
            cont += 1
        Loop Until destino.Substring(destino.Length - cont, 1) = "\"
        Dim finDestino As String = destino.Substring(0, destino.Length - cont)
        Try
            ' Lowercasing lets ".UNR" match ".unr". Each branch creates the folder under the
            ' destination's parent if it is missing, then appends the folder and file name.
            Select Case extension.ToLower()
                Case ".unr"
                    If CompExisteDirectorio(finDestino + "\maps") = False Then
                        MkDir(finDestino + "\maps")
                    End If
                    finDestino += ("\maps\" + destino.Substring(destino.Length - cont + 1))
                Case ".umx"
                    If CompExisteDirectorio(finDestino + "\music") = False Then
                        MkDir(finDestino + "\music")
                    End If
                    finDestino += ("\music\" + destino.Substring(destino.Length - cont + 1))
                Case ".uax"
                    If CompExisteDirectorio(finDestino + "\sounds") = False Then
                        MkDir(finDestino + "\sounds")
                    End If
                    finDestino += ("\sounds\" + destino.Substring(destino.Length - cont + 1))
                Case ".utx"
                    If CompExisteDirectorio(finDestino + "\textures") = False Then
                        MkDir(finDestino + "\textures")
                    End If
                    finDestino += ("\textures\" + destino.Substring(destino.Length - cont + 1))
                Case ".exe", ".dem", ".est", ".int", ".u", ".ua", ".unn", ".ini"
                    If CompExisteDirectorio(finDestino + "\system") = False Then
                        MkDir(finDestino + "\system")
                    End If
                    finDestino += ("\system\" + destino.Substring(destino.Length - cont + 1))
                Case Else
                    If CompExisteDirectorio(finDestino + "\Others") = False Then
                        MkDir(finDestino + "\Others")
                    End If
                    finDestino += ("\Others\" + destino.Substring(destino.Length - cont + 1))
            End Select
        Catch ex As Exception
            ' After an error, the path built so far is returned, which may lack the subfolder or
            ' file name.
            MessageBox.Show(ex.Message)
        End Try
        Return finDestino
    End Function

    Public Function CopiarFichero(ByVal origen As String, ByVal destino As String) As Integer
        'Devuelve:
        '0  ->  Se ha producido alguna excepcion controlada
        '1  ->  Se ha copiado con exito el fichero
        '2  ->  El fichero origen no existe
        '3  ->  El fichero destino se ha reemplazado por el origen
        '4  ->  El fichero destino ya existe - Se conserva el destino
        Try
            Dim extension As String = ObtenerExtension(destino)
            If System.IO.File.Exists(origen) = True Then
                If confi.pSubdirectorios Then
                    destino = CrearDirectorio(extension, destino)
                End If
                ' Existence is tested after rerouting, so it checks the subfolder path.
                If System.IO.File.Exists(destino) Then
                    If confi.pOverwrite = True Then
                        ' The delete comes first because File.Copy without its overwrite argument
                        ' throws when the target exists.
                        System.IO.File.Delete(destino)
                        System.IO.File.Copy(origen, destino)
                        Return 3
                    Else
                        Return 4
                    End If
                Else
                    System.IO.File.Copy(origen, destino)
                End If
            Else
                Return 2
            End If
        Catch ex As Exception
            ' Any exception, including ones from ObtenerExtension or CrearDirectorio, becomes
            ' status 0.
            Return 0
        End Try
        ' Reached only after the copy into a new destination.
        Return 1
    End Function

End Module
