' Builds a file-selection grid, backed by the shared table confi.tabla, from the lines of
' cache.ini. On load the table and its grid style are created first, the cache rows are added with
' every row selected, and the table is then bound to the grid through a view that blocks adding
' and deleting rows. Only the Sel check box can be edited, and the two select buttons set it on
' every row at once. Accepting leaves confi.tabla filled with the user's choices, while Cancel
' sets it to Nothing.
Option Strict Off
Option Explicit On 

Partial Public Class frmSeleccion

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The order matters: rows can only be filled once CrearTabla has added the columns, and
    ''' binding comes last so the grid shows the loaded rows.
    ''' </summary>
    Private Sub frmSeleccion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CrearTabla()
        CargaDatosCache()
        MostrarTabla()
    End Sub

    ''' <summary>
    ''' Replaces confi.tabla on every load. The style's MappingName must equal the table's
    ''' TableName, "Archivos", or the grid ignores these column styles. Each column is built in its
    ''' own Try, so one failed column does not stop the others, but a failure on Sel is swallowed
    ''' without a message.
    ''' </summary>
    Private Sub CrearTabla()
        Dim columna As DataColumn
        Dim eTextColumn As DataGridTextBoxColumn
        Dim eBoolColumn As DataGridBoolColumn

        Dim tblEstils As New DataGridTableStyle
        tblEstils.MappingName = "Archivos"
        tblEstils.BackColor = Color.White
        tblEstils.AlternatingBackColor = Color.AntiqueWhite

        eTextColumn = New DataGridTextBoxColumn
        eBoolColumn = New DataGridBoolColumn

        confi.tabla = New DataTable
        confi.tabla.TableName = "Archivos"

        '
        '   Columna sel 
        '
        Try
            columna = New DataColumn
            columna.DataType = Type.GetType("System.Boolean")
            columna.ColumnName = "Sel"
            columna.Caption = "Sel."
            ' Sel cannot be null, so every row must set it; CargaDatosCache sets it to True.
            columna.AllowDBNull = False
            columna.ReadOnly = False
            columna.Unique = False
            confi.tabla.Columns.Add(columna)

            eBoolColumn = New DataGridBoolColumn
            eBoolColumn.ReadOnly = False
            eBoolColumn.HeaderText = "Sel."
            eBoolColumn.MappingName = "Sel"
            eBoolColumn.Width = 30
            eBoolColumn.AllowNull = False
            tblEstils.GridColumnStyles.Add(eBoolColumn)
            eBoolColumn = Nothing
        Catch ex As Exception
        End Try

        '
        '  Columna nombre archivo 
        '
        Try
            columna = New DataColumn
            columna.DataType = Type.GetType("System.String")
            columna.ColumnName = "Nombre"
            columna.Caption = "Nombre"
            columna.AllowDBNull = True
            columna.ReadOnly = True
            columna.Unique = False
            confi.tabla.Columns.Add(columna)

            eTextColumn = New DataGridTextBoxColumn
            ' Disabling the cell TextBox, together with ReadOnly on the column, leaves Sel as the
            ' only editable column in the grid.
            eTextColumn.TextBox.Enabled = False
            eTextColumn.HeaderText = "Nombre archivo"
            eTextColumn.MappingName = "Nombre"
            eTextColumn.Width = 210
            tblEstils.GridColumnStyles.Add(eTextColumn)
            eTextColumn = Nothing

        Catch ex As Exception
            MessageBox.Show("Error al crear columna de nArchivo. " & ex.Message)
        End Try

        '
        '  Columna tipo
        '
        Try
            columna = New DataColumn
            columna.DataType = Type.GetType("System.String")
            columna.ColumnName = "Tipo"
            columna.Caption = "Tipo"
            columna.AllowDBNull = False
            columna.ReadOnly = True
            columna.Unique = False
            confi.tabla.Columns.Add(columna)

            eTextColumn = New DataGridTextBoxColumn
            eTextColumn.TextBox.Enabled = False
            eTextColumn.HeaderText = "Tipo"
            eTextColumn.MappingName = "Tipo"
            eTextColumn.Width = 40
            tblEstils.GridColumnStyles.Add(eTextColumn)
            eTextColumn = Nothing

        Catch ex As Exception
            MessageBox.Show("Error al crear columna Extension. " & ex.Message)
        End Try

        '
        '   Columna origen
        '
        Try
            columna = New DataColumn
            columna.DataType = Type.GetType("System.String")
            columna.ColumnName = "Origen"
            columna.Caption = "Origen"
            columna.AllowDBNull = False
            columna.ReadOnly = True
            columna.Unique = False
            confi.tabla.Columns.Add(columna)

            eTextColumn = New DataGridTextBoxColumn
            eTextColumn.TextBox.Enabled = False
            eTextColumn.HeaderText = "Nombre origen"
            eTextColumn.MappingName = "Origen"
            eTextColumn.Width = 255
            tblEstils.GridColumnStyles.Add(eTextColumn)
            eTextColumn = Nothing

        Catch ex As Exception
            MessageBox.Show("Error al crear columna Origen. " & ex.Message)
        End Try

        ' The style is registered only after all its column styles have been added.
        dtgParrilla.TableStyles.Add(tblEstils)
    End Sub

    ''' <summary>
    ''' Reads cache.ini from the folder in confi.pCache one line at a time and skips lines that fail
    ''' CompCadenaValida. Each valid line becomes a row: its code plus ".uxx" goes in Origen, its
    ''' name in Nombre, and that name's extension in Tipo. If an error occurs, rows already added
    ''' stay in the table, and the reader is closed in Finally.
    ''' </summary>
    Private Sub CargaDatosCache()
        Dim srCache As System.IO.StreamReader = Nothing
        Try
            Dim strCad As String
            Dim reg As DataRow

            ' leemos el cache y copiamos en el la relac 
            srCache = New IO.StreamReader(confi.pCache & "\cache.ini")
            ' ReadLine returns Nothing at end of file, which ends the loop; the inner check keeps
            ' that last call from adding a row.
            Do
                strCad = srCache.ReadLine

                If Not strCad Is Nothing Then
                    '   Separamos el archivo y extensión 
                    If Comprobaciones.CompCadenaValida(strCad) Then
                        reg = confi.tabla.NewRow
                        reg("Origen") = Varios.DevuelveCodigo(strCad) & ".uxx"
                        reg("Nombre") = Varios.DevuelveNombre(strCad)
                        ' "tipo" still reaches the Tipo column because DataColumnCollection falls
                        ' back to a case-insensitive name match.
                        reg("tipo") = Varios.ObtenerExtension(Varios.DevuelveNombre(strCad))
                        reg("Sel") = True
                        confi.tabla.Rows.Add(reg)
                    End If
                End If
            Loop Until strCad Is Nothing
        Catch excepcion As Exception
            MessageBox.Show(excepcion.Message)
        Finally
            If Not srCache Is Nothing Then srCache.Close()
        End Try
    End Sub


    Private Sub MostrarTabla()
        Dim dvOrigen As New DataView
        '  Carga el dataset
        Try
            dvOrigen.Table = confi.tabla
            ' With AllowNew and AllowDelete off, the grid cannot add or remove rows, so the row
            ' set stays exactly what the cache produced.
            dvOrigen.AllowNew = False
            dvOrigen.AllowDelete = False
        Catch excepcion As Exception
            MessageBox.Show(excepcion.Message)
        End Try

        '
        '  Enlaza la tabla con la parrilla
        '
        Try
            dtgParrilla.DataSource = dvOrigen
        Catch excepcion As Exception
            MessageBox.Show("Error al enlazar con la parrilla. " & excepcion.Message)
        End Try
    End Sub


    Private Sub btnSelTodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelTodo.Click
        Dim rw As DataRow
        ' Item(0) is Sel only because CrearTabla adds it first; reordering the columns would
        ' change this.
        For Each rw In confi.tabla.Rows
            rw.Item(0) = True
        Next
    End Sub

    Private Sub btnDeselTodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeselTodo.Click
        Dim rw As DataRow
        For Each rw In confi.tabla.Rows
            rw.Item(0) = False
        Next
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' confi.tabla is left as it is, so the Sel values chosen here remain available after the
        ' form closes with OK.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clearing confi.tabla discards every row and selection loaded on this form.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        'NO ha cambiao nada
        confi.tabla = Nothing
    End Sub
End Class
