Partial Public Class frmSeleccion
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dtgParrilla As System.Windows.Forms.DataGrid
    Friend WithEvents lblCabecera As System.Windows.Forms.Label
    Friend WithEvents btnSelTodo As System.Windows.Forms.Button
    Friend WithEvents btnDeselTodo As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dtgParrilla = New System.Windows.Forms.DataGrid
        Me.lblCabecera = New System.Windows.Forms.Label
        Me.btnSelTodo = New System.Windows.Forms.Button
        Me.btnDeselTodo = New System.Windows.Forms.Button
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        CType(Me.dtgParrilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtgParrilla
        '
        Me.dtgParrilla.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dtgParrilla.CaptionText = "Cache.ini"
        Me.dtgParrilla.DataMember = ""
        Me.dtgParrilla.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dtgParrilla.Location = New System.Drawing.Point(8, 32)
        Me.dtgParrilla.Name = "dtgParrilla"
        Me.dtgParrilla.Size = New System.Drawing.Size(520, 392)
        Me.dtgParrilla.TabIndex = 0
        '
        'lblCabecera
        '
        Me.lblCabecera.Location = New System.Drawing.Point(8, 8)
        Me.lblCabecera.Name = "lblCabecera"
        Me.lblCabecera.Size = New System.Drawing.Size(216, 16)
        Me.lblCabecera.TabIndex = 1
        Me.lblCabecera.Text = "Select the files you want:"
        '
        'btnSelTodo
        '
        Me.btnSelTodo.Location = New System.Drawing.Point(8, 432)
        Me.btnSelTodo.Name = "btnSelTodo"
        Me.btnSelTodo.Size = New System.Drawing.Size(88, 24)
        Me.btnSelTodo.TabIndex = 2
        Me.btnSelTodo.Text = "Selec All"
        '
        'btnDeselTodo
        '
        Me.btnDeselTodo.Location = New System.Drawing.Point(104, 432)
        Me.btnDeselTodo.Name = "btnDeselTodo"
        Me.btnDeselTodo.Size = New System.Drawing.Size(88, 24)
        Me.btnDeselTodo.TabIndex = 3
        Me.btnDeselTodo.Text = "Selec Nothing"
        '
        'btnAceptar
        '
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Location = New System.Drawing.Point(336, 432)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(88, 32)
        Me.btnAceptar.TabIndex = 4
        Me.btnAceptar.Text = "&Accept"
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.Location = New System.Drawing.Point(432, 432)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(88, 32)
        Me.btnCancelar.TabIndex = 5
        Me.btnCancelar.Text = "&Cancel"
        '
        'frmSeleccion
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(538, 472)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.btnDeselTodo)
        Me.Controls.Add(Me.btnSelTodo)
        Me.Controls.Add(Me.lblCabecera)
        Me.Controls.Add(Me.dtgParrilla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSeleccion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selection"
        CType(Me.dtgParrilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
