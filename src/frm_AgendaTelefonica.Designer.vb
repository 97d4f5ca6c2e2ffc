<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_AgendaTelefonica
#Region "Código gerado pelo Windows Form Designer "
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmd_Email As System.Windows.Forms.Button
	Public WithEvents cmd_Endereco As System.Windows.Forms.Button
	Public WithEvents cmd_CEP As System.Windows.Forms.Button
	Public WithEvents txt_CONAGT As System.Windows.Forms.TextBox
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	Public WithEvents cmd_Incluir As System.Windows.Forms.Button
	Public WithEvents cmd_Modificar As System.Windows.Forms.Button
	Public WithEvents cmd_Salvar As System.Windows.Forms.Button
	Public WithEvents cmd_Excluir As System.Windows.Forms.Button
	Public WithEvents cmd_Localizar As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents fra_Manutencao As System.Windows.Forms.GroupBox
	Public WithEvents cmd_OrdNome As System.Windows.Forms.Button
	Public WithEvents cmd_OrdCodigo As System.Windows.Forms.Button
	Public WithEvents fra_Ordem As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Anterior As System.Windows.Forms.Button
	Public WithEvents cmd_Proximo As System.Windows.Forms.Button
	Public WithEvents cmd_Primeiro As System.Windows.Forms.Button
	Public WithEvents cmd_Ultimo As System.Windows.Forms.Button
	Public WithEvents fra_Movimentacao As System.Windows.Forms.GroupBox
	Public WithEvents txt_OBSAGT As System.Windows.Forms.TextBox
	Public WithEvents txt_HPGAGT As System.Windows.Forms.TextBox
	Public WithEvents txt_EMAAGT As System.Windows.Forms.TextBox
	Public WithEvents cbo_MEDAGT As System.Windows.Forms.ComboBox
	Public WithEvents txt_FAXAGT As System.Windows.Forms.TextBox
	Public WithEvents txt_TE2AGT As System.Windows.Forms.TextBox
	Public WithEvents txt_TE1AGT As System.Windows.Forms.TextBox
	Public WithEvents txt_CEPAGT As System.Windows.Forms.TextBox
	Public WithEvents txt_ESTAGT As System.Windows.Forms.TextBox
	Public WithEvents txt_CIDAGT As System.Windows.Forms.TextBox
	Public WithEvents txt_ENDAGT As System.Windows.Forms.TextBox
	Public WithEvents txt_BAIAGT As System.Windows.Forms.TextBox
	Public WithEvents txt_CATAGT As System.Windows.Forms.TextBox
	Public WithEvents txt_NUMAGT As System.Windows.Forms.TextBox
	Public WithEvents txt_NOMAGT As System.Windows.Forms.TextBox
	Public WithEvents lbl_Contato As System.Windows.Forms.Label
	Public WithEvents lbl_Obs As System.Windows.Forms.Label
	Public WithEvents lbl_HomePage As System.Windows.Forms.Label
	Public WithEvents lbl_email As System.Windows.Forms.Label
	Public WithEvents lbl_Medico1 As System.Windows.Forms.Label
	Public WithEvents lbl_Telefone2 As System.Windows.Forms.Label
	Public WithEvents lbl_Fax As System.Windows.Forms.Label
	Public WithEvents lbl_Telefone1 As System.Windows.Forms.Label
	Public WithEvents lbl_Cep As System.Windows.Forms.Label
	Public WithEvents lbl_Estado As System.Windows.Forms.Label
	Public WithEvents lbl_Cidade As System.Windows.Forms.Label
	Public WithEvents lbl_bairro As System.Windows.Forms.Label
	Public WithEvents lbl_Endereco As System.Windows.Forms.Label
	Public WithEvents lbl_Categoria As System.Windows.Forms.Label
	Public WithEvents lbl_Nome As System.Windows.Forms.Label
	Public WithEvents lbl_Codigo As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AgendaTelefonica))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_Email = New System.Windows.Forms.Button()
        Me.cmd_Endereco = New System.Windows.Forms.Button()
        Me.cmd_CEP = New System.Windows.Forms.Button()
        Me.txt_CONAGT = New System.Windows.Forms.TextBox()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.fra_Manutencao = New System.Windows.Forms.GroupBox()
        Me.cmd_Incluir = New System.Windows.Forms.Button()
        Me.cmd_Modificar = New System.Windows.Forms.Button()
        Me.cmd_Salvar = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.cmd_Localizar = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.fra_Ordem = New System.Windows.Forms.GroupBox()
        Me.cmd_OrdNome = New System.Windows.Forms.Button()
        Me.cmd_OrdCodigo = New System.Windows.Forms.Button()
        Me.fra_Movimentacao = New System.Windows.Forms.GroupBox()
        Me.cmd_Anterior = New System.Windows.Forms.Button()
        Me.cmd_Proximo = New System.Windows.Forms.Button()
        Me.cmd_Primeiro = New System.Windows.Forms.Button()
        Me.cmd_Ultimo = New System.Windows.Forms.Button()
        Me.txt_OBSAGT = New System.Windows.Forms.TextBox()
        Me.txt_HPGAGT = New System.Windows.Forms.TextBox()
        Me.txt_EMAAGT = New System.Windows.Forms.TextBox()
        Me.cbo_MEDAGT = New System.Windows.Forms.ComboBox()
        Me.txt_FAXAGT = New System.Windows.Forms.TextBox()
        Me.txt_TE2AGT = New System.Windows.Forms.TextBox()
        Me.txt_TE1AGT = New System.Windows.Forms.TextBox()
        Me.txt_CEPAGT = New System.Windows.Forms.TextBox()
        Me.txt_ESTAGT = New System.Windows.Forms.TextBox()
        Me.txt_CIDAGT = New System.Windows.Forms.TextBox()
        Me.txt_ENDAGT = New System.Windows.Forms.TextBox()
        Me.txt_BAIAGT = New System.Windows.Forms.TextBox()
        Me.txt_CATAGT = New System.Windows.Forms.TextBox()
        Me.txt_NUMAGT = New System.Windows.Forms.TextBox()
        Me.txt_NOMAGT = New System.Windows.Forms.TextBox()
        Me.lbl_Contato = New System.Windows.Forms.Label()
        Me.lbl_Obs = New System.Windows.Forms.Label()
        Me.lbl_HomePage = New System.Windows.Forms.Label()
        Me.lbl_email = New System.Windows.Forms.Label()
        Me.lbl_Medico1 = New System.Windows.Forms.Label()
        Me.lbl_Telefone2 = New System.Windows.Forms.Label()
        Me.lbl_Fax = New System.Windows.Forms.Label()
        Me.lbl_Telefone1 = New System.Windows.Forms.Label()
        Me.lbl_Cep = New System.Windows.Forms.Label()
        Me.lbl_Estado = New System.Windows.Forms.Label()
        Me.lbl_Cidade = New System.Windows.Forms.Label()
        Me.lbl_bairro = New System.Windows.Forms.Label()
        Me.lbl_Endereco = New System.Windows.Forms.Label()
        Me.lbl_Categoria = New System.Windows.Forms.Label()
        Me.lbl_Nome = New System.Windows.Forms.Label()
        Me.lbl_Codigo = New System.Windows.Forms.Label()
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
        Me.cmd_Email.Location = New System.Drawing.Point(414, 181)
        Me.cmd_Email.Name = "cmd_Email"
        Me.cmd_Email.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Email.Size = New System.Drawing.Size(25, 22)
        Me.cmd_Email.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.cmd_Email, "Enviar e-mail ")
        Me.cmd_Email.UseVisualStyleBackColor = False
        '
        'cmd_Endereco
        '
        Me.cmd_Endereco.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Endereco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Endereco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Endereco.Image = CType(resources.GetObject("cmd_Endereco.Image"), System.Drawing.Image)
        Me.cmd_Endereco.Location = New System.Drawing.Point(385, 62)
        Me.cmd_Endereco.Name = "cmd_Endereco"
        Me.cmd_Endereco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Endereco.Size = New System.Drawing.Size(25, 22)
        Me.cmd_Endereco.TabIndex = 10
        Me.cmd_Endereco.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Endereco.UseVisualStyleBackColor = False
        '
        'cmd_CEP
        '
        Me.cmd_CEP.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_CEP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_CEP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_CEP.Image = CType(resources.GetObject("cmd_CEP.Image"), System.Drawing.Image)
        Me.cmd_CEP.Location = New System.Drawing.Point(603, 95)
        Me.cmd_CEP.Name = "cmd_CEP"
        Me.cmd_CEP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_CEP.Size = New System.Drawing.Size(25, 22)
        Me.cmd_CEP.TabIndex = 19
        Me.cmd_CEP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_CEP.UseVisualStyleBackColor = False
        '
        'txt_CONAGT
        '
        Me.txt_CONAGT.AcceptsReturn = True
        Me.txt_CONAGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CONAGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CONAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CONAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CONAGT.Location = New System.Drawing.Point(64, 126)
        Me.txt_CONAGT.MaxLength = 30
        Me.txt_CONAGT.Name = "txt_CONAGT"
        Me.txt_CONAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CONAGT.Size = New System.Drawing.Size(244, 21)
        Me.txt_CONAGT.TabIndex = 21
        Me.txt_CONAGT.Text = "CON"
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(504, 290)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(81, 29)
        Me.cmd_Fechar.TabIndex = 50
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
        Me.fra_Manutencao.Location = New System.Drawing.Point(240, 266)
        Me.fra_Manutencao.Name = "fra_Manutencao"
        Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Manutencao.Size = New System.Drawing.Size(197, 71)
        Me.fra_Manutencao.TabIndex = 37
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
        Me.cmd_Incluir.TabIndex = 44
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
        Me.cmd_Salvar.Location = New System.Drawing.Point(128, 21)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Salvar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Salvar.TabIndex = 48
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
        Me.cmd_Excluir.TabIndex = 46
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
        Me.cmd_Localizar.TabIndex = 47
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
        Me.cmd_Cancelar.TabIndex = 49
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'fra_Ordem
        '
        Me.fra_Ordem.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Ordem.Controls.Add(Me.cmd_OrdNome)
        Me.fra_Ordem.Controls.Add(Me.cmd_OrdCodigo)
        Me.fra_Ordem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Ordem.Location = New System.Drawing.Point(152, 266)
        Me.fra_Ordem.Name = "fra_Ordem"
        Me.fra_Ordem.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Ordem.Size = New System.Drawing.Size(73, 71)
        Me.fra_Ordem.TabIndex = 36
        Me.fra_Ordem.TabStop = False
        Me.fra_Ordem.Text = "Ordem"
        '
        'cmd_OrdNome
        '
        Me.cmd_OrdNome.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_OrdNome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_OrdNome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_OrdNome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_OrdNome.Location = New System.Drawing.Point(8, 20)
        Me.cmd_OrdNome.Name = "cmd_OrdNome"
        Me.cmd_OrdNome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_OrdNome.Size = New System.Drawing.Size(57, 22)
        Me.cmd_OrdNome.TabIndex = 42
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
        Me.cmd_OrdCodigo.TabIndex = 43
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
        Me.fra_Movimentacao.Location = New System.Drawing.Point(8, 266)
        Me.fra_Movimentacao.Name = "fra_Movimentacao"
        Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 71)
        Me.fra_Movimentacao.TabIndex = 35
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
        Me.cmd_Anterior.TabIndex = 38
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
        Me.cmd_Proximo.TabIndex = 39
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
        Me.cmd_Primeiro.TabIndex = 40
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
        Me.cmd_Ultimo.TabIndex = 41
        Me.cmd_Ultimo.Text = "Último"
        Me.cmd_Ultimo.UseVisualStyleBackColor = False
        '
        'txt_OBSAGT
        '
        Me.txt_OBSAGT.AcceptsReturn = True
        Me.txt_OBSAGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_OBSAGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_OBSAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_OBSAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_OBSAGT.Location = New System.Drawing.Point(86, 237)
        Me.txt_OBSAGT.MaxLength = 80
        Me.txt_OBSAGT.Name = "txt_OBSAGT"
        Me.txt_OBSAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_OBSAGT.Size = New System.Drawing.Size(544, 21)
        Me.txt_OBSAGT.TabIndex = 34
        Me.txt_OBSAGT.Text = "OBS"
        '
        'txt_HPGAGT
        '
        Me.txt_HPGAGT.AcceptsReturn = True
        Me.txt_HPGAGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_HPGAGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_HPGAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_HPGAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_HPGAGT.Location = New System.Drawing.Point(86, 210)
        Me.txt_HPGAGT.MaxLength = 40
        Me.txt_HPGAGT.Name = "txt_HPGAGT"
        Me.txt_HPGAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_HPGAGT.Size = New System.Drawing.Size(326, 21)
        Me.txt_HPGAGT.TabIndex = 32
        Me.txt_HPGAGT.Text = "HPG"
        '
        'txt_EMAAGT
        '
        Me.txt_EMAAGT.AcceptsReturn = True
        Me.txt_EMAAGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_EMAAGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_EMAAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_EMAAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_EMAAGT.Location = New System.Drawing.Point(86, 182)
        Me.txt_EMAAGT.MaxLength = 40
        Me.txt_EMAAGT.Name = "txt_EMAAGT"
        Me.txt_EMAAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_EMAAGT.Size = New System.Drawing.Size(326, 21)
        Me.txt_EMAAGT.TabIndex = 29
        Me.txt_EMAAGT.Text = "EMA"
        '
        'cbo_MEDAGT
        '
        Me.cbo_MEDAGT.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_MEDAGT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_MEDAGT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_MEDAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_MEDAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_MEDAGT.Location = New System.Drawing.Point(495, 8)
        Me.cbo_MEDAGT.Name = "cbo_MEDAGT"
        Me.cbo_MEDAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_MEDAGT.Size = New System.Drawing.Size(133, 23)
        Me.cbo_MEDAGT.TabIndex = 3
        '
        'txt_FAXAGT
        '
        Me.txt_FAXAGT.AcceptsReturn = True
        Me.txt_FAXAGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_FAXAGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_FAXAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FAXAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_FAXAGT.Location = New System.Drawing.Point(526, 155)
        Me.txt_FAXAGT.MaxLength = 14
        Me.txt_FAXAGT.Name = "txt_FAXAGT"
        Me.txt_FAXAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_FAXAGT.Size = New System.Drawing.Size(102, 21)
        Me.txt_FAXAGT.TabIndex = 27
        Me.txt_FAXAGT.Text = "FAX"
        '
        'txt_TE2AGT
        '
        Me.txt_TE2AGT.AcceptsReturn = True
        Me.txt_TE2AGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TE2AGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TE2AGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TE2AGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TE2AGT.Location = New System.Drawing.Point(260, 155)
        Me.txt_TE2AGT.MaxLength = 20
        Me.txt_TE2AGT.Name = "txt_TE2AGT"
        Me.txt_TE2AGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TE2AGT.Size = New System.Drawing.Size(145, 21)
        Me.txt_TE2AGT.TabIndex = 25
        Me.txt_TE2AGT.Text = "TE2"
        '
        'txt_TE1AGT
        '
        Me.txt_TE1AGT.AcceptsReturn = True
        Me.txt_TE1AGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TE1AGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TE1AGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TE1AGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TE1AGT.Location = New System.Drawing.Point(86, 155)
        Me.txt_TE1AGT.MaxLength = 20
        Me.txt_TE1AGT.Name = "txt_TE1AGT"
        Me.txt_TE1AGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TE1AGT.Size = New System.Drawing.Size(145, 21)
        Me.txt_TE1AGT.TabIndex = 23
        Me.txt_TE1AGT.Text = "TE1"
        '
        'txt_CEPAGT
        '
        Me.txt_CEPAGT.AcceptsReturn = True
        Me.txt_CEPAGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CEPAGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CEPAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CEPAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CEPAGT.Location = New System.Drawing.Point(536, 96)
        Me.txt_CEPAGT.MaxLength = 9
        Me.txt_CEPAGT.Name = "txt_CEPAGT"
        Me.txt_CEPAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CEPAGT.Size = New System.Drawing.Size(66, 21)
        Me.txt_CEPAGT.TabIndex = 18
        Me.txt_CEPAGT.Text = "CEP"
        '
        'txt_ESTAGT
        '
        Me.txt_ESTAGT.AcceptsReturn = True
        Me.txt_ESTAGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ESTAGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ESTAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ESTAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ESTAGT.Location = New System.Drawing.Point(380, 96)
        Me.txt_ESTAGT.MaxLength = 2
        Me.txt_ESTAGT.Name = "txt_ESTAGT"
        Me.txt_ESTAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ESTAGT.Size = New System.Drawing.Size(25, 21)
        Me.txt_ESTAGT.TabIndex = 16
        Me.txt_ESTAGT.Text = "ES"
        '
        'txt_CIDAGT
        '
        Me.txt_CIDAGT.AcceptsReturn = True
        Me.txt_CIDAGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CIDAGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CIDAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CIDAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CIDAGT.Location = New System.Drawing.Point(64, 94)
        Me.txt_CIDAGT.MaxLength = 20
        Me.txt_CIDAGT.Name = "txt_CIDAGT"
        Me.txt_CIDAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CIDAGT.Size = New System.Drawing.Size(163, 21)
        Me.txt_CIDAGT.TabIndex = 14
        Me.txt_CIDAGT.Text = "CID"
        '
        'txt_ENDAGT
        '
        Me.txt_ENDAGT.AcceptsReturn = True
        Me.txt_ENDAGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ENDAGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ENDAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ENDAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ENDAGT.Location = New System.Drawing.Point(64, 63)
        Me.txt_ENDAGT.MaxLength = 40
        Me.txt_ENDAGT.Name = "txt_ENDAGT"
        Me.txt_ENDAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ENDAGT.Size = New System.Drawing.Size(319, 21)
        Me.txt_ENDAGT.TabIndex = 9
        Me.txt_ENDAGT.Text = "END"
        '
        'txt_BAIAGT
        '
        Me.txt_BAIAGT.AcceptsReturn = True
        Me.txt_BAIAGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_BAIAGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_BAIAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_BAIAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_BAIAGT.Location = New System.Drawing.Point(466, 66)
        Me.txt_BAIAGT.MaxLength = 20
        Me.txt_BAIAGT.Name = "txt_BAIAGT"
        Me.txt_BAIAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_BAIAGT.Size = New System.Drawing.Size(163, 21)
        Me.txt_BAIAGT.TabIndex = 12
        Me.txt_BAIAGT.Text = "BAI"
        '
        'txt_CATAGT
        '
        Me.txt_CATAGT.AcceptsReturn = True
        Me.txt_CATAGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CATAGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CATAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CATAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CATAGT.Location = New System.Drawing.Point(466, 36)
        Me.txt_CATAGT.MaxLength = 20
        Me.txt_CATAGT.Name = "txt_CATAGT"
        Me.txt_CATAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CATAGT.Size = New System.Drawing.Size(163, 21)
        Me.txt_CATAGT.TabIndex = 7
        Me.txt_CATAGT.Text = "CAT"
        '
        'txt_NUMAGT
        '
        Me.txt_NUMAGT.AcceptsReturn = True
        Me.txt_NUMAGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NUMAGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NUMAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NUMAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NUMAGT.Location = New System.Drawing.Point(52, 7)
        Me.txt_NUMAGT.MaxLength = 5
        Me.txt_NUMAGT.Name = "txt_NUMAGT"
        Me.txt_NUMAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NUMAGT.Size = New System.Drawing.Size(43, 21)
        Me.txt_NUMAGT.TabIndex = 1
        Me.txt_NUMAGT.Text = "NUM"
        '
        'txt_NOMAGT
        '
        Me.txt_NOMAGT.AcceptsReturn = True
        Me.txt_NOMAGT.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMAGT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMAGT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMAGT.Location = New System.Drawing.Point(52, 35)
        Me.txt_NOMAGT.MaxLength = 40
        Me.txt_NOMAGT.Name = "txt_NOMAGT"
        Me.txt_NOMAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMAGT.Size = New System.Drawing.Size(326, 21)
        Me.txt_NOMAGT.TabIndex = 5
        Me.txt_NOMAGT.Text = "NOM"
        '
        'lbl_Contato
        '
        Me.lbl_Contato.AutoSize = True
        Me.lbl_Contato.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Contato.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Contato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Contato.Location = New System.Drawing.Point(8, 128)
        Me.lbl_Contato.Name = "lbl_Contato"
        Me.lbl_Contato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Contato.Size = New System.Drawing.Size(47, 13)
        Me.lbl_Contato.TabIndex = 20
        Me.lbl_Contato.Text = "Contato:"
        '
        'lbl_Obs
        '
        Me.lbl_Obs.AutoSize = True
        Me.lbl_Obs.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Obs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Obs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Obs.Location = New System.Drawing.Point(8, 238)
        Me.lbl_Obs.Name = "lbl_Obs"
        Me.lbl_Obs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Obs.Size = New System.Drawing.Size(73, 13)
        Me.lbl_Obs.TabIndex = 33
        Me.lbl_Obs.Text = "Observações:"
        '
        'lbl_HomePage
        '
        Me.lbl_HomePage.AutoSize = True
        Me.lbl_HomePage.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_HomePage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_HomePage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_HomePage.Location = New System.Drawing.Point(8, 210)
        Me.lbl_HomePage.Name = "lbl_HomePage"
        Me.lbl_HomePage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_HomePage.Size = New System.Drawing.Size(66, 13)
        Me.lbl_HomePage.TabIndex = 31
        Me.lbl_HomePage.Text = "Home Page:"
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
        Me.lbl_email.TabIndex = 28
        Me.lbl_email.Text = "E-Mail:"
        '
        'lbl_Medico1
        '
        Me.lbl_Medico1.AutoSize = True
        Me.lbl_Medico1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Medico1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Medico1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Medico1.Location = New System.Drawing.Point(374, 8)
        Me.lbl_Medico1.Name = "lbl_Medico1"
        Me.lbl_Medico1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Medico1.Size = New System.Drawing.Size(116, 13)
        Me.lbl_Medico1.TabIndex = 2
        Me.lbl_Medico1.Text = "Médico ou Profissional:"
        '
        'lbl_Telefone2
        '
        Me.lbl_Telefone2.AutoSize = True
        Me.lbl_Telefone2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Telefone2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Telefone2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Telefone2.Location = New System.Drawing.Point(238, 154)
        Me.lbl_Telefone2.Name = "lbl_Telefone2"
        Me.lbl_Telefone2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Telefone2.Size = New System.Drawing.Size(19, 13)
        Me.lbl_Telefone2.TabIndex = 24
        Me.lbl_Telefone2.Text = "(2)"
        '
        'lbl_Fax
        '
        Me.lbl_Fax.AutoSize = True
        Me.lbl_Fax.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Fax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Fax.Location = New System.Drawing.Point(495, 155)
        Me.lbl_Fax.Name = "lbl_Fax"
        Me.lbl_Fax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fax.Size = New System.Drawing.Size(27, 13)
        Me.lbl_Fax.TabIndex = 26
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
        Me.lbl_Telefone1.TabIndex = 22
        Me.lbl_Telefone1.Text = "Telefones: (1)"
        '
        'lbl_Cep
        '
        Me.lbl_Cep.AutoSize = True
        Me.lbl_Cep.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Cep.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Cep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Cep.Location = New System.Drawing.Point(501, 96)
        Me.lbl_Cep.Name = "lbl_Cep"
        Me.lbl_Cep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Cep.Size = New System.Drawing.Size(31, 13)
        Me.lbl_Cep.TabIndex = 17
        Me.lbl_Cep.Text = "CEP:"
        '
        'lbl_Estado
        '
        Me.lbl_Estado.AutoSize = True
        Me.lbl_Estado.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Estado.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Estado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Estado.Location = New System.Drawing.Point(335, 98)
        Me.lbl_Estado.Name = "lbl_Estado"
        Me.lbl_Estado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Estado.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Estado.TabIndex = 15
        Me.lbl_Estado.Text = "Estado:"
        '
        'lbl_Cidade
        '
        Me.lbl_Cidade.AutoSize = True
        Me.lbl_Cidade.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Cidade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Cidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Cidade.Location = New System.Drawing.Point(8, 96)
        Me.lbl_Cidade.Name = "lbl_Cidade"
        Me.lbl_Cidade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Cidade.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Cidade.TabIndex = 13
        Me.lbl_Cidade.Text = "Cidade:"
        '
        'lbl_bairro
        '
        Me.lbl_bairro.AutoSize = True
        Me.lbl_bairro.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_bairro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_bairro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_bairro.Location = New System.Drawing.Point(424, 64)
        Me.lbl_bairro.Name = "lbl_bairro"
        Me.lbl_bairro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_bairro.Size = New System.Drawing.Size(37, 13)
        Me.lbl_bairro.TabIndex = 11
        Me.lbl_bairro.Text = "Bairro:"
        '
        'lbl_Endereco
        '
        Me.lbl_Endereco.AutoSize = True
        Me.lbl_Endereco.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Endereco.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Endereco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Endereco.Location = New System.Drawing.Point(8, 63)
        Me.lbl_Endereco.Name = "lbl_Endereco"
        Me.lbl_Endereco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Endereco.Size = New System.Drawing.Size(56, 13)
        Me.lbl_Endereco.TabIndex = 8
        Me.lbl_Endereco.Text = "Endereço:"
        '
        'lbl_Categoria
        '
        Me.lbl_Categoria.AutoSize = True
        Me.lbl_Categoria.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Categoria.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Categoria.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Categoria.Location = New System.Drawing.Point(408, 36)
        Me.lbl_Categoria.Name = "lbl_Categoria"
        Me.lbl_Categoria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Categoria.Size = New System.Drawing.Size(55, 13)
        Me.lbl_Categoria.TabIndex = 6
        Me.lbl_Categoria.Text = "Categoria:"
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
        Me.lbl_Nome.TabIndex = 4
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
        'frm_AgendaTelefonica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(639, 345)
        Me.Controls.Add(Me.cmd_Email)
        Me.Controls.Add(Me.cmd_Endereco)
        Me.Controls.Add(Me.cmd_CEP)
        Me.Controls.Add(Me.txt_CONAGT)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.fra_Manutencao)
        Me.Controls.Add(Me.fra_Ordem)
        Me.Controls.Add(Me.fra_Movimentacao)
        Me.Controls.Add(Me.txt_OBSAGT)
        Me.Controls.Add(Me.txt_HPGAGT)
        Me.Controls.Add(Me.txt_EMAAGT)
        Me.Controls.Add(Me.cbo_MEDAGT)
        Me.Controls.Add(Me.txt_FAXAGT)
        Me.Controls.Add(Me.txt_TE2AGT)
        Me.Controls.Add(Me.txt_TE1AGT)
        Me.Controls.Add(Me.txt_CEPAGT)
        Me.Controls.Add(Me.txt_ESTAGT)
        Me.Controls.Add(Me.txt_CIDAGT)
        Me.Controls.Add(Me.txt_ENDAGT)
        Me.Controls.Add(Me.txt_BAIAGT)
        Me.Controls.Add(Me.txt_CATAGT)
        Me.Controls.Add(Me.txt_NUMAGT)
        Me.Controls.Add(Me.txt_NOMAGT)
        Me.Controls.Add(Me.lbl_Contato)
        Me.Controls.Add(Me.lbl_Obs)
        Me.Controls.Add(Me.lbl_HomePage)
        Me.Controls.Add(Me.lbl_email)
        Me.Controls.Add(Me.lbl_Medico1)
        Me.Controls.Add(Me.lbl_Telefone2)
        Me.Controls.Add(Me.lbl_Fax)
        Me.Controls.Add(Me.lbl_Telefone1)
        Me.Controls.Add(Me.lbl_Cep)
        Me.Controls.Add(Me.lbl_Estado)
        Me.Controls.Add(Me.lbl_Cidade)
        Me.Controls.Add(Me.lbl_bairro)
        Me.Controls.Add(Me.lbl_Endereco)
        Me.Controls.Add(Me.lbl_Categoria)
        Me.Controls.Add(Me.lbl_Nome)
        Me.Controls.Add(Me.lbl_Codigo)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.Name = "frm_AgendaTelefonica"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Agenda Telefônica"
        Me.fra_Manutencao.ResumeLayout(False)
        Me.fra_Ordem.ResumeLayout(False)
        Me.fra_Movimentacao.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
