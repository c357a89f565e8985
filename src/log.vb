Imports System.IO

Module log

    ''' <summary>
    ''' The name follows the current culture's date format; a pattern like "dd/MM/yyyy HH:mm:ss"
    ''' becomes "dd-MM-yyyy HH.mm.ss.log". On failure callers get "error" instead of a name.
    ''' </summary>
    Public Function SacarNombre() As String
        'Devuelve el nombre del log creado con el formato: "fecha.log"
        'estableciendo los caracteres no permitidos como los dos puntos y ...
        Try
            Dim aux As String
            aux = DateTime.Now.ToString + ".log"
            ' Slashes and colons are not allowed in file names.
            aux = aux.Replace("/", "-")
            aux = aux.Replace(":", ".")
            Return aux
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return "error"
        End Try
    End Function

    Public Function CrearLog(ByVal path As String) As Integer

        'Crea el log en la ruta especificada
        'Codigos Error: 0-> error, 1-> log creado, 2-> ya existe un log con el mismo nombre
        Try
            ' An existing log is left untouched and 2 is returned.
            If File.Exists(path) Then
                Return 2
            End If

            Dim log As FileStream = File.Create(path)
            ' The stream from Create must be closed first, or AppendText cannot open the file and
            ' 0 is returned.
            log.Close()

            Using registro As StreamWriter = File.AppendText(path)
                registro.WriteLine("FICHERO REGISTRO DE UT CACHER")
                registro.WriteLine("Fecha: " & DateTime.Now.ToString)
                registro.WriteLine()
                registro.Flush()
                registro.Close()
            End Using

        Catch ex As Exception
            Return 0
        End Try

        Return 1
    End Function

    ''' <summary>
    ''' Every failure is swallowed, so a write error never reaches the caller.
    ''' </summary>
    Public Sub AñadirLinea(ByVal mensaje As String, ByVal path As String)

        'Añade una linea de texto al site de los cache'd
        Try
            Using registro As StreamWriter = File.AppendText(path)
                registro.WriteLine()
                registro.WriteLine(mensaje)
                registro.Flush()
                registro.Close()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Totals are written as given; nothing checks that copied plus errors equals total.
    ''' </summary>
    Public Sub CerrarLog(ByVal path As String, ByVal total As Integer, ByVal copiados As Integer, ByVal errores As Integer)
        'Cierra el fichero Log añadiendo la informacion del total de elementos cache'd
        Try
            Using registro As StreamWriter = File.AppendText(path)
                registro.WriteLine()
                registro.WriteLine("--------------------------------------------------------------------")
                registro.WriteLine("TOTAL:     " & total.ToString)
                registro.WriteLine("Copied:    " & copiados.ToString)
                registro.WriteLine("Errors:    " & errores.ToString)
                registro.Flush()
                registro.Close()
            End Using
        Catch ex As Exception

        End Try
    End Sub

End Module
