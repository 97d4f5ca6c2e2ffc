<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AgendaConsultas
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
	Public WithEvents txt_Observacao As System.Windows.Forms.TextBox
	Public WithEvents fra_Observacao As System.Windows.Forms.GroupBox
	Public WithEvents cbo_MEDICO As System.Windows.Forms.ComboBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	Public WithEvents cmd_StatusPendente As System.Windows.Forms.Button
	Public WithEvents cmd_StatusOK As System.Windows.Forms.Button
	Public WithEvents cmd_StatusNR As System.Windows.Forms.Button
	Public WithEvents cmd_StatusPS As System.Windows.Forms.Button
	Public WithEvents cmd_StatusCC As System.Windows.Forms.Button
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Incluir As System.Windows.Forms.Button
	Public WithEvents cmd_Excluir As System.Windows.Forms.Button
	Public WithEvents cmd_Modificar As System.Windows.Forms.Button
	Public WithEvents cmd_Bloquear As System.Windows.Forms.Button
	Public WithEvents cmd_Localizar As System.Windows.Forms.Button
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Cadastro As System.Windows.Forms.Button
	Public WithEvents cmd_Prontuario As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Anterior As System.Windows.Forms.Button
	Public WithEvents cmd_Hoje As System.Windows.Forms.Button
	Public WithEvents cmd_Proximo As System.Windows.Forms.Button
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_NUMPAC = New System.Windows.Forms.Label()
        Me.fra_NumeroPaciente = New System.Windows.Forms.GroupBox()
        Me.txt_Observacao = New System.Windows.Forms.TextBox()
        Me.fra_Observacao = New System.Windows.Forms.GroupBox()
        Me.cbo_MEDICO = New System.Windows.Forms.ComboBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.cmd_StatusPendente = New System.Windows.Forms.Button()
        Me.cmd_StatusOK = New System.Windows.Forms.Button()
        Me.cmd_StatusNR = New System.Windows.Forms.Button()
        Me.cmd_StatusPS = New System.Windows.Forms.Button()
        Me.cmd_StatusCC = New System.Windows.Forms.Button()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.cmd_Incluir = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.cmd_Modificar = New System.Windows.Forms.Button()
        Me.cmd_Bloquear = New System.Windows.Forms.Button()
        Me.cmd_Localizar = New System.Windows.Forms.Button()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.cmd_Cadastro = New System.Windows.Forms.Button()
        Me.cmd_Prontuario = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.cmd_Anterior = New System.Windows.Forms.Button()
        Me.cmd_Hoje = New System.Windows.Forms.Button()
        Me.cmd_Proximo = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cal_DataAgenda = New System.Windows.Forms.MonthCalendar()
        Me.cmd_Atualiza = New System.Windows.Forms.Button()
        Me.grd_Consulta = New System.Windows.Forms.DataGridView()
        Me.fra_NumeroPaciente.SuspendLayout()
        Me.fra_Observacao.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.grd_Consulta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grd_Consulta
        '
        Me.grd_Consulta.AllowUserToAddRows = False
        Me.grd_Consulta.AllowUserToDeleteRows = False
        Me.grd_Consulta.AllowUserToResizeColumns = False
        Me.grd_Consulta.AllowUserToResizeRows = False
        Me.grd_Consulta.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.grd_Consulta.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.grd_Consulta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grd_Consulta.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grd_Consulta.Location = New System.Drawing.Point(10, 7)
        Me.grd_Consulta.Margin = New System.Windows.Forms.Padding(1)
        Me.grd_Consulta.MultiSelect = False
        Me.grd_Consulta.Name = "grd_Consulta"
        Me.grd_Consulta.RowHeadersVisible = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd_Consulta.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grd_Consulta.RowTemplate.Height = 18
        Me.grd_Consulta.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grd_Consulta.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grd_Consulta.ShowCellErrors = False
        Me.grd_Consulta.ShowEditingIcon = False
        Me.grd_Consulta.ShowRowErrors = False
        Me.grd_Consulta.Size = New System.Drawing.Size(590, 298)
        Me.grd_Consulta.TabIndex = 0
        '
        'fra_Observacao
        '
        Me.fra_Observacao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Observacao.Controls.Add(Me.txt_Observacao)
        Me.fra_Observacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Observacao.Location = New System.Drawing.Point(10, 309)
        Me.fra_Observacao.Name = "fra_Observacao"
        Me.fra_Observacao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Observacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Observacao.Size = New System.Drawing.Size(590, 58)
        Me.fra_Observacao.TabIndex = 1
        Me.fra_Observacao.TabStop = False
        Me.fra_Observacao.Text = "Observação da Consulta"
        '
        'txt_Observacao
        '
        Me.txt_Observacao.AcceptsReturn = True
        Me.txt_Observacao.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Observacao.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Observacao.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Observacao.Location = New System.Drawing.Point(8, 16)
        Me.txt_Observacao.MaxLength = 0
        Me.txt_Observacao.Multiline = True
        Me.txt_Observacao.Name = "txt_Observacao"
        Me.txt_Observacao.ReadOnly = True
        Me.txt_Observacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Observacao.Size = New System.Drawing.Size(574, 34)
        Me.txt_Observacao.TabIndex = 0
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cbo_MEDICO)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(612, 7)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(200, 45)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Médico ou Profissional:"
        '
        'cbo_MEDICO
        '
        Me.cbo_MEDICO.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_MEDICO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_MEDICO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_MEDICO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_MEDICO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_MEDICO.Location = New System.Drawing.Point(8, 16)
        Me.cbo_MEDICO.Name = "cbo_MEDICO"
        Me.cbo_MEDICO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_MEDICO.Size = New System.Drawing.Size(184, 23)
        Me.cbo_MEDICO.TabIndex = 0
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cal_DataAgenda)
        Me.Frame2.Controls.Add(Me.cmd_Anterior)
        Me.Frame2.Controls.Add(Me.cmd_Hoje)
        Me.Frame2.Controls.Add(Me.cmd_Proximo)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(612, 56)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(200, 223)
        Me.Frame2.TabIndex = 3
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Data"
        '
        'cal_DataAgenda
        '
        Me.cal_DataAgenda.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cal_DataAgenda.Location = New System.Drawing.Point(13, 20)
        Me.cal_DataAgenda.Margin = New System.Windows.Forms.Padding(1)
        Me.cal_DataAgenda.MaxSelectionCount = 1
        Me.cal_DataAgenda.MinDate = New Date(1950, 1, 1, 0, 0, 0, 0)
        Me.cal_DataAgenda.Name = "cal_DataAgenda"
        Me.cal_DataAgenda.TabIndex = 0
        Me.cal_DataAgenda.TitleBackColor = System.Drawing.SystemColors.ActiveBorder
        '
        'cmd_Anterior
        '
        Me.cmd_Anterior.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Anterior.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Anterior.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Anterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Anterior.Location = New System.Drawing.Point(13, 190)
        Me.cmd_Anterior.Name = "cmd_Anterior"
        Me.cmd_Anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Anterior.Size = New System.Drawing.Size(64, 22)
        Me.cmd_Anterior.TabIndex = 1
        Me.cmd_Anterior.Text = "&Anterior"
        Me.cmd_Anterior.UseVisualStyleBackColor = False
        '
        'cmd_Hoje
        '
        Me.cmd_Hoje.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Hoje.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Hoje.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Hoje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Hoje.Location = New System.Drawing.Point(76, 190)
        Me.cmd_Hoje.Name = "cmd_Hoje"
        Me.cmd_Hoje.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Hoje.Size = New System.Drawing.Size(48, 22)
        Me.cmd_Hoje.TabIndex = 2
        Me.cmd_Hoje.Text = "&Hoje"
        Me.cmd_Hoje.UseVisualStyleBackColor = False
        '
        'cmd_Proximo
        '
        Me.cmd_Proximo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Proximo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Proximo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Proximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Proximo.Location = New System.Drawing.Point(123, 190)
        Me.cmd_Proximo.Name = "cmd_Proximo"
        Me.cmd_Proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Proximo.Size = New System.Drawing.Size(64, 22)
        Me.cmd_Proximo.TabIndex = 3
        Me.cmd_Proximo.Text = "&Próximo"
        Me.cmd_Proximo.UseVisualStyleBackColor = False
        '
        'fra_NumeroPaciente
        '
        Me.fra_NumeroPaciente.BackColor = System.Drawing.SystemColors.Control
        Me.fra_NumeroPaciente.Controls.Add(Me.lbl_NUMPAC)
        Me.fra_NumeroPaciente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_NumeroPaciente.Location = New System.Drawing.Point(612, 285)
        Me.fra_NumeroPaciente.Name = "fra_NumeroPaciente"
        Me.fra_NumeroPaciente.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_NumeroPaciente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_NumeroPaciente.Size = New System.Drawing.Size(200, 50)
        Me.fra_NumeroPaciente.TabIndex = 4
        Me.fra_NumeroPaciente.TabStop = False
        Me.fra_NumeroPaciente.Text = "Código do Paciente:"
        '
        'lbl_NUMPAC
        '
        Me.lbl_NUMPAC.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_NUMPAC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_NUMPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NUMPAC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_NUMPAC.Location = New System.Drawing.Point(8, 22)
        Me.lbl_NUMPAC.Name = "lbl_NUMPAC"
        Me.lbl_NUMPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NUMPAC.Size = New System.Drawing.Size(184, 15)
        Me.lbl_NUMPAC.TabIndex = 0
        Me.lbl_NUMPAC.Text = "000000"
        Me.lbl_NUMPAC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmd_Incluir)
        Me.Frame3.Controls.Add(Me.cmd_Modificar)
        Me.Frame3.Controls.Add(Me.cmd_Localizar)
        Me.Frame3.Controls.Add(Me.cmd_Excluir)
        Me.Frame3.Controls.Add(Me.cmd_Bloquear)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(10, 373)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(235, 64)
        Me.Frame3.TabIndex = 5
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Consulta"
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
        Me.cmd_Incluir.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Incluir.TabIndex = 0
        Me.cmd_Incluir.Text = "&Incluir"
        Me.cmd_Incluir.UseVisualStyleBackColor = False
        '
        'cmd_Modificar
        '
        Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Modificar.Location = New System.Drawing.Point(80, 14)
        Me.cmd_Modificar.Name = "cmd_Modificar"
        Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Modificar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Modificar.TabIndex = 1
        Me.cmd_Modificar.Text = "&Modificar"
        Me.cmd_Modificar.UseVisualStyleBackColor = False
        '
        'cmd_Localizar
        '
        Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Localizar.Location = New System.Drawing.Point(152, 14)
        Me.cmd_Localizar.Name = "cmd_Localizar"
        Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Localizar.Size = New System.Drawing.Size(75, 22)
        Me.cmd_Localizar.TabIndex = 2
        Me.cmd_Localizar.Text = "&Localizar"
        Me.cmd_Localizar.UseVisualStyleBackColor = False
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
        Me.cmd_Excluir.TabIndex = 3
        Me.cmd_Excluir.Text = "&Excluir"
        Me.cmd_Excluir.UseVisualStyleBackColor = False
        '
        'cmd_Bloquear
        '
        Me.cmd_Bloquear.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Bloquear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Bloquear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Bloquear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Bloquear.Location = New System.Drawing.Point(80, 35)
        Me.cmd_Bloquear.Name = "cmd_Bloquear"
        Me.cmd_Bloquear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Bloquear.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Bloquear.TabIndex = 4
        Me.cmd_Bloquear.Text = "&Bloquear"
        Me.cmd_Bloquear.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmd_Cadastro)
        Me.Frame4.Controls.Add(Me.cmd_Prontuario)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(255, 373)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(89, 64)
        Me.Frame4.TabIndex = 6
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
        Me.cmd_Cadastro.TabIndex = 0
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
        Me.cmd_Prontuario.TabIndex = 1
        Me.cmd_Prontuario.Text = "Pron&tuário"
        Me.cmd_Prontuario.UseVisualStyleBackColor = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.cmd_StatusPendente)
        Me.Frame5.Controls.Add(Me.cmd_StatusOK)
        Me.Frame5.Controls.Add(Me.cmd_StatusNR)
        Me.Frame5.Controls.Add(Me.cmd_StatusPS)
        Me.Frame5.Controls.Add(Me.cmd_StatusCC)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(354, 373)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(246, 64)
        Me.Frame5.TabIndex = 7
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
        Me.cmd_StatusPendente.Size = New System.Drawing.Size(77, 22)
        Me.cmd_StatusPendente.TabIndex = 0
        Me.cmd_StatusPendente.Text = "Pe&ndente"
        Me.cmd_StatusPendente.UseVisualStyleBackColor = False
        '
        'cmd_StatusOK
        '
        Me.cmd_StatusOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_StatusOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_StatusOK.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_StatusOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_StatusOK.Location = New System.Drawing.Point(84, 14)
        Me.cmd_StatusOK.Name = "cmd_StatusOK"
        Me.cmd_StatusOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_StatusOK.Size = New System.Drawing.Size(77, 22)
        Me.cmd_StatusOK.TabIndex = 1
        Me.cmd_StatusOK.Text = "&OK"
        Me.cmd_StatusOK.UseVisualStyleBackColor = False
        '
        'cmd_StatusNR
        '
        Me.cmd_StatusNR.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_StatusNR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_StatusNR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_StatusNR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_StatusNR.Location = New System.Drawing.Point(160, 14)
        Me.cmd_StatusNR.Name = "cmd_StatusNR"
        Me.cmd_StatusNR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_StatusNR.Size = New System.Drawing.Size(77, 22)
        Me.cmd_StatusNR.TabIndex = 2
        Me.cmd_StatusNR.Text = "N&R"
        Me.cmd_StatusNR.UseVisualStyleBackColor = False
        '
        'cmd_StatusPS
        '
        Me.cmd_StatusPS.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_StatusPS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_StatusPS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_StatusPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_StatusPS.Location = New System.Drawing.Point(8, 35)
        Me.cmd_StatusPS.Name = "cmd_StatusPS"
        Me.cmd_StatusPS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_StatusPS.Size = New System.Drawing.Size(77, 22)
        Me.cmd_StatusPS.TabIndex = 3
        Me.cmd_StatusPS.Text = "P&S"
        Me.cmd_StatusPS.UseVisualStyleBackColor = False
        '
        'cmd_StatusCC
        '
        Me.cmd_StatusCC.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_StatusCC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_StatusCC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_StatusCC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_StatusCC.Location = New System.Drawing.Point(84, 35)
        Me.cmd_StatusCC.Name = "cmd_StatusCC"
        Me.cmd_StatusCC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_StatusCC.Size = New System.Drawing.Size(77, 22)
        Me.cmd_StatusCC.TabIndex = 4
        Me.cmd_StatusCC.Text = "&CC"
        Me.cmd_StatusCC.UseVisualStyleBackColor = False
        '
        'cmd_Atualiza
        '
        Me.cmd_Atualiza.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Atualiza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Atualiza.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Atualiza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Atualiza.Location = New System.Drawing.Point(612, 380)
        Me.cmd_Atualiza.Name = "cmd_Atualiza"
        Me.cmd_Atualiza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Atualiza.Size = New System.Drawing.Size(89, 29)
        Me.cmd_Atualiza.TabIndex = 8
        Me.cmd_Atualiza.Text = "Atuali&zar"
        Me.cmd_Atualiza.UseVisualStyleBackColor = False
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(723, 380)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(89, 29)
        Me.cmd_Fechar.TabIndex = 9
        Me.cmd_Fechar.Text = "&Fechar"
        Me.cmd_Fechar.UseVisualStyleBackColor = False
        '
        'frm_AgendaConsultas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(822, 445)
        Me.Controls.Add(Me.grd_Consulta)
        Me.Controls.Add(Me.cmd_Atualiza)
        Me.Controls.Add(Me.fra_NumeroPaciente)
        Me.Controls.Add(Me.fra_Observacao)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "frm_AgendaConsultas"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Agenda de Consultas"
        Me.fra_NumeroPaciente.ResumeLayout(False)
        Me.fra_Observacao.ResumeLayout(False)
        Me.fra_Observacao.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        CType(Me.grd_Consulta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
	Friend WithEvents cal_DataAgenda As System.Windows.Forms.MonthCalendar
	Friend WithEvents cmd_Atualiza As System.Windows.Forms.Button
	Friend WithEvents grd_Consulta As System.Windows.Forms.DataGridView
#End Region
End Class
