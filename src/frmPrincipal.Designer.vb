Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents picLogo As System.Windows.Forms.PictureBox
    Public WithEvents btnAcerca As System.Windows.Forms.Button
    Public WithEvents btnAyuda As System.Windows.Forms.Button
    Public WithEvents btnSalir As System.Windows.Forms.Button
    Public WithEvents btnEmpezar As System.Windows.Forms.Button
    Public WithEvents btnBuscarDest As System.Windows.Forms.Button
    Public WithEvents txtPathDest As System.Windows.Forms.TextBox
    Public WithEvents btnBuscarCache As System.Windows.Forms.Button
    Public WithEvents txtPathCache As System.Windows.Forms.TextBox
    Public WithEvents lblPathDest As System.Windows.Forms.Label
    Public WithEvents lblInst1 As System.Windows.Forms.Label
    Friend WithEvents lblIntro As System.Windows.Forms.Label
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents fbdBuscadorDirectorios As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents pbrBarraProgreso As System.Windows.Forms.ProgressBar
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents mnuArchivo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSalir As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHerra As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConf As System.Windows.Forms.MenuItem
    Friend WithEvents MenuPrincipal As System.Windows.Forms.MainMenu
    Friend WithEvents stsBarraEstado As System.Windows.Forms.StatusBar
    Friend WithEvents stsPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stsPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents mnuAyuda As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAcerca As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSeparator1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEsp As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrincipal))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.btnAcerca = New System.Windows.Forms.Button()
        Me.btnAyuda = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnEmpezar = New System.Windows.Forms.Button()
        Me.btnBuscarDest = New System.Windows.Forms.Button()
        Me.txtPathDest = New System.Windows.Forms.TextBox()
        Me.btnBuscarCache = New System.Windows.Forms.Button()
        Me.txtPathCache = New System.Windows.Forms.TextBox()
        Me.lblPathDest = New System.Windows.Forms.Label()
        Me.lblInst1 = New System.Windows.Forms.Label()
        Me.lblIntro = New System.Windows.Forms.Label()
        Me.pbrBarraProgreso = New System.Windows.Forms.ProgressBar()
        Me.fbdBuscadorDirectorios = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.MenuPrincipal = New System.Windows.Forms.MainMenu()
        Me.mnuArchivo = New System.Windows.Forms.MenuItem()
        Me.mnuSalir = New System.Windows.Forms.MenuItem()
        Me.mnuHerra = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuEsp = New System.Windows.Forms.MenuItem()
        Me.mnuSeparator1 = New System.Windows.Forms.MenuItem()
        Me.mnuConf = New System.Windows.Forms.MenuItem()
        Me.mnuAyuda = New System.Windows.Forms.MenuItem()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.mnuAcerca = New System.Windows.Forms.MenuItem()
        Me.stsBarraEstado = New System.Windows.Forms.StatusBar()
        Me.stsPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.stsPanel2 = New System.Windows.Forms.StatusBarPanel()
        CType(Me.stsPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stsPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.SystemColors.Control
        Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.picLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(256, 8)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picLogo.Size = New System.Drawing.Size(104, 96)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 14
        Me.picLogo.TabStop = False
        '
        'btnAcerca
        '
        Me.btnAcerca.BackColor = System.Drawing.SystemColors.Control
        Me.btnAcerca.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAcerca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAcerca.Location = New System.Drawing.Point(176, 16)
        Me.btnAcerca.Name = "btnAcerca"
        Me.btnAcerca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAcerca.Size = New System.Drawing.Size(73, 32)
        Me.btnAcerca.TabIndex = 13
        Me.btnAcerca.Text = "&About ..."
        '
        'btnAyuda
        '
        Me.btnAyuda.BackColor = System.Drawing.SystemColors.Control
        Me.btnAyuda.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAyuda.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAyuda.Location = New System.Drawing.Point(176, 64)
        Me.btnAyuda.Name = "btnAyuda"
        Me.btnAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAyuda.Size = New System.Drawing.Size(73, 32)
        Me.btnAyuda.TabIndex = 12
        Me.btnAyuda.Text = "&Help"
        '
        'btnSalir
        '
        Me.btnSalir.BackColor = System.Drawing.SystemColors.Control
        Me.btnSalir.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSalir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSalir.Location = New System.Drawing.Point(288, 240)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSalir.Size = New System.Drawing.Size(73, 25)
        Me.btnSalir.TabIndex = 11
        Me.btnSalir.Text = "&Exit"
        '
        'btnEmpezar
        '
        Me.btnEmpezar.BackColor = System.Drawing.SystemColors.Control
        Me.btnEmpezar.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEmpezar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEmpezar.Location = New System.Drawing.Point(208, 240)
        Me.btnEmpezar.Name = "btnEmpezar"
        Me.btnEmpezar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEmpezar.Size = New System.Drawing.Size(73, 25)
        Me.btnEmpezar.TabIndex = 10
        Me.btnEmpezar.Text = "&START"
        '
        'btnBuscarDest
        '
        Me.btnBuscarDest.BackColor = System.Drawing.SystemColors.Control
        Me.btnBuscarDest.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnBuscarDest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBuscarDest.Location = New System.Drawing.Point(288, 200)
        Me.btnBuscarDest.Name = "btnBuscarDest"
        Me.btnBuscarDest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBuscarDest.Size = New System.Drawing.Size(73, 25)
        Me.btnBuscarDest.TabIndex = 5
        Me.btnBuscarDest.Text = "Search"
        '
        'txtPathDest
        '
        Me.txtPathDest.AcceptsReturn = True
        Me.txtPathDest.AutoSize = False
        Me.txtPathDest.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathDest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathDest.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathDest.Location = New System.Drawing.Point(8, 200)
        Me.txtPathDest.MaxLength = 0
        Me.txtPathDest.Name = "txtPathDest"
        Me.txtPathDest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathDest.Size = New System.Drawing.Size(265, 19)
        Me.txtPathDest.TabIndex = 4
        Me.txtPathDest.Text = "C:\Unreal tournament"
        '
        'btnBuscarCache
        '
        Me.btnBuscarCache.BackColor = System.Drawing.SystemColors.Control
        Me.btnBuscarCache.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnBuscarCache.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBuscarCache.Location = New System.Drawing.Point(288, 136)
        Me.btnBuscarCache.Name = "btnBuscarCache"
        Me.btnBuscarCache.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBuscarCache.Size = New System.Drawing.Size(73, 25)
        Me.btnBuscarCache.TabIndex = 2
        Me.btnBuscarCache.Text = "Search"
        '
        'txtPathCache
        '
        Me.txtPathCache.AcceptsReturn = True
        Me.txtPathCache.AutoSize = False
        Me.txtPathCache.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathCache.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathCache.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathCache.Location = New System.Drawing.Point(8, 136)
        Me.txtPathCache.MaxLength = 0
        Me.txtPathCache.Name = "txtPathCache"
        Me.txtPathCache.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathCache.Size = New System.Drawing.Size(265, 19)
        Me.txtPathCache.TabIndex = 1
        Me.txtPathCache.Text = "C:\Unreal tournament\Cache"
        '
        'lblPathDest
        '
        Me.lblPathDest.BackColor = System.Drawing.SystemColors.Control
        Me.lblPathDest.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPathDest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPathDest.Location = New System.Drawing.Point(8, 176)
        Me.lblPathDest.Name = "lblPathDest"
        Me.lblPathDest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPathDest.Size = New System.Drawing.Size(353, 17)
        Me.lblPathDest.TabIndex = 3
        Me.lblPathDest.Text = "Inserte the destiny path:"
        '
        'lblInst1
        '
        Me.lblInst1.BackColor = System.Drawing.SystemColors.Control
        Me.lblInst1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInst1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInst1.Location = New System.Drawing.Point(8, 112)
        Me.lblInst1.Name = "lblInst1"
        Me.lblInst1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInst1.Size = New System.Drawing.Size(353, 17)
        Me.lblInst1.TabIndex = 0
        Me.lblInst1.Text = "Insert the Unreal Tournament cache path:"
        '
        'lblIntro
        '
        Me.lblIntro.Location = New System.Drawing.Point(8, 16)
        Me.lblIntro.Name = "lblIntro"
        Me.lblIntro.Size = New System.Drawing.Size(152, 88)
        Me.lblIntro.TabIndex = 15
        Me.lblIntro.Text = "Program for extract automatically the files from Unreal Tournament 99 cache direc" & _
        "tory."
        Me.lblIntro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbrBarraProgreso
        '
        Me.pbrBarraProgreso.Location = New System.Drawing.Point(8, 280)
        Me.pbrBarraProgreso.Name = "pbrBarraProgreso"
        Me.pbrBarraProgreso.Size = New System.Drawing.Size(352, 24)
        Me.pbrBarraProgreso.Step = 1
        Me.pbrBarraProgreso.TabIndex = 16
        '
        'fbdBuscadorDirectorios
        '
        Me.fbdBuscadorDirectorios.Description = "Selecciona un directorio."
        Me.fbdBuscadorDirectorios.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.fbdBuscadorDirectorios.SelectedPath = "C:\"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(8, 256)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(192, 16)
        Me.lblEstado.TabIndex = 17
        '
        'MenuPrincipal
        '
        Me.MenuPrincipal.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuArchivo, Me.mnuHerra, Me.mnuAyuda})
        '
        'mnuArchivo
        '
        Me.mnuArchivo.Index = 0
        Me.mnuArchivo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSalir})
        Me.mnuArchivo.Text = "&File"
        '
        'mnuSalir
        '
        Me.mnuSalir.Index = 0
        Me.mnuSalir.Text = "&Exit"
        '
        'mnuHerra
        '
        Me.mnuHerra.Index = 1
        Me.mnuHerra.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.mnuSeparator1, Me.mnuConf})
        Me.mnuHerra.Text = "&Tools"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEsp})
        Me.MenuItem1.Text = "&Language"
        '
        'mnuEsp
        '
        Me.mnuEsp.DefaultItem = True
        Me.mnuEsp.Index = 0
        Me.mnuEsp.MergeType = System.Windows.Forms.MenuMerge.MergeItems
        Me.mnuEsp.Shortcut = System.Windows.Forms.Shortcut.F10
        Me.mnuEsp.Text = "English"
        '
        'mnuSeparator1
        '
        Me.mnuSeparator1.Index = 1
        Me.mnuSeparator1.Text = "-"
        '
        'mnuConf
        '
        Me.mnuConf.Index = 2
        Me.mnuConf.Text = "&Configuration"
        '
        'mnuAyuda
        '
        Me.mnuAyuda.Index = 2
        Me.mnuAyuda.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp, Me.mnuAcerca})
        Me.mnuAyuda.Text = "&Help"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 0
        Me.mnuHelp.Text = "&Help"
        '
        'mnuAcerca
        '
        Me.mnuAcerca.Index = 1
        Me.mnuAcerca.Text = "About..."
        '
        'stsBarraEstado
        '
        Me.stsBarraEstado.Location = New System.Drawing.Point(0, 307)
        Me.stsBarraEstado.Name = "stsBarraEstado"
        Me.stsBarraEstado.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.stsPanel1, Me.stsPanel2})
        Me.stsBarraEstado.ShowPanels = True
        Me.stsBarraEstado.Size = New System.Drawing.Size(368, 24)
        Me.stsBarraEstado.SizingGrip = False
        Me.stsBarraEstado.TabIndex = 18
        Me.stsBarraEstado.Text = "StatusBar1"
        '
        'stsPanel1
        '
        Me.stsPanel1.Width = 320
        '
        'stsPanel2
        '
        Me.stsPanel2.Width = 50
        '
        'frmPrincipal
        '
        Me.AcceptButton = Me.btnEmpezar
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(368, 331)
        Me.Controls.Add(Me.stsBarraEstado)
        Me.Controls.Add(Me.lblEstado)
        Me.Controls.Add(Me.pbrBarraProgreso)
        Me.Controls.Add(Me.lblIntro)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.btnAcerca)
        Me.Controls.Add(Me.btnAyuda)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnEmpezar)
        Me.Controls.Add(Me.btnBuscarDest)
        Me.Controls.Add(Me.txtPathDest)
        Me.Controls.Add(Me.txtPathCache)
        Me.Controls.Add(Me.btnBuscarCache)
        Me.Controls.Add(Me.lblPathDest)
        Me.Controls.Add(Me.lblInst1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MaximizeBox = False
        Me.Menu = Me.MenuPrincipal
        Me.Name = "frmPrincipal"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unreal Tournament Cacher v1.5"
        CType(Me.stsPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stsPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
