Partial Class frmAcerca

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

    Friend WithEvents lblCabecera As System.Windows.Forms.Label
    Friend WithEvents lblAutor As System.Windows.Forms.Label
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents lblAclaracion As System.Windows.Forms.Label
    Friend WithEvents lblRetos As System.Windows.Forms.Label
    Friend WithEvents lnkWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblAliases As System.Windows.Forms.Label
    Friend WithEvents lblAlias2 As System.Windows.Forms.Label
    Friend WithEvents lnkMadWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCorreo As System.Windows.Forms.Label
    Friend WithEvents lnkCorreo As System.Windows.Forms.LinkLabel
    Friend WithEvents lblAgradecido As System.Windows.Forms.Label

    'Requerido por el Diseñador de Windows Forms
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAcerca))
        Me.lblCabecera = New System.Windows.Forms.Label
        Me.lblAutor = New System.Windows.Forms.Label
        Me.lblFecha = New System.Windows.Forms.Label
        Me.lblAclaracion = New System.Windows.Forms.Label
        Me.lblRetos = New System.Windows.Forms.Label
        Me.lnkWeb = New System.Windows.Forms.LinkLabel
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblAliases = New System.Windows.Forms.Label
        Me.lblAlias2 = New System.Windows.Forms.Label
        Me.lnkMadWeb = New System.Windows.Forms.LinkLabel
        Me.lblCorreo = New System.Windows.Forms.Label
        Me.lnkCorreo = New System.Windows.Forms.LinkLabel
        Me.lblAgradecido = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblCabecera
        '
        Me.lblCabecera.Location = New System.Drawing.Point(8, 16)
        Me.lblCabecera.Name = "lblCabecera"
        Me.lblCabecera.Size = New System.Drawing.Size(216, 24)
        Me.lblCabecera.TabIndex = 0
        Me.lblCabecera.Text = "Unreal Tournament Cacher  v1.5"
        '
        'lblAutor
        '
        Me.lblAutor.Location = New System.Drawing.Point(8, 56)
        Me.lblAutor.Name = "lblAutor"
        Me.lblAutor.Size = New System.Drawing.Size(104, 16)
        Me.lblAutor.TabIndex = 1
        Me.lblAutor.Text = "Author: NickName"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(8, 104)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(104, 16)
        Me.lblFecha.TabIndex = 2
        Me.lblFecha.Text = "Date:June 2005"
        '
        'lblAclaracion
        '
        Me.lblAclaracion.Location = New System.Drawing.Point(8, 296)
        Me.lblAclaracion.Name = "lblAclaracion"
        Me.lblAclaracion.Size = New System.Drawing.Size(184, 48)
        Me.lblAclaracion.TabIndex = 3
        Me.lblAclaracion.Text = "This is a free program and can be distribute. I'm not in charge about damage caus" & _
            "ed by it. Sorry my english. Enjoy it."
        Me.lblAclaracion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRetos
        '
        Me.lblRetos.Location = New System.Drawing.Point(8, 136)
        Me.lblRetos.Name = "lblRetos"
        Me.lblRetos.Size = New System.Drawing.Size(272, 32)
        Me.lblRetos.TabIndex = 4
        Me.lblRetos.Text = "I belong to XYZ clan. If you  want to challenge me or another  companion contact " & _
            "us in:"
        '
        'lnkWeb
        '
        Me.lnkWeb.Location = New System.Drawing.Point(8, 168)
        Me.lnkWeb.Name = "lnkWeb"
        Me.lnkWeb.Size = New System.Drawing.Size(184, 16)
        Me.lnkWeb.TabIndex = 5
        Me.lnkWeb.TabStop = True
        Me.lnkWeb.Text = "http://clan.example/"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(208, 312)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(72, 24)
        Me.btnAceptar.TabIndex = 6
        Me.btnAceptar.Text = "&Accept"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(184, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(96, 96)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'lblAliases
        '
        Me.lblAliases.Location = New System.Drawing.Point(8, 72)
        Me.lblAliases.Name = "lblAliases"
        Me.lblAliases.Size = New System.Drawing.Size(128, 16)
        Me.lblAliases.TabIndex = 8
        Me.lblAliases.Text = "Aliases: /AliasOne\"
        '
        'lblAlias2
        '
        Me.lblAlias2.Location = New System.Drawing.Point(48, 88)
        Me.lblAlias2.Name = "lblAlias2"
        Me.lblAlias2.Size = New System.Drawing.Size(104, 16)
        Me.lblAlias2.TabIndex = 9
        Me.lblAlias2.Text = "AliasTwo"
        '
        'lnkMadWeb
        '
        Me.lnkMadWeb.Location = New System.Drawing.Point(8, 184)
        Me.lnkMadWeb.Name = "lnkMadWeb"
        Me.lnkMadWeb.Size = New System.Drawing.Size(176, 16)
        Me.lnkMadWeb.TabIndex = 10
        Me.lnkMadWeb.TabStop = True
        Me.lnkMadWeb.Text = "http://friends.example/"
        '
        'lblCorreo
        '
        Me.lblCorreo.Location = New System.Drawing.Point(8, 216)
        Me.lblCorreo.Name = "lblCorreo"
        Me.lblCorreo.Size = New System.Drawing.Size(280, 16)
        Me.lblCorreo.TabIndex = 11
        Me.lblCorreo.Text = "Send me ideas and bugs to:"
        '
        'lnkCorreo
        '
        Me.lnkCorreo.Location = New System.Drawing.Point(8, 232)
        Me.lnkCorreo.Name = "lnkCorreo"
        Me.lnkCorreo.Size = New System.Drawing.Size(120, 16)
        Me.lnkCorreo.TabIndex = 12
        Me.lnkCorreo.TabStop = True
        Me.lnkCorreo.Text = "author@mail.example"
        '
        'lblAgradecido
        '
        Me.lblAgradecido.Location = New System.Drawing.Point(8, 256)
        Me.lblAgradecido.Name = "lblAgradecido"
        Me.lblAgradecido.Size = New System.Drawing.Size(264, 40)
        Me.lblAgradecido.TabIndex = 13
        Me.lblAgradecido.Text = "Gratefulness to TesterNick for his ideas and program testing."
        '
        'frmAcerca
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 360)
        Me.Controls.Add(Me.lblAgradecido)
        Me.Controls.Add(Me.lnkCorreo)
        Me.Controls.Add(Me.lblCorreo)
        Me.Controls.Add(Me.lnkMadWeb)
        Me.Controls.Add(Me.lblAlias2)
        Me.Controls.Add(Me.lblAliases)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.lnkWeb)
        Me.Controls.Add(Me.lblRetos)
        Me.Controls.Add(Me.lblAclaracion)
        Me.Controls.Add(Me.lblFecha)
        Me.Controls.Add(Me.lblAutor)
        Me.Controls.Add(Me.lblCabecera)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAcerca"
        Me.Opacity = 0.9
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About..."
        Me.ResumeLayout(False)

    End Sub

End Class
