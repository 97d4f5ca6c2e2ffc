<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Indicacoes
#Region "Código gerado pelo Windows Form Designer "
	Inherits System.Windows.Forms.Form
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Indicacoes))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmd_Email = New System.Windows.Forms.Button
		Me.txt_DTNIND = New System.Windows.Forms.MaskedTextBox
		Me.cmd_Endereco = New System.Windows.Forms.Button
		Me.cmd_CEP = New System.Windows.Forms.Button
		Me.cmd_Fechar = New System.Windows.Forms.Button
		Me.fra_Manutencao = New System.Windows.Forms.GroupBox
		Me.cmd_Incluir = New System.Windows.Forms.Button
		Me.cmd_Modificar = New System.Windows.Forms.Button
		Me.cmd_Salvar = New System.Windows.Forms.Button
		Me.cmd_Excluir = New System.Windows.Forms.Button
		Me.cmd_Localizar = New System.Windows.Forms.Button
		Me.cmd_Cancelar = New System.Windows.Forms.Button
		Me.fra_Ordem = New System.Windows.Forms.GroupBox
		Me.cmd_OrdNome = New System.Windows.Forms.Button
		Me.cmd_OrdCodigo = New System.Windows.Forms.Button
		Me.fra_Movimentacao = New System.Windows.Forms.GroupBox
		Me.cmd_Anterior = New System.Windows.Forms.Button
		Me.cmd_Proximo = New System.Windows.Forms.Button
		Me.cmd_Primeiro = New System.Windows.Forms.Button
		Me.cmd_Ultimo = New System.Windows.Forms.Button
		Me.txt_EMAIND = New System.Windows.Forms.TextBox
		Me.cbo_MEDIND = New System.Windows.Forms.ComboBox
		Me.txt_FAXIND = New System.Windows.Forms.TextBox
		Me.txt_TE2IND = New System.Windows.Forms.TextBox
		Me.txt_TE1IND = New System.Windows.Forms.TextBox
		Me.txt_CEPIND = New System.Windows.Forms.TextBox
		Me.txt_ESTIND = New System.Windows.Forms.TextBox
		Me.txt_CIDIND = New System.Windows.Forms.TextBox
		Me.txt_ENDIND = New System.Windows.Forms.TextBox
		Me.txt_BAIIND = New System.Windows.Forms.TextBox
		Me.txt_ESPIND = New System.Windows.Forms.TextBox
		Me.txt_NUMIND = New System.Windows.Forms.TextBox
		Me.txt_NOMIND = New System.Windows.Forms.TextBox
		Me.lbl_email = New System.Windows.Forms.Label
		Me.lbl_Medico = New System.Windows.Forms.Label
		Me.lbl_Telefone2 = New System.Windows.Forms.Label
		Me.lbl_Idade = New System.Windows.Forms.Label
		Me.lbl_Fax = New System.Windows.Forms.Label
		Me.lbl_Telefone1 = New System.Windows.Forms.Label
		Me.lbl_Cep = New System.Windows.Forms.Label
		Me.lbl_Estado = New System.Windows.Forms.Label
		Me.lbl_Cidade = New System.Windows.Forms.Label
		Me.lbl_bairro = New System.Windows.Forms.Label
		Me.lbl_Endereco = New System.Windows.Forms.Label
		Me.lbl_Especialidade = New System.Windows.Forms.Label
		Me.lbl_DataNascimento = New System.Windows.Forms.Label
		Me.lbl_DataCadastro = New System.Windows.Forms.Label
		Me.lbl_Nome = New System.Windows.Forms.Label
		Me.lbl_Codigo = New System.Windows.Forms.Label
		Me.txt_DTCIND = New System.Windows.Forms.DateTimePicker
		Me.fra_Manutencao.SuspendLayout()
		Me.fra_Ordem.SuspendLayout()
		Me.fra_Movimentacao.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmd_Email
		'
		Me.cmd_Email.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Email.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Email.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Email.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Email.Image = CType(resources.GetObject("cmd_Email.Image"), System.Drawing.Image)
		Me.cmd_Email.Location = New System.Drawing.Point(409, 182)
		Me.cmd_Email.Name = "cmd_Email"
		Me.cmd_Email.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Email.Size = New System.Drawing.Size(25, 22)
		Me.cmd_Email.TabIndex = 32
		Me.ToolTip1.SetToolTip(Me.cmd_Email, "Enviar e-mail ")
		Me.cmd_Email.UseVisualStyleBackColor = False
		'
		'txt_DTNIND
		'
		Me.txt_DTNIND.AllowPromptAsInput = False
		Me.txt_DTNIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_DTNIND.Location = New System.Drawing.Point(118, 63)
		Me.txt_DTNIND.Mask = "99/99/9999"
		Me.txt_DTNIND.Name = "txt_DTNIND"
		Me.txt_DTNIND.Size = New System.Drawing.Size(75, 21)
		Me.txt_DTNIND.TabIndex = 8
		'
		'cmd_Endereco
		'
		Me.cmd_Endereco.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Endereco.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Endereco.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Endereco.Image = CType(resources.GetObject("cmd_Endereco.Image"), System.Drawing.Image)
		Me.cmd_Endereco.Location = New System.Drawing.Point(366, 88)
		Me.cmd_Endereco.Name = "cmd_Endereco"
		Me.cmd_Endereco.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Endereco.Size = New System.Drawing.Size(25, 22)
		Me.cmd_Endereco.TabIndex = 14
		Me.cmd_Endereco.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmd_Endereco.UseVisualStyleBackColor = False
		'
		'cmd_CEP
		'
		Me.cmd_CEP.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_CEP.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_CEP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_CEP.Image = CType(resources.GetObject("cmd_CEP.Image"), System.Drawing.Image)
		Me.cmd_CEP.Location = New System.Drawing.Point(578, 123)
		Me.cmd_CEP.Name = "cmd_CEP"
		Me.cmd_CEP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_CEP.Size = New System.Drawing.Size(25, 22)
		Me.cmd_CEP.TabIndex = 23
		Me.cmd_CEP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmd_CEP.UseVisualStyleBackColor = False
		'
		'cmd_Fechar
		'
		Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Fechar.Location = New System.Drawing.Point(504, 236)
		Me.cmd_Fechar.Name = "cmd_Fechar"
		Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Fechar.Size = New System.Drawing.Size(81, 29)
		Me.cmd_Fechar.TabIndex = 48
		Me.cmd_Fechar.Text = "&Fechar"
		Me.cmd_Fechar.UseVisualStyleBackColor = False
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
		Me.fra_Manutencao.Location = New System.Drawing.Point(240, 210)
		Me.fra_Manutencao.Name = "fra_Manutencao"
		Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Manutencao.Size = New System.Drawing.Size(197, 71)
		Me.fra_Manutencao.TabIndex = 41
		Me.fra_Manutencao.TabStop = False
		Me.fra_Manutencao.Text = "Manutenção"
		'
		'cmd_Incluir
		'
		Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Incluir.Location = New System.Drawing.Point(8, 21)
		Me.cmd_Incluir.Name = "cmd_Incluir"
		Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Incluir.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Incluir.TabIndex = 42
		Me.cmd_Incluir.Text = "&Incluir"
		Me.cmd_Incluir.UseVisualStyleBackColor = False
		'
		'cmd_Modificar
		'
		Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Modificar.Location = New System.Drawing.Point(68, 21)
		Me.cmd_Modificar.Name = "cmd_Modificar"
		Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Modificar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Modificar.TabIndex = 43
		Me.cmd_Modificar.Text = "&Modificar"
		Me.cmd_Modificar.UseVisualStyleBackColor = False
		'
		'cmd_Salvar
		'
		Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Salvar.Location = New System.Drawing.Point(128, 21)
		Me.cmd_Salvar.Name = "cmd_Salvar"
		Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Salvar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Salvar.TabIndex = 46
		Me.cmd_Salvar.Text = "&Salvar"
		Me.cmd_Salvar.UseVisualStyleBackColor = False
		'
		'cmd_Excluir
		'
		Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Excluir.Location = New System.Drawing.Point(8, 42)
		Me.cmd_Excluir.Name = "cmd_Excluir"
		Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Excluir.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Excluir.TabIndex = 44
		Me.cmd_Excluir.Text = "&Excluir"
		Me.cmd_Excluir.UseVisualStyleBackColor = False
		'
		'cmd_Localizar
		'
		Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Localizar.Location = New System.Drawing.Point(68, 42)
		Me.cmd_Localizar.Name = "cmd_Localizar"
		Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Localizar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Localizar.TabIndex = 45
		Me.cmd_Localizar.Text = "&Localizar"
		Me.cmd_Localizar.UseVisualStyleBackColor = False
		'
		'cmd_Cancelar
		'
		Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Cancelar.Location = New System.Drawing.Point(128, 42)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Cancelar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Cancelar.TabIndex = 47
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.cmd_Cancelar.UseVisualStyleBackColor = False
		'
		'fra_Ordem
		'
		Me.fra_Ordem.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Ordem.Controls.Add(Me.cmd_OrdNome)
		Me.fra_Ordem.Controls.Add(Me.cmd_OrdCodigo)
		Me.fra_Ordem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Ordem.Location = New System.Drawing.Point(152, 210)
		Me.fra_Ordem.Name = "fra_Ordem"
		Me.fra_Ordem.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Ordem.Size = New System.Drawing.Size(73, 71)
		Me.fra_Ordem.TabIndex = 38
		Me.fra_Ordem.TabStop = False
		Me.fra_Ordem.Text = "Ordem"
		'
		'cmd_OrdNome
		'
		Me.cmd_OrdNome.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_OrdNome.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_OrdNome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_OrdNome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_OrdNome.Location = New System.Drawing.Point(8, 21)
		Me.cmd_OrdNome.Name = "cmd_OrdNome"
		Me.cmd_OrdNome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_OrdNome.Size = New System.Drawing.Size(57, 22)
		Me.cmd_OrdNome.TabIndex = 39
		Me.cmd_OrdNome.Text = "&Nome"
		Me.cmd_OrdNome.UseVisualStyleBackColor = False
		'
		'cmd_OrdCodigo
		'
		Me.cmd_OrdCodigo.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_OrdCodigo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_OrdCodigo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_OrdCodigo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_OrdCodigo.Location = New System.Drawing.Point(8, 42)
		Me.cmd_OrdCodigo.Name = "cmd_OrdCodigo"
		Me.cmd_OrdCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_OrdCodigo.Size = New System.Drawing.Size(57, 22)
		Me.cmd_OrdCodigo.TabIndex = 40
		Me.cmd_OrdCodigo.Text = "&Código"
		Me.cmd_OrdCodigo.UseVisualStyleBackColor = False
		'
		'fra_Movimentacao
		'
		Me.fra_Movimentacao.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
		Me.fra_Movimentacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Movimentacao.Location = New System.Drawing.Point(8, 210)
		Me.fra_Movimentacao.Name = "fra_Movimentacao"
		Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 71)
		Me.fra_Movimentacao.TabIndex = 33
		Me.fra_Movimentacao.TabStop = False
		Me.fra_Movimentacao.Text = "Movimentação"
		'
		'cmd_Anterior
		'
		Me.cmd_Anterior.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Anterior.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Anterior.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Anterior.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Anterior.Location = New System.Drawing.Point(8, 21)
		Me.cmd_Anterior.Name = "cmd_Anterior"
		Me.cmd_Anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Anterior.Size = New System.Drawing.Size(57, 22)
		Me.cmd_Anterior.TabIndex = 34
		Me.cmd_Anterior.Text = "&Anterior"
		Me.cmd_Anterior.UseVisualStyleBackColor = False
		'
		'cmd_Proximo
		'
		Me.cmd_Proximo.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Proximo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Proximo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Proximo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Proximo.Location = New System.Drawing.Point(64, 21)
		Me.cmd_Proximo.Name = "cmd_Proximo"
		Me.cmd_Proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Proximo.Size = New System.Drawing.Size(57, 22)
		Me.cmd_Proximo.TabIndex = 35
		Me.cmd_Proximo.Text = "&Próximo"
		Me.cmd_Proximo.UseVisualStyleBackColor = False
		'
		'cmd_Primeiro
		'
		Me.cmd_Primeiro.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Primeiro.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Primeiro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Primeiro.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Primeiro.Location = New System.Drawing.Point(8, 42)
		Me.cmd_Primeiro.Name = "cmd_Primeiro"
		Me.cmd_Primeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Primeiro.Size = New System.Drawing.Size(57, 22)
		Me.cmd_Primeiro.TabIndex = 36
		Me.cmd_Primeiro.Text = "Primeiro"
		Me.cmd_Primeiro.UseVisualStyleBackColor = False
		'
		'cmd_Ultimo
		'
		Me.cmd_Ultimo.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Ultimo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Ultimo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Ultimo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Ultimo.Location = New System.Drawing.Point(64, 42)
		Me.cmd_Ultimo.Name = "cmd_Ultimo"
		Me.cmd_Ultimo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Ultimo.Size = New System.Drawing.Size(57, 22)
		Me.cmd_Ultimo.TabIndex = 37
		Me.cmd_Ultimo.Text = "Último"
		Me.cmd_Ultimo.UseVisualStyleBackColor = False
		'
		'txt_EMAIND
		'
		Me.txt_EMAIND.AcceptsReturn = True
		Me.txt_EMAIND.BackColor = System.Drawing.SystemColors.Window
		Me.txt_EMAIND.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_EMAIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_EMAIND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_EMAIND.Location = New System.Drawing.Point(81, 182)
		Me.txt_EMAIND.MaxLength = 40
		Me.txt_EMAIND.Name = "txt_EMAIND"
		Me.txt_EMAIND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_EMAIND.Size = New System.Drawing.Size(326, 21)
		Me.txt_EMAIND.TabIndex = 31
		Me.txt_EMAIND.Text = "EMA"
		'
		'cbo_MEDIND
		'
		Me.cbo_MEDIND.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_MEDIND.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_MEDIND.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_MEDIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_MEDIND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_MEDIND.Location = New System.Drawing.Point(465, 6)
		Me.cbo_MEDIND.Name = "cbo_MEDIND"
		Me.cbo_MEDIND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_MEDIND.Size = New System.Drawing.Size(137, 23)
		Me.cbo_MEDIND.TabIndex = 4
		'
		'txt_FAXIND
		'
		Me.txt_FAXIND.AcceptsReturn = True
		Me.txt_FAXIND.BackColor = System.Drawing.SystemColors.Window
		Me.txt_FAXIND.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_FAXIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_FAXIND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_FAXIND.Location = New System.Drawing.Point(497, 156)
		Me.txt_FAXIND.MaxLength = 14
		Me.txt_FAXIND.Name = "txt_FAXIND"
		Me.txt_FAXIND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_FAXIND.Size = New System.Drawing.Size(105, 21)
		Me.txt_FAXIND.TabIndex = 29
		Me.txt_FAXIND.Text = "FAX"
		'
		'txt_TE2IND
		'
		Me.txt_TE2IND.AcceptsReturn = True
		Me.txt_TE2IND.BackColor = System.Drawing.SystemColors.Window
		Me.txt_TE2IND.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_TE2IND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_TE2IND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_TE2IND.Location = New System.Drawing.Point(262, 156)
		Me.txt_TE2IND.MaxLength = 20
		Me.txt_TE2IND.Name = "txt_TE2IND"
		Me.txt_TE2IND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_TE2IND.Size = New System.Drawing.Size(145, 21)
		Me.txt_TE2IND.TabIndex = 27
		Me.txt_TE2IND.Text = "TE2"
		'
		'txt_TE1IND
		'
		Me.txt_TE1IND.AcceptsReturn = True
		Me.txt_TE1IND.BackColor = System.Drawing.SystemColors.Window
		Me.txt_TE1IND.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_TE1IND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_TE1IND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_TE1IND.Location = New System.Drawing.Point(83, 156)
		Me.txt_TE1IND.MaxLength = 20
		Me.txt_TE1IND.Name = "txt_TE1IND"
		Me.txt_TE1IND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_TE1IND.Size = New System.Drawing.Size(145, 21)
		Me.txt_TE1IND.TabIndex = 25
		Me.txt_TE1IND.Text = "TE1"
		'
		'txt_CEPIND
		'
		Me.txt_CEPIND.AcceptsReturn = True
		Me.txt_CEPIND.BackColor = System.Drawing.SystemColors.Window
		Me.txt_CEPIND.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_CEPIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_CEPIND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_CEPIND.Location = New System.Drawing.Point(508, 123)
		Me.txt_CEPIND.MaxLength = 9
		Me.txt_CEPIND.Name = "txt_CEPIND"
		Me.txt_CEPIND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_CEPIND.Size = New System.Drawing.Size(69, 21)
		Me.txt_CEPIND.TabIndex = 22
		Me.txt_CEPIND.Text = "CEP"
		'
		'txt_ESTIND
		'
		Me.txt_ESTIND.AcceptsReturn = True
		Me.txt_ESTIND.BackColor = System.Drawing.SystemColors.Window
		Me.txt_ESTIND.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_ESTIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_ESTIND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_ESTIND.Location = New System.Drawing.Point(344, 123)
		Me.txt_ESTIND.MaxLength = 2
		Me.txt_ESTIND.Name = "txt_ESTIND"
		Me.txt_ESTIND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_ESTIND.Size = New System.Drawing.Size(25, 21)
		Me.txt_ESTIND.TabIndex = 20
		Me.txt_ESTIND.Text = "ES"
		'
		'txt_CIDIND
		'
		Me.txt_CIDIND.AcceptsReturn = True
		Me.txt_CIDIND.BackColor = System.Drawing.SystemColors.Window
		Me.txt_CIDIND.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_CIDIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_CIDIND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_CIDIND.Location = New System.Drawing.Point(64, 123)
		Me.txt_CIDIND.MaxLength = 20
		Me.txt_CIDIND.Name = "txt_CIDIND"
		Me.txt_CIDIND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_CIDIND.Size = New System.Drawing.Size(165, 21)
		Me.txt_CIDIND.TabIndex = 18
		Me.txt_CIDIND.Text = "CID"
		'
		'txt_ENDIND
		'
		Me.txt_ENDIND.AcceptsReturn = True
		Me.txt_ENDIND.BackColor = System.Drawing.SystemColors.Window
		Me.txt_ENDIND.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_ENDIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_ENDIND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_ENDIND.Location = New System.Drawing.Point(64, 90)
		Me.txt_ENDIND.MaxLength = 40
		Me.txt_ENDIND.Name = "txt_ENDIND"
		Me.txt_ENDIND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_ENDIND.Size = New System.Drawing.Size(301, 21)
		Me.txt_ENDIND.TabIndex = 13
		Me.txt_ENDIND.Text = "END"
		'
		'txt_BAIIND
		'
		Me.txt_BAIIND.AcceptsReturn = True
		Me.txt_BAIIND.BackColor = System.Drawing.SystemColors.Window
		Me.txt_BAIIND.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_BAIIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_BAIIND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_BAIIND.Location = New System.Drawing.Point(437, 90)
		Me.txt_BAIIND.MaxLength = 20
		Me.txt_BAIIND.Name = "txt_BAIIND"
		Me.txt_BAIIND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_BAIIND.Size = New System.Drawing.Size(165, 21)
		Me.txt_BAIIND.TabIndex = 16
		Me.txt_BAIIND.Text = "BAI"
		'
		'txt_ESPIND
		'
		Me.txt_ESPIND.AcceptsReturn = True
		Me.txt_ESPIND.BackColor = System.Drawing.SystemColors.Window
		Me.txt_ESPIND.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_ESPIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_ESPIND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_ESPIND.Location = New System.Drawing.Point(437, 63)
		Me.txt_ESPIND.MaxLength = 20
		Me.txt_ESPIND.Name = "txt_ESPIND"
		Me.txt_ESPIND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_ESPIND.Size = New System.Drawing.Size(165, 21)
		Me.txt_ESPIND.TabIndex = 11
		Me.txt_ESPIND.Text = "ESP"
		'
		'txt_NUMIND
		'
		Me.txt_NUMIND.AcceptsReturn = True
		Me.txt_NUMIND.BackColor = System.Drawing.SystemColors.Window
		Me.txt_NUMIND.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_NUMIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NUMIND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_NUMIND.Location = New System.Drawing.Point(53, 6)
		Me.txt_NUMIND.MaxLength = 5
		Me.txt_NUMIND.Name = "txt_NUMIND"
		Me.txt_NUMIND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_NUMIND.Size = New System.Drawing.Size(43, 21)
		Me.txt_NUMIND.TabIndex = 1
		Me.txt_NUMIND.Text = "NUM"
		'
		'txt_NOMIND
		'
		Me.txt_NOMIND.AcceptsReturn = True
		Me.txt_NOMIND.BackColor = System.Drawing.SystemColors.Window
		Me.txt_NOMIND.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_NOMIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NOMIND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_NOMIND.Location = New System.Drawing.Point(53, 36)
		Me.txt_NOMIND.MaxLength = 40
		Me.txt_NOMIND.Name = "txt_NOMIND"
		Me.txt_NOMIND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_NOMIND.Size = New System.Drawing.Size(326, 21)
		Me.txt_NOMIND.TabIndex = 6
		Me.txt_NOMIND.Text = "NOM"
		'
		'lbl_email
		'
		Me.lbl_email.AutoSize = True
		Me.lbl_email.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_email.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_email.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_email.Location = New System.Drawing.Point(8, 182)
		Me.lbl_email.Name = "lbl_email"
		Me.lbl_email.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_email.Size = New System.Drawing.Size(39, 13)
		Me.lbl_email.TabIndex = 30
		Me.lbl_email.Text = "E-Mail:"
		'
		'lbl_Medico
		'
		Me.lbl_Medico.AutoSize = True
		Me.lbl_Medico.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Medico.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Medico.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Medico.Location = New System.Drawing.Point(346, 7)
		Me.lbl_Medico.Name = "lbl_Medico"
		Me.lbl_Medico.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Medico.Size = New System.Drawing.Size(116, 13)
		Me.lbl_Medico.TabIndex = 4
		Me.lbl_Medico.Text = "Médico ou Profissional:"
		'
		'lbl_Telefone2
		'
		Me.lbl_Telefone2.AutoSize = True
		Me.lbl_Telefone2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Telefone2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Telefone2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Telefone2.Location = New System.Drawing.Point(241, 155)
		Me.lbl_Telefone2.Name = "lbl_Telefone2"
		Me.lbl_Telefone2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Telefone2.Size = New System.Drawing.Size(19, 13)
		Me.lbl_Telefone2.TabIndex = 26
		Me.lbl_Telefone2.Text = "(2)"
		'
		'lbl_Idade
		'
		Me.lbl_Idade.AutoSize = True
		Me.lbl_Idade.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Idade.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Idade.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Idade.Location = New System.Drawing.Point(204, 63)
		Me.lbl_Idade.Name = "lbl_Idade"
		Me.lbl_Idade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Idade.Size = New System.Drawing.Size(34, 13)
		Me.lbl_Idade.TabIndex = 9
		Me.lbl_Idade.Text = "Idade"
		'
		'lbl_Fax
		'
		Me.lbl_Fax.AutoSize = True
		Me.lbl_Fax.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Fax.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Fax.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Fax.Location = New System.Drawing.Point(467, 156)
		Me.lbl_Fax.Name = "lbl_Fax"
		Me.lbl_Fax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Fax.Size = New System.Drawing.Size(27, 13)
		Me.lbl_Fax.TabIndex = 28
		Me.lbl_Fax.Text = "Fax:"
		'
		'lbl_Telefone1
		'
		Me.lbl_Telefone1.AutoSize = True
		Me.lbl_Telefone1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Telefone1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Telefone1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Telefone1.Location = New System.Drawing.Point(8, 155)
		Me.lbl_Telefone1.Name = "lbl_Telefone1"
		Me.lbl_Telefone1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Telefone1.Size = New System.Drawing.Size(72, 13)
		Me.lbl_Telefone1.TabIndex = 24
		Me.lbl_Telefone1.Text = "Telefones: (1)"
		'
		'lbl_Cep
		'
		Me.lbl_Cep.AutoSize = True
		Me.lbl_Cep.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Cep.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Cep.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Cep.Location = New System.Drawing.Point(474, 124)
		Me.lbl_Cep.Name = "lbl_Cep"
		Me.lbl_Cep.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Cep.Size = New System.Drawing.Size(31, 13)
		Me.lbl_Cep.TabIndex = 21
		Me.lbl_Cep.Text = "CEP:"
		'
		'lbl_Estado
		'
		Me.lbl_Estado.AutoSize = True
		Me.lbl_Estado.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Estado.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Estado.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Estado.Location = New System.Drawing.Point(298, 124)
		Me.lbl_Estado.Name = "lbl_Estado"
		Me.lbl_Estado.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Estado.Size = New System.Drawing.Size(43, 13)
		Me.lbl_Estado.TabIndex = 19
		Me.lbl_Estado.Text = "Estado:"
		'
		'lbl_Cidade
		'
		Me.lbl_Cidade.AutoSize = True
		Me.lbl_Cidade.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Cidade.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Cidade.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Cidade.Location = New System.Drawing.Point(8, 124)
		Me.lbl_Cidade.Name = "lbl_Cidade"
		Me.lbl_Cidade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Cidade.Size = New System.Drawing.Size(43, 13)
		Me.lbl_Cidade.TabIndex = 17
		Me.lbl_Cidade.Text = "Cidade:"
		'
		'lbl_bairro
		'
		Me.lbl_bairro.AutoSize = True
		Me.lbl_bairro.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_bairro.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_bairro.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_bairro.Location = New System.Drawing.Point(397, 93)
		Me.lbl_bairro.Name = "lbl_bairro"
		Me.lbl_bairro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_bairro.Size = New System.Drawing.Size(37, 13)
		Me.lbl_bairro.TabIndex = 15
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
		Me.lbl_Endereco.TabIndex = 12
		Me.lbl_Endereco.Text = "Endereço:"
		'
		'lbl_Especialidade
		'
		Me.lbl_Especialidade.AutoSize = True
		Me.lbl_Especialidade.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Especialidade.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Especialidade.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Especialidade.Location = New System.Drawing.Point(358, 63)
		Me.lbl_Especialidade.Name = "lbl_Especialidade"
		Me.lbl_Especialidade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Especialidade.Size = New System.Drawing.Size(76, 13)
		Me.lbl_Especialidade.TabIndex = 10
		Me.lbl_Especialidade.Text = "Especialidade:"
		'
		'lbl_DataNascimento
		'
		Me.lbl_DataNascimento.AutoSize = True
		Me.lbl_DataNascimento.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_DataNascimento.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_DataNascimento.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_DataNascimento.Location = New System.Drawing.Point(8, 63)
		Me.lbl_DataNascimento.Name = "lbl_DataNascimento"
		Me.lbl_DataNascimento.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_DataNascimento.Size = New System.Drawing.Size(107, 13)
		Me.lbl_DataNascimento.TabIndex = 7
		Me.lbl_DataNascimento.Text = "Data de Nascimento:"
		'
		'lbl_DataCadastro
		'
		Me.lbl_DataCadastro.AutoSize = True
		Me.lbl_DataCadastro.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_DataCadastro.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_DataCadastro.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_DataCadastro.Location = New System.Drawing.Point(151, 7)
		Me.lbl_DataCadastro.Name = "lbl_DataCadastro"
		Me.lbl_DataCadastro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_DataCadastro.Size = New System.Drawing.Size(93, 13)
		Me.lbl_DataCadastro.TabIndex = 2
		Me.lbl_DataCadastro.Text = "Data de Cadastro:"
		'
		'lbl_Nome
		'
		Me.lbl_Nome.AutoSize = True
		Me.lbl_Nome.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Nome.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Nome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Nome.Location = New System.Drawing.Point(8, 35)
		Me.lbl_Nome.Name = "lbl_Nome"
		Me.lbl_Nome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Nome.Size = New System.Drawing.Size(38, 13)
		Me.lbl_Nome.TabIndex = 5
		Me.lbl_Nome.Text = "Nome:"
		'
		'lbl_Codigo
		'
		Me.lbl_Codigo.AutoSize = True
		Me.lbl_Codigo.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Codigo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Codigo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Codigo.Location = New System.Drawing.Point(8, 7)
		Me.lbl_Codigo.Name = "lbl_Codigo"
		Me.lbl_Codigo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Codigo.Size = New System.Drawing.Size(43, 13)
		Me.lbl_Codigo.TabIndex = 0
		Me.lbl_Codigo.Text = "Código:"
		'
		'txt_DTCIND
		'
		Me.txt_DTCIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_DTCIND.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.txt_DTCIND.Location = New System.Drawing.Point(245, 4)
		Me.txt_DTCIND.Name = "txt_DTCIND"
		Me.txt_DTCIND.Size = New System.Drawing.Size(91, 21)
		Me.txt_DTCIND.TabIndex = 3
		'
		'frm_Indicacoes
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmd_Fechar
		Me.ClientSize = New System.Drawing.Size(612, 288)
		Me.Controls.Add(Me.txt_DTCIND)
		Me.Controls.Add(Me.cmd_Email)
		Me.Controls.Add(Me.txt_DTNIND)
		Me.Controls.Add(Me.cmd_Endereco)
		Me.Controls.Add(Me.cmd_CEP)
		Me.Controls.Add(Me.cmd_Fechar)
		Me.Controls.Add(Me.fra_Manutencao)
		Me.Controls.Add(Me.fra_Ordem)
		Me.Controls.Add(Me.fra_Movimentacao)
		Me.Controls.Add(Me.txt_EMAIND)
		Me.Controls.Add(Me.cbo_MEDIND)
		Me.Controls.Add(Me.txt_FAXIND)
		Me.Controls.Add(Me.txt_TE2IND)
		Me.Controls.Add(Me.txt_TE1IND)
		Me.Controls.Add(Me.txt_CEPIND)
		Me.Controls.Add(Me.txt_ESTIND)
		Me.Controls.Add(Me.txt_CIDIND)
		Me.Controls.Add(Me.txt_ENDIND)
		Me.Controls.Add(Me.txt_BAIIND)
		Me.Controls.Add(Me.txt_ESPIND)
		Me.Controls.Add(Me.txt_NUMIND)
		Me.Controls.Add(Me.txt_NOMIND)
		Me.Controls.Add(Me.lbl_email)
		Me.Controls.Add(Me.lbl_Medico)
		Me.Controls.Add(Me.lbl_Telefone2)
		Me.Controls.Add(Me.lbl_Idade)
		Me.Controls.Add(Me.lbl_Fax)
		Me.Controls.Add(Me.lbl_Telefone1)
		Me.Controls.Add(Me.lbl_Cep)
		Me.Controls.Add(Me.lbl_Estado)
		Me.Controls.Add(Me.lbl_Cidade)
		Me.Controls.Add(Me.lbl_bairro)
		Me.Controls.Add(Me.lbl_Endereco)
		Me.Controls.Add(Me.lbl_Especialidade)
		Me.Controls.Add(Me.lbl_DataNascimento)
		Me.Controls.Add(Me.lbl_DataCadastro)
		Me.Controls.Add(Me.lbl_Nome)
		Me.Controls.Add(Me.lbl_Codigo)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(51, 113)
		Me.MaximizeBox = False
		Me.Name = "frm_Indicacoes"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Cadastro de Indicações"
		Me.fra_Manutencao.ResumeLayout(False)
		Me.fra_Ordem.ResumeLayout(False)
		Me.fra_Movimentacao.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents cmd_Email As System.Windows.Forms.Button
	Public WithEvents txt_DTNIND As System.Windows.Forms.MaskedTextBox
	Public WithEvents cmd_Endereco As System.Windows.Forms.Button
	Public WithEvents cmd_CEP As System.Windows.Forms.Button
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	Public WithEvents fra_Manutencao As System.Windows.Forms.GroupBox
	Public WithEvents cmd_OrdNome As System.Windows.Forms.Button
	Public WithEvents cmd_OrdCodigo As System.Windows.Forms.Button
	Public WithEvents fra_Ordem As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Anterior As System.Windows.Forms.Button
	Public WithEvents cmd_Proximo As System.Windows.Forms.Button
	Public WithEvents cmd_Primeiro As System.Windows.Forms.Button
	Public WithEvents cmd_Ultimo As System.Windows.Forms.Button
	Public WithEvents fra_Movimentacao As System.Windows.Forms.GroupBox
	Public WithEvents txt_EMAIND As System.Windows.Forms.TextBox
	Public WithEvents cbo_MEDIND As System.Windows.Forms.ComboBox
	Public WithEvents txt_FAXIND As System.Windows.Forms.TextBox
	Public WithEvents txt_TE2IND As System.Windows.Forms.TextBox
	Public WithEvents txt_TE1IND As System.Windows.Forms.TextBox
	Public WithEvents txt_CEPIND As System.Windows.Forms.TextBox
	Public WithEvents txt_ESTIND As System.Windows.Forms.TextBox
	Public WithEvents txt_CIDIND As System.Windows.Forms.TextBox
	Public WithEvents txt_ENDIND As System.Windows.Forms.TextBox
	Public WithEvents txt_BAIIND As System.Windows.Forms.TextBox
	Public WithEvents txt_ESPIND As System.Windows.Forms.TextBox
	Public WithEvents txt_NUMIND As System.Windows.Forms.TextBox
	Public WithEvents txt_NOMIND As System.Windows.Forms.TextBox
	Public WithEvents cmd_Incluir As System.Windows.Forms.Button
	Public WithEvents cmd_Modificar As System.Windows.Forms.Button
	Public WithEvents cmd_Salvar As System.Windows.Forms.Button
	Public WithEvents cmd_Excluir As System.Windows.Forms.Button
	Public WithEvents cmd_Localizar As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents lbl_email As System.Windows.Forms.Label
	Public WithEvents lbl_Medico As System.Windows.Forms.Label
	Public WithEvents lbl_Telefone2 As System.Windows.Forms.Label
	Public WithEvents lbl_Idade As System.Windows.Forms.Label
	Public WithEvents lbl_Fax As System.Windows.Forms.Label
	Public WithEvents lbl_Telefone1 As System.Windows.Forms.Label
	Public WithEvents lbl_Cep As System.Windows.Forms.Label
	Public WithEvents lbl_Estado As System.Windows.Forms.Label
	Public WithEvents lbl_Cidade As System.Windows.Forms.Label
	Public WithEvents lbl_bairro As System.Windows.Forms.Label
	Public WithEvents lbl_Endereco As System.Windows.Forms.Label
	Public WithEvents lbl_Especialidade As System.Windows.Forms.Label
	Public WithEvents lbl_DataNascimento As System.Windows.Forms.Label
	Public WithEvents lbl_DataCadastro As System.Windows.Forms.Label
	Public WithEvents lbl_Nome As System.Windows.Forms.Label
	Public WithEvents lbl_Codigo As System.Windows.Forms.Label
	Public WithEvents txt_DTCIND As System.Windows.Forms.DateTimePicker
#End Region 
End Class
