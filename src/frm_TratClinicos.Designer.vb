<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TratClinicos
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = My.Forms.frmMDI_Sistema
		My.Forms.frmMDI_Sistema.Show()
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
	Public WithEvents cbo_TABCLI As System.Windows.Forms.ComboBox
	Public WithEvents cmd_Importar As System.Windows.Forms.Button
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
	Public WithEvents txt_PORCLI As System.Windows.Forms.TextBox
	Public WithEvents txt_AUXCLI As System.Windows.Forms.TextBox
	Public WithEvents txt_QCHCLI As System.Windows.Forms.TextBox
	Public WithEvents cbo_ESPECI As System.Windows.Forms.ComboBox
	Public WithEvents txt_CODCLI As System.Windows.Forms.TextBox
	Public WithEvents txt_AMBCLI As System.Windows.Forms.TextBox
	Public WithEvents txt_NOMCLI As System.Windows.Forms.TextBox
	Public WithEvents lbl_TabCli As System.Windows.Forms.Label
	Public WithEvents lbl_porteanestesico As System.Windows.Forms.Label
	Public WithEvents lbl_numeroauxiliares As System.Windows.Forms.Label
	Public WithEvents lbl_qtdCH As System.Windows.Forms.Label
	Public WithEvents lbl_Especialidade As System.Windows.Forms.Label
	Public WithEvents lbl_complemento As System.Windows.Forms.Label
	Public WithEvents lbl_AMB As System.Windows.Forms.Label
	Public WithEvents lbl_Nome As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TratClinicos))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cbo_TABCLI = New System.Windows.Forms.ComboBox
		Me.cmd_Importar = New System.Windows.Forms.Button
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
		Me.txt_PORCLI = New System.Windows.Forms.TextBox
		Me.txt_AUXCLI = New System.Windows.Forms.TextBox
		Me.txt_QCHCLI = New System.Windows.Forms.TextBox
		Me.cbo_ESPECI = New System.Windows.Forms.ComboBox
		Me.txt_CODCLI = New System.Windows.Forms.TextBox
		Me.txt_AMBCLI = New System.Windows.Forms.TextBox
		Me.txt_NOMCLI = New System.Windows.Forms.TextBox
		Me.lbl_TabCli = New System.Windows.Forms.Label
		Me.lbl_porteanestesico = New System.Windows.Forms.Label
		Me.lbl_numeroauxiliares = New System.Windows.Forms.Label
		Me.lbl_qtdCH = New System.Windows.Forms.Label
		Me.lbl_Especialidade = New System.Windows.Forms.Label
		Me.lbl_complemento = New System.Windows.Forms.Label
		Me.lbl_AMB = New System.Windows.Forms.Label
		Me.lbl_Nome = New System.Windows.Forms.Label
		Me.fra_Manutencao.SuspendLayout()
		Me.fra_Ordem.SuspendLayout()
		Me.fra_Movimentacao.SuspendLayout()
		Me.SuspendLayout()
		Me.cbo_TABCLI.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_TABCLI.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_TABCLI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_TABCLI.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_TABCLI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_TABCLI.Location = New System.Drawing.Point(434, 82)
		Me.cbo_TABCLI.Name = "cbo_TABCLI"
		Me.cbo_TABCLI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_TABCLI.Size = New System.Drawing.Size(103, 23)
		Me.cbo_TABCLI.TabIndex = 15
		Me.cmd_Importar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Importar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Importar.DialogResult = System.Windows.Forms.DialogResult.None
		Me.cmd_Importar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Importar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Importar.Location = New System.Drawing.Point(444, 120)
		Me.cmd_Importar.Name = "cmd_Importar"
		Me.cmd_Importar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Importar.Size = New System.Drawing.Size(81, 22)
		Me.cmd_Importar.TabIndex = 32
		Me.cmd_Importar.Text = "Importar"
		Me.cmd_Importar.UseVisualStyleBackColor = False
		Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Fechar.Location = New System.Drawing.Point(444, 153)
		Me.cmd_Fechar.Name = "cmd_Fechar"
		Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Fechar.Size = New System.Drawing.Size(81, 29)
		Me.cmd_Fechar.TabIndex = 31
		Me.cmd_Fechar.Text = "&Fechar"
		Me.cmd_Fechar.UseVisualStyleBackColor = False
		Me.fra_Manutencao.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Manutencao.Controls.Add(Me.cmd_Incluir)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Modificar)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Salvar)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Excluir)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Localizar)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Cancelar)
		Me.fra_Manutencao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Manutencao.Location = New System.Drawing.Point(224, 112)
		Me.fra_Manutencao.Name = "fra_Manutencao"
		Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Manutencao.Size = New System.Drawing.Size(197, 71)
		Me.fra_Manutencao.TabIndex = 24
		Me.fra_Manutencao.TabStop = False
		Me.fra_Manutencao.Text = "Manutenção"
		Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Incluir.Location = New System.Drawing.Point(8, 21)
		Me.cmd_Incluir.Name = "cmd_Incluir"
		Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Incluir.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Incluir.TabIndex = 25
		Me.cmd_Incluir.Text = "&Incluir"
		Me.cmd_Incluir.UseVisualStyleBackColor = False
		Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Modificar.Location = New System.Drawing.Point(68, 21)
		Me.cmd_Modificar.Name = "cmd_Modificar"
		Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Modificar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Modificar.TabIndex = 26
		Me.cmd_Modificar.Text = "&Modificar"
		Me.cmd_Modificar.UseVisualStyleBackColor = False
		Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Salvar.Location = New System.Drawing.Point(128, 21)
		Me.cmd_Salvar.Name = "cmd_Salvar"
		Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Salvar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Salvar.TabIndex = 29
		Me.cmd_Salvar.Text = "&Salvar"
		Me.cmd_Salvar.UseVisualStyleBackColor = False
		Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Excluir.Location = New System.Drawing.Point(8, 42)
		Me.cmd_Excluir.Name = "cmd_Excluir"
		Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Excluir.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Excluir.TabIndex = 27
		Me.cmd_Excluir.Text = "&Excluir"
		Me.cmd_Excluir.UseVisualStyleBackColor = False
		Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Localizar.Location = New System.Drawing.Point(68, 42)
		Me.cmd_Localizar.Name = "cmd_Localizar"
		Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Localizar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Localizar.TabIndex = 28
		Me.cmd_Localizar.Text = "&Localizar"
		Me.cmd_Localizar.UseVisualStyleBackColor = False
		Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Cancelar.Location = New System.Drawing.Point(128, 42)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Cancelar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Cancelar.TabIndex = 30
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.cmd_Cancelar.UseVisualStyleBackColor = False
		Me.fra_Ordem.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Ordem.Controls.Add(Me.cmd_OrdNome)
		Me.fra_Ordem.Controls.Add(Me.cmd_OrdCodigo)
		Me.fra_Ordem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Ordem.Location = New System.Drawing.Point(144, 112)
		Me.fra_Ordem.Name = "fra_Ordem"
		Me.fra_Ordem.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Ordem.Size = New System.Drawing.Size(73, 71)
		Me.fra_Ordem.TabIndex = 21
		Me.fra_Ordem.TabStop = False
		Me.fra_Ordem.Text = "Ordem"
		Me.cmd_OrdNome.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_OrdNome.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_OrdNome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_OrdNome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_OrdNome.Location = New System.Drawing.Point(8, 21)
		Me.cmd_OrdNome.Name = "cmd_OrdNome"
		Me.cmd_OrdNome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_OrdNome.Size = New System.Drawing.Size(57, 22)
		Me.cmd_OrdNome.TabIndex = 22
		Me.cmd_OrdNome.Text = "&Nome"
		Me.cmd_OrdNome.UseVisualStyleBackColor = False
		Me.cmd_OrdCodigo.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_OrdCodigo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_OrdCodigo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_OrdCodigo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_OrdCodigo.Location = New System.Drawing.Point(8, 42)
		Me.cmd_OrdCodigo.Name = "cmd_OrdCodigo"
		Me.cmd_OrdCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_OrdCodigo.Size = New System.Drawing.Size(57, 22)
		Me.cmd_OrdCodigo.TabIndex = 23
		Me.cmd_OrdCodigo.Text = "&Código"
		Me.cmd_OrdCodigo.UseVisualStyleBackColor = False
		Me.fra_Movimentacao.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
		Me.fra_Movimentacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Movimentacao.Location = New System.Drawing.Point(8, 112)
		Me.fra_Movimentacao.Name = "fra_Movimentacao"
		Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 71)
		Me.fra_Movimentacao.TabIndex = 16
		Me.fra_Movimentacao.TabStop = False
		Me.fra_Movimentacao.Text = "Movimentação"
		Me.cmd_Anterior.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Anterior.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Anterior.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Anterior.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Anterior.Location = New System.Drawing.Point(8, 21)
		Me.cmd_Anterior.Name = "cmd_Anterior"
		Me.cmd_Anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Anterior.Size = New System.Drawing.Size(57, 22)
		Me.cmd_Anterior.TabIndex = 17
		Me.cmd_Anterior.Text = "&Anterior"
		Me.cmd_Anterior.UseVisualStyleBackColor = False
		Me.cmd_Proximo.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Proximo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Proximo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Proximo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Proximo.Location = New System.Drawing.Point(64, 21)
		Me.cmd_Proximo.Name = "cmd_Proximo"
		Me.cmd_Proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Proximo.Size = New System.Drawing.Size(57, 22)
		Me.cmd_Proximo.TabIndex = 18
		Me.cmd_Proximo.Text = "&Próximo"
		Me.cmd_Proximo.UseVisualStyleBackColor = False
		Me.cmd_Primeiro.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Primeiro.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Primeiro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Primeiro.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Primeiro.Location = New System.Drawing.Point(8, 42)
		Me.cmd_Primeiro.Name = "cmd_Primeiro"
		Me.cmd_Primeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Primeiro.Size = New System.Drawing.Size(57, 22)
		Me.cmd_Primeiro.TabIndex = 19
		Me.cmd_Primeiro.Text = "Primeiro"
		Me.cmd_Primeiro.UseVisualStyleBackColor = False
		Me.cmd_Ultimo.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Ultimo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Ultimo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Ultimo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Ultimo.Location = New System.Drawing.Point(64, 42)
		Me.cmd_Ultimo.Name = "cmd_Ultimo"
		Me.cmd_Ultimo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Ultimo.Size = New System.Drawing.Size(57, 22)
		Me.cmd_Ultimo.TabIndex = 20
		Me.cmd_Ultimo.Text = "Último"
		Me.cmd_Ultimo.UseVisualStyleBackColor = False
		Me.txt_PORCLI.AcceptsReturn = True
		Me.txt_PORCLI.BackColor = System.Drawing.SystemColors.Window
		Me.txt_PORCLI.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_PORCLI.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_PORCLI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_PORCLI.Location = New System.Drawing.Point(364, 84)
		Me.txt_PORCLI.MaxLength = 2
		Me.txt_PORCLI.Name = "txt_PORCLI"
		Me.txt_PORCLI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_PORCLI.Size = New System.Drawing.Size(24, 21)
		Me.txt_PORCLI.TabIndex = 13
		Me.txt_PORCLI.Text = "POR"
		Me.txt_AUXCLI.AcceptsReturn = True
		Me.txt_AUXCLI.BackColor = System.Drawing.SystemColors.Window
		Me.txt_AUXCLI.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_AUXCLI.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_AUXCLI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_AUXCLI.Location = New System.Drawing.Point(238, 84)
		Me.txt_AUXCLI.MaxLength = 3
		Me.txt_AUXCLI.Name = "txt_AUXCLI"
		Me.txt_AUXCLI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_AUXCLI.Size = New System.Drawing.Size(30, 21)
		Me.txt_AUXCLI.TabIndex = 11
		Me.txt_AUXCLI.Text = "AUX"
		Me.txt_QCHCLI.AcceptsReturn = True
		Me.txt_QCHCLI.BackColor = System.Drawing.SystemColors.Window
		Me.txt_QCHCLI.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_QCHCLI.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_QCHCLI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_QCHCLI.Location = New System.Drawing.Point(86, 83)
		Me.txt_QCHCLI.MaxLength = 9
		Me.txt_QCHCLI.Name = "txt_QCHCLI"
		Me.txt_QCHCLI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_QCHCLI.Size = New System.Drawing.Size(75, 21)
		Me.txt_QCHCLI.TabIndex = 9
		Me.txt_QCHCLI.Text = "QCH"
		Me.txt_QCHCLI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.cbo_ESPECI.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ESPECI.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ESPECI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ESPECI.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ESPECI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ESPECI.Location = New System.Drawing.Point(304, 14)
		Me.cbo_ESPECI.Name = "cbo_ESPECI"
		Me.cbo_ESPECI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ESPECI.Size = New System.Drawing.Size(233, 23)
		Me.cbo_ESPECI.TabIndex = 5
		Me.txt_CODCLI.AcceptsReturn = True
		Me.txt_CODCLI.BackColor = System.Drawing.SystemColors.Window
		Me.txt_CODCLI.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_CODCLI.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_CODCLI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_CODCLI.Location = New System.Drawing.Point(181, 14)
		Me.txt_CODCLI.MaxLength = 1
		Me.txt_CODCLI.Name = "txt_CODCLI"
		Me.txt_CODCLI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_CODCLI.Size = New System.Drawing.Size(20, 21)
		Me.txt_CODCLI.TabIndex = 3
		Me.txt_CODCLI.Text = "C"
		Me.txt_AMBCLI.AcceptsReturn = True
		Me.txt_AMBCLI.BackColor = System.Drawing.SystemColors.Window
		Me.txt_AMBCLI.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_AMBCLI.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_AMBCLI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_AMBCLI.Location = New System.Drawing.Point(49, 14)
		Me.txt_AMBCLI.MaxLength = 12
		Me.txt_AMBCLI.Name = "txt_AMBCLI"
		Me.txt_AMBCLI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_AMBCLI.Size = New System.Drawing.Size(90, 21)
		Me.txt_AMBCLI.TabIndex = 1
		Me.txt_AMBCLI.Text = "AMB"
		Me.txt_NOMCLI.AcceptsReturn = True
		Me.txt_NOMCLI.BackColor = System.Drawing.SystemColors.Window
		Me.txt_NOMCLI.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_NOMCLI.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NOMCLI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_NOMCLI.Location = New System.Drawing.Point(48, 49)
		Me.txt_NOMCLI.MaxLength = 60
		Me.txt_NOMCLI.Name = "txt_NOMCLI"
		Me.txt_NOMCLI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_NOMCLI.Size = New System.Drawing.Size(488, 21)
		Me.txt_NOMCLI.TabIndex = 7
		Me.txt_NOMCLI.Text = "NOM"
		Me.lbl_TabCli.AutoSize = True
		Me.lbl_TabCli.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_TabCli.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_TabCli.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_TabCli.Location = New System.Drawing.Point(391, 84)
		Me.lbl_TabCli.Name = "lbl_TabCli"
		Me.lbl_TabCli.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_TabCli.Size = New System.Drawing.Size(43, 13)
		Me.lbl_TabCli.TabIndex = 14
		Me.lbl_TabCli.Text = "Tabela:"
		Me.lbl_porteanestesico.AutoSize = True
		Me.lbl_porteanestesico.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_porteanestesico.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_porteanestesico.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_porteanestesico.Location = New System.Drawing.Point(273, 84)
		Me.lbl_porteanestesico.Name = "lbl_porteanestesico"
		Me.lbl_porteanestesico.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_porteanestesico.Size = New System.Drawing.Size(90, 13)
		Me.lbl_porteanestesico.TabIndex = 12
		Me.lbl_porteanestesico.Text = "Porte Anestésico:"
		Me.lbl_numeroauxiliares.AutoSize = True
		Me.lbl_numeroauxiliares.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_numeroauxiliares.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_numeroauxiliares.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_numeroauxiliares.Location = New System.Drawing.Point(162, 84)
		Me.lbl_numeroauxiliares.Name = "lbl_numeroauxiliares"
		Me.lbl_numeroauxiliares.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_numeroauxiliares.Size = New System.Drawing.Size(74, 13)
		Me.lbl_numeroauxiliares.TabIndex = 10
		Me.lbl_numeroauxiliares.Text = "No. Auxiliares:"
		Me.lbl_qtdCH.AutoSize = True
		Me.lbl_qtdCH.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_qtdCH.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_qtdCH.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_qtdCH.Location = New System.Drawing.Point(5, 84)
		Me.lbl_qtdCH.Name = "lbl_qtdCH"
		Me.lbl_qtdCH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_qtdCH.Size = New System.Drawing.Size(79, 13)
		Me.lbl_qtdCH.TabIndex = 8
		Me.lbl_qtdCH.Text = "Quant de CH's:"
		Me.lbl_Especialidade.AutoSize = True
		Me.lbl_Especialidade.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Especialidade.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Especialidade.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Especialidade.Location = New System.Drawing.Point(228, 17)
		Me.lbl_Especialidade.Name = "lbl_Especialidade"
		Me.lbl_Especialidade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Especialidade.Size = New System.Drawing.Size(76, 13)
		Me.lbl_Especialidade.TabIndex = 4
		Me.lbl_Especialidade.Text = "Especialidade:"
		Me.lbl_complemento.AutoSize = True
		Me.lbl_complemento.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_complemento.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_complemento.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_complemento.Location = New System.Drawing.Point(140, 17)
		Me.lbl_complemento.Name = "lbl_complemento"
		Me.lbl_complemento.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_complemento.Size = New System.Drawing.Size(42, 13)
		Me.lbl_complemento.TabIndex = 2
		Me.lbl_complemento.Text = "Compl.:"
		Me.lbl_AMB.AutoSize = True
		Me.lbl_AMB.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_AMB.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_AMB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_AMB.Location = New System.Drawing.Point(5, 17)
		Me.lbl_AMB.Name = "lbl_AMB"
		Me.lbl_AMB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_AMB.Size = New System.Drawing.Size(43, 13)
		Me.lbl_AMB.TabIndex = 0
		Me.lbl_AMB.Text = "Código:"
		Me.lbl_Nome.AutoSize = True
		Me.lbl_Nome.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Nome.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Nome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Nome.Location = New System.Drawing.Point(5, 49)
		Me.lbl_Nome.Name = "lbl_Nome"
		Me.lbl_Nome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Nome.Size = New System.Drawing.Size(38, 13)
		Me.lbl_Nome.TabIndex = 6
		Me.lbl_Nome.Text = "Nome:"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmd_Fechar
		Me.ClientSize = New System.Drawing.Size(546, 192)
		Me.Controls.Add(Me.cbo_TABCLI)
		Me.Controls.Add(Me.cmd_Importar)
		Me.Controls.Add(Me.cmd_Fechar)
		Me.Controls.Add(Me.fra_Manutencao)
		Me.Controls.Add(Me.fra_Ordem)
		Me.Controls.Add(Me.fra_Movimentacao)
		Me.Controls.Add(Me.txt_PORCLI)
		Me.Controls.Add(Me.txt_AUXCLI)
		Me.Controls.Add(Me.txt_QCHCLI)
		Me.Controls.Add(Me.cbo_ESPECI)
		Me.Controls.Add(Me.txt_CODCLI)
		Me.Controls.Add(Me.txt_AMBCLI)
		Me.Controls.Add(Me.txt_NOMCLI)
		Me.Controls.Add(Me.lbl_TabCli)
		Me.Controls.Add(Me.lbl_porteanestesico)
		Me.Controls.Add(Me.lbl_numeroauxiliares)
		Me.Controls.Add(Me.lbl_qtdCH)
		Me.Controls.Add(Me.lbl_Especialidade)
		Me.Controls.Add(Me.lbl_complemento)
		Me.Controls.Add(Me.lbl_AMB)
		Me.Controls.Add(Me.lbl_Nome)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(51, 113)
		Me.MaximizeBox = False
		Me.Name = "frm_TratClinicos"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Cadastro de Tratamentos Clínicos"
		Me.fra_Manutencao.ResumeLayout(False)
		Me.fra_Ordem.ResumeLayout(False)
		Me.fra_Movimentacao.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
