<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguracion
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents chkCrearLog As System.Windows.Forms.CheckBox
    Public WithEvents chkSobreescribir As System.Windows.Forms.CheckBox
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Public WithEvents grpOpciones As System.Windows.Forms.GroupBox
    Friend WithEvents grpDirectorios As System.Windows.Forms.GroupBox
    Public WithEvents chkCrearSubdirectorios As System.Windows.Forms.CheckBox
    Friend WithEvents fbdBuscadorDirectorios As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtCache As System.Windows.Forms.TextBox
    Friend WithEvents btnExaDestino As System.Windows.Forms.Button
    Friend WithEvents lblDestino As System.Windows.Forms.Label
    Friend WithEvents txtDestino As System.Windows.Forms.TextBox
    Friend WithEvents lblCache As System.Windows.Forms.Label
    Friend WithEvents btnExaCache As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpOpciones = New System.Windows.Forms.GroupBox
        Me.chkCrearLog = New System.Windows.Forms.CheckBox
        Me.chkCrearSubdirectorios = New System.Windows.Forms.CheckBox
        Me.chkSobreescribir = New System.Windows.Forms.CheckBox
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.grpDirectorios = New System.Windows.Forms.GroupBox
        Me.btnExaDestino = New System.Windows.Forms.Button
        Me.btnExaCache = New System.Windows.Forms.Button
        Me.lblDestino = New System.Windows.Forms.Label
        Me.txtDestino = New System.Windows.Forms.TextBox
        Me.lblCache = New System.Windows.Forms.Label
        Me.txtCache = New System.Windows.Forms.TextBox
        Me.fbdBuscadorDirectorios = New System.Windows.Forms.FolderBrowserDialog
        Me.grpOpciones.SuspendLayout()
        Me.grpDirectorios.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpOpciones
        '
        Me.grpOpciones.BackColor = System.Drawing.SystemColors.Control
        Me.grpOpciones.Controls.Add(Me.chkCrearLog)
        Me.grpOpciones.Controls.Add(Me.chkCrearSubdirectorios)
        Me.grpOpciones.Controls.Add(Me.chkSobreescribir)
        Me.grpOpciones.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpOpciones.Location = New System.Drawing.Point(8, 16)
        Me.grpOpciones.Name = "grpOpciones"
        Me.grpOpciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpOpciones.Size = New System.Drawing.Size(352, 96)
        Me.grpOpciones.TabIndex = 7
        Me.grpOpciones.TabStop = False
        Me.grpOpciones.Text = "Options"
        '
        'chkCrearLog
        '
        Me.chkCrearLog.BackColor = System.Drawing.SystemColors.Control
        Me.chkCrearLog.Checked = True
        Me.chkCrearLog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCrearLog.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCrearLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCrearLog.Location = New System.Drawing.Point(8, 64)
        Me.chkCrearLog.Name = "chkCrearLog"
        Me.chkCrearLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCrearLog.Size = New System.Drawing.Size(208, 17)
        Me.chkCrearLog.TabIndex = 9
        Me.chkCrearLog.Text = "Create log file."
        '
        'chkCrearSubdirectorios
        '
        Me.chkCrearSubdirectorios.BackColor = System.Drawing.SystemColors.Control
        Me.chkCrearSubdirectorios.Checked = True
        Me.chkCrearSubdirectorios.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCrearSubdirectorios.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCrearSubdirectorios.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCrearSubdirectorios.Location = New System.Drawing.Point(8, 40)
        Me.chkCrearSubdirectorios.Name = "chkCrearSubdirectorios"
        Me.chkCrearSubdirectorios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCrearSubdirectorios.Size = New System.Drawing.Size(328, 17)
        Me.chkCrearSubdirectorios.TabIndex = 8
        Me.chkCrearSubdirectorios.Text = "Create subdirectories ( Textures, System, Maps, Sounds...)."
        '
        'chkSobreescribir
        '
        Me.chkSobreescribir.BackColor = System.Drawing.SystemColors.Control
        Me.chkSobreescribir.Checked = True
        Me.chkSobreescribir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSobreescribir.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSobreescribir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSobreescribir.Location = New System.Drawing.Point(8, 16)
        Me.chkSobreescribir.Name = "chkSobreescribir"
        Me.chkSobreescribir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSobreescribir.Size = New System.Drawing.Size(232, 17)
        Me.chkSobreescribir.TabIndex = 7
        Me.chkSobreescribir.Text = "Overwrite existing files."
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(192, 256)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(72, 24)
        Me.btnAceptar.TabIndex = 8
        Me.btnAceptar.Text = "&Accept"
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(288, 256)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(64, 24)
        Me.btnCancelar.TabIndex = 9
        Me.btnCancelar.Text = "&Cancel"
        '
        'grpDirectorios
        '
        Me.grpDirectorios.Controls.Add(Me.btnExaDestino)
        Me.grpDirectorios.Controls.Add(Me.btnExaCache)
        Me.grpDirectorios.Controls.Add(Me.lblDestino)
        Me.grpDirectorios.Controls.Add(Me.txtDestino)
        Me.grpDirectorios.Controls.Add(Me.lblCache)
        Me.grpDirectorios.Controls.Add(Me.txtCache)
        Me.grpDirectorios.Location = New System.Drawing.Point(8, 120)
        Me.grpDirectorios.Name = "grpDirectorios"
        Me.grpDirectorios.Size = New System.Drawing.Size(352, 120)
        Me.grpDirectorios.TabIndex = 10
        Me.grpDirectorios.TabStop = False
        Me.grpDirectorios.Text = "Directories"
        '
        'btnExaDestino
        '
        Me.btnExaDestino.Location = New System.Drawing.Point(280, 88)
        Me.btnExaDestino.Name = "btnExaDestino"
        Me.btnExaDestino.Size = New System.Drawing.Size(64, 24)
        Me.btnExaDestino.TabIndex = 5
        Me.btnExaDestino.Text = "Search"
        '
        'btnExaCache
        '
        Me.btnExaCache.Location = New System.Drawing.Point(280, 40)
        Me.btnExaCache.Name = "btnExaCache"
        Me.btnExaCache.Size = New System.Drawing.Size(64, 24)
        Me.btnExaCache.TabIndex = 4
        Me.btnExaCache.Text = "Search"
        '
        'lblDestino
        '
        Me.lblDestino.Location = New System.Drawing.Point(8, 72)
        Me.lblDestino.Name = "lblDestino"
        Me.lblDestino.Size = New System.Drawing.Size(112, 16)
        Me.lblDestino.TabIndex = 3
        Me.lblDestino.Text = "Destiny directory:"
        '
        'txtDestino
        '
        Me.txtDestino.Location = New System.Drawing.Point(8, 88)
        Me.txtDestino.Name = "txtDestino"
        Me.txtDestino.Size = New System.Drawing.Size(264, 20)
        Me.txtDestino.TabIndex = 2
        Me.txtDestino.Text = ""
        '
        'lblCache
        '
        Me.lblCache.Location = New System.Drawing.Point(8, 24)
        Me.lblCache.Name = "lblCache"
        Me.lblCache.Size = New System.Drawing.Size(112, 16)
        Me.lblCache.TabIndex = 1
        Me.lblCache.Text = "Cache directory:"
        '
        'txtCache
        '
        Me.txtCache.Location = New System.Drawing.Point(8, 40)
        Me.txtCache.Name = "txtCache"
        Me.txtCache.Size = New System.Drawing.Size(264, 20)
        Me.txtCache.TabIndex = 0
        Me.txtCache.Text = ""
        '
        'frmConfiguracion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(368, 296)
        Me.Controls.Add(Me.grpDirectorios)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.grpOpciones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmConfiguracion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration"
        Me.grpOpciones.ResumeLayout(False)
        Me.grpDirectorios.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
