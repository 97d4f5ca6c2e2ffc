<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Remedios
#Region "Windows Form Designer generated code "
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
	Public WithEvents cmd_Importar As System.Windows.Forms.Button
	Public WithEvents txt_CINREM As System.Windows.Forms.TextBox
	Public WithEvents txt_INDREM As System.Windows.Forms.TextBox
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	Public WithEvents cmd_Incluir As System.Windows.Forms.Button
	Public WithEvents cmd_Excluir As System.Windows.Forms.Button
	Public WithEvents cmd_Modificar As System.Windows.Forms.Button
	Public WithEvents cmd_Localizar As System.Windows.Forms.Button
	Public WithEvents cmd_Salvar As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
    Public WithEvents fra_Manutencao As System.Windows.Forms.GroupBox
	Public WithEvents cmd_OrdNomeComercial As System.Windows.Forms.Button
	Public WithEvents cmd_OrdNomeQuimico As System.Windows.Forms.Button
    Public WithEvents fra_Ordem As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Anterior As System.Windows.Forms.Button
	Public WithEvents cmd_Proximo As System.Windows.Forms.Button
	Public WithEvents cmd_Primeiro As System.Windows.Forms.Button
	Public WithEvents cmd_Ultimo As System.Windows.Forms.Button
    Public WithEvents fra_Movimentacao As System.Windows.Forms.GroupBox
	Public WithEvents txt_OBSREM As System.Windows.Forms.TextBox
	Public WithEvents txt_ORIREM As System.Windows.Forms.TextBox
	Public WithEvents txt_FORREM As System.Windows.Forms.TextBox
	Public WithEvents txt_POSREM As System.Windows.Forms.TextBox
	Public WithEvents txt_USOREM As System.Windows.Forms.TextBox
	Public WithEvents txt_APRREM As System.Windows.Forms.TextBox
	Public WithEvents cbo_ESPECI As System.Windows.Forms.ComboBox
	Public WithEvents txt_NOCREM As System.Windows.Forms.TextBox
	Public WithEvents txt_NOQREM As System.Windows.Forms.TextBox
	Public WithEvents lbl_Indicacoes As System.Windows.Forms.Label
	Public WithEvents lbl_Obs As System.Windows.Forms.Label
	Public WithEvents lbl_Orientacoes As System.Windows.Forms.Label
	Public WithEvents lbl_Formula As System.Windows.Forms.Label
	Public WithEvents lbl_Posologia As System.Windows.Forms.Label
	Public WithEvents lbl_Uso As System.Windows.Forms.Label
	Public WithEvents lbl_Apresentacao As System.Windows.Forms.Label
	Public WithEvents lbl_Especialidade As System.Windows.Forms.Label
	Public WithEvents lbl_NomeComercial As System.Windows.Forms.Label
	Public WithEvents lbl_NomeQuimico As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Remedios))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmd_Importar = New System.Windows.Forms.Button()
        Me.txt_CINREM = New System.Windows.Forms.TextBox()
        Me.txt_INDREM = New System.Windows.Forms.TextBox()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.fra_Manutencao = New System.Windows.Forms.GroupBox()
        Me.cmd_Incluir = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.cmd_Modificar = New System.Windows.Forms.Button()
        Me.cmd_Localizar = New System.Windows.Forms.Button()
        Me.cmd_Salvar = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.fra_Ordem = New System.Windows.Forms.GroupBox()
        Me.cmd_OrdNomeComercial = New System.Windows.Forms.Button()
        Me.cmd_OrdNomeQuimico = New System.Windows.Forms.Button()
        Me.fra_Movimentacao = New System.Windows.Forms.GroupBox()
        Me.cmd_Anterior = New System.Windows.Forms.Button()
        Me.cmd_Proximo = New System.Windows.Forms.Button()
        Me.cmd_Primeiro = New System.Windows.Forms.Button()
        Me.cmd_Ultimo = New System.Windows.Forms.Button()
        Me.txt_OBSREM = New System.Windows.Forms.TextBox()
        Me.txt_ORIREM = New System.Windows.Forms.TextBox()
        Me.txt_FORREM = New System.Windows.Forms.TextBox()
        Me.txt_POSREM = New System.Windows.Forms.TextBox()
        Me.txt_USOREM = New System.Windows.Forms.TextBox()
        Me.txt_APRREM = New System.Windows.Forms.TextBox()
        Me.cbo_ESPECI = New System.Windows.Forms.ComboBox()
        Me.txt_NOCREM = New System.Windows.Forms.TextBox()
        Me.txt_NOQREM = New System.Windows.Forms.TextBox()
        Me.lbl_Indicacoes = New System.Windows.Forms.Label()
        Me.lbl_Obs = New System.Windows.Forms.Label()
        Me.lbl_Orientacoes = New System.Windows.Forms.Label()
        Me.lbl_Formula = New System.Windows.Forms.Label()
        Me.lbl_Posologia = New System.Windows.Forms.Label()
        Me.lbl_Uso = New System.Windows.Forms.Label()
        Me.lbl_Apresentacao = New System.Windows.Forms.Label()
        Me.lbl_Especialidade = New System.Windows.Forms.Label()
        Me.lbl_NomeComercial = New System.Windows.Forms.Label()
        Me.lbl_NomeQuimico = New System.Windows.Forms.Label()
        Me.txt_ContraIndicacao = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fra_Manutencao.SuspendLayout
        Me.fra_Ordem.SuspendLayout
        Me.fra_Movimentacao.SuspendLayout
        Me.SuspendLayout
        '
        'cmd_Importar
        '
        Me.cmd_Importar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Importar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Importar.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmd_Importar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Importar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Importar.Location = New System.Drawing.Point(452, 377)
        Me.cmd_Importar.Name = "cmd_Importar"
        Me.cmd_Importar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Importar.Size = New System.Drawing.Size(81, 22)
        Me.cmd_Importar.TabIndex = 39
        Me.cmd_Importar.Text = "Importar"
        Me.cmd_Importar.UseVisualStyleBackColor = false
        '
        'txt_CINREM
        '
        Me.txt_CINREM.AcceptsReturn = true
        Me.txt_CINREM.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CINREM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CINREM.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CINREM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CINREM.Location = New System.Drawing.Point(82, 279)
        Me.txt_CINREM.MaxLength = 0
        Me.txt_CINREM.Multiline = true
        Me.txt_CINREM.Name = "txt_CINREM"
        Me.txt_CINREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CINREM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_CINREM.Size = New System.Drawing.Size(478, 52)
        Me.txt_CINREM.TabIndex = 20
        Me.txt_CINREM.Text = "CIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txt_INDREM
        '
        Me.txt_INDREM.AcceptsReturn = true
        Me.txt_INDREM.BackColor = System.Drawing.SystemColors.Window
        Me.txt_INDREM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_INDREM.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_INDREM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_INDREM.Location = New System.Drawing.Point(82, 225)
        Me.txt_INDREM.MaxLength = 0
        Me.txt_INDREM.Multiline = true
        Me.txt_INDREM.Name = "txt_INDREM"
        Me.txt_INDREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_INDREM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_INDREM.Size = New System.Drawing.Size(478, 52)
        Me.txt_INDREM.TabIndex = 17
        Me.txt_INDREM.Text = "IND"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(452, 413)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(81, 29)
        Me.cmd_Fechar.TabIndex = 38
        Me.cmd_Fechar.Text = "&Fechar"
        Me.cmd_Fechar.UseVisualStyleBackColor = false
        '
        'fra_Manutencao
        '
        Me.fra_Manutencao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Manutencao.Controls.Add(Me.cmd_Incluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Excluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Modificar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Localizar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Salvar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Cancelar)
        Me.fra_Manutencao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Manutencao.Location = New System.Drawing.Point(224, 371)
        Me.fra_Manutencao.Name = "fra_Manutencao"
        Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Manutencao.Size = New System.Drawing.Size(197, 71)
        Me.fra_Manutencao.TabIndex = 31
        Me.fra_Manutencao.TabStop = false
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
        Me.cmd_Incluir.TabIndex = 32
        Me.cmd_Incluir.Text = "&Incluir"
        Me.cmd_Incluir.UseVisualStyleBackColor = false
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
        Me.cmd_Excluir.TabIndex = 35
        Me.cmd_Excluir.Text = "&Excluir"
        Me.cmd_Excluir.UseVisualStyleBackColor = false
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
        Me.cmd_Modificar.TabIndex = 33
        Me.cmd_Modificar.Text = "&Modificar"
        Me.cmd_Modificar.UseVisualStyleBackColor = false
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
        Me.cmd_Localizar.TabIndex = 36
        Me.cmd_Localizar.Text = "&Localizar"
        Me.cmd_Localizar.UseVisualStyleBackColor = false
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
        Me.cmd_Salvar.TabIndex = 34
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Salvar.UseVisualStyleBackColor = false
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
        Me.cmd_Cancelar.TabIndex = 37
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = false
        '
        'fra_Ordem
        '
        Me.fra_Ordem.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Ordem.Controls.Add(Me.cmd_OrdNomeComercial)
        Me.fra_Ordem.Controls.Add(Me.cmd_OrdNomeQuimico)
        Me.fra_Ordem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Ordem.Location = New System.Drawing.Point(144, 371)
        Me.fra_Ordem.Name = "fra_Ordem"
        Me.fra_Ordem.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Ordem.Size = New System.Drawing.Size(73, 71)
        Me.fra_Ordem.TabIndex = 28
        Me.fra_Ordem.TabStop = false
        Me.fra_Ordem.Text = "Ordem"
        '
        'cmd_OrdNomeComercial
        '
        Me.cmd_OrdNomeComercial.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_OrdNomeComercial.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_OrdNomeComercial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_OrdNomeComercial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_OrdNomeComercial.Location = New System.Drawing.Point(8, 21)
        Me.cmd_OrdNomeComercial.Name = "cmd_OrdNomeComercial"
        Me.cmd_OrdNomeComercial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_OrdNomeComercial.Size = New System.Drawing.Size(57, 22)
        Me.cmd_OrdNomeComercial.TabIndex = 29
        Me.cmd_OrdNomeComercial.Text = "Nm &Com"
        Me.cmd_OrdNomeComercial.UseVisualStyleBackColor = false
        '
        'cmd_OrdNomeQuimico
        '
        Me.cmd_OrdNomeQuimico.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_OrdNomeQuimico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_OrdNomeQuimico.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_OrdNomeQuimico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_OrdNomeQuimico.Location = New System.Drawing.Point(8, 42)
        Me.cmd_OrdNomeQuimico.Name = "cmd_OrdNomeQuimico"
        Me.cmd_OrdNomeQuimico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_OrdNomeQuimico.Size = New System.Drawing.Size(57, 22)
        Me.cmd_OrdNomeQuimico.TabIndex = 30
        Me.cmd_OrdNomeQuimico.Text = "Nn &Qui"
        Me.cmd_OrdNomeQuimico.UseVisualStyleBackColor = false
        '
        'fra_Movimentacao
        '
        Me.fra_Movimentacao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
        Me.fra_Movimentacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Movimentacao.Location = New System.Drawing.Point(8, 371)
        Me.fra_Movimentacao.Name = "fra_Movimentacao"
        Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 71)
        Me.fra_Movimentacao.TabIndex = 23
        Me.fra_Movimentacao.TabStop = false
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
        Me.cmd_Anterior.TabIndex = 24
        Me.cmd_Anterior.Text = "&Anterior"
        Me.cmd_Anterior.UseVisualStyleBackColor = false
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
        Me.cmd_Proximo.TabIndex = 26
        Me.cmd_Proximo.Text = "&Próximo"
        Me.cmd_Proximo.UseVisualStyleBackColor = false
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
        Me.cmd_Primeiro.TabIndex = 25
        Me.cmd_Primeiro.Text = "Primeiro"
        Me.cmd_Primeiro.UseVisualStyleBackColor = false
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
        Me.cmd_Ultimo.TabIndex = 27
        Me.cmd_Ultimo.Text = "Último"
        Me.cmd_Ultimo.UseVisualStyleBackColor = false
        '
        'txt_OBSREM
        '
        Me.txt_OBSREM.AcceptsReturn = true
        Me.txt_OBSREM.BackColor = System.Drawing.SystemColors.Window
        Me.txt_OBSREM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_OBSREM.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_OBSREM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_OBSREM.Location = New System.Drawing.Point(82, 333)
        Me.txt_OBSREM.MaxLength = 120
        Me.txt_OBSREM.Multiline = true
        Me.txt_OBSREM.Name = "txt_OBSREM"
        Me.txt_OBSREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_OBSREM.Size = New System.Drawing.Size(478, 36)
        Me.txt_OBSREM.TabIndex = 22
        Me.txt_OBSREM.Text = "OBS"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txt_ORIREM
        '
        Me.txt_ORIREM.AcceptsReturn = true
        Me.txt_ORIREM.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ORIREM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ORIREM.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ORIREM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ORIREM.Location = New System.Drawing.Point(82, 172)
        Me.txt_ORIREM.MaxLength = 0
        Me.txt_ORIREM.Multiline = true
        Me.txt_ORIREM.Name = "txt_ORIREM"
        Me.txt_ORIREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ORIREM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_ORIREM.Size = New System.Drawing.Size(478, 52)
        Me.txt_ORIREM.TabIndex = 15
        Me.txt_ORIREM.Text = "ORI"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txt_FORREM
        '
        Me.txt_FORREM.AcceptsReturn = true
        Me.txt_FORREM.BackColor = System.Drawing.SystemColors.Window
        Me.txt_FORREM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_FORREM.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FORREM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_FORREM.Location = New System.Drawing.Point(82, 117)
        Me.txt_FORREM.MaxLength = 0
        Me.txt_FORREM.Multiline = true
        Me.txt_FORREM.Name = "txt_FORREM"
        Me.txt_FORREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_FORREM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_FORREM.Size = New System.Drawing.Size(478, 52)
        Me.txt_FORREM.TabIndex = 13
        Me.txt_FORREM.Text = "FOR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txt_POSREM
        '
        Me.txt_POSREM.AcceptsReturn = true
        Me.txt_POSREM.BackColor = System.Drawing.SystemColors.Window
        Me.txt_POSREM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_POSREM.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_POSREM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_POSREM.Location = New System.Drawing.Point(82, 78)
        Me.txt_POSREM.MaxLength = 120
        Me.txt_POSREM.Multiline = true
        Me.txt_POSREM.Name = "txt_POSREM"
        Me.txt_POSREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_POSREM.Size = New System.Drawing.Size(478, 37)
        Me.txt_POSREM.TabIndex = 11
        Me.txt_POSREM.Text = "POS"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txt_USOREM
        '
        Me.txt_USOREM.AcceptsReturn = true
        Me.txt_USOREM.BackColor = System.Drawing.SystemColors.Window
        Me.txt_USOREM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_USOREM.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_USOREM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_USOREM.Location = New System.Drawing.Point(397, 54)
        Me.txt_USOREM.MaxLength = 20
        Me.txt_USOREM.Name = "txt_USOREM"
        Me.txt_USOREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_USOREM.Size = New System.Drawing.Size(163, 21)
        Me.txt_USOREM.TabIndex = 9
        Me.txt_USOREM.Text = "USO"
        '
        'txt_APRREM
        '
        Me.txt_APRREM.AcceptsReturn = true
        Me.txt_APRREM.BackColor = System.Drawing.SystemColors.Window
        Me.txt_APRREM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_APRREM.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_APRREM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_APRREM.Location = New System.Drawing.Point(82, 55)
        Me.txt_APRREM.MaxLength = 30
        Me.txt_APRREM.Name = "txt_APRREM"
        Me.txt_APRREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_APRREM.Size = New System.Drawing.Size(244, 21)
        Me.txt_APRREM.TabIndex = 7
        Me.txt_APRREM.Text = "APR"
        '
        'cbo_ESPECI
        '
        Me.cbo_ESPECI.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ESPECI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_ESPECI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ESPECI.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ESPECI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ESPECI.Location = New System.Drawing.Point(322, 6)
        Me.cbo_ESPECI.Name = "cbo_ESPECI"
        Me.cbo_ESPECI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ESPECI.Size = New System.Drawing.Size(237, 23)
        Me.cbo_ESPECI.TabIndex = 3
        '
        'txt_NOCREM
        '
        Me.txt_NOCREM.AcceptsReturn = true
        Me.txt_NOCREM.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOCREM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOCREM.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOCREM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOCREM.Location = New System.Drawing.Point(82, 7)
        Me.txt_NOCREM.MaxLength = 20
        Me.txt_NOCREM.Name = "txt_NOCREM"
        Me.txt_NOCREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOCREM.Size = New System.Drawing.Size(163, 21)
        Me.txt_NOCREM.TabIndex = 1
        Me.txt_NOCREM.Text = "NOC"
        '
        'txt_NOQREM
        '
        Me.txt_NOQREM.AcceptsReturn = true
        Me.txt_NOQREM.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOQREM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOQREM.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOQREM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOQREM.Location = New System.Drawing.Point(82, 31)
        Me.txt_NOQREM.MaxLength = 60
        Me.txt_NOQREM.Name = "txt_NOQREM"
        Me.txt_NOQREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOQREM.Size = New System.Drawing.Size(478, 21)
        Me.txt_NOQREM.TabIndex = 5
        Me.txt_NOQREM.Text = "NOQ"
        '
        'lbl_Indicacoes
        '
        Me.lbl_Indicacoes.AutoSize = true
        Me.lbl_Indicacoes.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Indicacoes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Indicacoes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Indicacoes.Location = New System.Drawing.Point(7, 225)
        Me.lbl_Indicacoes.Name = "lbl_Indicacoes"
        Me.lbl_Indicacoes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Indicacoes.Size = New System.Drawing.Size(62, 13)
        Me.lbl_Indicacoes.TabIndex = 16
        Me.lbl_Indicacoes.Text = "Indicações:"
        '
        'lbl_Obs
        '
        Me.lbl_Obs.AutoSize = true
        Me.lbl_Obs.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Obs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Obs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Obs.Location = New System.Drawing.Point(7, 333)
        Me.lbl_Obs.Name = "lbl_Obs"
        Me.lbl_Obs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Obs.Size = New System.Drawing.Size(73, 13)
        Me.lbl_Obs.TabIndex = 21
        Me.lbl_Obs.Text = "Observações:"
        '
        'lbl_Orientacoes
        '
        Me.lbl_Orientacoes.AutoSize = true
        Me.lbl_Orientacoes.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Orientacoes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Orientacoes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Orientacoes.Location = New System.Drawing.Point(7, 171)
        Me.lbl_Orientacoes.Name = "lbl_Orientacoes"
        Me.lbl_Orientacoes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Orientacoes.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Orientacoes.TabIndex = 14
        Me.lbl_Orientacoes.Text = "Orientações:"
        '
        'lbl_Formula
        '
        Me.lbl_Formula.AutoSize = true
        Me.lbl_Formula.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Formula.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Formula.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Formula.Location = New System.Drawing.Point(7, 117)
        Me.lbl_Formula.Name = "lbl_Formula"
        Me.lbl_Formula.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Formula.Size = New System.Drawing.Size(47, 13)
        Me.lbl_Formula.TabIndex = 12
        Me.lbl_Formula.Text = "Fórmula:"
        '
        'lbl_Posologia
        '
        Me.lbl_Posologia.AutoSize = true
        Me.lbl_Posologia.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Posologia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Posologia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Posologia.Location = New System.Drawing.Point(7, 78)
        Me.lbl_Posologia.Name = "lbl_Posologia"
        Me.lbl_Posologia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Posologia.Size = New System.Drawing.Size(56, 13)
        Me.lbl_Posologia.TabIndex = 10
        Me.lbl_Posologia.Text = "Posologia:"
        '
        'lbl_Uso
        '
        Me.lbl_Uso.AutoSize = true
        Me.lbl_Uso.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Uso.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Uso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Uso.Location = New System.Drawing.Point(360, 57)
        Me.lbl_Uso.Name = "lbl_Uso"
        Me.lbl_Uso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Uso.Size = New System.Drawing.Size(29, 13)
        Me.lbl_Uso.TabIndex = 8
        Me.lbl_Uso.Text = "Uso:"
        '
        'lbl_Apresentacao
        '
        Me.lbl_Apresentacao.AutoSize = true
        Me.lbl_Apresentacao.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Apresentacao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Apresentacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Apresentacao.Location = New System.Drawing.Point(7, 57)
        Me.lbl_Apresentacao.Name = "lbl_Apresentacao"
        Me.lbl_Apresentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Apresentacao.Size = New System.Drawing.Size(76, 13)
        Me.lbl_Apresentacao.TabIndex = 6
        Me.lbl_Apresentacao.Text = "Apresentação:"
        '
        'lbl_Especialidade
        '
        Me.lbl_Especialidade.AutoSize = true
        Me.lbl_Especialidade.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Especialidade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Especialidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Especialidade.Location = New System.Drawing.Point(246, 9)
        Me.lbl_Especialidade.Name = "lbl_Especialidade"
        Me.lbl_Especialidade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Especialidade.Size = New System.Drawing.Size(76, 13)
        Me.lbl_Especialidade.TabIndex = 2
        Me.lbl_Especialidade.Text = "Especialidade:"
        '
        'lbl_NomeComercial
        '
        Me.lbl_NomeComercial.AutoSize = true
        Me.lbl_NomeComercial.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_NomeComercial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_NomeComercial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_NomeComercial.Location = New System.Drawing.Point(7, 9)
        Me.lbl_NomeComercial.Name = "lbl_NomeComercial"
        Me.lbl_NomeComercial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NomeComercial.Size = New System.Drawing.Size(75, 13)
        Me.lbl_NomeComercial.TabIndex = 0
        Me.lbl_NomeComercial.Text = "Nm Comercial:"
        '
        'lbl_NomeQuimico
        '
        Me.lbl_NomeQuimico.AutoSize = true
        Me.lbl_NomeQuimico.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_NomeQuimico.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_NomeQuimico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_NomeQuimico.Location = New System.Drawing.Point(7, 34)
        Me.lbl_NomeQuimico.Name = "lbl_NomeQuimico"
        Me.lbl_NomeQuimico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NomeQuimico.Size = New System.Drawing.Size(69, 13)
        Me.lbl_NomeQuimico.TabIndex = 4
        Me.lbl_NomeQuimico.Text = "Nm Químico:"
        '
        'txt_ContraIndicacao
        '
        Me.txt_ContraIndicacao.AutoSize = true
        Me.txt_ContraIndicacao.BackColor = System.Drawing.SystemColors.Control
        Me.txt_ContraIndicacao.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_ContraIndicacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_ContraIndicacao.Location = New System.Drawing.Point(7, 280)
        Me.txt_ContraIndicacao.Name = "txt_ContraIndicacao"
        Me.txt_ContraIndicacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ContraIndicacao.Size = New System.Drawing.Size(38, 13)
        Me.txt_ContraIndicacao.TabIndex = 21
        Me.txt_ContraIndicacao.Text = "Contra"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 294)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Indicação:"
        '
        'frm_Remedios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(570, 449)
        Me.Controls.Add(Me.cmd_Importar)
        Me.Controls.Add(Me.txt_CINREM)
        Me.Controls.Add(Me.txt_INDREM)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.fra_Manutencao)
        Me.Controls.Add(Me.fra_Ordem)
        Me.Controls.Add(Me.fra_Movimentacao)
        Me.Controls.Add(Me.txt_OBSREM)
        Me.Controls.Add(Me.txt_ORIREM)
        Me.Controls.Add(Me.txt_FORREM)
        Me.Controls.Add(Me.txt_POSREM)
        Me.Controls.Add(Me.txt_USOREM)
        Me.Controls.Add(Me.txt_APRREM)
        Me.Controls.Add(Me.cbo_ESPECI)
        Me.Controls.Add(Me.txt_NOCREM)
        Me.Controls.Add(Me.txt_NOQREM)
        Me.Controls.Add(Me.lbl_Indicacoes)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_ContraIndicacao)
        Me.Controls.Add(Me.lbl_Obs)
        Me.Controls.Add(Me.lbl_Orientacoes)
        Me.Controls.Add(Me.lbl_Formula)
        Me.Controls.Add(Me.lbl_Posologia)
        Me.Controls.Add(Me.lbl_Uso)
        Me.Controls.Add(Me.lbl_Apresentacao)
        Me.Controls.Add(Me.lbl_Especialidade)
        Me.Controls.Add(Me.lbl_NomeComercial)
        Me.Controls.Add(Me.lbl_NomeQuimico)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = false
        Me.Name = "frm_Remedios"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro de Remédios"
        Me.fra_Manutencao.ResumeLayout(false)
        Me.fra_Ordem.ResumeLayout(false)
        Me.fra_Movimentacao.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
	Public WithEvents txt_ContraIndicacao As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
#End Region 
End Class
