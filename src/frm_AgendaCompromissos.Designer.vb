<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AgendaCompromissos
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
	Public WithEvents lbl_NUMPAC As System.Windows.Forms.Label
	Public WithEvents fra_NumeroPaciente As System.Windows.Forms.GroupBox
	Public WithEvents txt_Detalhes As System.Windows.Forms.TextBox
	Public WithEvents frm_detalhes As System.Windows.Forms.GroupBox
	Public WithEvents cbo_MEDICO As System.Windows.Forms.ComboBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	Public WithEvents cmd_StatusPendente As System.Windows.Forms.Button
	Public WithEvents cmd_StatusOK As System.Windows.Forms.Button
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Incluir As System.Windows.Forms.Button
	Public WithEvents cmd_Excluir As System.Windows.Forms.Button
	Public WithEvents cmd_Modificar As System.Windows.Forms.Button
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Cadastro As System.Windows.Forms.Button
	Public WithEvents cmd_Prontuario As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Anterior As System.Windows.Forms.Button
	Public WithEvents cmd_Hoje As System.Windows.Forms.Button
	Public WithEvents cmd_Proximo As System.Windows.Forms.Button
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	'OBSERVAÇÃO: o procedimento a seguir é requerido pelo Windows Form Designer
	'Pode ser modificado usando o Windows Form Designer.
	'Não o modifique usando o editor de códigos.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AgendaCompromissos))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbo_MEDICO = New System.Windows.Forms.ComboBox()
        Me.fra_NumeroPaciente = New System.Windows.Forms.GroupBox()
        Me.lbl_NUMPAC = New System.Windows.Forms.Label()
        Me.frm_detalhes = New System.Windows.Forms.GroupBox()
        Me.txt_Detalhes = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.cmd_StatusPendente = New System.Windows.Forms.Button()
        Me.cmd_StatusOK = New System.Windows.Forms.Button()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.cmd_Incluir = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.cmd_Modificar = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.cmd_Cadastro = New System.Windows.Forms.Button()
        Me.cmd_Prontuario = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cal_DataAgenda = New System.Windows.Forms.MonthCalendar()
        Me.cmd_Anterior = New System.Windows.Forms.Button()
        Me.cmd_Hoje = New System.Windows.Forms.Button()
        Me.cmd_Proximo = New System.Windows.Forms.Button()
        Me.cmd_Atualiza = New System.Windows.Forms.Button()
        Me.grd_Compromisso = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fra_NumeroPaciente.SuspendLayout()
        Me.frm_detalhes.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.grd_Compromisso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbo_MEDICO
        '
        Me.cbo_MEDICO.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_MEDICO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_MEDICO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_MEDICO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_MEDICO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_MEDICO.Location = New System.Drawing.Point(16, 14)
        Me.cbo_MEDICO.Name = "cbo_MEDICO"
        Me.cbo_MEDICO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_MEDICO.Size = New System.Drawing.Size(155, 23)
        Me.cbo_MEDICO.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cbo_MEDICO, "Escolha o médico ")
        '
        'fra_NumeroPaciente
        '
        Me.fra_NumeroPaciente.BackColor = System.Drawing.SystemColors.Control
        Me.fra_NumeroPaciente.Controls.Add(Me.lbl_NUMPAC)
        Me.fra_NumeroPaciente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_NumeroPaciente.Location = New System.Drawing.Point(548, 293)
        Me.fra_NumeroPaciente.Name = "fra_NumeroPaciente"
        Me.fra_NumeroPaciente.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_NumeroPaciente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_NumeroPaciente.Size = New System.Drawing.Size(188, 50)
        Me.fra_NumeroPaciente.TabIndex = 10
        Me.fra_NumeroPaciente.TabStop = False
        Me.fra_NumeroPaciente.Text = "Código do Paciente:"
        '
        'lbl_NUMPAC
        '
        Me.lbl_NUMPAC.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_NUMPAC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_NUMPAC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NUMPAC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_NUMPAC.Location = New System.Drawing.Point(28, 20)
        Me.lbl_NUMPAC.Name = "lbl_NUMPAC"
        Me.lbl_NUMPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NUMPAC.Size = New System.Drawing.Size(137, 15)
        Me.lbl_NUMPAC.TabIndex = 11
        Me.lbl_NUMPAC.Text = "000000"
        Me.lbl_NUMPAC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frm_detalhes
        '
        Me.frm_detalhes.BackColor = System.Drawing.SystemColors.Control
        Me.frm_detalhes.Controls.Add(Me.txt_Detalhes)
        Me.frm_detalhes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_detalhes.Location = New System.Drawing.Point(7, 258)
        Me.frm_detalhes.Name = "frm_detalhes"
        Me.frm_detalhes.Padding = New System.Windows.Forms.Padding(0)
        Me.frm_detalhes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm_detalhes.Size = New System.Drawing.Size(530, 85)
        Me.frm_detalhes.TabIndex = 1
        Me.frm_detalhes.TabStop = False
        Me.frm_detalhes.Text = "Detalhes do Compromisso"
        '
        'txt_Detalhes
        '
        Me.txt_Detalhes.AcceptsReturn = True
        Me.txt_Detalhes.BackColor = System.Drawing.SystemColors.Control
        Me.txt_Detalhes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Detalhes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Detalhes.Location = New System.Drawing.Point(8, 14)
        Me.txt_Detalhes.MaxLength = 0
        Me.txt_Detalhes.Multiline = True
        Me.txt_Detalhes.Name = "txt_Detalhes"
        Me.txt_Detalhes.ReadOnly = True
        Me.txt_Detalhes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Detalhes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Detalhes.Size = New System.Drawing.Size(514, 64)
        Me.txt_Detalhes.TabIndex = 2
        Me.txt_Detalhes.Text = "Detalhes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cbo_MEDICO)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(549, 7)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(187, 43)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Médico ou Profissional:"
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(595, 370)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(89, 29)
        Me.cmd_Fechar.TabIndex = 22
        Me.cmd_Fechar.Text = "&Fechar"
        Me.cmd_Fechar.UseVisualStyleBackColor = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.cmd_StatusPendente)
        Me.Frame5.Controls.Add(Me.cmd_StatusOK)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(367, 349)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(89, 64)
        Me.Frame5.TabIndex = 19
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Status"
        '
        'cmd_StatusPendente
        '
        Me.cmd_StatusPendente.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_StatusPendente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_StatusPendente.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_StatusPendente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_StatusPendente.Location = New System.Drawing.Point(8, 14)
        Me.cmd_StatusPendente.Name = "cmd_StatusPendente"
        Me.cmd_StatusPendente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_StatusPendente.Size = New System.Drawing.Size(73, 22)
        Me.cmd_StatusPendente.TabIndex = 20
        Me.cmd_StatusPendente.Text = "Pe&ndente"
        Me.cmd_StatusPendente.UseVisualStyleBackColor = False
        '
        'cmd_StatusOK
        '
        Me.cmd_StatusOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_StatusOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_StatusOK.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_StatusOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_StatusOK.Location = New System.Drawing.Point(8, 35)
        Me.cmd_StatusOK.Name = "cmd_StatusOK"
        Me.cmd_StatusOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_StatusOK.Size = New System.Drawing.Size(73, 22)
        Me.cmd_StatusOK.TabIndex = 21
        Me.cmd_StatusOK.Text = "&OK"
        Me.cmd_StatusOK.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmd_Incluir)
        Me.Frame3.Controls.Add(Me.cmd_Excluir)
        Me.Frame3.Controls.Add(Me.cmd_Modificar)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(71, 349)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(161, 64)
        Me.Frame3.TabIndex = 12
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Compromisso"
        '
        'cmd_Incluir
        '
        Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Incluir.Location = New System.Drawing.Point(8, 14)
        Me.cmd_Incluir.Name = "cmd_Incluir"
        Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Incluir.Size = New System.Drawing.Size(145, 22)
        Me.cmd_Incluir.TabIndex = 13
        Me.cmd_Incluir.Text = "&Incluir"
        Me.cmd_Incluir.UseVisualStyleBackColor = False
        '
        'cmd_Excluir
        '
        Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Excluir.Location = New System.Drawing.Point(8, 35)
        Me.cmd_Excluir.Name = "cmd_Excluir"
        Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Excluir.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Excluir.TabIndex = 14
        Me.cmd_Excluir.Text = "&Excluir"
        Me.cmd_Excluir.UseVisualStyleBackColor = False
        '
        'cmd_Modificar
        '
        Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Modificar.Location = New System.Drawing.Point(80, 35)
        Me.cmd_Modificar.Name = "cmd_Modificar"
        Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Modificar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Modificar.TabIndex = 15
        Me.cmd_Modificar.Text = "&Modificar"
        Me.cmd_Modificar.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmd_Cadastro)
        Me.Frame4.Controls.Add(Me.cmd_Prontuario)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(255, 349)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(89, 64)
        Me.Frame4.TabIndex = 16
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Paciente"
        '
        'cmd_Cadastro
        '
        Me.cmd_Cadastro.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cadastro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cadastro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cadastro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cadastro.Location = New System.Drawing.Point(8, 14)
        Me.cmd_Cadastro.Name = "cmd_Cadastro"
        Me.cmd_Cadastro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cadastro.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Cadastro.TabIndex = 17
        Me.cmd_Cadastro.Text = "Ca&dastro"
        Me.cmd_Cadastro.UseVisualStyleBackColor = False
        '
        'cmd_Prontuario
        '
        Me.cmd_Prontuario.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Prontuario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Prontuario.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Prontuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Prontuario.Location = New System.Drawing.Point(8, 35)
        Me.cmd_Prontuario.Name = "cmd_Prontuario"
        Me.cmd_Prontuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Prontuario.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Prontuario.TabIndex = 18
        Me.cmd_Prontuario.Text = "Pron&tuário"
        Me.cmd_Prontuario.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cal_DataAgenda)
        Me.Frame2.Controls.Add(Me.cmd_Anterior)
        Me.Frame2.Controls.Add(Me.cmd_Hoje)
        Me.Frame2.Controls.Add(Me.cmd_Proximo)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(548, 59)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(188, 223)
        Me.Frame2.TabIndex = 5
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Data"
        '
        'cal_DataAgenda
        '
        Me.cal_DataAgenda.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cal_DataAgenda.Location = New System.Drawing.Point(11, 20)
        Me.cal_DataAgenda.Margin = New System.Windows.Forms.Padding(1)
        Me.cal_DataAgenda.MaxSelectionCount = 1
        Me.cal_DataAgenda.MinDate = New Date(1950, 1, 1, 0, 0, 0, 0)
        Me.cal_DataAgenda.Name = "cal_DataAgenda"
        Me.cal_DataAgenda.TabIndex = 37
        Me.cal_DataAgenda.TitleBackColor = System.Drawing.SystemColors.ActiveBorder
        '
        'cmd_Anterior
        '
        Me.cmd_Anterior.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Anterior.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Anterior.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Anterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Anterior.Location = New System.Drawing.Point(11, 187)
        Me.cmd_Anterior.Name = "cmd_Anterior"
        Me.cmd_Anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Anterior.Size = New System.Drawing.Size(64, 22)
        Me.cmd_Anterior.TabIndex = 7
        Me.cmd_Anterior.Text = "&Anterior"
        Me.cmd_Anterior.UseVisualStyleBackColor = False
        '
        'cmd_Hoje
        '
        Me.cmd_Hoje.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Hoje.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Hoje.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Hoje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Hoje.Location = New System.Drawing.Point(74, 187)
        Me.cmd_Hoje.Name = "cmd_Hoje"
        Me.cmd_Hoje.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Hoje.Size = New System.Drawing.Size(40, 22)
        Me.cmd_Hoje.TabIndex = 8
        Me.cmd_Hoje.Text = "&Hoje"
        Me.cmd_Hoje.UseVisualStyleBackColor = False
        '
        'cmd_Proximo
        '
        Me.cmd_Proximo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Proximo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Proximo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Proximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Proximo.Location = New System.Drawing.Point(113, 187)
        Me.cmd_Proximo.Name = "cmd_Proximo"
        Me.cmd_Proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Proximo.Size = New System.Drawing.Size(64, 22)
        Me.cmd_Proximo.TabIndex = 9
        Me.cmd_Proximo.Text = "&Próximo"
        Me.cmd_Proximo.UseVisualStyleBackColor = False
        '
        'cmd_Atualiza
        '
        Me.cmd_Atualiza.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Atualiza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Atualiza.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Atualiza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Atualiza.Image = CType(resources.GetObject("cmd_Atualiza.Image"), System.Drawing.Image)
        Me.cmd_Atualiza.Location = New System.Drawing.Point(548, 370)
        Me.cmd_Atualiza.Name = "cmd_Atualiza"
        Me.cmd_Atualiza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Atualiza.Size = New System.Drawing.Size(27, 27)
        Me.cmd_Atualiza.TabIndex = 103
        Me.cmd_Atualiza.UseVisualStyleBackColor = False
        '
        'grd_Compromisso
        '
        Me.grd_Compromisso.AllowUserToAddRows = False
        Me.grd_Compromisso.AllowUserToDeleteRows = False
        Me.grd_Compromisso.AllowUserToResizeColumns = False
        Me.grd_Compromisso.AllowUserToResizeRows = False
        Me.grd_Compromisso.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.grd_Compromisso.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.grd_Compromisso.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grd_Compromisso.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8})
        Me.grd_Compromisso.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grd_Compromisso.Location = New System.Drawing.Point(10, 7)
        Me.grd_Compromisso.Margin = New System.Windows.Forms.Padding(1)
        Me.grd_Compromisso.MultiSelect = False
        Me.grd_Compromisso.Name = "grd_Compromisso"
        Me.grd_Compromisso.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd_Compromisso.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grd_Compromisso.RowTemplate.Height = 18
        Me.grd_Compromisso.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd_Compromisso.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grd_Compromisso.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grd_Compromisso.ShowCellErrors = False
        Me.grd_Compromisso.ShowEditingIcon = False
        Me.grd_Compromisso.ShowRowErrors = False
        Me.grd_Compromisso.Size = New System.Drawing.Size(527, 247)
        Me.grd_Compromisso.TabIndex = 104
        '
        'Column1
        '
        Me.Column1.HeaderText = "Hora"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "Tipo"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 50
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 65
        '
        'Column4
        '
        Me.Column4.HeaderText = "Column4"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 65
        '
        'Column5
        '
        Me.Column5.HeaderText = "Column5"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 65
        '
        'Column6
        '
        Me.Column6.HeaderText = "Column6"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 65
        '
        'Column7
        '
        Me.Column7.HeaderText = "Column7"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 65
        '
        'Column8
        '
        Me.Column8.HeaderText = "Column8"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 65
        '
        'frm_AgendaCompromissos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(747, 421)
        Me.Controls.Add(Me.grd_Compromisso)
        Me.Controls.Add(Me.cmd_Atualiza)
        Me.Controls.Add(Me.fra_NumeroPaciente)
        Me.Controls.Add(Me.frm_detalhes)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "frm_AgendaCompromissos"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Agenda de Compromissos"
        Me.fra_NumeroPaciente.ResumeLayout(False)
        Me.frm_detalhes.ResumeLayout(False)
        Me.frm_detalhes.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        CType(Me.grd_Compromisso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
	Friend WithEvents cal_DataAgenda As System.Windows.Forms.MonthCalendar
	Friend WithEvents cmd_Atualiza As System.Windows.Forms.Button
	Friend WithEvents grd_Compromisso As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region
End Class
