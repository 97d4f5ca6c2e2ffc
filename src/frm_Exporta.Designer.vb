<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Exporta
	Inherits System.Windows.Forms.Form
#Region "Código gerado pelo Windows Form Designer "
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
    Public WithEvents lbl_filtrogeral As System.Windows.Forms.Label
    Public WithEvents lbl_filtro As System.Windows.Forms.Label
    Public WithEvents lbl_tabela As System.Windows.Forms.Label
    Public WithEvents cbo_Medicos As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lbl_Periodo As System.Windows.Forms.Label
    Public WithEvents fra_Listagens As System.Windows.Forms.GroupBox
    Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
    Public WithEvents cmd_Exportar As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Exporta))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cbo_Medicos = New System.Windows.Forms.ComboBox()
		Me.fra_Listagens = New System.Windows.Forms.GroupBox()
		Me.GroupBox6 = New System.Windows.Forms.GroupBox()
		Me.chk_ListagensCompromissos4 = New System.Windows.Forms.CheckBox()
		Me.txt_PeriodoFim = New System.Windows.Forms.DateTimePicker()
		Me.chk_ListagensRecados3 = New System.Windows.Forms.CheckBox()
		Me.txt_PeriodoInicio = New System.Windows.Forms.DateTimePicker()
		Me.chk_ListagensConsulta2 = New System.Windows.Forms.CheckBox()
		Me.lbl_Periodo = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.lbl_tabela = New System.Windows.Forms.Label()
		Me.GroupBox5 = New System.Windows.Forms.GroupBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.lbl_filtro = New System.Windows.Forms.Label()
		Me.GroupBox4 = New System.Windows.Forms.GroupBox()
		Me.chk_ListagensPaciente0 = New System.Windows.Forms.CheckBox()
		Me.chk_ListagensPacienteProntuario1 = New System.Windows.Forms.CheckBox()
		Me.GroupBox3 = New System.Windows.Forms.GroupBox()
		Me.lbl_filtrogeral = New System.Windows.Forms.Label()
		Me.cmd_Cancelar = New System.Windows.Forms.Button()
		Me.cmd_Exportar = New System.Windows.Forms.Button()
		Me.fra_Listagens.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.SuspendLayout()
		'
		'cbo_Medicos
		'
		Me.cbo_Medicos.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Medicos.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_Medicos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_Medicos.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Medicos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Medicos.Location = New System.Drawing.Point(9, 81)
		Me.cbo_Medicos.Name = "cbo_Medicos"
		Me.cbo_Medicos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Medicos.Size = New System.Drawing.Size(145, 23)
		Me.cbo_Medicos.TabIndex = 13
		Me.ToolTip1.SetToolTip(Me.cbo_Medicos, "Escolha o médico ")
		'
		'fra_Listagens
		'
		Me.fra_Listagens.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Listagens.Controls.Add(Me.GroupBox6)
		Me.fra_Listagens.Controls.Add(Me.GroupBox1)
		Me.fra_Listagens.Controls.Add(Me.GroupBox5)
		Me.fra_Listagens.Controls.Add(Me.GroupBox2)
		Me.fra_Listagens.Controls.Add(Me.GroupBox4)
		Me.fra_Listagens.Controls.Add(Me.GroupBox3)
		Me.fra_Listagens.ForeColor = System.Drawing.SystemColors.WindowText
		Me.fra_Listagens.Location = New System.Drawing.Point(7, 8)
		Me.fra_Listagens.Name = "fra_Listagens"
		Me.fra_Listagens.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Listagens.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Listagens.Size = New System.Drawing.Size(538, 240)
		Me.fra_Listagens.TabIndex = 4
		Me.fra_Listagens.TabStop = False
		'
		'GroupBox6
		'
		Me.GroupBox6.Controls.Add(Me.chk_ListagensCompromissos4)
		Me.GroupBox6.Controls.Add(Me.txt_PeriodoFim)
		Me.GroupBox6.Controls.Add(Me.chk_ListagensRecados3)
		Me.GroupBox6.Controls.Add(Me.txt_PeriodoInicio)
		Me.GroupBox6.Controls.Add(Me.chk_ListagensConsulta2)
		Me.GroupBox6.Controls.Add(Me.lbl_Periodo)
		Me.GroupBox6.Controls.Add(Me.Label2)
		Me.GroupBox6.Location = New System.Drawing.Point(10, 126)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.Size = New System.Drawing.Size(352, 106)
		Me.GroupBox6.TabIndex = 16
		Me.GroupBox6.TabStop = False
		'
		'chk_ListagensCompromissos4
		'
		Me.chk_ListagensCompromissos4.AutoSize = True
		Me.chk_ListagensCompromissos4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ListagensCompromissos4.Location = New System.Drawing.Point(8, 72)
		Me.chk_ListagensCompromissos4.Name = "chk_ListagensCompromissos4"
		Me.chk_ListagensCompromissos4.Size = New System.Drawing.Size(134, 19)
		Me.chk_ListagensCompromissos4.TabIndex = 16
		Me.chk_ListagensCompromissos4.Text = "Ag. Compromissos"
		Me.chk_ListagensCompromissos4.UseVisualStyleBackColor = True
		'
		'txt_PeriodoFim
		'
		Me.txt_PeriodoFim.Cursor = System.Windows.Forms.Cursors.Hand
		Me.txt_PeriodoFim.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_PeriodoFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.txt_PeriodoFim.Location = New System.Drawing.Point(254, 43)
		Me.txt_PeriodoFim.Name = "txt_PeriodoFim"
		Me.txt_PeriodoFim.Size = New System.Drawing.Size(91, 21)
		Me.txt_PeriodoFim.TabIndex = 13
		'
		'chk_ListagensRecados3
		'
		Me.chk_ListagensRecados3.AutoSize = True
		Me.chk_ListagensRecados3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ListagensRecados3.Location = New System.Drawing.Point(8, 47)
		Me.chk_ListagensRecados3.Name = "chk_ListagensRecados3"
		Me.chk_ListagensRecados3.Size = New System.Drawing.Size(97, 19)
		Me.chk_ListagensRecados3.TabIndex = 16
		Me.chk_ListagensRecados3.Text = "Ag. Recados"
		Me.chk_ListagensRecados3.UseVisualStyleBackColor = True
		'
		'txt_PeriodoInicio
		'
		Me.txt_PeriodoInicio.Cursor = System.Windows.Forms.Cursors.Hand
		Me.txt_PeriodoInicio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_PeriodoInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.txt_PeriodoInicio.Location = New System.Drawing.Point(144, 43)
		Me.txt_PeriodoInicio.Name = "txt_PeriodoInicio"
		Me.txt_PeriodoInicio.Size = New System.Drawing.Size(91, 21)
		Me.txt_PeriodoInicio.TabIndex = 12
		'
		'chk_ListagensConsulta2
		'
		Me.chk_ListagensConsulta2.AutoSize = True
		Me.chk_ListagensConsulta2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ListagensConsulta2.Location = New System.Drawing.Point(8, 22)
		Me.chk_ListagensConsulta2.Name = "chk_ListagensConsulta2"
		Me.chk_ListagensConsulta2.Size = New System.Drawing.Size(101, 19)
		Me.chk_ListagensConsulta2.TabIndex = 16
		Me.chk_ListagensConsulta2.Text = "Ag.Consultas"
		Me.chk_ListagensConsulta2.UseVisualStyleBackColor = True
		'
		'lbl_Periodo
		'
		Me.lbl_Periodo.AutoSize = True
		Me.lbl_Periodo.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Periodo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Periodo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Periodo.Location = New System.Drawing.Point(143, 27)
		Me.lbl_Periodo.Name = "lbl_Periodo"
		Me.lbl_Periodo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Periodo.Size = New System.Drawing.Size(48, 13)
		Me.lbl_Periodo.TabIndex = 8
		Me.lbl_Periodo.Text = "Período:"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(238, 47)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(13, 13)
		Me.Label2.TabIndex = 8
		Me.Label2.Text = "à"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.lbl_tabela)
		Me.GroupBox1.Location = New System.Drawing.Point(9, 10)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(153, 35)
		Me.GroupBox1.TabIndex = 16
		Me.GroupBox1.TabStop = False
		'
		'lbl_tabela
		'
		Me.lbl_tabela.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_tabela.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_tabela.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_tabela.Location = New System.Drawing.Point(23, 12)
		Me.lbl_tabela.Name = "lbl_tabela"
		Me.lbl_tabela.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_tabela.Size = New System.Drawing.Size(109, 19)
		Me.lbl_tabela.TabIndex = 0
		Me.lbl_tabela.Text = "Cadastro"
		Me.lbl_tabela.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'GroupBox5
		'
		Me.GroupBox5.Controls.Add(Me.cbo_Medicos)
		Me.GroupBox5.Controls.Add(Me.Label1)
		Me.GroupBox5.Location = New System.Drawing.Point(367, 45)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(162, 186)
		Me.GroupBox5.TabIndex = 16
		Me.GroupBox5.TabStop = False
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(10, 60)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(116, 13)
		Me.Label1.TabIndex = 12
		Me.Label1.Text = "Médico ou Profissional:"
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.lbl_filtro)
		Me.GroupBox2.Location = New System.Drawing.Point(166, 10)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(196, 35)
		Me.GroupBox2.TabIndex = 16
		Me.GroupBox2.TabStop = False
		'
		'lbl_filtro
		'
		Me.lbl_filtro.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_filtro.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_filtro.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_filtro.Location = New System.Drawing.Point(54, 12)
		Me.lbl_filtro.Name = "lbl_filtro"
		Me.lbl_filtro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_filtro.Size = New System.Drawing.Size(80, 19)
		Me.lbl_filtro.TabIndex = 1
		Me.lbl_filtro.Text = "Filtro"
		Me.lbl_filtro.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.chk_ListagensPaciente0)
		Me.GroupBox4.Controls.Add(Me.chk_ListagensPacienteProntuario1)
		Me.GroupBox4.Location = New System.Drawing.Point(9, 45)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(352, 81)
		Me.GroupBox4.TabIndex = 16
		Me.GroupBox4.TabStop = False
		'
		'chk_ListagensPaciente0
		'
		Me.chk_ListagensPaciente0.AutoSize = True
		Me.chk_ListagensPaciente0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ListagensPaciente0.Location = New System.Drawing.Point(9, 21)
		Me.chk_ListagensPaciente0.Name = "chk_ListagensPaciente0"
		Me.chk_ListagensPaciente0.Size = New System.Drawing.Size(83, 19)
		Me.chk_ListagensPaciente0.TabIndex = 16
		Me.chk_ListagensPaciente0.Text = "Pacientes"
		Me.chk_ListagensPaciente0.UseVisualStyleBackColor = True
		'
		'chk_ListagensPacienteProntuario1
		'
		Me.chk_ListagensPacienteProntuario1.AutoSize = True
		Me.chk_ListagensPacienteProntuario1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ListagensPacienteProntuario1.Location = New System.Drawing.Point(9, 46)
		Me.chk_ListagensPacienteProntuario1.Name = "chk_ListagensPacienteProntuario1"
		Me.chk_ListagensPacienteProntuario1.Size = New System.Drawing.Size(146, 19)
		Me.chk_ListagensPacienteProntuario1.TabIndex = 16
		Me.chk_ListagensPacienteProntuario1.Text = "Pacientes/Prontuário"
		Me.chk_ListagensPacienteProntuario1.UseVisualStyleBackColor = True
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.lbl_filtrogeral)
		Me.GroupBox3.Location = New System.Drawing.Point(367, 10)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(162, 35)
		Me.GroupBox3.TabIndex = 16
		Me.GroupBox3.TabStop = False
		'
		'lbl_filtrogeral
		'
		Me.lbl_filtrogeral.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_filtrogeral.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_filtrogeral.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_filtrogeral.Location = New System.Drawing.Point(36, 12)
		Me.lbl_filtrogeral.Name = "lbl_filtrogeral"
		Me.lbl_filtrogeral.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_filtrogeral.Size = New System.Drawing.Size(87, 16)
		Me.lbl_filtrogeral.TabIndex = 2
		Me.lbl_filtrogeral.Text = "Filtro Geral"
		Me.lbl_filtrogeral.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'cmd_Cancelar
		'
		Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Cancelar.Location = New System.Drawing.Point(301, 265)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Cancelar.Size = New System.Drawing.Size(65, 22)
		Me.cmd_Cancelar.TabIndex = 15
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.cmd_Cancelar.UseVisualStyleBackColor = False
		'
		'cmd_Exportar
		'
		Me.cmd_Exportar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Exportar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Exportar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Exportar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Exportar.Location = New System.Drawing.Point(194, 265)
		Me.cmd_Exportar.Name = "cmd_Exportar"
		Me.cmd_Exportar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Exportar.Size = New System.Drawing.Size(65, 22)
		Me.cmd_Exportar.TabIndex = 14
		Me.cmd_Exportar.Text = "&Exportar"
		Me.cmd_Exportar.UseVisualStyleBackColor = False
		'
		'frm_Exporta
		'
		Me.AcceptButton = Me.cmd_Exportar
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmd_Cancelar
		Me.ClientSize = New System.Drawing.Size(554, 302)
		Me.Controls.Add(Me.fra_Listagens)
		Me.Controls.Add(Me.cmd_Cancelar)
		Me.Controls.Add(Me.cmd_Exportar)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(51, 113)
		Me.MinimizeBox = False
		Me.Name = "frm_Exporta"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Exportar Arquivos"
		Me.fra_Listagens.ResumeLayout(False)
		Me.GroupBox6.ResumeLayout(False)
		Me.GroupBox6.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox5.ResumeLayout(False)
		Me.GroupBox5.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		Me.GroupBox3.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
    Public WithEvents txt_PeriodoFim As System.Windows.Forms.DateTimePicker
    Public WithEvents txt_PeriodoInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_ListagensPaciente0 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ListagensPacienteProntuario1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ListagensConsulta2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ListagensRecados3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ListagensCompromissos4 As System.Windows.Forms.CheckBox
#End Region
End Class
