Partial Class frm_Usuarios
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Usuarios))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cbo_RECAVI = New System.Windows.Forms.ComboBox
		Me.cbo_GRPUSU = New System.Windows.Forms.ComboBox
		Me.cmd_Fechar = New System.Windows.Forms.Button
		Me.fra_Manutencao = New System.Windows.Forms.GroupBox
		Me.cmd_Incluir = New System.Windows.Forms.Button
		Me.cmd_Modificar = New System.Windows.Forms.Button
		Me.cmd_Salvar = New System.Windows.Forms.Button
		Me.cmd_Excluir = New System.Windows.Forms.Button
		Me.cmd_Localizar = New System.Windows.Forms.Button
		Me.cmd_Cancelar = New System.Windows.Forms.Button
		Me.fra_Movimentacao = New System.Windows.Forms.GroupBox
		Me.cmd_Anterior = New System.Windows.Forms.Button
		Me.cmd_Proximo = New System.Windows.Forms.Button
		Me.cmd_Primeiro = New System.Windows.Forms.Button
		Me.cmd_Ultimo = New System.Windows.Forms.Button
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.chk_TCTD = New System.Windows.Forms.CheckBox
		Me.lbl_Paciente = New System.Windows.Forms.Label
		Me.lbl_Historico = New System.Windows.Forms.Label
		Me.lbl_Condutas = New System.Windows.Forms.Label
		Me.lbl_Imagens = New System.Windows.Forms.Label
		Me.lbl_Consutas = New System.Windows.Forms.Label
		Me.lbl_Compromissos = New System.Windows.Forms.Label
		Me.lbl_Recados = New System.Windows.Forms.Label
		Me.lbl_Secretarias = New System.Windows.Forms.Label
		Me.lbl_Telefonica = New System.Windows.Forms.Label
		Me.lbl_Medicos = New System.Windows.Forms.Label
		Me.lbl_Usuarios = New System.Windows.Forms.Label
		Me.lbl_Licenca = New System.Windows.Forms.Label
		Me._lbl_Acesso_0 = New System.Windows.Forms.Label
		Me.lbl_Esperas = New System.Windows.Forms.Label
		Me.lbl_ImagensDiversas = New System.Windows.Forms.Label
		Me.lbl_Copia = New System.Windows.Forms.Label
		Me.lbl_Recupera = New System.Windows.Forms.Label
		Me.cbo_ACEPAC = New System.Windows.Forms.ComboBox
		Me.cbo_ACEPRH = New System.Windows.Forms.ComboBox
		Me.cbo_ACEPRC = New System.Windows.Forms.ComboBox
		Me.cbo_ACEPRI = New System.Windows.Forms.ComboBox
		Me.cbo_ACEAGE = New System.Windows.Forms.ComboBox
		Me.cbo_ACEAGC = New System.Windows.Forms.ComboBox
		Me.cbo_ACEAGR = New System.Windows.Forms.ComboBox
		Me.cbo_ACEAGS = New System.Windows.Forms.ComboBox
		Me.cbo_ACEAGT = New System.Windows.Forms.ComboBox
		Me.cbo_ACEMED = New System.Windows.Forms.ComboBox
		Me.cbo_ACEUSU = New System.Windows.Forms.ComboBox
		Me.cbo_ACELIC = New System.Windows.Forms.ComboBox
		Me.cmd_Acesso_0 = New System.Windows.Forms.Button
		Me.cmd_Acesso_1 = New System.Windows.Forms.Button
		Me.cmd_Acesso_2 = New System.Windows.Forms.Button
		Me.cbo_ACEAGL = New System.Windows.Forms.ComboBox
		Me.cbo_ACEIMG = New System.Windows.Forms.ComboBox
		Me.cbo_ACECOP = New System.Windows.Forms.ComboBox
		Me.cbo_ACEREC = New System.Windows.Forms.ComboBox
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.lbl_Anamnese = New System.Windows.Forms.Label
		Me.lbl_Laudo = New System.Windows.Forms.Label
		Me.lbl_Orientacao = New System.Windows.Forms.Label
		Me.lbl_Dieta = New System.Windows.Forms.Label
		Me.lbl_Remedio = New System.Windows.Forms.Label
		Me.lbl_Exame = New System.Windows.Forms.Label
		Me.lbl_TratCirurgico = New System.Windows.Forms.Label
		Me.lbl_TratClinico = New System.Windows.Forms.Label
		Me.lbl_Diagnostico = New System.Windows.Forms.Label
		Me.lbl_Especialidade = New System.Windows.Forms.Label
		Me.lbl_Indicacoes = New System.Windows.Forms.Label
		Me.lbl_Convenio = New System.Windows.Forms.Label
		Me.lbl_Anotacao = New System.Windows.Forms.Label
		Me._lbl_Acesso_1 = New System.Windows.Forms.Label
		Me.cbo_ACEANA = New System.Windows.Forms.ComboBox
		Me.cbo_ACELAU = New System.Windows.Forms.ComboBox
		Me.cbo_ACEORI = New System.Windows.Forms.ComboBox
		Me.cbo_ACEDIE = New System.Windows.Forms.ComboBox
		Me.cbo_ACEREM = New System.Windows.Forms.ComboBox
		Me.cbo_ACEEXA = New System.Windows.Forms.ComboBox
		Me.cbo_ACECIR = New System.Windows.Forms.ComboBox
		Me.cbo_ACECLI = New System.Windows.Forms.ComboBox
		Me.cbo_ACEESP = New System.Windows.Forms.ComboBox
		Me.cbo_ACEIND = New System.Windows.Forms.ComboBox
		Me.cbo_ACECON = New System.Windows.Forms.ComboBox
		Me.cbo_ACEDIA = New System.Windows.Forms.ComboBox
		Me.cbo_ACEANO = New System.Windows.Forms.ComboBox
		Me.cmd_Acesso_5 = New System.Windows.Forms.Button
		Me.cmd_Acesso_4 = New System.Windows.Forms.Button
		Me.cmd_Acesso_3 = New System.Windows.Forms.Button
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me._lbl_Acesso_2 = New System.Windows.Forms.Label
		Me.chk_ACIAGL = New System.Windows.Forms.CheckBox
		Me.chk_ACIAGE = New System.Windows.Forms.CheckBox
		Me.chk_ACIAGC = New System.Windows.Forms.CheckBox
		Me.chk_ACIAGR = New System.Windows.Forms.CheckBox
		Me.chk_ACIAGS = New System.Windows.Forms.CheckBox
		Me.chk_ACIPRO = New System.Windows.Forms.CheckBox
		Me.chk_ACIREL = New System.Windows.Forms.CheckBox
		Me.chk_ACIATE = New System.Windows.Forms.CheckBox
		Me.chk_ACIREC = New System.Windows.Forms.CheckBox
		Me.chk_ACIMOV = New System.Windows.Forms.CheckBox
		Me.chk_ACILIS = New System.Windows.Forms.CheckBox
		Me.chk_ACILAU = New System.Windows.Forms.CheckBox
		Me.chk_ACIRTA = New System.Windows.Forms.CheckBox
		Me.chk_ACIEXA = New System.Windows.Forms.CheckBox
		Me.chk_ACIORI = New System.Windows.Forms.CheckBox
		Me.chk_ACIDIE = New System.Windows.Forms.CheckBox
		Me.cmd_Acesso_6 = New System.Windows.Forms.Button
		Me.cmd_Acesso_7 = New System.Windows.Forms.Button
		Me.chk_ACIAGT = New System.Windows.Forms.CheckBox
		Me.cbo_MEDUSU = New System.Windows.Forms.ComboBox
		Me.txt_SENUSU = New System.Windows.Forms.TextBox
		Me.cbo_NOMMED = New System.Windows.Forms.ComboBox
		Me.txt_NOMUSU = New System.Windows.Forms.TextBox
		Me.lbl_Aviso = New System.Windows.Forms.Label
		Me.lbl_Grupo = New System.Windows.Forms.Label
		Me.lbl_Nome = New System.Windows.Forms.Label
		Me.lbl_Medico1 = New System.Windows.Forms.Label
		Me.lbl_Senha = New System.Windows.Forms.Label
		Me.fra_Manutencao.SuspendLayout()
		Me.fra_Movimentacao.SuspendLayout()
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me.SuspendLayout()
		'
		'cbo_RECAVI
		'
		Me.cbo_RECAVI.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_RECAVI.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_RECAVI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_RECAVI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_RECAVI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_RECAVI.Location = New System.Drawing.Point(345, 24)
		Me.cbo_RECAVI.Name = "cbo_RECAVI"
		Me.cbo_RECAVI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_RECAVI.Size = New System.Drawing.Size(65, 23)
		Me.cbo_RECAVI.TabIndex = 8
		'
		'cbo_GRPUSU
		'
		Me.cbo_GRPUSU.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_GRPUSU.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_GRPUSU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_GRPUSU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_GRPUSU.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_GRPUSU.Location = New System.Drawing.Point(8, 24)
		Me.cbo_GRPUSU.Name = "cbo_GRPUSU"
		Me.cbo_GRPUSU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_GRPUSU.Size = New System.Drawing.Size(120, 23)
		Me.cbo_GRPUSU.TabIndex = 1
		'
		'cmd_Fechar
		'
		Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Fechar.Location = New System.Drawing.Point(460, 392)
		Me.cmd_Fechar.Name = "cmd_Fechar"
		Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Fechar.Size = New System.Drawing.Size(81, 29)
		Me.cmd_Fechar.TabIndex = 110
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
		Me.fra_Manutencao.Location = New System.Drawing.Point(148, 365)
		Me.fra_Manutencao.Name = "fra_Manutencao"
		Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Manutencao.Size = New System.Drawing.Size(197, 71)
		Me.fra_Manutencao.TabIndex = 103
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
		Me.cmd_Incluir.TabIndex = 104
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
		Me.cmd_Modificar.TabIndex = 105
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
		Me.cmd_Salvar.TabIndex = 108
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
		Me.cmd_Excluir.TabIndex = 106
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
		Me.cmd_Localizar.TabIndex = 107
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
		Me.cmd_Cancelar.TabIndex = 109
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.cmd_Cancelar.UseVisualStyleBackColor = False
		'
		'fra_Movimentacao
		'
		Me.fra_Movimentacao.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
		Me.fra_Movimentacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Movimentacao.Location = New System.Drawing.Point(8, 365)
		Me.fra_Movimentacao.Name = "fra_Movimentacao"
		Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 71)
		Me.fra_Movimentacao.TabIndex = 98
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
		Me.cmd_Anterior.TabIndex = 99
		Me.cmd_Anterior.Text = "&Anterior"
		Me.cmd_Anterior.UseVisualStyleBackColor = False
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
		Me.cmd_Proximo.TabIndex = 100
		Me.cmd_Proximo.Text = "&Próximo"
		Me.cmd_Proximo.UseVisualStyleBackColor = False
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
		Me.cmd_Primeiro.TabIndex = 101
		Me.cmd_Primeiro.Text = "Primeiro"
		Me.cmd_Primeiro.UseVisualStyleBackColor = False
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
		Me.cmd_Ultimo.TabIndex = 102
		Me.cmd_Ultimo.Text = "Último"
		Me.cmd_Ultimo.UseVisualStyleBackColor = False
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Cursor = System.Windows.Forms.Cursors.Hand
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(9, 57)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 2
		Me.SSTab1.Size = New System.Drawing.Size(561, 302)
		Me.SSTab1.TabIndex = 11
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._SSTab1_TabPage0.Controls.Add(Me.chk_TCTD)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Paciente)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Historico)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Condutas)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Imagens)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Consutas)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Compromissos)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Recados)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Secretarias)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Telefonica)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Medicos)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Usuarios)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Licenca)
		Me._SSTab1_TabPage0.Controls.Add(Me._lbl_Acesso_0)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Esperas)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_ImagensDiversas)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Copia)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Recupera)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEPAC)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEPRH)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEPRC)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEPRI)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEAGE)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEAGC)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEAGR)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEAGS)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEAGT)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEMED)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEUSU)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACELIC)
		Me._SSTab1_TabPage0.Controls.Add(Me.cmd_Acesso_0)
		Me._SSTab1_TabPage0.Controls.Add(Me.cmd_Acesso_1)
		Me._SSTab1_TabPage0.Controls.Add(Me.cmd_Acesso_2)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEAGL)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEIMG)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACECOP)
		Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ACEREC)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(553, 276)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "ACESSO AOS CADASTROS "
		'
		'chk_TCTD
		'
		Me.chk_TCTD.AutoSize = True
		Me.chk_TCTD.BackColor = System.Drawing.SystemColors.Control
		Me.chk_TCTD.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_TCTD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_TCTD.Location = New System.Drawing.Point(141, 4)
		Me.chk_TCTD.Name = "chk_TCTD"
		Me.chk_TCTD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_TCTD.Size = New System.Drawing.Size(239, 17)
		Me.chk_TCTD.TabIndex = 11
		Me.chk_TCTD.TabStop = False
		Me.chk_TCTD.Text = "Os TCTD específicos abrangem este usuário"
		Me.chk_TCTD.UseVisualStyleBackColor = False
		'
		'lbl_Paciente
		'
		Me.lbl_Paciente.AutoSize = True
		Me.lbl_Paciente.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Paciente.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Paciente.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Paciente.Location = New System.Drawing.Point(32, 29)
		Me.lbl_Paciente.Name = "lbl_Paciente"
		Me.lbl_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Paciente.Size = New System.Drawing.Size(97, 13)
		Me.lbl_Paciente.TabIndex = 12
		Me.lbl_Paciente.Text = "Paciente...............:"
		'
		'lbl_Historico
		'
		Me.lbl_Historico.AutoSize = True
		Me.lbl_Historico.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Historico.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Historico.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Historico.Location = New System.Drawing.Point(32, 56)
		Me.lbl_Historico.Name = "lbl_Historico"
		Me.lbl_Historico.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Historico.Size = New System.Drawing.Size(96, 13)
		Me.lbl_Historico.TabIndex = 14
		Me.lbl_Historico.Text = "Histórico...............:"
		'
		'lbl_Condutas
		'
		Me.lbl_Condutas.AutoSize = True
		Me.lbl_Condutas.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Condutas.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Condutas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Condutas.Location = New System.Drawing.Point(32, 83)
		Me.lbl_Condutas.Name = "lbl_Condutas"
		Me.lbl_Condutas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Condutas.Size = New System.Drawing.Size(97, 13)
		Me.lbl_Condutas.TabIndex = 16
		Me.lbl_Condutas.Text = "Condutas..............:"
		'
		'lbl_Imagens
		'
		Me.lbl_Imagens.AutoSize = True
		Me.lbl_Imagens.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Imagens.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Imagens.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Imagens.Location = New System.Drawing.Point(32, 110)
		Me.lbl_Imagens.Name = "lbl_Imagens"
		Me.lbl_Imagens.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Imagens.Size = New System.Drawing.Size(95, 13)
		Me.lbl_Imagens.TabIndex = 18
		Me.lbl_Imagens.Text = "Imagens...............:"
		'
		'lbl_Consutas
		'
		Me.lbl_Consutas.AutoSize = True
		Me.lbl_Consutas.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Consutas.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Consutas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Consutas.Location = New System.Drawing.Point(32, 137)
		Me.lbl_Consutas.Name = "lbl_Consutas"
		Me.lbl_Consutas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Consutas.Size = New System.Drawing.Size(96, 13)
		Me.lbl_Consutas.TabIndex = 20
		Me.lbl_Consutas.Text = "Ag.Consultas........:"
		'
		'lbl_Compromissos
		'
		Me.lbl_Compromissos.AutoSize = True
		Me.lbl_Compromissos.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Compromissos.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Compromissos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Compromissos.Location = New System.Drawing.Point(32, 167)
		Me.lbl_Compromissos.Name = "lbl_Compromissos"
		Me.lbl_Compromissos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Compromissos.Size = New System.Drawing.Size(96, 13)
		Me.lbl_Compromissos.TabIndex = 22
		Me.lbl_Compromissos.Text = "Ag.Compromissos.:"
		'
		'lbl_Recados
		'
		Me.lbl_Recados.AutoSize = True
		Me.lbl_Recados.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Recados.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Recados.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Recados.Location = New System.Drawing.Point(32, 194)
		Me.lbl_Recados.Name = "lbl_Recados"
		Me.lbl_Recados.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Recados.Size = New System.Drawing.Size(96, 13)
		Me.lbl_Recados.TabIndex = 24
		Me.lbl_Recados.Text = "Ag.Recados.........:"
		'
		'lbl_Secretarias
		'
		Me.lbl_Secretarias.AutoSize = True
		Me.lbl_Secretarias.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Secretarias.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Secretarias.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Secretarias.Location = New System.Drawing.Point(300, 30)
		Me.lbl_Secretarias.Name = "lbl_Secretarias"
		Me.lbl_Secretarias.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Secretarias.Size = New System.Drawing.Size(103, 13)
		Me.lbl_Secretarias.TabIndex = 28
		Me.lbl_Secretarias.Text = "Ag.Secretárias........:"
		'
		'lbl_Telefonica
		'
		Me.lbl_Telefonica.AutoSize = True
		Me.lbl_Telefonica.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Telefonica.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Telefonica.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Telefonica.Location = New System.Drawing.Point(300, 58)
		Me.lbl_Telefonica.Name = "lbl_Telefonica"
		Me.lbl_Telefonica.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Telefonica.Size = New System.Drawing.Size(103, 13)
		Me.lbl_Telefonica.TabIndex = 30
		Me.lbl_Telefonica.Text = "Ag.Telefônica.........:"
		'
		'lbl_Medicos
		'
		Me.lbl_Medicos.AutoSize = True
		Me.lbl_Medicos.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Medicos.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Medicos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Medicos.Location = New System.Drawing.Point(300, 141)
		Me.lbl_Medicos.Name = "lbl_Medicos"
		Me.lbl_Medicos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Medicos.Size = New System.Drawing.Size(104, 13)
		Me.lbl_Medicos.TabIndex = 36
		Me.lbl_Medicos.Text = "Médicos..................:"
		'
		'lbl_Usuarios
		'
		Me.lbl_Usuarios.AutoSize = True
		Me.lbl_Usuarios.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Usuarios.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Usuarios.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Usuarios.Location = New System.Drawing.Point(300, 168)
		Me.lbl_Usuarios.Name = "lbl_Usuarios"
		Me.lbl_Usuarios.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Usuarios.Size = New System.Drawing.Size(105, 13)
		Me.lbl_Usuarios.TabIndex = 38
		Me.lbl_Usuarios.Text = "Usuários..................:"
		'
		'lbl_Licenca
		'
		Me.lbl_Licenca.AutoSize = True
		Me.lbl_Licenca.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Licenca.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Licenca.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Licenca.Location = New System.Drawing.Point(300, 114)
		Me.lbl_Licenca.Name = "lbl_Licenca"
		Me.lbl_Licenca.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Licenca.Size = New System.Drawing.Size(102, 13)
		Me.lbl_Licenca.TabIndex = 34
		Me.lbl_Licenca.Text = "Licença..................:"
		'
		'_lbl_Acesso_0
		'
		Me._lbl_Acesso_0.AutoSize = True
		Me._lbl_Acesso_0.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_Acesso_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_Acesso_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_Acesso_0.Location = New System.Drawing.Point(100, 250)
		Me._lbl_Acesso_0.Name = "_lbl_Acesso_0"
		Me._lbl_Acesso_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_Acesso_0.Size = New System.Drawing.Size(171, 13)
		Me._lbl_Acesso_0.TabIndex = 44
		Me._lbl_Acesso_0.Text = "Acesso geral dos cadastros acima:"
		'
		'lbl_Esperas
		'
		Me.lbl_Esperas.AutoSize = True
		Me.lbl_Esperas.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Esperas.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Esperas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Esperas.Location = New System.Drawing.Point(32, 218)
		Me.lbl_Esperas.Name = "lbl_Esperas"
		Me.lbl_Esperas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Esperas.Size = New System.Drawing.Size(97, 13)
		Me.lbl_Esperas.TabIndex = 26
		Me.lbl_Esperas.Text = "Ag.Esperas...........:"
		'
		'lbl_ImagensDiversas
		'
		Me.lbl_ImagensDiversas.AutoSize = True
		Me.lbl_ImagensDiversas.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_ImagensDiversas.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ImagensDiversas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_ImagensDiversas.Location = New System.Drawing.Point(300, 86)
		Me.lbl_ImagensDiversas.Name = "lbl_ImagensDiversas"
		Me.lbl_ImagensDiversas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ImagensDiversas.Size = New System.Drawing.Size(106, 13)
		Me.lbl_ImagensDiversas.TabIndex = 32
		Me.lbl_ImagensDiversas.Text = "Imagens Diversas....:"
		'
		'lbl_Copia
		'
		Me.lbl_Copia.AutoSize = True
		Me.lbl_Copia.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Copia.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Copia.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Copia.Location = New System.Drawing.Point(300, 194)
		Me.lbl_Copia.Name = "lbl_Copia"
		Me.lbl_Copia.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Copia.Size = New System.Drawing.Size(105, 13)
		Me.lbl_Copia.TabIndex = 40
		Me.lbl_Copia.Text = "Copia BD / Exportar:"
		'
		'lbl_Recupera
		'
		Me.lbl_Recupera.AutoSize = True
		Me.lbl_Recupera.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Recupera.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Recupera.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Recupera.Location = New System.Drawing.Point(300, 220)
		Me.lbl_Recupera.Name = "lbl_Recupera"
		Me.lbl_Recupera.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Recupera.Size = New System.Drawing.Size(102, 13)
		Me.lbl_Recupera.TabIndex = 42
		Me.lbl_Recupera.Text = "Recupera BD.........:"
		'
		'cbo_ACEPAC
		'
		Me.cbo_ACEPAC.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEPAC.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEPAC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEPAC.Location = New System.Drawing.Point(136, 26)
		Me.cbo_ACEPAC.Name = "cbo_ACEPAC"
		Me.cbo_ACEPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEPAC.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEPAC.TabIndex = 13
		'
		'cbo_ACEPRH
		'
		Me.cbo_ACEPRH.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEPRH.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEPRH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEPRH.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEPRH.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEPRH.Location = New System.Drawing.Point(136, 53)
		Me.cbo_ACEPRH.Name = "cbo_ACEPRH"
		Me.cbo_ACEPRH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEPRH.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEPRH.TabIndex = 15
		'
		'cbo_ACEPRC
		'
		Me.cbo_ACEPRC.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEPRC.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEPRC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEPRC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEPRC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEPRC.Location = New System.Drawing.Point(136, 80)
		Me.cbo_ACEPRC.Name = "cbo_ACEPRC"
		Me.cbo_ACEPRC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEPRC.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEPRC.TabIndex = 17
		'
		'cbo_ACEPRI
		'
		Me.cbo_ACEPRI.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEPRI.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEPRI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEPRI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEPRI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEPRI.Location = New System.Drawing.Point(136, 107)
		Me.cbo_ACEPRI.Name = "cbo_ACEPRI"
		Me.cbo_ACEPRI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEPRI.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEPRI.TabIndex = 19
		'
		'cbo_ACEAGE
		'
		Me.cbo_ACEAGE.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEAGE.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEAGE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEAGE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEAGE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEAGE.Location = New System.Drawing.Point(136, 134)
		Me.cbo_ACEAGE.Name = "cbo_ACEAGE"
		Me.cbo_ACEAGE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEAGE.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEAGE.TabIndex = 21
		'
		'cbo_ACEAGC
		'
		Me.cbo_ACEAGC.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEAGC.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEAGC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEAGC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEAGC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEAGC.Location = New System.Drawing.Point(136, 161)
		Me.cbo_ACEAGC.Name = "cbo_ACEAGC"
		Me.cbo_ACEAGC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEAGC.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEAGC.TabIndex = 23
		'
		'cbo_ACEAGR
		'
		Me.cbo_ACEAGR.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEAGR.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEAGR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEAGR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEAGR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEAGR.Location = New System.Drawing.Point(136, 188)
		Me.cbo_ACEAGR.Name = "cbo_ACEAGR"
		Me.cbo_ACEAGR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEAGR.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEAGR.TabIndex = 25
		'
		'cbo_ACEAGS
		'
		Me.cbo_ACEAGS.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEAGS.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEAGS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEAGS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEAGS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEAGS.Location = New System.Drawing.Point(412, 26)
		Me.cbo_ACEAGS.Name = "cbo_ACEAGS"
		Me.cbo_ACEAGS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEAGS.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEAGS.TabIndex = 29
		'
		'cbo_ACEAGT
		'
		Me.cbo_ACEAGT.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEAGT.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEAGT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEAGT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEAGT.Location = New System.Drawing.Point(412, 53)
		Me.cbo_ACEAGT.Name = "cbo_ACEAGT"
		Me.cbo_ACEAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEAGT.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEAGT.TabIndex = 31
		'
		'cbo_ACEMED
		'
		Me.cbo_ACEMED.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEMED.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEMED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEMED.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEMED.Location = New System.Drawing.Point(412, 134)
		Me.cbo_ACEMED.Name = "cbo_ACEMED"
		Me.cbo_ACEMED.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEMED.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEMED.TabIndex = 37
		'
		'cbo_ACEUSU
		'
		Me.cbo_ACEUSU.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEUSU.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEUSU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEUSU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEUSU.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEUSU.Location = New System.Drawing.Point(412, 161)
		Me.cbo_ACEUSU.Name = "cbo_ACEUSU"
		Me.cbo_ACEUSU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEUSU.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEUSU.TabIndex = 39
		'
		'cbo_ACELIC
		'
		Me.cbo_ACELIC.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACELIC.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACELIC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACELIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACELIC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACELIC.Location = New System.Drawing.Point(412, 107)
		Me.cbo_ACELIC.Name = "cbo_ACELIC"
		Me.cbo_ACELIC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACELIC.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACELIC.TabIndex = 35
		'
		'cmd_Acesso_0
		'
		Me.cmd_Acesso_0.AccessibleName = ""
		Me.cmd_Acesso_0.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Acesso_0.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Acesso_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Acesso_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Acesso_0.Location = New System.Drawing.Point(284, 247)
		Me.cmd_Acesso_0.Name = "cmd_Acesso_0"
		Me.cmd_Acesso_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Acesso_0.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Acesso_0.TabIndex = 45
		Me.cmd_Acesso_0.Text = "&Nenhum"
		Me.cmd_Acesso_0.UseVisualStyleBackColor = False
		'
		'cmd_Acesso_1
		'
		Me.cmd_Acesso_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Acesso_1.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Acesso_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Acesso_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Acesso_1.Location = New System.Drawing.Point(364, 247)
		Me.cmd_Acesso_1.Name = "cmd_Acesso_1"
		Me.cmd_Acesso_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Acesso_1.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Acesso_1.TabIndex = 46
		Me.cmd_Acesso_1.Text = "C&onsulta"
		Me.cmd_Acesso_1.UseVisualStyleBackColor = False
		'
		'cmd_Acesso_2
		'
		Me.cmd_Acesso_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Acesso_2.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Acesso_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Acesso_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Acesso_2.Location = New System.Drawing.Point(444, 247)
		Me.cmd_Acesso_2.Name = "cmd_Acesso_2"
		Me.cmd_Acesso_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Acesso_2.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Acesso_2.TabIndex = 47
		Me.cmd_Acesso_2.Text = "&Total"
		Me.cmd_Acesso_2.UseVisualStyleBackColor = False
		'
		'cbo_ACEAGL
		'
		Me.cbo_ACEAGL.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEAGL.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEAGL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEAGL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEAGL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEAGL.Location = New System.Drawing.Point(136, 215)
		Me.cbo_ACEAGL.Name = "cbo_ACEAGL"
		Me.cbo_ACEAGL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEAGL.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEAGL.TabIndex = 27
		'
		'cbo_ACEIMG
		'
		Me.cbo_ACEIMG.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEIMG.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEIMG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEIMG.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEIMG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEIMG.Location = New System.Drawing.Point(412, 80)
		Me.cbo_ACEIMG.Name = "cbo_ACEIMG"
		Me.cbo_ACEIMG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEIMG.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEIMG.TabIndex = 33
		'
		'cbo_ACECOP
		'
		Me.cbo_ACECOP.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACECOP.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACECOP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACECOP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACECOP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACECOP.Location = New System.Drawing.Point(412, 189)
		Me.cbo_ACECOP.Name = "cbo_ACECOP"
		Me.cbo_ACECOP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACECOP.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACECOP.TabIndex = 41
		'
		'cbo_ACEREC
		'
		Me.cbo_ACEREC.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEREC.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEREC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEREC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEREC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEREC.Location = New System.Drawing.Point(412, 216)
		Me.cbo_ACEREC.Name = "cbo_ACEREC"
		Me.cbo_ACEREC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEREC.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEREC.TabIndex = 43
		'
		'_SSTab1_TabPage1
		'
		Me._SSTab1_TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Anamnese)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Laudo)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Orientacao)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Dieta)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Remedio)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Exame)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_TratCirurgico)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_TratClinico)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Diagnostico)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Especialidade)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Indicacoes)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Convenio)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Anotacao)
		Me._SSTab1_TabPage1.Controls.Add(Me._lbl_Acesso_1)
		Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ACEANA)
		Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ACELAU)
		Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ACEORI)
		Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ACEDIE)
		Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ACEREM)
		Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ACEEXA)
		Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ACECIR)
		Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ACECLI)
		Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ACEESP)
		Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ACEIND)
		Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ACECON)
		Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ACEDIA)
		Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ACEANO)
		Me._SSTab1_TabPage1.Controls.Add(Me.cmd_Acesso_5)
		Me._SSTab1_TabPage1.Controls.Add(Me.cmd_Acesso_4)
		Me._SSTab1_TabPage1.Controls.Add(Me.cmd_Acesso_3)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(553, 276)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "ACESSO ÀS TABELAS"
		'
		'lbl_Anamnese
		'
		Me.lbl_Anamnese.AutoSize = True
		Me.lbl_Anamnese.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Anamnese.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Anamnese.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Anamnese.Location = New System.Drawing.Point(300, 151)
		Me.lbl_Anamnese.Name = "lbl_Anamnese"
		Me.lbl_Anamnese.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Anamnese.Size = New System.Drawing.Size(107, 13)
		Me.lbl_Anamnese.TabIndex = 70
		Me.lbl_Anamnese.Text = "Anamneses..............:"
		'
		'lbl_Laudo
		'
		Me.lbl_Laudo.AutoSize = True
		Me.lbl_Laudo.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Laudo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Laudo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Laudo.Location = New System.Drawing.Point(300, 123)
		Me.lbl_Laudo.Name = "lbl_Laudo"
		Me.lbl_Laudo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Laudo.Size = New System.Drawing.Size(109, 13)
		Me.lbl_Laudo.TabIndex = 68
		Me.lbl_Laudo.Text = "Laudos/Rel.Médicos:"
		'
		'lbl_Orientacao
		'
		Me.lbl_Orientacao.AutoSize = True
		Me.lbl_Orientacao.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Orientacao.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Orientacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Orientacao.Location = New System.Drawing.Point(300, 95)
		Me.lbl_Orientacao.Name = "lbl_Orientacao"
		Me.lbl_Orientacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Orientacao.Size = New System.Drawing.Size(106, 13)
		Me.lbl_Orientacao.TabIndex = 66
		Me.lbl_Orientacao.Text = "Orientações.............:"
		'
		'lbl_Dieta
		'
		Me.lbl_Dieta.AutoSize = True
		Me.lbl_Dieta.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Dieta.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Dieta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Dieta.Location = New System.Drawing.Point(300, 67)
		Me.lbl_Dieta.Name = "lbl_Dieta"
		Me.lbl_Dieta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Dieta.Size = New System.Drawing.Size(106, 13)
		Me.lbl_Dieta.TabIndex = 64
		Me.lbl_Dieta.Text = "Dietas......................:"
		'
		'lbl_Remedio
		'
		Me.lbl_Remedio.AutoSize = True
		Me.lbl_Remedio.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Remedio.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Remedio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Remedio.Location = New System.Drawing.Point(300, 40)
		Me.lbl_Remedio.Name = "lbl_Remedio"
		Me.lbl_Remedio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Remedio.Size = New System.Drawing.Size(105, 13)
		Me.lbl_Remedio.TabIndex = 62
		Me.lbl_Remedio.Text = "Remédios................:"
		'
		'lbl_Exame
		'
		Me.lbl_Exame.AutoSize = True
		Me.lbl_Exame.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Exame.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Exame.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Exame.Location = New System.Drawing.Point(32, 202)
		Me.lbl_Exame.Name = "lbl_Exame"
		Me.lbl_Exame.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Exame.Size = New System.Drawing.Size(98, 13)
		Me.lbl_Exame.TabIndex = 60
		Me.lbl_Exame.Text = "Exames.................:"
		'
		'lbl_TratCirurgico
		'
		Me.lbl_TratCirurgico.AutoSize = True
		Me.lbl_TratCirurgico.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_TratCirurgico.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_TratCirurgico.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_TratCirurgico.Location = New System.Drawing.Point(32, 178)
		Me.lbl_TratCirurgico.Name = "lbl_TratCirurgico"
		Me.lbl_TratCirurgico.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_TratCirurgico.Size = New System.Drawing.Size(99, 13)
		Me.lbl_TratCirurgico.TabIndex = 58
		Me.lbl_TratCirurgico.Text = "Trat.Cirúrgicos.......:"
		'
		'lbl_TratClinico
		'
		Me.lbl_TratClinico.AutoSize = True
		Me.lbl_TratClinico.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_TratClinico.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_TratClinico.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_TratClinico.Location = New System.Drawing.Point(32, 151)
		Me.lbl_TratClinico.Name = "lbl_TratClinico"
		Me.lbl_TratClinico.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_TratClinico.Size = New System.Drawing.Size(101, 13)
		Me.lbl_TratClinico.TabIndex = 56
		Me.lbl_TratClinico.Text = "Trat.Clínico............:"
		'
		'lbl_Diagnostico
		'
		Me.lbl_Diagnostico.AutoSize = True
		Me.lbl_Diagnostico.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Diagnostico.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Diagnostico.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Diagnostico.Location = New System.Drawing.Point(32, 124)
		Me.lbl_Diagnostico.Name = "lbl_Diagnostico"
		Me.lbl_Diagnostico.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Diagnostico.Size = New System.Drawing.Size(101, 13)
		Me.lbl_Diagnostico.TabIndex = 54
		Me.lbl_Diagnostico.Text = "Diagnósticos..........:"
		'
		'lbl_Especialidade
		'
		Me.lbl_Especialidade.AutoSize = True
		Me.lbl_Especialidade.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Especialidade.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Especialidade.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Especialidade.Location = New System.Drawing.Point(32, 94)
		Me.lbl_Especialidade.Name = "lbl_Especialidade"
		Me.lbl_Especialidade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Especialidade.Size = New System.Drawing.Size(99, 13)
		Me.lbl_Especialidade.TabIndex = 52
		Me.lbl_Especialidade.Text = "Especialidades......:"
		'
		'lbl_Indicacoes
		'
		Me.lbl_Indicacoes.AutoSize = True
		Me.lbl_Indicacoes.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Indicacoes.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Indicacoes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Indicacoes.Location = New System.Drawing.Point(32, 67)
		Me.lbl_Indicacoes.Name = "lbl_Indicacoes"
		Me.lbl_Indicacoes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Indicacoes.Size = New System.Drawing.Size(101, 13)
		Me.lbl_Indicacoes.TabIndex = 50
		Me.lbl_Indicacoes.Text = "Indicações.............:"
		'
		'lbl_Convenio
		'
		Me.lbl_Convenio.AutoSize = True
		Me.lbl_Convenio.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Convenio.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Convenio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Convenio.Location = New System.Drawing.Point(32, 40)
		Me.lbl_Convenio.Name = "lbl_Convenio"
		Me.lbl_Convenio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Convenio.Size = New System.Drawing.Size(102, 13)
		Me.lbl_Convenio.TabIndex = 48
		Me.lbl_Convenio.Text = "Convênios..............:"
		'
		'lbl_Anotacao
		'
		Me.lbl_Anotacao.AutoSize = True
		Me.lbl_Anotacao.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Anotacao.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Anotacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Anotacao.Location = New System.Drawing.Point(300, 178)
		Me.lbl_Anotacao.Name = "lbl_Anotacao"
		Me.lbl_Anotacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Anotacao.Size = New System.Drawing.Size(106, 13)
		Me.lbl_Anotacao.TabIndex = 72
		Me.lbl_Anotacao.Text = "Anotações...............:"
		'
		'_lbl_Acesso_1
		'
		Me._lbl_Acesso_1.AutoSize = True
		Me._lbl_Acesso_1.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_Acesso_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_Acesso_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_Acesso_1.Location = New System.Drawing.Point(117, 250)
		Me._lbl_Acesso_1.Name = "_lbl_Acesso_1"
		Me._lbl_Acesso_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_Acesso_1.Size = New System.Drawing.Size(159, 13)
		Me._lbl_Acesso_1.TabIndex = 74
		Me._lbl_Acesso_1.Text = "Acesso geral das tabelas acima:"
		'
		'cbo_ACEANA
		'
		Me.cbo_ACEANA.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEANA.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEANA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEANA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEANA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEANA.Location = New System.Drawing.Point(412, 145)
		Me.cbo_ACEANA.Name = "cbo_ACEANA"
		Me.cbo_ACEANA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEANA.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEANA.TabIndex = 71
		'
		'cbo_ACELAU
		'
		Me.cbo_ACELAU.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACELAU.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACELAU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACELAU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACELAU.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACELAU.Location = New System.Drawing.Point(412, 118)
		Me.cbo_ACELAU.Name = "cbo_ACELAU"
		Me.cbo_ACELAU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACELAU.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACELAU.TabIndex = 69
		'
		'cbo_ACEORI
		'
		Me.cbo_ACEORI.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEORI.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEORI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEORI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEORI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEORI.Location = New System.Drawing.Point(412, 91)
		Me.cbo_ACEORI.Name = "cbo_ACEORI"
		Me.cbo_ACEORI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEORI.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEORI.TabIndex = 67
		'
		'cbo_ACEDIE
		'
		Me.cbo_ACEDIE.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEDIE.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEDIE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEDIE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEDIE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEDIE.Location = New System.Drawing.Point(412, 64)
		Me.cbo_ACEDIE.Name = "cbo_ACEDIE"
		Me.cbo_ACEDIE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEDIE.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEDIE.TabIndex = 65
		'
		'cbo_ACEREM
		'
		Me.cbo_ACEREM.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEREM.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEREM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEREM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEREM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEREM.Location = New System.Drawing.Point(412, 37)
		Me.cbo_ACEREM.Name = "cbo_ACEREM"
		Me.cbo_ACEREM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEREM.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEREM.TabIndex = 63
		'
		'cbo_ACEEXA
		'
		Me.cbo_ACEEXA.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEEXA.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEEXA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEEXA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEEXA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEEXA.Location = New System.Drawing.Point(136, 199)
		Me.cbo_ACEEXA.Name = "cbo_ACEEXA"
		Me.cbo_ACEEXA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEEXA.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEEXA.TabIndex = 61
		'
		'cbo_ACECIR
		'
		Me.cbo_ACECIR.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACECIR.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACECIR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACECIR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACECIR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACECIR.Location = New System.Drawing.Point(136, 172)
		Me.cbo_ACECIR.Name = "cbo_ACECIR"
		Me.cbo_ACECIR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACECIR.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACECIR.TabIndex = 59
		'
		'cbo_ACECLI
		'
		Me.cbo_ACECLI.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACECLI.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACECLI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACECLI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACECLI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACECLI.Location = New System.Drawing.Point(136, 145)
		Me.cbo_ACECLI.Name = "cbo_ACECLI"
		Me.cbo_ACECLI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACECLI.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACECLI.TabIndex = 57
		'
		'cbo_ACEESP
		'
		Me.cbo_ACEESP.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEESP.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEESP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEESP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEESP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEESP.Location = New System.Drawing.Point(136, 91)
		Me.cbo_ACEESP.Name = "cbo_ACEESP"
		Me.cbo_ACEESP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEESP.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEESP.TabIndex = 53
		'
		'cbo_ACEIND
		'
		Me.cbo_ACEIND.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEIND.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEIND.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEIND.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEIND.Location = New System.Drawing.Point(136, 64)
		Me.cbo_ACEIND.Name = "cbo_ACEIND"
		Me.cbo_ACEIND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEIND.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEIND.TabIndex = 51
		'
		'cbo_ACECON
		'
		Me.cbo_ACECON.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACECON.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACECON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACECON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACECON.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACECON.Location = New System.Drawing.Point(136, 37)
		Me.cbo_ACECON.Name = "cbo_ACECON"
		Me.cbo_ACECON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACECON.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACECON.TabIndex = 49
		'
		'cbo_ACEDIA
		'
		Me.cbo_ACEDIA.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEDIA.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEDIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEDIA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEDIA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEDIA.Location = New System.Drawing.Point(136, 118)
		Me.cbo_ACEDIA.Name = "cbo_ACEDIA"
		Me.cbo_ACEDIA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEDIA.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEDIA.TabIndex = 55
		'
		'cbo_ACEANO
		'
		Me.cbo_ACEANO.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ACEANO.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ACEANO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ACEANO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ACEANO.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ACEANO.Location = New System.Drawing.Point(412, 172)
		Me.cbo_ACEANO.Name = "cbo_ACEANO"
		Me.cbo_ACEANO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ACEANO.Size = New System.Drawing.Size(105, 23)
		Me.cbo_ACEANO.TabIndex = 73
		'
		'cmd_Acesso_5
		'
		Me.cmd_Acesso_5.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Acesso_5.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Acesso_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Acesso_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Acesso_5.Location = New System.Drawing.Point(444, 247)
		Me.cmd_Acesso_5.Name = "cmd_Acesso_5"
		Me.cmd_Acesso_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Acesso_5.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Acesso_5.TabIndex = 77
		Me.cmd_Acesso_5.Text = "&Total"
		Me.cmd_Acesso_5.UseVisualStyleBackColor = False
		'
		'cmd_Acesso_4
		'
		Me.cmd_Acesso_4.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Acesso_4.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Acesso_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Acesso_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Acesso_4.Location = New System.Drawing.Point(364, 247)
		Me.cmd_Acesso_4.Name = "cmd_Acesso_4"
		Me.cmd_Acesso_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Acesso_4.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Acesso_4.TabIndex = 76
		Me.cmd_Acesso_4.Text = "C&onsulta"
		Me.cmd_Acesso_4.UseVisualStyleBackColor = False
		'
		'cmd_Acesso_3
		'
		Me.cmd_Acesso_3.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Acesso_3.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Acesso_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Acesso_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Acesso_3.Location = New System.Drawing.Point(284, 247)
		Me.cmd_Acesso_3.Name = "cmd_Acesso_3"
		Me.cmd_Acesso_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Acesso_3.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Acesso_3.TabIndex = 75
		Me.cmd_Acesso_3.Text = "&Nenhum"
		Me.cmd_Acesso_3.UseVisualStyleBackColor = False
		'
		'_SSTab1_TabPage2
		'
		Me._SSTab1_TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._SSTab1_TabPage2.Controls.Add(Me._lbl_Acesso_2)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIAGL)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIAGE)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIAGC)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIAGR)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIAGS)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIPRO)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIREL)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIATE)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIREC)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIMOV)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACILIS)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACILAU)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIRTA)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIEXA)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIORI)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIDIE)
		Me._SSTab1_TabPage2.Controls.Add(Me.cmd_Acesso_6)
		Me._SSTab1_TabPage2.Controls.Add(Me.cmd_Acesso_7)
		Me._SSTab1_TabPage2.Controls.Add(Me.chk_ACIAGT)
		Me._SSTab1_TabPage2.Cursor = System.Windows.Forms.Cursors.Hand
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(553, 276)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "ACESSO ÀS IMPRESSÕES"
		'
		'_lbl_Acesso_2
		'
		Me._lbl_Acesso_2.AutoSize = True
		Me._lbl_Acesso_2.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_Acesso_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_Acesso_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_Acesso_2.Location = New System.Drawing.Point(187, 248)
		Me._lbl_Acesso_2.Name = "_lbl_Acesso_2"
		Me._lbl_Acesso_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_Acesso_2.Size = New System.Drawing.Size(168, 13)
		Me._lbl_Acesso_2.TabIndex = 95
		Me._lbl_Acesso_2.Text = "Acesso total as impressões acima:"
		'
		'chk_ACIAGL
		'
		Me.chk_ACIAGL.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIAGL.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIAGL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIAGL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIAGL.Location = New System.Drawing.Point(35, 184)
		Me.chk_ACIAGL.Name = "chk_ACIAGL"
		Me.chk_ACIAGL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIAGL.Size = New System.Drawing.Size(113, 22)
		Me.chk_ACIAGL.TabIndex = 83
		Me.chk_ACIAGL.Text = "Ag. Esperas"
		Me.chk_ACIAGL.UseVisualStyleBackColor = False
		'
		'chk_ACIAGE
		'
		Me.chk_ACIAGE.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIAGE.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIAGE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIAGE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIAGE.Location = New System.Drawing.Point(35, 73)
		Me.chk_ACIAGE.Name = "chk_ACIAGE"
		Me.chk_ACIAGE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIAGE.Size = New System.Drawing.Size(169, 22)
		Me.chk_ACIAGE.TabIndex = 79
		Me.chk_ACIAGE.Text = "Ag. Consultas"
		Me.chk_ACIAGE.UseVisualStyleBackColor = False
		'
		'chk_ACIAGC
		'
		Me.chk_ACIAGC.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIAGC.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIAGC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIAGC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIAGC.Location = New System.Drawing.Point(35, 100)
		Me.chk_ACIAGC.Name = "chk_ACIAGC"
		Me.chk_ACIAGC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIAGC.Size = New System.Drawing.Size(169, 22)
		Me.chk_ACIAGC.TabIndex = 80
		Me.chk_ACIAGC.Text = "Ag. Compromissos"
		Me.chk_ACIAGC.UseVisualStyleBackColor = False
		'
		'chk_ACIAGR
		'
		Me.chk_ACIAGR.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIAGR.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIAGR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIAGR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIAGR.Location = New System.Drawing.Point(35, 127)
		Me.chk_ACIAGR.Name = "chk_ACIAGR"
		Me.chk_ACIAGR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIAGR.Size = New System.Drawing.Size(113, 22)
		Me.chk_ACIAGR.TabIndex = 81
		Me.chk_ACIAGR.Text = "Ag. Recados"
		Me.chk_ACIAGR.UseVisualStyleBackColor = False
		'
		'chk_ACIAGS
		'
		Me.chk_ACIAGS.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIAGS.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIAGS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIAGS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIAGS.Location = New System.Drawing.Point(35, 157)
		Me.chk_ACIAGS.Name = "chk_ACIAGS"
		Me.chk_ACIAGS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIAGS.Size = New System.Drawing.Size(113, 22)
		Me.chk_ACIAGS.TabIndex = 82
		Me.chk_ACIAGS.Text = "Ag. Secretária"
		Me.chk_ACIAGS.UseVisualStyleBackColor = False
		'
		'chk_ACIPRO
		'
		Me.chk_ACIPRO.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIPRO.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIPRO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIPRO.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIPRO.Location = New System.Drawing.Point(35, 43)
		Me.chk_ACIPRO.Name = "chk_ACIPRO"
		Me.chk_ACIPRO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIPRO.Size = New System.Drawing.Size(113, 22)
		Me.chk_ACIPRO.TabIndex = 78
		Me.chk_ACIPRO.Text = "Prontuário"
		Me.chk_ACIPRO.UseVisualStyleBackColor = False
		'
		'chk_ACIREL
		'
		Me.chk_ACIREL.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIREL.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIREL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIREL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIREL.Location = New System.Drawing.Point(391, 46)
		Me.chk_ACIREL.Name = "chk_ACIREL"
		Me.chk_ACIREL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIREL.Size = New System.Drawing.Size(159, 22)
		Me.chk_ACIREL.TabIndex = 90
		Me.chk_ACIREL.Text = "Relatório Médico"
		Me.chk_ACIREL.UseVisualStyleBackColor = False
		'
		'chk_ACIATE
		'
		Me.chk_ACIATE.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIATE.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIATE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIATE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIATE.Location = New System.Drawing.Point(391, 73)
		Me.chk_ACIATE.Name = "chk_ACIATE"
		Me.chk_ACIATE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIATE.Size = New System.Drawing.Size(117, 22)
		Me.chk_ACIATE.TabIndex = 91
		Me.chk_ACIATE.Text = "Atestados"
		Me.chk_ACIATE.UseVisualStyleBackColor = False
		'
		'chk_ACIREC
		'
		Me.chk_ACIREC.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIREC.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIREC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIREC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIREC.Location = New System.Drawing.Point(391, 100)
		Me.chk_ACIREC.Name = "chk_ACIREC"
		Me.chk_ACIREC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIREC.Size = New System.Drawing.Size(117, 22)
		Me.chk_ACIREC.TabIndex = 92
		Me.chk_ACIREC.Text = "Recibo"
		Me.chk_ACIREC.UseVisualStyleBackColor = False
		'
		'chk_ACIMOV
		'
		Me.chk_ACIMOV.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIMOV.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIMOV.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIMOV.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIMOV.Location = New System.Drawing.Point(391, 127)
		Me.chk_ACIMOV.Name = "chk_ACIMOV"
		Me.chk_ACIMOV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIMOV.Size = New System.Drawing.Size(117, 22)
		Me.chk_ACIMOV.TabIndex = 93
		Me.chk_ACIMOV.Text = "Mov. Financeiro"
		Me.chk_ACIMOV.UseVisualStyleBackColor = False
		'
		'chk_ACILIS
		'
		Me.chk_ACILIS.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACILIS.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACILIS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACILIS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACILIS.Location = New System.Drawing.Point(391, 157)
		Me.chk_ACILIS.Name = "chk_ACILIS"
		Me.chk_ACILIS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACILIS.Size = New System.Drawing.Size(150, 22)
		Me.chk_ACILIS.TabIndex = 94
		Me.chk_ACILIS.Text = "Listagens (Tabelas)"
		Me.chk_ACILIS.UseVisualStyleBackColor = False
		'
		'chk_ACILAU
		'
		Me.chk_ACILAU.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACILAU.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACILAU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACILAU.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACILAU.Location = New System.Drawing.Point(211, 184)
		Me.chk_ACILAU.Name = "chk_ACILAU"
		Me.chk_ACILAU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACILAU.Size = New System.Drawing.Size(117, 22)
		Me.chk_ACILAU.TabIndex = 89
		Me.chk_ACILAU.Text = "Laudo"
		Me.chk_ACILAU.UseVisualStyleBackColor = False
		'
		'chk_ACIRTA
		'
		Me.chk_ACIRTA.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIRTA.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIRTA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIRTA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIRTA.Location = New System.Drawing.Point(211, 100)
		Me.chk_ACIRTA.Name = "chk_ACIRTA"
		Me.chk_ACIRTA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIRTA.Size = New System.Drawing.Size(117, 22)
		Me.chk_ACIRTA.TabIndex = 86
		Me.chk_ACIRTA.Text = "Receita"
		Me.chk_ACIRTA.UseVisualStyleBackColor = False
		'
		'chk_ACIEXA
		'
		Me.chk_ACIEXA.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIEXA.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIEXA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIEXA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIEXA.Location = New System.Drawing.Point(211, 70)
		Me.chk_ACIEXA.Name = "chk_ACIEXA"
		Me.chk_ACIEXA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIEXA.Size = New System.Drawing.Size(117, 22)
		Me.chk_ACIEXA.TabIndex = 85
		Me.chk_ACIEXA.Text = "Sol. Exames"
		Me.chk_ACIEXA.UseVisualStyleBackColor = False
		'
		'chk_ACIORI
		'
		Me.chk_ACIORI.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIORI.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIORI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIORI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIORI.Location = New System.Drawing.Point(211, 154)
		Me.chk_ACIORI.Name = "chk_ACIORI"
		Me.chk_ACIORI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIORI.Size = New System.Drawing.Size(117, 22)
		Me.chk_ACIORI.TabIndex = 88
		Me.chk_ACIORI.Text = "Orientação"
		Me.chk_ACIORI.UseVisualStyleBackColor = False
		'
		'chk_ACIDIE
		'
		Me.chk_ACIDIE.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIDIE.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIDIE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIDIE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIDIE.Location = New System.Drawing.Point(211, 127)
		Me.chk_ACIDIE.Name = "chk_ACIDIE"
		Me.chk_ACIDIE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIDIE.Size = New System.Drawing.Size(117, 22)
		Me.chk_ACIDIE.TabIndex = 87
		Me.chk_ACIDIE.Text = "Dieta"
		Me.chk_ACIDIE.UseVisualStyleBackColor = False
		'
		'cmd_Acesso_6
		'
		Me.cmd_Acesso_6.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Acesso_6.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Acesso_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Acesso_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Acesso_6.Location = New System.Drawing.Point(364, 245)
		Me.cmd_Acesso_6.Name = "cmd_Acesso_6"
		Me.cmd_Acesso_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Acesso_6.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Acesso_6.TabIndex = 96
		Me.cmd_Acesso_6.Text = "&Não"
		Me.cmd_Acesso_6.UseVisualStyleBackColor = False
		'
		'cmd_Acesso_7
		'
		Me.cmd_Acesso_7.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Acesso_7.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Acesso_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Acesso_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Acesso_7.Location = New System.Drawing.Point(444, 245)
		Me.cmd_Acesso_7.Name = "cmd_Acesso_7"
		Me.cmd_Acesso_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Acesso_7.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Acesso_7.TabIndex = 97
		Me.cmd_Acesso_7.Text = "Si&m"
		Me.cmd_Acesso_7.UseVisualStyleBackColor = False
		'
		'chk_ACIAGT
		'
		Me.chk_ACIAGT.BackColor = System.Drawing.SystemColors.Control
		Me.chk_ACIAGT.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_ACIAGT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ACIAGT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_ACIAGT.Location = New System.Drawing.Point(211, 43)
		Me.chk_ACIAGT.Name = "chk_ACIAGT"
		Me.chk_ACIAGT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ACIAGT.Size = New System.Drawing.Size(113, 22)
		Me.chk_ACIAGT.TabIndex = 84
		Me.chk_ACIAGT.Text = "Ag. Telefônica"
		Me.chk_ACIAGT.UseVisualStyleBackColor = False
		'
		'cbo_MEDUSU
		'
		Me.cbo_MEDUSU.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_MEDUSU.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_MEDUSU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_MEDUSU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_MEDUSU.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_MEDUSU.Location = New System.Drawing.Point(418, 24)
		Me.cbo_MEDUSU.Name = "cbo_MEDUSU"
		Me.cbo_MEDUSU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_MEDUSU.Size = New System.Drawing.Size(152, 23)
		Me.cbo_MEDUSU.TabIndex = 10
		'
		'txt_SENUSU
		'
		Me.txt_SENUSU.AcceptsReturn = True
		Me.txt_SENUSU.BackColor = System.Drawing.SystemColors.Window
		Me.txt_SENUSU.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_SENUSU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_SENUSU.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_SENUSU.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txt_SENUSU.Location = New System.Drawing.Point(250, 24)
		Me.txt_SENUSU.MaxLength = 12
		Me.txt_SENUSU.Name = "txt_SENUSU"
		Me.txt_SENUSU.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txt_SENUSU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_SENUSU.Size = New System.Drawing.Size(89, 21)
		Me.txt_SENUSU.TabIndex = 6
		Me.txt_SENUSU.Text = "XXXXXXXXXXXX"
		'
		'cbo_NOMMED
		'
		Me.cbo_NOMMED.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_NOMMED.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_NOMMED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_NOMMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_NOMMED.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_NOMMED.Location = New System.Drawing.Point(135, 24)
		Me.cbo_NOMMED.Name = "cbo_NOMMED"
		Me.cbo_NOMMED.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_NOMMED.Size = New System.Drawing.Size(109, 23)
		Me.cbo_NOMMED.TabIndex = 3
		'
		'txt_NOMUSU
		'
		Me.txt_NOMUSU.AcceptsReturn = True
		Me.txt_NOMUSU.BackColor = System.Drawing.SystemColors.Window
		Me.txt_NOMUSU.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_NOMUSU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NOMUSU.ForeColor = System.Drawing.Color.Blue
		Me.txt_NOMUSU.Location = New System.Drawing.Point(135, 24)
		Me.txt_NOMUSU.MaxLength = 12
		Me.txt_NOMUSU.Name = "txt_NOMUSU"
		Me.txt_NOMUSU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_NOMUSU.Size = New System.Drawing.Size(106, 21)
		Me.txt_NOMUSU.TabIndex = 4
		Me.txt_NOMUSU.Text = "NOM"
		'
		'lbl_Aviso
		'
		Me.lbl_Aviso.AutoSize = True
		Me.lbl_Aviso.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Aviso.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Aviso.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Aviso.Location = New System.Drawing.Point(343, 10)
		Me.lbl_Aviso.Name = "lbl_Aviso"
		Me.lbl_Aviso.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Aviso.Size = New System.Drawing.Size(36, 13)
		Me.lbl_Aviso.TabIndex = 7
		Me.lbl_Aviso.Text = "Aviso:"
		'
		'lbl_Grupo
		'
		Me.lbl_Grupo.AutoSize = True
		Me.lbl_Grupo.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Grupo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Grupo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Grupo.Location = New System.Drawing.Point(8, 9)
		Me.lbl_Grupo.Name = "lbl_Grupo"
		Me.lbl_Grupo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Grupo.Size = New System.Drawing.Size(39, 13)
		Me.lbl_Grupo.TabIndex = 0
		Me.lbl_Grupo.Text = "Grupo:"
		'
		'lbl_Nome
		'
		Me.lbl_Nome.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Nome.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Nome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Nome.Location = New System.Drawing.Point(134, 9)
		Me.lbl_Nome.Name = "lbl_Nome"
		Me.lbl_Nome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Nome.Size = New System.Drawing.Size(41, 15)
		Me.lbl_Nome.TabIndex = 2
		Me.lbl_Nome.Text = "Nome:"
		'
		'lbl_Medico1
		'
		Me.lbl_Medico1.AutoSize = True
		Me.lbl_Medico1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Medico1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Medico1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Medico1.Location = New System.Drawing.Point(416, 9)
		Me.lbl_Medico1.Name = "lbl_Medico1"
		Me.lbl_Medico1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Medico1.Size = New System.Drawing.Size(155, 13)
		Me.lbl_Medico1.TabIndex = 9
		Me.lbl_Medico1.Text = "Médico/Profissional de acesso:"
		'
		'lbl_Senha
		'
		Me.lbl_Senha.AutoSize = True
		Me.lbl_Senha.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Senha.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Senha.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Senha.Location = New System.Drawing.Point(249, 9)
		Me.lbl_Senha.Name = "lbl_Senha"
		Me.lbl_Senha.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Senha.Size = New System.Drawing.Size(41, 13)
		Me.lbl_Senha.TabIndex = 5
		Me.lbl_Senha.Text = "Senha:"
		'
		'frm_Usuarios
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmd_Fechar
		Me.ClientSize = New System.Drawing.Size(579, 444)
		Me.Controls.Add(Me.cbo_RECAVI)
		Me.Controls.Add(Me.cbo_GRPUSU)
		Me.Controls.Add(Me.cmd_Fechar)
		Me.Controls.Add(Me.fra_Manutencao)
		Me.Controls.Add(Me.fra_Movimentacao)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.cbo_MEDUSU)
		Me.Controls.Add(Me.txt_SENUSU)
		Me.Controls.Add(Me.cbo_NOMMED)
		Me.Controls.Add(Me.txt_NOMUSU)
		Me.Controls.Add(Me.lbl_Aviso)
		Me.Controls.Add(Me.lbl_Grupo)
		Me.Controls.Add(Me.lbl_Nome)
		Me.Controls.Add(Me.lbl_Medico1)
		Me.Controls.Add(Me.lbl_Senha)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(51, 113)
		Me.MaximizeBox = False
		Me.Name = "frm_Usuarios"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Cadastro de Usuários"
		Me.fra_Manutencao.ResumeLayout(False)
		Me.fra_Movimentacao.ResumeLayout(False)
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me._SSTab1_TabPage0.PerformLayout()
		Me._SSTab1_TabPage1.ResumeLayout(False)
		Me._SSTab1_TabPage1.PerformLayout()
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me._SSTab1_TabPage2.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
