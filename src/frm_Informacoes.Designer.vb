<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Informacoes
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents lbl_NomeLicenca As System.Windows.Forms.Label
	Public WithEvents lbl_RegistroLicenca As System.Windows.Forms.Label
	Public WithEvents fra_Licenca As System.Windows.Forms.GroupBox
	Public WithEvents cmd_fechar As System.Windows.Forms.Button
	Public WithEvents lbl_RegistroINPI As System.Windows.Forms.Label
	Public WithEvents lbl_Copyright As System.Windows.Forms.Label
	Public WithEvents lbl_Revisao As System.Windows.Forms.Label
	Public WithEvents lbl_Descricao As System.Windows.Forms.Label
	Public WithEvents lbl_Versao As System.Windows.Forms.Label
	Public WithEvents lbl_Whatsapp As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Informacoes))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_fechar = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.fra_Licenca = New System.Windows.Forms.GroupBox()
        Me.lbl_NomeLicenca = New System.Windows.Forms.Label()
        Me.lbl_RegistroLicenca = New System.Windows.Forms.Label()
        Me.lbl_RegistroINPI = New System.Windows.Forms.Label()
        Me.lbl_Copyright = New System.Windows.Forms.Label()
        Me.lbl_Revisao = New System.Windows.Forms.Label()
        Me.lbl_Descricao = New System.Windows.Forms.Label()
        Me.lbl_Versao = New System.Windows.Forms.Label()
        Me.lbl_Whatsapp = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnk_site = New System.Windows.Forms.LinkLabel()
        Me.lnk_email = New System.Windows.Forms.LinkLabel()
        Me.lbl_site = New System.Windows.Forms.Label()
        Me.lbl_email = New System.Windows.Forms.Label()
        Me.lnk_whatsapp = New System.Windows.Forms.LinkLabel()
        Me.fra_Licenca.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmd_fechar
        '
        Me.cmd_fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_fechar.Location = New System.Drawing.Point(256, 384)
        Me.cmd_fechar.Name = "cmd_fechar"
        Me.cmd_fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_fechar.Size = New System.Drawing.Size(81, 22)
        Me.cmd_fechar.TabIndex = 10
        Me.cmd_fechar.Text = "&Fechar"
        Me.ToolTip1.SetToolTip(Me.cmd_fechar, "Fecha janela de informações")
        Me.cmd_fechar.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.MenuText
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 300)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(370, 4)
        Me.Frame1.TabIndex = 11
        Me.Frame1.TabStop = False
        '
        'fra_Licenca
        '
        Me.fra_Licenca.BackColor = System.Drawing.SystemColors.HighlightText
        Me.fra_Licenca.Controls.Add(Me.lbl_NomeLicenca)
        Me.fra_Licenca.Controls.Add(Me.lbl_RegistroLicenca)
        Me.fra_Licenca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Licenca.Location = New System.Drawing.Point(18, 240)
        Me.fra_Licenca.Name = "fra_Licenca"
        Me.fra_Licenca.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Licenca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Licenca.Size = New System.Drawing.Size(342, 54)
        Me.fra_Licenca.TabIndex = 6
        Me.fra_Licenca.TabStop = False
        Me.fra_Licenca.Text = "Este produto está licenciado para:"
        '
        'lbl_NomeLicenca
        '
        Me.lbl_NomeLicenca.BackColor = System.Drawing.Color.Transparent
        Me.lbl_NomeLicenca.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_NomeLicenca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_NomeLicenca.Location = New System.Drawing.Point(5, 15)
        Me.lbl_NomeLicenca.Name = "lbl_NomeLicenca"
        Me.lbl_NomeLicenca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NomeLicenca.Size = New System.Drawing.Size(334, 17)
        Me.lbl_NomeLicenca.TabIndex = 7
        Me.lbl_NomeLicenca.Text = "NomedaLicenca"
        Me.lbl_NomeLicenca.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RegistroLicenca
        '
        Me.lbl_RegistroLicenca.BackColor = System.Drawing.Color.Transparent
        Me.lbl_RegistroLicenca.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_RegistroLicenca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_RegistroLicenca.Location = New System.Drawing.Point(5, 31)
        Me.lbl_RegistroLicenca.Name = "lbl_RegistroLicenca"
        Me.lbl_RegistroLicenca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_RegistroLicenca.Size = New System.Drawing.Size(331, 23)
        Me.lbl_RegistroLicenca.TabIndex = 8
        Me.lbl_RegistroLicenca.Text = "Registro"
        Me.lbl_RegistroLicenca.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RegistroINPI
        '
        Me.lbl_RegistroINPI.BackColor = System.Drawing.Color.Transparent
        Me.lbl_RegistroINPI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_RegistroINPI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_RegistroINPI.Location = New System.Drawing.Point(15, 175)
        Me.lbl_RegistroINPI.Name = "lbl_RegistroINPI"
        Me.lbl_RegistroINPI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_RegistroINPI.Size = New System.Drawing.Size(348, 13)
        Me.lbl_RegistroINPI.TabIndex = 4
        Me.lbl_RegistroINPI.Text = "Registro INPI no."
        Me.lbl_RegistroINPI.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Copyright
        '
        Me.lbl_Copyright.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Copyright.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Copyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Copyright.Location = New System.Drawing.Point(15, 158)
        Me.lbl_Copyright.Name = "lbl_Copyright"
        Me.lbl_Copyright.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Copyright.Size = New System.Drawing.Size(353, 17)
        Me.lbl_Copyright.TabIndex = 3
        Me.lbl_Copyright.Text = "Copyright  1995 - XXXX  Carlos Exemplo Moura"
        Me.lbl_Copyright.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Revisao
        '
        Me.lbl_Revisao.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Revisao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Revisao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Revisao.Location = New System.Drawing.Point(12, 142)
        Me.lbl_Revisao.Name = "lbl_Revisao"
        Me.lbl_Revisao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Revisao.Size = New System.Drawing.Size(357, 16)
        Me.lbl_Revisao.TabIndex = 2
        Me.lbl_Revisao.Text = "Revisão: 0.0"
        Me.lbl_Revisao.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Descricao
        '
        Me.lbl_Descricao.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Descricao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Descricao.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Descricao.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Descricao.Location = New System.Drawing.Point(10, 106)
        Me.lbl_Descricao.Name = "lbl_Descricao"
        Me.lbl_Descricao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Descricao.Size = New System.Drawing.Size(356, 17)
        Me.lbl_Descricao.TabIndex = 0
        Me.lbl_Descricao.Text = "Sistema para Consultórios e Clínicas Médicas"
        Me.lbl_Descricao.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Versao
        '
        Me.lbl_Versao.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Versao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Versao.ForeColor = System.Drawing.Color.Black
        Me.lbl_Versao.Location = New System.Drawing.Point(11, 125)
        Me.lbl_Versao.Name = "lbl_Versao"
        Me.lbl_Versao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Versao.Size = New System.Drawing.Size(359, 17)
        Me.lbl_Versao.TabIndex = 1
        Me.lbl_Versao.Text = "Versão X.X for Windows 98 / 2000 / Me / NT / XP"
        Me.lbl_Versao.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Whatsapp
        '
        Me.lbl_Whatsapp.AutoSize = True
        Me.lbl_Whatsapp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Whatsapp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Whatsapp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Whatsapp.Location = New System.Drawing.Point(116, 222)
        Me.lbl_Whatsapp.Name = "lbl_Whatsapp"
        Me.lbl_Whatsapp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Whatsapp.Size = New System.Drawing.Size(60, 13)
        Me.lbl_Whatsapp.TabIndex = 5
        Me.lbl_Whatsapp.Text = "WhatsApp:"
        Me.lbl_Whatsapp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(55, 13)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(266, 90)
        Me.Image1.TabIndex = 12
        Me.Image1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 311)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(357, 65)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lnk_site
        '
        Me.lnk_site.AutoSize = True
        Me.lnk_site.Location = New System.Drawing.Point(131, 189)
        Me.lnk_site.Name = "lnk_site"
        Me.lnk_site.Size = New System.Drawing.Size(131, 13)
        Me.lnk_site.TabIndex = 13
        Me.lnk_site.TabStop = True
        Me.lnk_site.Text = "www.sistemaclinico.example"
        '
        'lnk_email
        '
        Me.lnk_email.AutoSize = True
        Me.lnk_email.Location = New System.Drawing.Point(129, 205)
        Me.lnk_email.Name = "lnk_email"
        Me.lnk_email.Size = New System.Drawing.Size(150, 13)
        Me.lnk_email.TabIndex = 14
        Me.lnk_email.TabStop = True
        Me.lnk_email.Text = "suporte@sistemaclinico.example"
        '
        'lbl_site
        '
        Me.lbl_site.AutoSize = True
        Me.lbl_site.Location = New System.Drawing.Point(108, 190)
        Me.lbl_site.Name = "lbl_site"
        Me.lbl_site.Size = New System.Drawing.Size(26, 13)
        Me.lbl_site.TabIndex = 15
        Me.lbl_site.Text = "site:"
        '
        'lbl_email
        '
        Me.lbl_email.AutoSize = True
        Me.lbl_email.Location = New System.Drawing.Point(95, 206)
        Me.lbl_email.Name = "lbl_email"
        Me.lbl_email.Size = New System.Drawing.Size(37, 13)
        Me.lbl_email.TabIndex = 16
        Me.lbl_email.Text = "e-mail:"
        '
        'lnk_whatsapp
        '
        Me.lnk_whatsapp.AutoSize = True
        Me.lnk_whatsapp.Location = New System.Drawing.Point(172, 222)
        Me.lnk_whatsapp.Name = "lnk_whatsapp"
        Me.lnk_whatsapp.Size = New System.Drawing.Size(79, 13)
        Me.lnk_whatsapp.TabIndex = 14
        Me.lnk_whatsapp.TabStop = True
        Me.lnk_whatsapp.Text = "11 90000-0000"
        '
        'frm_Informacoes
        '
        Me.AcceptButton = Me.cmd_fechar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.HighlightText
        Me.CancelButton = Me.cmd_fechar
        Me.ClientSize = New System.Drawing.Size(377, 417)
        Me.Controls.Add(Me.lbl_email)
        Me.Controls.Add(Me.lbl_site)
        Me.Controls.Add(Me.lnk_whatsapp)
        Me.Controls.Add(Me.lnk_email)
        Me.Controls.Add(Me.lnk_site)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.fra_Licenca)
        Me.Controls.Add(Me.cmd_fechar)
        Me.Controls.Add(Me.lbl_RegistroINPI)
        Me.Controls.Add(Me.lbl_Copyright)
        Me.Controls.Add(Me.lbl_Revisao)
        Me.Controls.Add(Me.lbl_Descricao)
        Me.Controls.Add(Me.lbl_Versao)
        Me.Controls.Add(Me.lbl_Whatsapp)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(134, 260)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Informacoes"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Informações"
        Me.fra_Licenca.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnk_site As System.Windows.Forms.LinkLabel
    Friend WithEvents lnk_email As System.Windows.Forms.LinkLabel
    Public WithEvents lbl_site As System.Windows.Forms.Label
    Friend WithEvents lbl_email As System.Windows.Forms.Label
    Friend WithEvents lnk_whatsapp As System.Windows.Forms.LinkLabel
#End Region
End Class
