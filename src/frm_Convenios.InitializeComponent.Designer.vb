Partial Class frm_Convenios
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Convenios))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmd_Email = New System.Windows.Forms.Button
		Me.txt_CPOCON = New System.Windows.Forms.TextBox
		Me.cbo_TABCON = New System.Windows.Forms.ComboBox
		Me.txt_PLACON = New System.Windows.Forms.TextBox
		Me.txt_RETCON = New System.Windows.Forms.TextBox
		Me.txt_ANSCON = New System.Windows.Forms.TextBox
		Me.cmd_CEP = New System.Windows.Forms.Button
		Me.cmd_Endereco = New System.Windows.Forms.Button
		Me.chk_STATUS = New System.Windows.Forms.CheckBox
		Me.fra_Movimentacao = New System.Windows.Forms.GroupBox
		Me.cmd_Anterior = New System.Windows.Forms.Button
		Me.cmd_Primeiro = New System.Windows.Forms.Button
		Me.cmd_Proximo = New System.Windows.Forms.Button
		Me.cmd_Ultimo = New System.Windows.Forms.Button
		Me.fra_Ordem = New System.Windows.Forms.GroupBox
		Me.cmd_OrdNome = New System.Windows.Forms.Button
		Me.cmd_OrdCodigo = New System.Windows.Forms.Button
		Me.fra_Manutencao = New System.Windows.Forms.GroupBox
		Me.cmd_Incluir = New System.Windows.Forms.Button
		Me.cmd_Modificar = New System.Windows.Forms.Button
		Me.cmd_Salvar = New System.Windows.Forms.Button
		Me.cmd_Excluir = New System.Windows.Forms.Button
		Me.cmd_Localizar = New System.Windows.Forms.Button
		Me.cmd_Cancelar = New System.Windows.Forms.Button
		Me.cmd_Fechar = New System.Windows.Forms.Button
		Me.txt_HPGCON = New System.Windows.Forms.TextBox
		Me.txt_EMACON = New System.Windows.Forms.TextBox
		Me.cbo_MEDCON = New System.Windows.Forms.ComboBox
		Me.txt_VCHCON = New System.Windows.Forms.TextBox
		Me.txt_VCOCON = New System.Windows.Forms.TextBox
		Me.txt_CONCON = New System.Windows.Forms.TextBox
		Me.txt_IESCON = New System.Windows.Forms.TextBox
		Me.txt_FAXCON = New System.Windows.Forms.TextBox
		Me.txt_TE2CON = New System.Windows.Forms.TextBox
		Me.txt_TE1CON = New System.Windows.Forms.TextBox
		Me.txt_CEPCON = New System.Windows.Forms.TextBox
		Me.txt_ESTCON = New System.Windows.Forms.TextBox
		Me.txt_CIDCON = New System.Windows.Forms.TextBox
		Me.txt_ENDCON = New System.Windows.Forms.TextBox
		Me.txt_BAICON = New System.Windows.Forms.TextBox
		Me.txt_SIGCON = New System.Windows.Forms.TextBox
		Me.txt_NUMCON = New System.Windows.Forms.TextBox
		Me.txt_NOMCON = New System.Windows.Forms.TextBox
		Me.lbl_CPO = New System.Windows.Forms.Label
		Me.lbl_TabCon = New System.Windows.Forms.Label
		Me.lbl_Plano = New System.Windows.Forms.Label
		Me.lbl_RETCON = New System.Windows.Forms.Label
		Me.lbl_ANS = New System.Windows.Forms.Label
		Me.lbl_homepage = New System.Windows.Forms.Label
		Me.lbl_email = New System.Windows.Forms.Label
		Me.lbl_Medico1 = New System.Windows.Forms.Label
		Me.lbl_VlCH = New System.Windows.Forms.Label
		Me.lbl_VlConsulta = New System.Windows.Forms.Label
		Me.lbl_Contato = New System.Windows.Forms.Label
		Me.lbl_CGC = New System.Windows.Forms.Label
		Me.lbl_IES = New System.Windows.Forms.Label
		Me.lbl_Telefone2 = New System.Windows.Forms.Label
		Me.lbl_Fax = New System.Windows.Forms.Label
		Me.lbl_Telefone1 = New System.Windows.Forms.Label
		Me.lbl_Cep = New System.Windows.Forms.Label
		Me.lbl_Estado = New System.Windows.Forms.Label
		Me.lbl_Cidade = New System.Windows.Forms.Label
		Me.lbl_bairro = New System.Windows.Forms.Label
		Me.lbl_Endereco = New System.Windows.Forms.Label
		Me.lbl_Sigla = New System.Windows.Forms.Label
		Me.lbl_Nome = New System.Windows.Forms.Label
		Me.lbl_Codigo = New System.Windows.Forms.Label
		Me.txt_CGCCON = New System.Windows.Forms.MaskedTextBox
		Me.fra_Movimentacao.SuspendLayout()
		Me.fra_Ordem.SuspendLayout()
		Me.fra_Manutencao.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmd_Email
		'
		Me.cmd_Email.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Email.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Email.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Email.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Email.Image = CType(resources.GetObject("cmd_Email.Image"), System.Drawing.Image)
		Me.cmd_Email.Location = New System.Drawing.Point(407, 230)
		Me.cmd_Email.Name = "cmd_Email"
		Me.cmd_Email.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Email.Size = New System.Drawing.Size(25, 22)
		Me.cmd_Email.TabIndex = 40
		Me.ToolTip1.SetToolTip(Me.cmd_Email, "Enviar e-mail ")
		Me.cmd_Email.UseVisualStyleBackColor = False
		'
		'txt_CPOCON
		'
		Me.txt_CPOCON.AcceptsReturn = True
		Me.txt_CPOCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_CPOCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_CPOCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_CPOCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_CPOCON.Location = New System.Drawing.Point(223, 7)
		Me.txt_CPOCON.MaxLength = 20
		Me.txt_CPOCON.Name = "txt_CPOCON"
		Me.txt_CPOCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_CPOCON.Size = New System.Drawing.Size(147, 21)
		Me.txt_CPOCON.TabIndex = 5
		Me.txt_CPOCON.Text = "99999999999999999999"
		'
		'cbo_TABCON
		'
		Me.cbo_TABCON.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_TABCON.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_TABCON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_TABCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_TABCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_TABCON.Location = New System.Drawing.Point(462, 286)
		Me.cbo_TABCON.Name = "cbo_TABCON"
		Me.cbo_TABCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_TABCON.Size = New System.Drawing.Size(162, 23)
		Me.cbo_TABCON.TabIndex = 50
		'
		'txt_PLACON
		'
		Me.txt_PLACON.AcceptsReturn = True
		Me.txt_PLACON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_PLACON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_PLACON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_PLACON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_PLACON.Location = New System.Drawing.Point(316, 35)
		Me.txt_PLACON.MaxLength = 16
		Me.txt_PLACON.Name = "txt_PLACON"
		Me.txt_PLACON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_PLACON.Size = New System.Drawing.Size(130, 21)
		Me.txt_PLACON.TabIndex = 11
		Me.txt_PLACON.Text = "PLA"
		'
		'txt_RETCON
		'
		Me.txt_RETCON.AcceptsReturn = True
		Me.txt_RETCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_RETCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_RETCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_RETCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_RETCON.Location = New System.Drawing.Point(599, 259)
		Me.txt_RETCON.MaxLength = 2
		Me.txt_RETCON.Name = "txt_RETCON"
		Me.txt_RETCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_RETCON.Size = New System.Drawing.Size(24, 21)
		Me.txt_RETCON.TabIndex = 44
		Me.txt_RETCON.Text = "00"
		'
		'txt_ANSCON
		'
		Me.txt_ANSCON.AcceptsReturn = True
		Me.txt_ANSCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_ANSCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_ANSCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_ANSCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_ANSCON.Location = New System.Drawing.Point(131, 7)
		Me.txt_ANSCON.MaxLength = 6
		Me.txt_ANSCON.Name = "txt_ANSCON"
		Me.txt_ANSCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_ANSCON.Size = New System.Drawing.Size(50, 21)
		Me.txt_ANSCON.TabIndex = 3
		Me.txt_ANSCON.Text = "ANS"
		'
		'cmd_CEP
		'
		Me.cmd_CEP.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_CEP.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_CEP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_CEP.Image = CType(resources.GetObject("cmd_CEP.Image"), System.Drawing.Image)
		Me.cmd_CEP.Location = New System.Drawing.Point(600, 119)
		Me.cmd_CEP.Name = "cmd_CEP"
		Me.cmd_CEP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_CEP.Size = New System.Drawing.Size(25, 22)
		Me.cmd_CEP.TabIndex = 25
		Me.cmd_CEP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmd_CEP.UseVisualStyleBackColor = False
		'
		'cmd_Endereco
		'
		Me.cmd_Endereco.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Endereco.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Endereco.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Endereco.Image = CType(resources.GetObject("cmd_Endereco.Image"), System.Drawing.Image)
		Me.cmd_Endereco.Location = New System.Drawing.Point(377, 90)
		Me.cmd_Endereco.Name = "cmd_Endereco"
		Me.cmd_Endereco.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Endereco.Size = New System.Drawing.Size(25, 22)
		Me.cmd_Endereco.TabIndex = 16
		Me.cmd_Endereco.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmd_Endereco.UseVisualStyleBackColor = False
		'
		'chk_STATUS
		'
		Me.chk_STATUS.BackColor = System.Drawing.SystemColors.Control
		Me.chk_STATUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_STATUS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_STATUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_STATUS.Location = New System.Drawing.Point(559, 233)
		Me.chk_STATUS.Name = "chk_STATUS"
		Me.chk_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_STATUS.Size = New System.Drawing.Size(65, 19)
		Me.chk_STATUS.TabIndex = 51
		Me.chk_STATUS.Text = "Inativo"
		Me.chk_STATUS.UseVisualStyleBackColor = False
		'
		'fra_Movimentacao
		'
		Me.fra_Movimentacao.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
		Me.fra_Movimentacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Movimentacao.Location = New System.Drawing.Point(8, 315)
		Me.fra_Movimentacao.Name = "fra_Movimentacao"
		Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 71)
		Me.fra_Movimentacao.TabIndex = 52
		Me.fra_Movimentacao.TabStop = False
		Me.fra_Movimentacao.Text = "Movimentação"
		'
		'cmd_Anterior
		'
		Me.cmd_Anterior.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Anterior.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Anterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Anterior.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Anterior.Location = New System.Drawing.Point(8, 21)
		Me.cmd_Anterior.Name = "cmd_Anterior"
		Me.cmd_Anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Anterior.Size = New System.Drawing.Size(57, 22)
		Me.cmd_Anterior.TabIndex = 55
		Me.cmd_Anterior.Text = "&Anterior"
		Me.cmd_Anterior.UseVisualStyleBackColor = False
		'
		'cmd_Primeiro
		'
		Me.cmd_Primeiro.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Primeiro.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Primeiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Primeiro.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Primeiro.Location = New System.Drawing.Point(8, 42)
		Me.cmd_Primeiro.Name = "cmd_Primeiro"
		Me.cmd_Primeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Primeiro.Size = New System.Drawing.Size(57, 22)
		Me.cmd_Primeiro.TabIndex = 57
		Me.cmd_Primeiro.Text = "Primeiro"
		Me.cmd_Primeiro.UseVisualStyleBackColor = False
		'
		'cmd_Proximo
		'
		Me.cmd_Proximo.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Proximo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Proximo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Proximo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Proximo.Location = New System.Drawing.Point(64, 21)
		Me.cmd_Proximo.Name = "cmd_Proximo"
		Me.cmd_Proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Proximo.Size = New System.Drawing.Size(57, 22)
		Me.cmd_Proximo.TabIndex = 56
		Me.cmd_Proximo.Text = "&Próximo"
		Me.cmd_Proximo.UseVisualStyleBackColor = False
		'
		'cmd_Ultimo
		'
		Me.cmd_Ultimo.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Ultimo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Ultimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Ultimo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Ultimo.Location = New System.Drawing.Point(64, 42)
		Me.cmd_Ultimo.Name = "cmd_Ultimo"
		Me.cmd_Ultimo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Ultimo.Size = New System.Drawing.Size(57, 22)
		Me.cmd_Ultimo.TabIndex = 58
		Me.cmd_Ultimo.Text = "Último"
		Me.cmd_Ultimo.UseVisualStyleBackColor = False
		'
		'fra_Ordem
		'
		Me.fra_Ordem.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Ordem.Controls.Add(Me.cmd_OrdNome)
		Me.fra_Ordem.Controls.Add(Me.cmd_OrdCodigo)
		Me.fra_Ordem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Ordem.Location = New System.Drawing.Point(152, 315)
		Me.fra_Ordem.Name = "fra_Ordem"
		Me.fra_Ordem.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Ordem.Size = New System.Drawing.Size(73, 71)
		Me.fra_Ordem.TabIndex = 53
		Me.fra_Ordem.TabStop = False
		Me.fra_Ordem.Text = "Ordem"
		'
		'cmd_OrdNome
		'
		Me.cmd_OrdNome.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_OrdNome.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_OrdNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_OrdNome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_OrdNome.Location = New System.Drawing.Point(8, 21)
		Me.cmd_OrdNome.Name = "cmd_OrdNome"
		Me.cmd_OrdNome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_OrdNome.Size = New System.Drawing.Size(57, 22)
		Me.cmd_OrdNome.TabIndex = 59
		Me.cmd_OrdNome.Text = "&Nome"
		Me.cmd_OrdNome.UseVisualStyleBackColor = False
		'
		'cmd_OrdCodigo
		'
		Me.cmd_OrdCodigo.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_OrdCodigo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_OrdCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_OrdCodigo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_OrdCodigo.Location = New System.Drawing.Point(8, 42)
		Me.cmd_OrdCodigo.Name = "cmd_OrdCodigo"
		Me.cmd_OrdCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_OrdCodigo.Size = New System.Drawing.Size(57, 22)
		Me.cmd_OrdCodigo.TabIndex = 60
		Me.cmd_OrdCodigo.Text = "&Código"
		Me.cmd_OrdCodigo.UseVisualStyleBackColor = False
		'
		'fra_Manutencao
		'
		Me.fra_Manutencao.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Manutencao.Controls.Add(Me.cmd_Incluir)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Modificar)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Salvar)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Excluir)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Localizar)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Cancelar)
		Me.fra_Manutencao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Manutencao.Location = New System.Drawing.Point(240, 315)
		Me.fra_Manutencao.Name = "fra_Manutencao"
		Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Manutencao.Size = New System.Drawing.Size(197, 71)
		Me.fra_Manutencao.TabIndex = 54
		Me.fra_Manutencao.TabStop = False
		Me.fra_Manutencao.Text = "Manutenção"
		'
		'cmd_Incluir
		'
		Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Incluir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Incluir.Location = New System.Drawing.Point(8, 21)
		Me.cmd_Incluir.Name = "cmd_Incluir"
		Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Incluir.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Incluir.TabIndex = 61
		Me.cmd_Incluir.Text = "&Incluir"
		Me.cmd_Incluir.UseVisualStyleBackColor = False
		'
		'cmd_Modificar
		'
		Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Modificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Modificar.Location = New System.Drawing.Point(68, 21)
		Me.cmd_Modificar.Name = "cmd_Modificar"
		Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Modificar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Modificar.TabIndex = 62
		Me.cmd_Modificar.Text = "&Modificar"
		Me.cmd_Modificar.UseVisualStyleBackColor = False
		'
		'cmd_Salvar
		'
		Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Salvar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Salvar.Location = New System.Drawing.Point(128, 21)
		Me.cmd_Salvar.Name = "cmd_Salvar"
		Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Salvar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Salvar.TabIndex = 65
		Me.cmd_Salvar.Text = "&Salvar"
		Me.cmd_Salvar.UseVisualStyleBackColor = False
		'
		'cmd_Excluir
		'
		Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Excluir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Excluir.Location = New System.Drawing.Point(8, 42)
		Me.cmd_Excluir.Name = "cmd_Excluir"
		Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Excluir.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Excluir.TabIndex = 63
		Me.cmd_Excluir.Text = "&Excluir"
		Me.cmd_Excluir.UseVisualStyleBackColor = False
		'
		'cmd_Localizar
		'
		Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Localizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Localizar.Location = New System.Drawing.Point(68, 42)
		Me.cmd_Localizar.Name = "cmd_Localizar"
		Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Localizar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Localizar.TabIndex = 64
		Me.cmd_Localizar.Text = "&Localizar"
		Me.cmd_Localizar.UseVisualStyleBackColor = False
		'
		'cmd_Cancelar
		'
		Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Cancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Cancelar.Location = New System.Drawing.Point(128, 42)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Cancelar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Cancelar.TabIndex = 66
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.cmd_Cancelar.UseVisualStyleBackColor = False
		'
		'cmd_Fechar
		'
		Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Fechar.Location = New System.Drawing.Point(525, 342)
		Me.cmd_Fechar.Name = "cmd_Fechar"
		Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Fechar.Size = New System.Drawing.Size(81, 29)
		Me.cmd_Fechar.TabIndex = 67
		Me.cmd_Fechar.Text = "&Fechar"
		Me.cmd_Fechar.UseVisualStyleBackColor = False
		'
		'txt_HPGCON
		'
		Me.txt_HPGCON.AcceptsReturn = True
		Me.txt_HPGCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_HPGCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_HPGCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_HPGCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_HPGCON.Location = New System.Drawing.Point(80, 259)
		Me.txt_HPGCON.MaxLength = 40
		Me.txt_HPGCON.Name = "txt_HPGCON"
		Me.txt_HPGCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_HPGCON.Size = New System.Drawing.Size(326, 21)
		Me.txt_HPGCON.TabIndex = 42
		Me.txt_HPGCON.Text = "HPG"
		'
		'txt_EMACON
		'
		Me.txt_EMACON.AcceptsReturn = True
		Me.txt_EMACON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_EMACON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_EMACON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_EMACON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_EMACON.Location = New System.Drawing.Point(80, 231)
		Me.txt_EMACON.MaxLength = 40
		Me.txt_EMACON.Name = "txt_EMACON"
		Me.txt_EMACON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_EMACON.Size = New System.Drawing.Size(326, 21)
		Me.txt_EMACON.TabIndex = 39
		Me.txt_EMACON.Text = "EMA"
		'
		'cbo_MEDCON
		'
		Me.cbo_MEDCON.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_MEDCON.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_MEDCON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_MEDCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_MEDCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_MEDCON.Location = New System.Drawing.Point(489, 6)
		Me.cbo_MEDCON.Name = "cbo_MEDCON"
		Me.cbo_MEDCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_MEDCON.Size = New System.Drawing.Size(137, 23)
		Me.cbo_MEDCON.TabIndex = 7
		'
		'txt_VCHCON
		'
		Me.txt_VCHCON.AcceptsReturn = True
		Me.txt_VCHCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_VCHCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_VCHCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_VCHCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_VCHCON.Location = New System.Drawing.Point(318, 288)
		Me.txt_VCHCON.MaxLength = 12
		Me.txt_VCHCON.Name = "txt_VCHCON"
		Me.txt_VCHCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_VCHCON.Size = New System.Drawing.Size(88, 21)
		Me.txt_VCHCON.TabIndex = 48
		Me.txt_VCHCON.Text = "VCH"
		'
		'txt_VCOCON
		'
		Me.txt_VCOCON.AcceptsReturn = True
		Me.txt_VCOCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_VCOCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_VCOCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_VCOCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_VCOCON.Location = New System.Drawing.Point(128, 287)
		Me.txt_VCOCON.MaxLength = 12
		Me.txt_VCOCON.Name = "txt_VCOCON"
		Me.txt_VCOCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_VCOCON.Size = New System.Drawing.Size(88, 21)
		Me.txt_VCOCON.TabIndex = 46
		Me.txt_VCOCON.Text = "VCO"
		Me.txt_VCOCON.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txt_CONCON
		'
		Me.txt_CONCON.AcceptsReturn = True
		Me.txt_CONCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_CONCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_CONCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_CONCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_CONCON.Location = New System.Drawing.Point(64, 175)
		Me.txt_CONCON.MaxLength = 30
		Me.txt_CONCON.Name = "txt_CONCON"
		Me.txt_CONCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_CONCON.Size = New System.Drawing.Size(244, 21)
		Me.txt_CONCON.TabIndex = 31
		Me.txt_CONCON.Text = "CON"
		'
		'txt_IESCON
		'
		Me.txt_IESCON.AcceptsReturn = True
		Me.txt_IESCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_IESCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_IESCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_IESCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_IESCON.Location = New System.Drawing.Point(107, 147)
		Me.txt_IESCON.MaxLength = 20
		Me.txt_IESCON.Name = "txt_IESCON"
		Me.txt_IESCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_IESCON.Size = New System.Drawing.Size(163, 21)
		Me.txt_IESCON.TabIndex = 27
		Me.txt_IESCON.Text = "IES"
		'
		'txt_FAXCON
		'
		Me.txt_FAXCON.AcceptsReturn = True
		Me.txt_FAXCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_FAXCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_FAXCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_FAXCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_FAXCON.Location = New System.Drawing.Point(523, 203)
		Me.txt_FAXCON.MaxLength = 14
		Me.txt_FAXCON.Name = "txt_FAXCON"
		Me.txt_FAXCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_FAXCON.Size = New System.Drawing.Size(102, 21)
		Me.txt_FAXCON.TabIndex = 37
		Me.txt_FAXCON.Text = "FAX"
		'
		'txt_TE2CON
		'
		Me.txt_TE2CON.AcceptsReturn = True
		Me.txt_TE2CON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_TE2CON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_TE2CON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_TE2CON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_TE2CON.Location = New System.Drawing.Point(262, 204)
		Me.txt_TE2CON.MaxLength = 20
		Me.txt_TE2CON.Name = "txt_TE2CON"
		Me.txt_TE2CON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_TE2CON.Size = New System.Drawing.Size(145, 21)
		Me.txt_TE2CON.TabIndex = 35
		Me.txt_TE2CON.Text = "TE2"
		'
		'txt_TE1CON
		'
		Me.txt_TE1CON.AcceptsReturn = True
		Me.txt_TE1CON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_TE1CON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_TE1CON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_TE1CON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_TE1CON.Location = New System.Drawing.Point(82, 204)
		Me.txt_TE1CON.MaxLength = 20
		Me.txt_TE1CON.Name = "txt_TE1CON"
		Me.txt_TE1CON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_TE1CON.Size = New System.Drawing.Size(145, 21)
		Me.txt_TE1CON.TabIndex = 33
		Me.txt_TE1CON.Text = "TE1"
		'
		'txt_CEPCON
		'
		Me.txt_CEPCON.AcceptsReturn = True
		Me.txt_CEPCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_CEPCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_CEPCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_CEPCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_CEPCON.Location = New System.Drawing.Point(529, 120)
		Me.txt_CEPCON.MaxLength = 9
		Me.txt_CEPCON.Name = "txt_CEPCON"
		Me.txt_CEPCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_CEPCON.Size = New System.Drawing.Size(69, 21)
		Me.txt_CEPCON.TabIndex = 24
		Me.txt_CEPCON.Text = "CEP"
		'
		'txt_ESTCON
		'
		Me.txt_ESTCON.AcceptsReturn = True
		Me.txt_ESTCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_ESTCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_ESTCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_ESTCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_ESTCON.Location = New System.Drawing.Point(328, 119)
		Me.txt_ESTCON.MaxLength = 2
		Me.txt_ESTCON.Name = "txt_ESTCON"
		Me.txt_ESTCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_ESTCON.Size = New System.Drawing.Size(25, 21)
		Me.txt_ESTCON.TabIndex = 22
		Me.txt_ESTCON.Text = "ES"
		'
		'txt_CIDCON
		'
		Me.txt_CIDCON.AcceptsReturn = True
		Me.txt_CIDCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_CIDCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_CIDCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_CIDCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_CIDCON.Location = New System.Drawing.Point(64, 119)
		Me.txt_CIDCON.MaxLength = 20
		Me.txt_CIDCON.Name = "txt_CIDCON"
		Me.txt_CIDCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_CIDCON.Size = New System.Drawing.Size(163, 21)
		Me.txt_CIDCON.TabIndex = 20
		Me.txt_CIDCON.Text = "CID"
		'
		'txt_ENDCON
		'
		Me.txt_ENDCON.AcceptsReturn = True
		Me.txt_ENDCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_ENDCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_ENDCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_ENDCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_ENDCON.Location = New System.Drawing.Point(64, 91)
		Me.txt_ENDCON.MaxLength = 40
		Me.txt_ENDCON.Name = "txt_ENDCON"
		Me.txt_ENDCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_ENDCON.Size = New System.Drawing.Size(311, 21)
		Me.txt_ENDCON.TabIndex = 15
		Me.txt_ENDCON.Text = "END"
		'
		'txt_BAICON
		'
		Me.txt_BAICON.AcceptsReturn = True
		Me.txt_BAICON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_BAICON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_BAICON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_BAICON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_BAICON.Location = New System.Drawing.Point(461, 93)
		Me.txt_BAICON.MaxLength = 20
		Me.txt_BAICON.Name = "txt_BAICON"
		Me.txt_BAICON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_BAICON.Size = New System.Drawing.Size(165, 21)
		Me.txt_BAICON.TabIndex = 18
		Me.txt_BAICON.Text = "BAI"
		'
		'txt_SIGCON
		'
		Me.txt_SIGCON.AcceptsReturn = True
		Me.txt_SIGCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_SIGCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_SIGCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_SIGCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_SIGCON.Location = New System.Drawing.Point(51, 35)
		Me.txt_SIGCON.MaxLength = 20
		Me.txt_SIGCON.Name = "txt_SIGCON"
		Me.txt_SIGCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_SIGCON.Size = New System.Drawing.Size(163, 21)
		Me.txt_SIGCON.TabIndex = 9
		Me.txt_SIGCON.Text = "SIG"
		'
		'txt_NUMCON
		'
		Me.txt_NUMCON.AcceptsReturn = True
		Me.txt_NUMCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_NUMCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_NUMCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NUMCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_NUMCON.Location = New System.Drawing.Point(53, 8)
		Me.txt_NUMCON.MaxLength = 5
		Me.txt_NUMCON.Name = "txt_NUMCON"
		Me.txt_NUMCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_NUMCON.Size = New System.Drawing.Size(43, 21)
		Me.txt_NUMCON.TabIndex = 1
		Me.txt_NUMCON.Text = "NUM"
		'
		'txt_NOMCON
		'
		Me.txt_NOMCON.AcceptsReturn = True
		Me.txt_NOMCON.BackColor = System.Drawing.SystemColors.Window
		Me.txt_NOMCON.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_NOMCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NOMCON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_NOMCON.Location = New System.Drawing.Point(120, 63)
		Me.txt_NOMCON.MaxLength = 40
		Me.txt_NOMCON.Name = "txt_NOMCON"
		Me.txt_NOMCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_NOMCON.Size = New System.Drawing.Size(326, 21)
		Me.txt_NOMCON.TabIndex = 13
		Me.txt_NOMCON.Text = "NOM"
		'
		'lbl_CPO
		'
		Me.lbl_CPO.AutoSize = True
		Me.lbl_CPO.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_CPO.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_CPO.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_CPO.Location = New System.Drawing.Point(183, 10)
		Me.lbl_CPO.Name = "lbl_CPO"
		Me.lbl_CPO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_CPO.Size = New System.Drawing.Size(41, 13)
		Me.lbl_CPO.TabIndex = 4
		Me.lbl_CPO.Text = "C.P.O.:"
		'
		'lbl_TabCon
		'
		Me.lbl_TabCon.AutoSize = True
		Me.lbl_TabCon.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_TabCon.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_TabCon.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_TabCon.Location = New System.Drawing.Point(418, 290)
		Me.lbl_TabCon.Name = "lbl_TabCon"
		Me.lbl_TabCon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_TabCon.Size = New System.Drawing.Size(43, 13)
		Me.lbl_TabCon.TabIndex = 49
		Me.lbl_TabCon.Text = "Tabela:"
		'
		'lbl_Plano
		'
		Me.lbl_Plano.AutoSize = True
		Me.lbl_Plano.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Plano.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Plano.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Plano.Location = New System.Drawing.Point(277, 39)
		Me.lbl_Plano.Name = "lbl_Plano"
		Me.lbl_Plano.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Plano.Size = New System.Drawing.Size(37, 13)
		Me.lbl_Plano.TabIndex = 10
		Me.lbl_Plano.Text = "Plano:"
		'
		'lbl_RETCON
		'
		Me.lbl_RETCON.AutoSize = True
		Me.lbl_RETCON.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_RETCON.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_RETCON.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_RETCON.Location = New System.Drawing.Point(473, 259)
		Me.lbl_RETCON.Name = "lbl_RETCON"
		Me.lbl_RETCON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_RETCON.Size = New System.Drawing.Size(121, 13)
		Me.lbl_RETCON.TabIndex = 43
		Me.lbl_RETCON.Text = "Prazo de Retorno (dias):"
		'
		'lbl_ANS
		'
		Me.lbl_ANS.AutoSize = True
		Me.lbl_ANS.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_ANS.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ANS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_ANS.Location = New System.Drawing.Point(98, 10)
		Me.lbl_ANS.Name = "lbl_ANS"
		Me.lbl_ANS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ANS.Size = New System.Drawing.Size(32, 13)
		Me.lbl_ANS.TabIndex = 2
		Me.lbl_ANS.Text = "ANS:"
		'
		'lbl_homepage
		'
		Me.lbl_homepage.AutoSize = True
		Me.lbl_homepage.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_homepage.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_homepage.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_homepage.Location = New System.Drawing.Point(8, 259)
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
		Me.lbl_email.Location = New System.Drawing.Point(8, 231)
		Me.lbl_email.Name = "lbl_email"
		Me.lbl_email.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_email.Size = New System.Drawing.Size(39, 13)
		Me.lbl_email.TabIndex = 38
		Me.lbl_email.Text = "E-Mail:"
		'
		'lbl_Medico1
		'
		Me.lbl_Medico1.AutoSize = True
		Me.lbl_Medico1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Medico1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Medico1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Medico1.Location = New System.Drawing.Point(371, 8)
		Me.lbl_Medico1.Name = "lbl_Medico1"
		Me.lbl_Medico1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Medico1.Size = New System.Drawing.Size(116, 13)
		Me.lbl_Medico1.TabIndex = 6
		Me.lbl_Medico1.Text = "Médico ou Profissional:"
		'
		'lbl_VlCH
		'
		Me.lbl_VlCH.AutoSize = True
		Me.lbl_VlCH.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_VlCH.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_VlCH.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_VlCH.Location = New System.Drawing.Point(226, 289)
		Me.lbl_VlCH.Name = "lbl_VlCH"
		Me.lbl_VlCH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_VlCH.Size = New System.Drawing.Size(90, 13)
		Me.lbl_VlCH.TabIndex = 47
		Me.lbl_VlCH.Text = "Valor do CH (R$):"
		'
		'lbl_VlConsulta
		'
		Me.lbl_VlConsulta.AutoSize = True
		Me.lbl_VlConsulta.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_VlConsulta.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_VlConsulta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_VlConsulta.Location = New System.Drawing.Point(8, 288)
		Me.lbl_VlConsulta.Name = "lbl_VlConsulta"
		Me.lbl_VlConsulta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_VlConsulta.Size = New System.Drawing.Size(116, 13)
		Me.lbl_VlConsulta.TabIndex = 45
		Me.lbl_VlConsulta.Text = "Valor da Consulta (R$):"
		'
		'lbl_Contato
		'
		Me.lbl_Contato.AutoSize = True
		Me.lbl_Contato.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Contato.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Contato.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Contato.Location = New System.Drawing.Point(8, 175)
		Me.lbl_Contato.Name = "lbl_Contato"
		Me.lbl_Contato.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Contato.Size = New System.Drawing.Size(47, 13)
		Me.lbl_Contato.TabIndex = 30
		Me.lbl_Contato.Text = "Contato:"
		'
		'lbl_CGC
		'
		Me.lbl_CGC.AutoSize = True
		Me.lbl_CGC.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_CGC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_CGC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_CGC.Location = New System.Drawing.Point(451, 147)
		Me.lbl_CGC.Name = "lbl_CGC"
		Me.lbl_CGC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_CGC.Size = New System.Drawing.Size(49, 13)
		Me.lbl_CGC.TabIndex = 28
		Me.lbl_CGC.Text = "C.N.P.J.:"
		'
		'lbl_IES
		'
		Me.lbl_IES.AutoSize = True
		Me.lbl_IES.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_IES.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_IES.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_IES.Location = New System.Drawing.Point(8, 147)
		Me.lbl_IES.Name = "lbl_IES"
		Me.lbl_IES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_IES.Size = New System.Drawing.Size(97, 13)
		Me.lbl_IES.TabIndex = 26
		Me.lbl_IES.Text = "Inscrição Estadual:"
		'
		'lbl_Telefone2
		'
		Me.lbl_Telefone2.AutoSize = True
		Me.lbl_Telefone2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Telefone2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Telefone2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Telefone2.Location = New System.Drawing.Point(243, 204)
		Me.lbl_Telefone2.Name = "lbl_Telefone2"
		Me.lbl_Telefone2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Telefone2.Size = New System.Drawing.Size(19, 13)
		Me.lbl_Telefone2.TabIndex = 34
		Me.lbl_Telefone2.Text = "(2)"
		'
		'lbl_Fax
		'
		Me.lbl_Fax.AutoSize = True
		Me.lbl_Fax.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Fax.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Fax.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Fax.Location = New System.Drawing.Point(492, 204)
		Me.lbl_Fax.Name = "lbl_Fax"
		Me.lbl_Fax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Fax.Size = New System.Drawing.Size(27, 13)
		Me.lbl_Fax.TabIndex = 36
		Me.lbl_Fax.Text = "Fax:"
		'
		'lbl_Telefone1
		'
		Me.lbl_Telefone1.AutoSize = True
		Me.lbl_Telefone1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Telefone1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Telefone1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Telefone1.Location = New System.Drawing.Point(8, 203)
		Me.lbl_Telefone1.Name = "lbl_Telefone1"
		Me.lbl_Telefone1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Telefone1.Size = New System.Drawing.Size(72, 13)
		Me.lbl_Telefone1.TabIndex = 32
		Me.lbl_Telefone1.Text = "Telefones: (1)"
		'
		'lbl_Cep
		'
		Me.lbl_Cep.AutoSize = True
		Me.lbl_Cep.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Cep.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Cep.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Cep.Location = New System.Drawing.Point(496, 120)
		Me.lbl_Cep.Name = "lbl_Cep"
		Me.lbl_Cep.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Cep.Size = New System.Drawing.Size(31, 13)
		Me.lbl_Cep.TabIndex = 23
		Me.lbl_Cep.Text = "CEP:"
		Me.lbl_Cep.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_Estado
		'
		Me.lbl_Estado.AutoSize = True
		Me.lbl_Estado.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Estado.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Estado.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Estado.Location = New System.Drawing.Point(285, 119)
		Me.lbl_Estado.Name = "lbl_Estado"
		Me.lbl_Estado.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Estado.Size = New System.Drawing.Size(43, 13)
		Me.lbl_Estado.TabIndex = 21
		Me.lbl_Estado.Text = "Estado:"
		'
		'lbl_Cidade
		'
		Me.lbl_Cidade.AutoSize = True
		Me.lbl_Cidade.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Cidade.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Cidade.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Cidade.Location = New System.Drawing.Point(8, 119)
		Me.lbl_Cidade.Name = "lbl_Cidade"
		Me.lbl_Cidade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Cidade.Size = New System.Drawing.Size(43, 13)
		Me.lbl_Cidade.TabIndex = 19
		Me.lbl_Cidade.Text = "Cidade:"
		'
		'lbl_bairro
		'
		Me.lbl_bairro.AutoSize = True
		Me.lbl_bairro.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_bairro.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_bairro.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_bairro.Location = New System.Drawing.Point(422, 93)
		Me.lbl_bairro.Name = "lbl_bairro"
		Me.lbl_bairro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_bairro.Size = New System.Drawing.Size(37, 13)
		Me.lbl_bairro.TabIndex = 17
		Me.lbl_bairro.Text = "Bairro:"
		'
		'lbl_Endereco
		'
		Me.lbl_Endereco.AutoSize = True
		Me.lbl_Endereco.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Endereco.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Endereco.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Endereco.Location = New System.Drawing.Point(8, 91)
		Me.lbl_Endereco.Name = "lbl_Endereco"
		Me.lbl_Endereco.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Endereco.Size = New System.Drawing.Size(56, 13)
		Me.lbl_Endereco.TabIndex = 14
		Me.lbl_Endereco.Text = "Endereço:"
		'
		'lbl_Sigla
		'
		Me.lbl_Sigla.AutoSize = True
		Me.lbl_Sigla.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Sigla.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Sigla.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Sigla.Location = New System.Drawing.Point(8, 36)
		Me.lbl_Sigla.Name = "lbl_Sigla"
		Me.lbl_Sigla.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Sigla.Size = New System.Drawing.Size(33, 13)
		Me.lbl_Sigla.TabIndex = 8
		Me.lbl_Sigla.Text = "Sigla:"
		'
		'lbl_Nome
		'
		Me.lbl_Nome.AutoSize = True
		Me.lbl_Nome.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Nome.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Nome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Nome.Location = New System.Drawing.Point(8, 65)
		Me.lbl_Nome.Name = "lbl_Nome"
		Me.lbl_Nome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Nome.Size = New System.Drawing.Size(110, 13)
		Me.lbl_Nome.TabIndex = 12
		Me.lbl_Nome.Text = "Nome (Razão Social):"
		'
		'lbl_Codigo
		'
		Me.lbl_Codigo.AutoSize = True
		Me.lbl_Codigo.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Codigo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Codigo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Codigo.Location = New System.Drawing.Point(9, 10)
		Me.lbl_Codigo.Name = "lbl_Codigo"
		Me.lbl_Codigo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Codigo.Size = New System.Drawing.Size(43, 13)
		Me.lbl_Codigo.TabIndex = 0
		Me.lbl_Codigo.Text = "Código:"
		'
		'txt_CGCCON
		'
		Me.txt_CGCCON.AllowPromptAsInput = False
		Me.txt_CGCCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_CGCCON.Location = New System.Drawing.Point(505, 145)
		Me.txt_CGCCON.Mask = "##,###,###/####-##"
		Me.txt_CGCCON.Name = "txt_CGCCON"
		Me.txt_CGCCON.Size = New System.Drawing.Size(118, 21)
		Me.txt_CGCCON.TabIndex = 29
		Me.txt_CGCCON.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'frm_Convenios
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmd_Fechar
		Me.ClientSize = New System.Drawing.Size(636, 394)
		Me.Controls.Add(Me.txt_CGCCON)
		Me.Controls.Add(Me.cmd_Email)
		Me.Controls.Add(Me.txt_CPOCON)
		Me.Controls.Add(Me.cbo_TABCON)
		Me.Controls.Add(Me.txt_PLACON)
		Me.Controls.Add(Me.txt_RETCON)
		Me.Controls.Add(Me.txt_ANSCON)
		Me.Controls.Add(Me.cmd_CEP)
		Me.Controls.Add(Me.cmd_Endereco)
		Me.Controls.Add(Me.chk_STATUS)
		Me.Controls.Add(Me.fra_Movimentacao)
		Me.Controls.Add(Me.fra_Ordem)
		Me.Controls.Add(Me.fra_Manutencao)
		Me.Controls.Add(Me.cmd_Fechar)
		Me.Controls.Add(Me.txt_HPGCON)
		Me.Controls.Add(Me.txt_EMACON)
		Me.Controls.Add(Me.cbo_MEDCON)
		Me.Controls.Add(Me.txt_VCHCON)
		Me.Controls.Add(Me.txt_VCOCON)
		Me.Controls.Add(Me.txt_CONCON)
		Me.Controls.Add(Me.txt_IESCON)
		Me.Controls.Add(Me.txt_FAXCON)
		Me.Controls.Add(Me.txt_TE2CON)
		Me.Controls.Add(Me.txt_TE1CON)
		Me.Controls.Add(Me.txt_CEPCON)
		Me.Controls.Add(Me.txt_ESTCON)
		Me.Controls.Add(Me.txt_CIDCON)
		Me.Controls.Add(Me.txt_ENDCON)
		Me.Controls.Add(Me.txt_BAICON)
		Me.Controls.Add(Me.txt_SIGCON)
		Me.Controls.Add(Me.txt_NUMCON)
		Me.Controls.Add(Me.txt_NOMCON)
		Me.Controls.Add(Me.lbl_CPO)
		Me.Controls.Add(Me.lbl_TabCon)
		Me.Controls.Add(Me.lbl_Plano)
		Me.Controls.Add(Me.lbl_RETCON)
		Me.Controls.Add(Me.lbl_ANS)
		Me.Controls.Add(Me.lbl_homepage)
		Me.Controls.Add(Me.lbl_email)
		Me.Controls.Add(Me.lbl_Medico1)
		Me.Controls.Add(Me.lbl_VlCH)
		Me.Controls.Add(Me.lbl_VlConsulta)
		Me.Controls.Add(Me.lbl_Contato)
		Me.Controls.Add(Me.lbl_CGC)
		Me.Controls.Add(Me.lbl_IES)
		Me.Controls.Add(Me.lbl_Telefone2)
		Me.Controls.Add(Me.lbl_Fax)
		Me.Controls.Add(Me.lbl_Telefone1)
		Me.Controls.Add(Me.lbl_Cep)
		Me.Controls.Add(Me.lbl_Estado)
		Me.Controls.Add(Me.lbl_Cidade)
		Me.Controls.Add(Me.lbl_bairro)
		Me.Controls.Add(Me.lbl_Endereco)
		Me.Controls.Add(Me.lbl_Sigla)
		Me.Controls.Add(Me.lbl_Nome)
		Me.Controls.Add(Me.lbl_Codigo)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(51, 113)
		Me.MaximizeBox = False
		Me.Name = "frm_Convenios"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Cadastro de Convênios"
		Me.fra_Movimentacao.ResumeLayout(False)
		Me.fra_Ordem.ResumeLayout(False)
		Me.fra_Manutencao.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
