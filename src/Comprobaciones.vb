' File and directory existence checks that report 1 when found and 0 otherwise, plus a format
' check that accepts text only when it has at least 34 characters and "=" at index 32.
Option Strict On
Option Explicit On 

Imports System
Imports System.IO

Imports Microsoft.Win32


Module Comprobaciones

    Public Function CompExisteFichero(ByVal path As String) As Integer

        ' Dir$ returns an empty string when nothing matches, so a path with wildcards counts as
        ' present if any file matches.
        If Dir$(path) <> "" Then
            Return 1
        Else
            Return 0
        End If

    End Function

    Public Function CompExisteDirectorio(ByVal path As String) As Integer

        If Directory.Exists(path) Then
            Return 1
        Else
            Return 0
        End If

    End Function


    Public Function CompCadenaValida(ByVal cadena As String) As Boolean

        Try
            ' A null string throws here, and the empty Catch lets the function end with the
            ' Boolean default, False.
            If cadena.Length < 34 Then
                Return False
            End If

            If cadena.Substring(32, 1) <> "=" Then
                Return False
            End If

            Return True

        Catch
        End Try

    End Function
End Module
