<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Diagnosticos
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
		Me.MdiParent = RaltaZa.frmMDI_Sistema
		frmMDI_Sistema.Show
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
    Public WithEvents cbo_ESPECI As System.Windows.Forms.ComboBox
    Public WithEvents txt_CODDIA As System.Windows.Forms.TextBox
    Public WithEvents txt_CIDDIA As System.Windows.Forms.TextBox
    Public WithEvents txt_NOMDIA As System.Windows.Forms.TextBox
    Public WithEvents lbl_Especialidade As System.Windows.Forms.Label
    Public WithEvents lbl_complemento As System.Windows.Forms.Label
    Public WithEvents lbl_CID As System.Windows.Forms.Label
    Public WithEvents lbl_Nome As System.Windows.Forms.Label
#End Region
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Diagnosticos))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_Importar = New System.Windows.Forms.Button()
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
        Me.cbo_ESPECI = New System.Windows.Forms.ComboBox()
        Me.txt_CODDIA = New System.Windows.Forms.TextBox()
        Me.txt_CIDDIA = New System.Windows.Forms.TextBox()
        Me.txt_NOMDIA = New System.Windows.Forms.TextBox()
        Me.lbl_Especialidade = New System.Windows.Forms.Label()
        Me.lbl_complemento = New System.Windows.Forms.Label()
        Me.lbl_CID = New System.Windows.Forms.Label()
        Me.lbl_Nome = New System.Windows.Forms.Label()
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
        Me.cmd_Importar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_Importar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Importar.Location = New System.Drawing.Point(444, 89)
        Me.cmd_Importar.Name = "cmd_Importar"
        Me.cmd_Importar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Importar.Size = New System.Drawing.Size(81, 22)
        Me.cmd_Importar.TabIndex = 24
        Me.cmd_Importar.Text = "Importar"
        Me.cmd_Importar.UseVisualStyleBackColor = false
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(444, 125)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(81, 29)
        Me.cmd_Fechar.TabIndex = 23
        Me.cmd_Fechar.Text = "&Fechar"
        Me.cmd_Fechar.UseVisualStyleBackColor = false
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
        Me.fra_Manutencao.Location = New System.Drawing.Point(224, 84)
        Me.fra_Manutencao.Name = "fra_Manutencao"
        Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Manutencao.Size = New System.Drawing.Size(197, 71)
        Me.fra_Manutencao.TabIndex = 16
        Me.fra_Manutencao.TabStop = false
        Me.fra_Manutencao.Text = "Manutenção"
        '
        'cmd_Incluir
        '
        Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Incluir.Location = New System.Drawing.Point(8, 21)
        Me.cmd_Incluir.Name = "cmd_Incluir"
        Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Incluir.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Incluir.TabIndex = 17
        Me.cmd_Incluir.Text = "&Incluir"
        Me.cmd_Incluir.UseVisualStyleBackColor = false
        '
        'cmd_Modificar
        '
        Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Modificar.Location = New System.Drawing.Point(68, 21)
        Me.cmd_Modificar.Name = "cmd_Modificar"
        Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Modificar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Modificar.TabIndex = 18
        Me.cmd_Modificar.Text = "&Modificar"
        Me.cmd_Modificar.UseVisualStyleBackColor = false
        '
        'cmd_Salvar
        '
        Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Salvar.Location = New System.Drawing.Point(128, 21)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Salvar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Salvar.TabIndex = 21
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Salvar.UseVisualStyleBackColor = false
        '
        'cmd_Excluir
        '
        Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Excluir.Location = New System.Drawing.Point(8, 42)
        Me.cmd_Excluir.Name = "cmd_Excluir"
        Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Excluir.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Excluir.TabIndex = 19
        Me.cmd_Excluir.Text = "&Excluir"
        Me.cmd_Excluir.UseVisualStyleBackColor = false
        '
        'cmd_Localizar
        '
        Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Localizar.Location = New System.Drawing.Point(68, 42)
        Me.cmd_Localizar.Name = "cmd_Localizar"
        Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Localizar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Localizar.TabIndex = 20
        Me.cmd_Localizar.Text = "&Localizar"
        Me.cmd_Localizar.UseVisualStyleBackColor = false
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(128, 42)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Cancelar.TabIndex = 22
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = false
        '
        'fra_Ordem
        '
        Me.fra_Ordem.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Ordem.Controls.Add(Me.cmd_OrdNome)
        Me.fra_Ordem.Controls.Add(Me.cmd_OrdCodigo)
        Me.fra_Ordem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Ordem.Location = New System.Drawing.Point(144, 84)
        Me.fra_Ordem.Name = "fra_Ordem"
        Me.fra_Ordem.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Ordem.Size = New System.Drawing.Size(73, 71)
        Me.fra_Ordem.TabIndex = 13
        Me.fra_Ordem.TabStop = false
        Me.fra_Ordem.Text = "Ordem"
        '
        'cmd_OrdNome
        '
        Me.cmd_OrdNome.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_OrdNome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_OrdNome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_OrdNome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_OrdNome.Location = New System.Drawing.Point(8, 21)
        Me.cmd_OrdNome.Name = "cmd_OrdNome"
        Me.cmd_OrdNome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_OrdNome.Size = New System.Drawing.Size(57, 22)
        Me.cmd_OrdNome.TabIndex = 14
        Me.cmd_OrdNome.Text = "&Nome"
        Me.cmd_OrdNome.UseVisualStyleBackColor = false
        '
        'cmd_OrdCodigo
        '
        Me.cmd_OrdCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_OrdCodigo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_OrdCodigo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_OrdCodigo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_OrdCodigo.Location = New System.Drawing.Point(8, 42)
        Me.cmd_OrdCodigo.Name = "cmd_OrdCodigo"
        Me.cmd_OrdCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_OrdCodigo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_OrdCodigo.TabIndex = 15
        Me.cmd_OrdCodigo.Text = "&C.I.D."
        Me.cmd_OrdCodigo.UseVisualStyleBackColor = false
        '
        'fra_Movimentacao
        '
        Me.fra_Movimentacao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
        Me.fra_Movimentacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Movimentacao.Location = New System.Drawing.Point(8, 84)
        Me.fra_Movimentacao.Name = "fra_Movimentacao"
        Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 71)
        Me.fra_Movimentacao.TabIndex = 8
        Me.fra_Movimentacao.TabStop = false
        Me.fra_Movimentacao.Text = "Movimentação"
        '
        'cmd_Anterior
        '
        Me.cmd_Anterior.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Anterior.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Anterior.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_Anterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Anterior.Location = New System.Drawing.Point(8, 21)
        Me.cmd_Anterior.Name = "cmd_Anterior"
        Me.cmd_Anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Anterior.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Anterior.TabIndex = 9
        Me.cmd_Anterior.Text = "&Anterior"
        Me.cmd_Anterior.UseVisualStyleBackColor = false
        '
        'cmd_Proximo
        '
        Me.cmd_Proximo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Proximo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Proximo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_Proximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Proximo.Location = New System.Drawing.Point(64, 21)
        Me.cmd_Proximo.Name = "cmd_Proximo"
        Me.cmd_Proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Proximo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Proximo.TabIndex = 10
        Me.cmd_Proximo.Text = "&Próximo"
        Me.cmd_Proximo.UseVisualStyleBackColor = false
        '
        'cmd_Primeiro
        '
        Me.cmd_Primeiro.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Primeiro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Primeiro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_Primeiro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Primeiro.Location = New System.Drawing.Point(8, 42)
        Me.cmd_Primeiro.Name = "cmd_Primeiro"
        Me.cmd_Primeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Primeiro.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Primeiro.TabIndex = 11
        Me.cmd_Primeiro.Text = "Primeiro"
        Me.cmd_Primeiro.UseVisualStyleBackColor = false
        '
        'cmd_Ultimo
        '
        Me.cmd_Ultimo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Ultimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Ultimo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmd_Ultimo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Ultimo.Location = New System.Drawing.Point(64, 42)
        Me.cmd_Ultimo.Name = "cmd_Ultimo"
        Me.cmd_Ultimo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Ultimo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Ultimo.TabIndex = 12
        Me.cmd_Ultimo.Text = "Último"
        Me.cmd_Ultimo.UseVisualStyleBackColor = false
        '
        'cbo_ESPECI
        '
        Me.cbo_ESPECI.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ESPECI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_ESPECI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ESPECI.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cbo_ESPECI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ESPECI.Location = New System.Drawing.Point(292, 14)
        Me.cbo_ESPECI.Name = "cbo_ESPECI"
        Me.cbo_ESPECI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ESPECI.Size = New System.Drawing.Size(245, 23)
        Me.cbo_ESPECI.TabIndex = 5
        '
        'txt_CODDIA
        '
        Me.txt_CODDIA.AcceptsReturn = true
        Me.txt_CODDIA.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CODDIA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CODDIA.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txt_CODDIA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CODDIA.Location = New System.Drawing.Point(184, 14)
        Me.txt_CODDIA.MaxLength = 1
        Me.txt_CODDIA.Name = "txt_CODDIA"
        Me.txt_CODDIA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CODDIA.Size = New System.Drawing.Size(20, 21)
        Me.txt_CODDIA.TabIndex = 3
        Me.txt_CODDIA.Text = "C"
        '
        'txt_CIDDIA
        '
        Me.txt_CIDDIA.AcceptsReturn = true
        Me.txt_CIDDIA.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CIDDIA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CIDDIA.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txt_CIDDIA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CIDDIA.Location = New System.Drawing.Point(48, 14)
        Me.txt_CIDDIA.MaxLength = 7
        Me.txt_CIDDIA.Name = "txt_CIDDIA"
        Me.txt_CIDDIA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CIDDIA.Size = New System.Drawing.Size(57, 21)
        Me.txt_CIDDIA.TabIndex = 1
        Me.txt_CIDDIA.Text = "CID"
        '
        'txt_NOMDIA
        '
        Me.txt_NOMDIA.AcceptsReturn = true
        Me.txt_NOMDIA.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMDIA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMDIA.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txt_NOMDIA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMDIA.Location = New System.Drawing.Point(48, 49)
        Me.txt_NOMDIA.MaxLength = 60
        Me.txt_NOMDIA.Name = "txt_NOMDIA"
        Me.txt_NOMDIA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMDIA.Size = New System.Drawing.Size(488, 21)
        Me.txt_NOMDIA.TabIndex = 7
        Me.txt_NOMDIA.Text = "NOM"
        '
        'lbl_Especialidade
        '
        Me.lbl_Especialidade.AutoSize = true
        Me.lbl_Especialidade.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Especialidade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Especialidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Especialidade.Location = New System.Drawing.Point(213, 15)
        Me.lbl_Especialidade.Name = "lbl_Especialidade"
        Me.lbl_Especialidade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Especialidade.Size = New System.Drawing.Size(76, 13)
        Me.lbl_Especialidade.TabIndex = 4
        Me.lbl_Especialidade.Text = "Especialidade:"
        '
        'lbl_complemento
        '
        Me.lbl_complemento.AutoSize = true
        Me.lbl_complemento.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_complemento.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_complemento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_complemento.Location = New System.Drawing.Point(108, 14)
        Me.lbl_complemento.Name = "lbl_complemento"
        Me.lbl_complemento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_complemento.Size = New System.Drawing.Size(74, 13)
        Me.lbl_complemento.TabIndex = 2
        Me.lbl_complemento.Text = "Complemento:"
        '
        'lbl_CID
        '
        Me.lbl_CID.AutoSize = true
        Me.lbl_CID.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_CID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_CID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_CID.Location = New System.Drawing.Point(8, 14)
        Me.lbl_CID.Name = "lbl_CID"
        Me.lbl_CID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_CID.Size = New System.Drawing.Size(37, 13)
        Me.lbl_CID.TabIndex = 0
        Me.lbl_CID.Text = "C.I.D.:"
        '
        'lbl_Nome
        '
        Me.lbl_Nome.AutoSize = true
        Me.lbl_Nome.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Nome.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Nome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Nome.Location = New System.Drawing.Point(8, 49)
        Me.lbl_Nome.Name = "lbl_Nome"
        Me.lbl_Nome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Nome.Size = New System.Drawing.Size(38, 13)
        Me.lbl_Nome.TabIndex = 6
        Me.lbl_Nome.Text = "Nome:"
        '
        'frm_Diagnosticos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(544, 163)
        Me.Controls.Add(Me.cmd_Importar)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.fra_Manutencao)
        Me.Controls.Add(Me.fra_Ordem)
        Me.Controls.Add(Me.fra_Movimentacao)
        Me.Controls.Add(Me.cbo_ESPECI)
        Me.Controls.Add(Me.txt_CODDIA)
        Me.Controls.Add(Me.txt_CIDDIA)
        Me.Controls.Add(Me.txt_NOMDIA)
        Me.Controls.Add(Me.lbl_Especialidade)
        Me.Controls.Add(Me.lbl_complemento)
        Me.Controls.Add(Me.lbl_CID)
        Me.Controls.Add(Me.lbl_Nome)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(51, 117)
        Me.MaximizeBox = false
        Me.Name = "frm_Diagnosticos"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro de Diagnósticos"
        Me.fra_Manutencao.ResumeLayout(false)
        Me.fra_Ordem.ResumeLayout(false)
        Me.fra_Movimentacao.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
