<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Licenca
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = frmMDI_Sistema
		frmMDI_Sistema.Show()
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
	Public WithEvents cbo_ENDTIP As System.Windows.Forms.ComboBox
	Public WithEvents txt_ENDCOM As System.Windows.Forms.TextBox
	Public WithEvents txt_ENDIBG As System.Windows.Forms.TextBox
	Public WithEvents txt_ENDNUM As System.Windows.Forms.TextBox
	Public WithEvents txt_CNELIC As System.Windows.Forms.TextBox
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	Public WithEvents cmd_Modificar As System.Windows.Forms.Button
	Public WithEvents cmd_Salvar As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents fra_Manutencao As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Localizar As System.Windows.Forms.Button
	Public WithEvents cmd_Excluir As System.Windows.Forms.Button
	Public WithEvents cmd_Incluir As System.Windows.Forms.Button
	Public WithEvents cmd_Ultimo As System.Windows.Forms.Button
	Public WithEvents cmd_Primeiro As System.Windows.Forms.Button
	Public WithEvents cmd_Proximo As System.Windows.Forms.Button
	Public WithEvents cmd_Anterior As System.Windows.Forms.Button
	Public WithEvents fra_Administracao As System.Windows.Forms.GroupBox
	Public WithEvents txt_PROLIC As System.Windows.Forms.TextBox
	Public WithEvents txt_PATLIC As System.Windows.Forms.TextBox
	Public WithEvents txt_HPGLIC As System.Windows.Forms.TextBox
	Public WithEvents txt_EMALIC As System.Windows.Forms.TextBox
	Public WithEvents txt_QTMLIC As System.Windows.Forms.TextBox
	Public WithEvents txt_CGCLIC As System.Windows.Forms.TextBox
	Public WithEvents txt_FAXLIC As System.Windows.Forms.TextBox
	Public WithEvents txt_TE2LIC As System.Windows.Forms.TextBox
	Public WithEvents txt_TE1LIC As System.Windows.Forms.TextBox
	Public WithEvents txt_CEPLIC As System.Windows.Forms.TextBox
	Public WithEvents txt_ESTLIC As System.Windows.Forms.TextBox
	Public WithEvents txt_CIDLIC As System.Windows.Forms.TextBox
	Public WithEvents txt_ENDLIC As System.Windows.Forms.TextBox
	Public WithEvents txt_BAILIC As System.Windows.Forms.TextBox
	Public WithEvents txt_REGLIC As System.Windows.Forms.TextBox
	Public WithEvents txt_USULIC As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lbl_Tipo As System.Windows.Forms.Label
	Public WithEvents lbl_ENDCOM As System.Windows.Forms.Label
	Public WithEvents lbl_IBGE As System.Windows.Forms.Label
	Public WithEvents lbl_Numero As System.Windows.Forms.Label
	Public WithEvents lbl_CNES As System.Windows.Forms.Label
	Public WithEvents lbl_Produto As System.Windows.Forms.Label
	Public WithEvents lbl_Patrocinio As System.Windows.Forms.Label
	Public WithEvents lbl_homepage As System.Windows.Forms.Label
	Public WithEvents lbl_email As System.Windows.Forms.Label
	Public WithEvents lbl_QtdMedicos As System.Windows.Forms.Label
	Public WithEvents lbl_CGC As System.Windows.Forms.Label
	Public WithEvents lbl_Telefone2 As System.Windows.Forms.Label
	Public WithEvents lbl_Fax As System.Windows.Forms.Label
	Public WithEvents lbl_Telefone1 As System.Windows.Forms.Label
	Public WithEvents lbl_Cep As System.Windows.Forms.Label
	Public WithEvents lbl_Estado As System.Windows.Forms.Label
	Public WithEvents lbl_Cidade As System.Windows.Forms.Label
	Public WithEvents lbl_bairro As System.Windows.Forms.Label
	Public WithEvents lbl_Endereco As System.Windows.Forms.Label
	Public WithEvents lbl_Nome As System.Windows.Forms.Label
	Public WithEvents lbl_Registro As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Licenca))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbo_ENDTIP = New System.Windows.Forms.ComboBox()
        Me.txt_ENDCOM = New System.Windows.Forms.TextBox()
        Me.txt_ENDIBG = New System.Windows.Forms.TextBox()
        Me.txt_ENDNUM = New System.Windows.Forms.TextBox()
        Me.txt_CNELIC = New System.Windows.Forms.TextBox()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.fra_Manutencao = New System.Windows.Forms.GroupBox()
        Me.cmd_Modificar = New System.Windows.Forms.Button()
        Me.cmd_Salvar = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.fra_Administracao = New System.Windows.Forms.GroupBox()
        Me.cmd_Localizar = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.cmd_Incluir = New System.Windows.Forms.Button()
        Me.cmd_Ultimo = New System.Windows.Forms.Button()
        Me.cmd_Primeiro = New System.Windows.Forms.Button()
        Me.cmd_Proximo = New System.Windows.Forms.Button()
        Me.cmd_Anterior = New System.Windows.Forms.Button()
        Me.txt_PROLIC = New System.Windows.Forms.TextBox()
        Me.txt_PATLIC = New System.Windows.Forms.TextBox()
        Me.txt_HPGLIC = New System.Windows.Forms.TextBox()
        Me.txt_EMALIC = New System.Windows.Forms.TextBox()
        Me.txt_QTMLIC = New System.Windows.Forms.TextBox()
        Me.txt_CGCLIC = New System.Windows.Forms.TextBox()
        Me.txt_FAXLIC = New System.Windows.Forms.TextBox()
        Me.txt_TE2LIC = New System.Windows.Forms.TextBox()
        Me.txt_TE1LIC = New System.Windows.Forms.TextBox()
        Me.txt_CEPLIC = New System.Windows.Forms.TextBox()
        Me.txt_ESTLIC = New System.Windows.Forms.TextBox()
        Me.txt_CIDLIC = New System.Windows.Forms.TextBox()
        Me.txt_ENDLIC = New System.Windows.Forms.TextBox()
        Me.txt_BAILIC = New System.Windows.Forms.TextBox()
        Me.txt_REGLIC = New System.Windows.Forms.TextBox()
        Me.txt_USULIC = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_Tipo = New System.Windows.Forms.Label()
        Me.lbl_ENDCOM = New System.Windows.Forms.Label()
        Me.lbl_IBGE = New System.Windows.Forms.Label()
        Me.lbl_Numero = New System.Windows.Forms.Label()
        Me.lbl_CNES = New System.Windows.Forms.Label()
        Me.lbl_Produto = New System.Windows.Forms.Label()
        Me.lbl_Patrocinio = New System.Windows.Forms.Label()
        Me.lbl_homepage = New System.Windows.Forms.Label()
        Me.lbl_email = New System.Windows.Forms.Label()
        Me.lbl_QtdMedicos = New System.Windows.Forms.Label()
        Me.lbl_CGC = New System.Windows.Forms.Label()
        Me.lbl_Telefone2 = New System.Windows.Forms.Label()
        Me.lbl_Fax = New System.Windows.Forms.Label()
        Me.lbl_Telefone1 = New System.Windows.Forms.Label()
        Me.lbl_Cep = New System.Windows.Forms.Label()
        Me.lbl_Estado = New System.Windows.Forms.Label()
        Me.lbl_Cidade = New System.Windows.Forms.Label()
        Me.lbl_bairro = New System.Windows.Forms.Label()
        Me.lbl_Endereco = New System.Windows.Forms.Label()
        Me.lbl_Nome = New System.Windows.Forms.Label()
        Me.lbl_Registro = New System.Windows.Forms.Label()
        Me.fra_Manutencao.SuspendLayout()
        Me.fra_Administracao.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbo_ENDTIP
        '
        Me.cbo_ENDTIP.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ENDTIP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_ENDTIP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ENDTIP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ENDTIP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ENDTIP.Location = New System.Drawing.Point(96, 146)
        Me.cbo_ENDTIP.Name = "cbo_ENDTIP"
        Me.cbo_ENDTIP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ENDTIP.Size = New System.Drawing.Size(96, 23)
        Me.cbo_ENDTIP.TabIndex = 16
        '
        'txt_ENDCOM
        '
        Me.txt_ENDCOM.AcceptsReturn = True
        Me.txt_ENDCOM.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ENDCOM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ENDCOM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ENDCOM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ENDCOM.Location = New System.Drawing.Point(254, 176)
        Me.txt_ENDCOM.MaxLength = 15
        Me.txt_ENDCOM.Name = "txt_ENDCOM"
        Me.txt_ENDCOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ENDCOM.Size = New System.Drawing.Size(107, 21)
        Me.txt_ENDCOM.TabIndex = 22
        Me.txt_ENDCOM.Text = "COM"
        '
        'txt_ENDIBG
        '
        Me.txt_ENDIBG.AcceptsReturn = True
        Me.txt_ENDIBG.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ENDIBG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ENDIBG.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ENDIBG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ENDIBG.Location = New System.Drawing.Point(497, 176)
        Me.txt_ENDIBG.MaxLength = 7
        Me.txt_ENDIBG.Name = "txt_ENDIBG"
        Me.txt_ENDIBG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ENDIBG.Size = New System.Drawing.Size(57, 21)
        Me.txt_ENDIBG.TabIndex = 24
        Me.txt_ENDIBG.Text = "IBG"
        '
        'txt_ENDNUM
        '
        Me.txt_ENDNUM.AcceptsReturn = True
        Me.txt_ENDNUM.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ENDNUM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ENDNUM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ENDNUM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ENDNUM.Location = New System.Drawing.Point(112, 176)
        Me.txt_ENDNUM.MaxLength = 5
        Me.txt_ENDNUM.Name = "txt_ENDNUM"
        Me.txt_ENDNUM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ENDNUM.Size = New System.Drawing.Size(43, 21)
        Me.txt_ENDNUM.TabIndex = 20
        Me.txt_ENDNUM.Text = "NUM"
        '
        'txt_CNELIC
        '
        Me.txt_CNELIC.AcceptsReturn = True
        Me.txt_CNELIC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CNELIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CNELIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CNELIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CNELIC.Location = New System.Drawing.Point(490, 63)
        Me.txt_CNELIC.MaxLength = 7
        Me.txt_CNELIC.Name = "txt_CNELIC"
        Me.txt_CNELIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CNELIC.Size = New System.Drawing.Size(66, 21)
        Me.txt_CNELIC.TabIndex = 9
        Me.txt_CNELIC.Text = "CNE"
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(464, 363)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(77, 28)
        Me.cmd_Fechar.TabIndex = 48
        Me.cmd_Fechar.Text = "&Fechar"
        Me.cmd_Fechar.UseVisualStyleBackColor = False
        '
        'fra_Manutencao
        '
        Me.fra_Manutencao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Manutencao.Controls.Add(Me.cmd_Modificar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Salvar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Cancelar)
        Me.fra_Manutencao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Manutencao.Location = New System.Drawing.Point(8, 339)
        Me.fra_Manutencao.Name = "fra_Manutencao"
        Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Manutencao.Size = New System.Drawing.Size(201, 63)
        Me.fra_Manutencao.TabIndex = 44
        Me.fra_Manutencao.TabStop = False
        Me.fra_Manutencao.Text = "Manutenção"
        '
        'cmd_Modificar
        '
        Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Modificar.Location = New System.Drawing.Point(12, 24)
        Me.cmd_Modificar.Name = "cmd_Modificar"
        Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Modificar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Modificar.TabIndex = 45
        Me.cmd_Modificar.Text = "&Modificar"
        Me.cmd_Modificar.UseVisualStyleBackColor = False
        '
        'cmd_Salvar
        '
        Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Salvar.Location = New System.Drawing.Point(72, 24)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Salvar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Salvar.TabIndex = 46
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Salvar.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(132, 24)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Cancelar.TabIndex = 47
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'fra_Administracao
        '
        Me.fra_Administracao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Administracao.Controls.Add(Me.cmd_Localizar)
        Me.fra_Administracao.Controls.Add(Me.cmd_Excluir)
        Me.fra_Administracao.Controls.Add(Me.cmd_Incluir)
        Me.fra_Administracao.Controls.Add(Me.cmd_Ultimo)
        Me.fra_Administracao.Controls.Add(Me.cmd_Primeiro)
        Me.fra_Administracao.Controls.Add(Me.cmd_Proximo)
        Me.fra_Administracao.Controls.Add(Me.cmd_Anterior)
        Me.fra_Administracao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Administracao.Location = New System.Drawing.Point(212, 339)
        Me.fra_Administracao.Name = "fra_Administracao"
        Me.fra_Administracao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Administracao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Administracao.Size = New System.Drawing.Size(249, 64)
        Me.fra_Administracao.TabIndex = 43
        Me.fra_Administracao.TabStop = False
        Me.fra_Administracao.Text = "Adm"
        '
        'cmd_Localizar
        '
        Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Localizar.Location = New System.Drawing.Point(180, 15)
        Me.cmd_Localizar.Name = "cmd_Localizar"
        Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Localizar.Size = New System.Drawing.Size(61, 43)
        Me.cmd_Localizar.TabIndex = 55
        Me.cmd_Localizar.Text = "&Localizar"
        Me.cmd_Localizar.UseVisualStyleBackColor = False
        '
        'cmd_Excluir
        '
        Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Excluir.Location = New System.Drawing.Point(120, 36)
        Me.cmd_Excluir.Name = "cmd_Excluir"
        Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Excluir.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Excluir.TabIndex = 54
        Me.cmd_Excluir.Text = "&Excluir"
        Me.cmd_Excluir.UseVisualStyleBackColor = False
        '
        'cmd_Incluir
        '
        Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Incluir.Location = New System.Drawing.Point(120, 15)
        Me.cmd_Incluir.Name = "cmd_Incluir"
        Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Incluir.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Incluir.TabIndex = 53
        Me.cmd_Incluir.Text = "&Incluir"
        Me.cmd_Incluir.UseVisualStyleBackColor = False
        '
        'cmd_Ultimo
        '
        Me.cmd_Ultimo.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmd_Ultimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Ultimo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ultimo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Ultimo.Location = New System.Drawing.Point(64, 36)
        Me.cmd_Ultimo.Name = "cmd_Ultimo"
        Me.cmd_Ultimo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Ultimo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Ultimo.TabIndex = 52
        Me.cmd_Ultimo.Text = "Último"
        Me.cmd_Ultimo.UseVisualStyleBackColor = False
        '
        'cmd_Primeiro
        '
        Me.cmd_Primeiro.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmd_Primeiro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Primeiro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Primeiro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Primeiro.Location = New System.Drawing.Point(8, 36)
        Me.cmd_Primeiro.Name = "cmd_Primeiro"
        Me.cmd_Primeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Primeiro.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Primeiro.TabIndex = 51
        Me.cmd_Primeiro.Text = "Primeiro"
        Me.cmd_Primeiro.UseVisualStyleBackColor = False
        '
        'cmd_Proximo
        '
        Me.cmd_Proximo.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmd_Proximo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Proximo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Proximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Proximo.Location = New System.Drawing.Point(64, 15)
        Me.cmd_Proximo.Name = "cmd_Proximo"
        Me.cmd_Proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Proximo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Proximo.TabIndex = 50
        Me.cmd_Proximo.Text = "&Próximo"
        Me.cmd_Proximo.UseVisualStyleBackColor = False
        '
        'cmd_Anterior
        '
        Me.cmd_Anterior.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmd_Anterior.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Anterior.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Anterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Anterior.Location = New System.Drawing.Point(8, 15)
        Me.cmd_Anterior.Name = "cmd_Anterior"
        Me.cmd_Anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Anterior.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Anterior.TabIndex = 49
        Me.cmd_Anterior.Text = "&Anterior"
        Me.cmd_Anterior.UseVisualStyleBackColor = False
        '
        'txt_PROLIC
        '
        Me.txt_PROLIC.AcceptsReturn = True
        Me.txt_PROLIC.BackColor = System.Drawing.SystemColors.Control
        Me.txt_PROLIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PROLIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PROLIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PROLIC.Location = New System.Drawing.Point(68, 119)
        Me.txt_PROLIC.MaxLength = 40
        Me.txt_PROLIC.Name = "txt_PROLIC"
        Me.txt_PROLIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_PROLIC.Size = New System.Drawing.Size(325, 21)
        Me.txt_PROLIC.TabIndex = 13
        Me.txt_PROLIC.Text = "PRO"
        '
        'txt_PATLIC
        '
        Me.txt_PATLIC.AcceptsReturn = True
        Me.txt_PATLIC.BackColor = System.Drawing.SystemColors.Control
        Me.txt_PATLIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PATLIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PATLIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PATLIC.Location = New System.Drawing.Point(68, 92)
        Me.txt_PATLIC.MaxLength = 40
        Me.txt_PATLIC.Name = "txt_PATLIC"
        Me.txt_PATLIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_PATLIC.Size = New System.Drawing.Size(326, 21)
        Me.txt_PATLIC.TabIndex = 11
        Me.txt_PATLIC.Text = "PAT"
        '
        'txt_HPGLIC
        '
        Me.txt_HPGLIC.AcceptsReturn = True
        Me.txt_HPGLIC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_HPGLIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_HPGLIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_HPGLIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_HPGLIC.Location = New System.Drawing.Point(82, 313)
        Me.txt_HPGLIC.MaxLength = 40
        Me.txt_HPGLIC.Name = "txt_HPGLIC"
        Me.txt_HPGLIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_HPGLIC.Size = New System.Drawing.Size(326, 21)
        Me.txt_HPGLIC.TabIndex = 42
        Me.txt_HPGLIC.Text = "HPG"
        '
        'txt_EMALIC
        '
        Me.txt_EMALIC.AcceptsReturn = True
        Me.txt_EMALIC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_EMALIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_EMALIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_EMALIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_EMALIC.Location = New System.Drawing.Point(82, 285)
        Me.txt_EMALIC.MaxLength = 40
        Me.txt_EMALIC.Name = "txt_EMALIC"
        Me.txt_EMALIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_EMALIC.Size = New System.Drawing.Size(326, 21)
        Me.txt_EMALIC.TabIndex = 40
        Me.txt_EMALIC.Text = "EMA"
        '
        'txt_QTMLIC
        '
        Me.txt_QTMLIC.AcceptsReturn = True
        Me.txt_QTMLIC.BackColor = System.Drawing.SystemColors.Control
        Me.txt_QTMLIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_QTMLIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_QTMLIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_QTMLIC.Location = New System.Drawing.Point(521, 7)
        Me.txt_QTMLIC.MaxLength = 3
        Me.txt_QTMLIC.Name = "txt_QTMLIC"
        Me.txt_QTMLIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_QTMLIC.Size = New System.Drawing.Size(33, 21)
        Me.txt_QTMLIC.TabIndex = 3
        Me.txt_QTMLIC.Text = "QTM"
        Me.txt_QTMLIC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_CGCLIC
        '
        Me.txt_CGCLIC.AcceptsReturn = True
        Me.txt_CGCLIC.BackColor = System.Drawing.SystemColors.Control
        Me.txt_CGCLIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CGCLIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CGCLIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CGCLIC.Location = New System.Drawing.Point(68, 63)
        Me.txt_CGCLIC.MaxLength = 20
        Me.txt_CGCLIC.Name = "txt_CGCLIC"
        Me.txt_CGCLIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CGCLIC.Size = New System.Drawing.Size(163, 21)
        Me.txt_CGCLIC.TabIndex = 7
        Me.txt_CGCLIC.Text = "CGC"
        '
        'txt_FAXLIC
        '
        Me.txt_FAXLIC.AcceptsReturn = True
        Me.txt_FAXLIC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_FAXLIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_FAXLIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FAXLIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_FAXLIC.Location = New System.Drawing.Point(450, 258)
        Me.txt_FAXLIC.MaxLength = 14
        Me.txt_FAXLIC.Name = "txt_FAXLIC"
        Me.txt_FAXLIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_FAXLIC.Size = New System.Drawing.Size(105, 21)
        Me.txt_FAXLIC.TabIndex = 38
        Me.txt_FAXLIC.Text = "FAX"
        '
        'txt_TE2LIC
        '
        Me.txt_TE2LIC.AcceptsReturn = True
        Me.txt_TE2LIC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TE2LIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TE2LIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TE2LIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TE2LIC.Location = New System.Drawing.Point(260, 258)
        Me.txt_TE2LIC.MaxLength = 20
        Me.txt_TE2LIC.Name = "txt_TE2LIC"
        Me.txt_TE2LIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TE2LIC.Size = New System.Drawing.Size(145, 21)
        Me.txt_TE2LIC.TabIndex = 36
        Me.txt_TE2LIC.Text = "TE2"
        '
        'txt_TE1LIC
        '
        Me.txt_TE1LIC.AcceptsReturn = True
        Me.txt_TE1LIC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TE1LIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TE1LIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TE1LIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TE1LIC.Location = New System.Drawing.Point(82, 258)
        Me.txt_TE1LIC.MaxLength = 20
        Me.txt_TE1LIC.Name = "txt_TE1LIC"
        Me.txt_TE1LIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TE1LIC.Size = New System.Drawing.Size(145, 21)
        Me.txt_TE1LIC.TabIndex = 34
        Me.txt_TE1LIC.Text = "TE1"
        '
        'txt_CEPLIC
        '
        Me.txt_CEPLIC.AcceptsReturn = True
        Me.txt_CEPLIC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CEPLIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CEPLIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CEPLIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CEPLIC.Location = New System.Drawing.Point(486, 228)
        Me.txt_CEPLIC.MaxLength = 9
        Me.txt_CEPLIC.Name = "txt_CEPLIC"
        Me.txt_CEPLIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CEPLIC.Size = New System.Drawing.Size(69, 21)
        Me.txt_CEPLIC.TabIndex = 32
        Me.txt_CEPLIC.Text = "CEP"
        '
        'txt_ESTLIC
        '
        Me.txt_ESTLIC.AcceptsReturn = True
        Me.txt_ESTLIC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ESTLIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ESTLIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ESTLIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ESTLIC.Location = New System.Drawing.Point(414, 229)
        Me.txt_ESTLIC.MaxLength = 2
        Me.txt_ESTLIC.Name = "txt_ESTLIC"
        Me.txt_ESTLIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ESTLIC.Size = New System.Drawing.Size(25, 21)
        Me.txt_ESTLIC.TabIndex = 30
        Me.txt_ESTLIC.Text = "ES"
        '
        'txt_CIDLIC
        '
        Me.txt_CIDLIC.AcceptsReturn = True
        Me.txt_CIDLIC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CIDLIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CIDLIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CIDLIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CIDLIC.Location = New System.Drawing.Point(113, 229)
        Me.txt_CIDLIC.MaxLength = 30
        Me.txt_CIDLIC.Name = "txt_CIDLIC"
        Me.txt_CIDLIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CIDLIC.Size = New System.Drawing.Size(248, 21)
        Me.txt_CIDLIC.TabIndex = 28
        Me.txt_CIDLIC.Text = "CID"
        '
        'txt_ENDLIC
        '
        Me.txt_ENDLIC.AcceptsReturn = True
        Me.txt_ENDLIC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ENDLIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ENDLIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ENDLIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ENDLIC.Location = New System.Drawing.Point(265, 148)
        Me.txt_ENDLIC.MaxLength = 40
        Me.txt_ENDLIC.Name = "txt_ENDLIC"
        Me.txt_ENDLIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ENDLIC.Size = New System.Drawing.Size(290, 21)
        Me.txt_ENDLIC.TabIndex = 18
        Me.txt_ENDLIC.Text = "END"
        '
        'txt_BAILIC
        '
        Me.txt_BAILIC.AcceptsReturn = True
        Me.txt_BAILIC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_BAILIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_BAILIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_BAILIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_BAILIC.Location = New System.Drawing.Point(113, 203)
        Me.txt_BAILIC.MaxLength = 30
        Me.txt_BAILIC.Name = "txt_BAILIC"
        Me.txt_BAILIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_BAILIC.Size = New System.Drawing.Size(248, 21)
        Me.txt_BAILIC.TabIndex = 26
        Me.txt_BAILIC.Text = "BAI"
        '
        'txt_REGLIC
        '
        Me.txt_REGLIC.AcceptsReturn = True
        Me.txt_REGLIC.BackColor = System.Drawing.SystemColors.Control
        Me.txt_REGLIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_REGLIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_REGLIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_REGLIC.Location = New System.Drawing.Point(68, 7)
        Me.txt_REGLIC.MaxLength = 11
        Me.txt_REGLIC.Name = "txt_REGLIC"
        Me.txt_REGLIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_REGLIC.Size = New System.Drawing.Size(84, 21)
        Me.txt_REGLIC.TabIndex = 1
        Me.txt_REGLIC.Text = "REG"
        '
        'txt_USULIC
        '
        Me.txt_USULIC.AcceptsReturn = True
        Me.txt_USULIC.BackColor = System.Drawing.SystemColors.Control
        Me.txt_USULIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_USULIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_USULIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_USULIC.Location = New System.Drawing.Point(68, 35)
        Me.txt_USULIC.MaxLength = 60
        Me.txt_USULIC.Name = "txt_USULIC"
        Me.txt_USULIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_USULIC.Size = New System.Drawing.Size(488, 21)
        Me.txt_USULIC.TabIndex = 5
        Me.txt_USULIC.Text = "USU"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(199, 150)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Logradouro:"
        '
        'lbl_Tipo
        '
        Me.lbl_Tipo.AutoSize = True
        Me.lbl_Tipo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Tipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Tipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Tipo.Location = New System.Drawing.Point(64, 150)
        Me.lbl_Tipo.Name = "lbl_Tipo"
        Me.lbl_Tipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Tipo.Size = New System.Drawing.Size(31, 13)
        Me.lbl_Tipo.TabIndex = 15
        Me.lbl_Tipo.Text = "Tipo:"
        '
        'lbl_ENDCOM
        '
        Me.lbl_ENDCOM.AutoSize = True
        Me.lbl_ENDCOM.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ENDCOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ENDCOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_ENDCOM.Location = New System.Drawing.Point(178, 179)
        Me.lbl_ENDCOM.Name = "lbl_ENDCOM"
        Me.lbl_ENDCOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ENDCOM.Size = New System.Drawing.Size(74, 13)
        Me.lbl_ENDCOM.TabIndex = 21
        Me.lbl_ENDCOM.Text = "Complemento:"
        '
        'lbl_IBGE
        '
        Me.lbl_IBGE.AutoSize = True
        Me.lbl_IBGE.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IBGE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IBGE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IBGE.Location = New System.Drawing.Point(388, 178)
        Me.lbl_IBGE.Name = "lbl_IBGE"
        Me.lbl_IBGE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IBGE.Size = New System.Drawing.Size(107, 13)
        Me.lbl_IBGE.TabIndex = 23
        Me.lbl_IBGE.Text = "Código IBGE Cidade:"
        '
        'lbl_Numero
        '
        Me.lbl_Numero.AutoSize = True
        Me.lbl_Numero.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Numero.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Numero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Numero.Location = New System.Drawing.Point(64, 178)
        Me.lbl_Numero.Name = "lbl_Numero"
        Me.lbl_Numero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Numero.Size = New System.Drawing.Size(47, 13)
        Me.lbl_Numero.TabIndex = 19
        Me.lbl_Numero.Text = "Número:"
        '
        'lbl_CNES
        '
        Me.lbl_CNES.AutoSize = True
        Me.lbl_CNES.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_CNES.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_CNES.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_CNES.Location = New System.Drawing.Point(450, 67)
        Me.lbl_CNES.Name = "lbl_CNES"
        Me.lbl_CNES.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_CNES.Size = New System.Drawing.Size(39, 13)
        Me.lbl_CNES.TabIndex = 8
        Me.lbl_CNES.Text = "CNES:"
        '
        'lbl_Produto
        '
        Me.lbl_Produto.AutoSize = True
        Me.lbl_Produto.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Produto.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Produto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Produto.Location = New System.Drawing.Point(7, 121)
        Me.lbl_Produto.Name = "lbl_Produto"
        Me.lbl_Produto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Produto.Size = New System.Drawing.Size(47, 13)
        Me.lbl_Produto.TabIndex = 12
        Me.lbl_Produto.Text = "Produto:"
        '
        'lbl_Patrocinio
        '
        Me.lbl_Patrocinio.AutoSize = True
        Me.lbl_Patrocinio.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Patrocinio.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Patrocinio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Patrocinio.Location = New System.Drawing.Point(7, 93)
        Me.lbl_Patrocinio.Name = "lbl_Patrocinio"
        Me.lbl_Patrocinio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Patrocinio.Size = New System.Drawing.Size(59, 13)
        Me.lbl_Patrocinio.TabIndex = 10
        Me.lbl_Patrocinio.Text = "Patrocínio:"
        '
        'lbl_homepage
        '
        Me.lbl_homepage.AutoSize = True
        Me.lbl_homepage.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_homepage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_homepage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_homepage.Location = New System.Drawing.Point(7, 315)
        Me.lbl_homepage.Name = "lbl_homepage"
        Me.lbl_homepage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_homepage.Size = New System.Drawing.Size(66, 13)
        Me.lbl_homepage.TabIndex = 41
        Me.lbl_homepage.Text = "Home Page:"
        '
        'lbl_email
        '
        Me.lbl_email.AutoSize = True
        Me.lbl_email.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_email.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_email.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_email.Location = New System.Drawing.Point(7, 288)
        Me.lbl_email.Name = "lbl_email"
        Me.lbl_email.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_email.Size = New System.Drawing.Size(39, 13)
        Me.lbl_email.TabIndex = 39
        Me.lbl_email.Text = "E-Mail:"
        '
        'lbl_QtdMedicos
        '
        Me.lbl_QtdMedicos.AutoSize = True
        Me.lbl_QtdMedicos.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_QtdMedicos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_QtdMedicos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_QtdMedicos.Location = New System.Drawing.Point(271, 10)
        Me.lbl_QtdMedicos.Name = "lbl_QtdMedicos"
        Me.lbl_QtdMedicos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_QtdMedicos.Size = New System.Drawing.Size(246, 13)
        Me.lbl_QtdMedicos.TabIndex = 2
        Me.lbl_QtdMedicos.Text = "Quantidade de Médicos/Profissionais Licenciados:"
        '
        'lbl_CGC
        '
        Me.lbl_CGC.AutoSize = True
        Me.lbl_CGC.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_CGC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_CGC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_CGC.Location = New System.Drawing.Point(7, 65)
        Me.lbl_CGC.Name = "lbl_CGC"
        Me.lbl_CGC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_CGC.Size = New System.Drawing.Size(62, 13)
        Me.lbl_CGC.TabIndex = 6
        Me.lbl_CGC.Text = "CNPJ/CPF:"
        '
        'lbl_Telefone2
        '
        Me.lbl_Telefone2.AutoSize = True
        Me.lbl_Telefone2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Telefone2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Telefone2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Telefone2.Location = New System.Drawing.Point(239, 261)
        Me.lbl_Telefone2.Name = "lbl_Telefone2"
        Me.lbl_Telefone2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Telefone2.Size = New System.Drawing.Size(19, 13)
        Me.lbl_Telefone2.TabIndex = 35
        Me.lbl_Telefone2.Text = "(2)"
        '
        'lbl_Fax
        '
        Me.lbl_Fax.AutoSize = True
        Me.lbl_Fax.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Fax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Fax.Location = New System.Drawing.Point(421, 261)
        Me.lbl_Fax.Name = "lbl_Fax"
        Me.lbl_Fax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fax.Size = New System.Drawing.Size(27, 13)
        Me.lbl_Fax.TabIndex = 37
        Me.lbl_Fax.Text = "Fax:"
        '
        'lbl_Telefone1
        '
        Me.lbl_Telefone1.AutoSize = True
        Me.lbl_Telefone1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Telefone1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Telefone1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Telefone1.Location = New System.Drawing.Point(7, 261)
        Me.lbl_Telefone1.Name = "lbl_Telefone1"
        Me.lbl_Telefone1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Telefone1.Size = New System.Drawing.Size(72, 13)
        Me.lbl_Telefone1.TabIndex = 33
        Me.lbl_Telefone1.Text = "Telefones: (1)"
        '
        'lbl_Cep
        '
        Me.lbl_Cep.AutoSize = True
        Me.lbl_Cep.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Cep.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Cep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Cep.Location = New System.Drawing.Point(452, 231)
        Me.lbl_Cep.Name = "lbl_Cep"
        Me.lbl_Cep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Cep.Size = New System.Drawing.Size(31, 13)
        Me.lbl_Cep.TabIndex = 31
        Me.lbl_Cep.Text = "CEP:"
        Me.lbl_Cep.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Estado
        '
        Me.lbl_Estado.AutoSize = True
        Me.lbl_Estado.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Estado.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Estado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Estado.Location = New System.Drawing.Point(369, 231)
        Me.lbl_Estado.Name = "lbl_Estado"
        Me.lbl_Estado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Estado.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Estado.TabIndex = 29
        Me.lbl_Estado.Text = "Estado:"
        '
        'lbl_Cidade
        '
        Me.lbl_Cidade.AutoSize = True
        Me.lbl_Cidade.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Cidade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Cidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Cidade.Location = New System.Drawing.Point(64, 230)
        Me.lbl_Cidade.Name = "lbl_Cidade"
        Me.lbl_Cidade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Cidade.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Cidade.TabIndex = 27
        Me.lbl_Cidade.Text = "Cidade:"
        '
        'lbl_bairro
        '
        Me.lbl_bairro.AutoSize = True
        Me.lbl_bairro.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_bairro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_bairro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_bairro.Location = New System.Drawing.Point(65, 206)
        Me.lbl_bairro.Name = "lbl_bairro"
        Me.lbl_bairro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_bairro.Size = New System.Drawing.Size(37, 13)
        Me.lbl_bairro.TabIndex = 25
        Me.lbl_bairro.Text = "Bairro:"
        '
        'lbl_Endereco
        '
        Me.lbl_Endereco.AutoSize = True
        Me.lbl_Endereco.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Endereco.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Endereco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Endereco.Location = New System.Drawing.Point(7, 150)
        Me.lbl_Endereco.Name = "lbl_Endereco"
        Me.lbl_Endereco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Endereco.Size = New System.Drawing.Size(56, 13)
        Me.lbl_Endereco.TabIndex = 14
        Me.lbl_Endereco.Text = "Endereço:"
        '
        'lbl_Nome
        '
        Me.lbl_Nome.AutoSize = True
        Me.lbl_Nome.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Nome.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Nome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Nome.Location = New System.Drawing.Point(7, 38)
        Me.lbl_Nome.Name = "lbl_Nome"
        Me.lbl_Nome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Nome.Size = New System.Drawing.Size(38, 13)
        Me.lbl_Nome.TabIndex = 4
        Me.lbl_Nome.Text = "Nome:"
        '
        'lbl_Registro
        '
        Me.lbl_Registro.AutoSize = True
        Me.lbl_Registro.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Registro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Registro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Registro.Location = New System.Drawing.Point(7, 10)
        Me.lbl_Registro.Name = "lbl_Registro"
        Me.lbl_Registro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Registro.Size = New System.Drawing.Size(49, 13)
        Me.lbl_Registro.TabIndex = 0
        Me.lbl_Registro.Text = "Registro:"
        '
        'frm_Licenca
        '
        Me.AcceptButton = Me.cmd_Modificar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(561, 413)
        Me.Controls.Add(Me.cbo_ENDTIP)
        Me.Controls.Add(Me.txt_ENDCOM)
        Me.Controls.Add(Me.txt_ENDIBG)
        Me.Controls.Add(Me.txt_ENDNUM)
        Me.Controls.Add(Me.txt_CNELIC)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.fra_Manutencao)
        Me.Controls.Add(Me.fra_Administracao)
        Me.Controls.Add(Me.txt_PROLIC)
        Me.Controls.Add(Me.txt_PATLIC)
        Me.Controls.Add(Me.txt_HPGLIC)
        Me.Controls.Add(Me.txt_EMALIC)
        Me.Controls.Add(Me.txt_QTMLIC)
        Me.Controls.Add(Me.txt_CGCLIC)
        Me.Controls.Add(Me.txt_FAXLIC)
        Me.Controls.Add(Me.txt_TE2LIC)
        Me.Controls.Add(Me.txt_TE1LIC)
        Me.Controls.Add(Me.txt_CEPLIC)
        Me.Controls.Add(Me.txt_ESTLIC)
        Me.Controls.Add(Me.txt_CIDLIC)
        Me.Controls.Add(Me.txt_ENDLIC)
        Me.Controls.Add(Me.txt_BAILIC)
        Me.Controls.Add(Me.txt_REGLIC)
        Me.Controls.Add(Me.txt_USULIC)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_Tipo)
        Me.Controls.Add(Me.lbl_ENDCOM)
        Me.Controls.Add(Me.lbl_IBGE)
        Me.Controls.Add(Me.lbl_Numero)
        Me.Controls.Add(Me.lbl_CNES)
        Me.Controls.Add(Me.lbl_Produto)
        Me.Controls.Add(Me.lbl_Patrocinio)
        Me.Controls.Add(Me.lbl_homepage)
        Me.Controls.Add(Me.lbl_email)
        Me.Controls.Add(Me.lbl_QtdMedicos)
        Me.Controls.Add(Me.lbl_CGC)
        Me.Controls.Add(Me.lbl_Telefone2)
        Me.Controls.Add(Me.lbl_Fax)
        Me.Controls.Add(Me.lbl_Telefone1)
        Me.Controls.Add(Me.lbl_Cep)
        Me.Controls.Add(Me.lbl_Estado)
        Me.Controls.Add(Me.lbl_Cidade)
        Me.Controls.Add(Me.lbl_bairro)
        Me.Controls.Add(Me.lbl_Endereco)
        Me.Controls.Add(Me.lbl_Nome)
        Me.Controls.Add(Me.lbl_Registro)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.Name = "frm_Licenca"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Indentificação da Licença"
        Me.fra_Manutencao.ResumeLayout(False)
        Me.fra_Administracao.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
