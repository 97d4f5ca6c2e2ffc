<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_ImpProntuario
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
	Public WithEvents chk_Periodo As System.Windows.Forms.CheckBox
	Public WithEvents _lbl_a_1 As System.Windows.Forms.Label
	Public WithEvents fra_Periodo As System.Windows.Forms.GroupBox
	Public WithEvents chk_Imagens As System.Windows.Forms.CheckBox
	Public WithEvents chk_Condutas As System.Windows.Forms.CheckBox
	Public WithEvents chk_Historico As System.Windows.Forms.CheckBox
	Public WithEvents fra_Prontuario As System.Windows.Forms.GroupBox
	Public WithEvents cbo_MEDICO As System.Windows.Forms.ComboBox
	Public WithEvents cmd_Paciente As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_Imprimir As System.Windows.Forms.Button
	Public WithEvents txt_NOMPAC As System.Windows.Forms.TextBox
	Public WithEvents lbl_Medico As System.Windows.Forms.Label
	Public WithEvents lbl_Paciente As System.Windows.Forms.Label

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ImpProntuario))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cbo_MEDICO = New System.Windows.Forms.ComboBox
		Me.fra_Periodo = New System.Windows.Forms.GroupBox
		Me.rad_ordem_anti = New System.Windows.Forms.RadioButton
		Me.rad_ordem_crono = New System.Windows.Forms.RadioButton
		Me.txt_PeriodoFim = New System.Windows.Forms.DateTimePicker
		Me.txt_PeriodoInicio = New System.Windows.Forms.DateTimePicker
		Me.chk_Periodo = New System.Windows.Forms.CheckBox
		Me._lbl_a_1 = New System.Windows.Forms.Label
		Me.fra_Prontuario = New System.Windows.Forms.GroupBox
		Me.chk_Imagens = New System.Windows.Forms.CheckBox
		Me.chk_Condutas = New System.Windows.Forms.CheckBox
		Me.chk_Historico = New System.Windows.Forms.CheckBox
		Me.cmd_Paciente = New System.Windows.Forms.Button
		Me.cmd_Cancelar = New System.Windows.Forms.Button
		Me.cmd_Imprimir = New System.Windows.Forms.Button
		Me.txt_NOMPAC = New System.Windows.Forms.TextBox
		Me.lbl_Medico = New System.Windows.Forms.Label
		Me.lbl_Paciente = New System.Windows.Forms.Label
		Me.fra_Periodo.SuspendLayout()
		Me.fra_Prontuario.SuspendLayout()
		Me.SuspendLayout()
		Me.cbo_MEDICO.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_MEDICO.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_MEDICO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_MEDICO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_MEDICO.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_MEDICO.Location = New System.Drawing.Point(8, 28)
		Me.cbo_MEDICO.Name = "cbo_MEDICO"
		Me.cbo_MEDICO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_MEDICO.Size = New System.Drawing.Size(129, 23)
		Me.cbo_MEDICO.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.cbo_MEDICO, "Escolha o médico ")
		Me.fra_Periodo.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Periodo.Controls.Add(Me.rad_ordem_anti)
		Me.fra_Periodo.Controls.Add(Me.rad_ordem_crono)
		Me.fra_Periodo.Controls.Add(Me.txt_PeriodoFim)
		Me.fra_Periodo.Controls.Add(Me.txt_PeriodoInicio)
		Me.fra_Periodo.Controls.Add(Me.chk_Periodo)
		Me.fra_Periodo.Controls.Add(Me._lbl_a_1)
		Me.fra_Periodo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Periodo.Location = New System.Drawing.Point(8, 107)
		Me.fra_Periodo.Name = "fra_Periodo"
		Me.fra_Periodo.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Periodo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Periodo.Size = New System.Drawing.Size(349, 81)
		Me.fra_Periodo.TabIndex = 5
		Me.fra_Periodo.TabStop = False
		Me.fra_Periodo.Text = "Período / Ordem"
		Me.rad_ordem_anti.AutoSize = True
		Me.rad_ordem_anti.BackColor = System.Drawing.SystemColors.Control
		Me.rad_ordem_anti.Checked = True
		Me.rad_ordem_anti.Cursor = System.Windows.Forms.Cursors.Hand
		Me.rad_ordem_anti.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rad_ordem_anti.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rad_ordem_anti.Location = New System.Drawing.Point(50, 51)
		Me.rad_ordem_anti.Name = "rad_ordem_anti"
		Me.rad_ordem_anti.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rad_ordem_anti.Size = New System.Drawing.Size(137, 18)
		Me.rad_ordem_anti.TabIndex = 11
		Me.rad_ordem_anti.TabStop = True
		Me.rad_ordem_anti.Text = "Cronológico Inverso"
		Me.rad_ordem_anti.UseVisualStyleBackColor = False
		Me.rad_ordem_crono.AutoSize = True
		Me.rad_ordem_crono.BackColor = System.Drawing.SystemColors.Control
		Me.rad_ordem_crono.Cursor = System.Windows.Forms.Cursors.Hand
		Me.rad_ordem_crono.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rad_ordem_crono.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rad_ordem_crono.Location = New System.Drawing.Point(197, 51)
		Me.rad_ordem_crono.Name = "rad_ordem_crono"
		Me.rad_ordem_crono.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rad_ordem_crono.Size = New System.Drawing.Size(92, 18)
		Me.rad_ordem_crono.TabIndex = 11
		Me.rad_ordem_crono.Text = "Cronológico"
		Me.rad_ordem_crono.UseVisualStyleBackColor = False
		Me.txt_PeriodoFim.Cursor = System.Windows.Forms.Cursors.Hand
		Me.txt_PeriodoFim.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_PeriodoFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.txt_PeriodoFim.Location = New System.Drawing.Point(248, 21)
		Me.txt_PeriodoFim.Name = "txt_PeriodoFim"
		Me.txt_PeriodoFim.Size = New System.Drawing.Size(91, 21)
		Me.txt_PeriodoFim.TabIndex = 9
		Me.txt_PeriodoInicio.Cursor = System.Windows.Forms.Cursors.Hand
		Me.txt_PeriodoInicio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_PeriodoInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.txt_PeriodoInicio.Location = New System.Drawing.Point(136, 21)
		Me.txt_PeriodoInicio.Name = "txt_PeriodoInicio"
		Me.txt_PeriodoInicio.Size = New System.Drawing.Size(91, 21)
		Me.txt_PeriodoInicio.TabIndex = 7
		Me.chk_Periodo.AutoSize = True
		Me.chk_Periodo.BackColor = System.Drawing.SystemColors.Control
		Me.chk_Periodo.CausesValidation = False
		Me.chk_Periodo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_Periodo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_Periodo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_Periodo.Location = New System.Drawing.Point(10, 21)
		Me.chk_Periodo.Name = "chk_Periodo"
		Me.chk_Periodo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_Periodo.Size = New System.Drawing.Size(122, 19)
		Me.chk_Periodo.TabIndex = 6
		Me.chk_Periodo.Text = "Filtar por período"
		Me.chk_Periodo.UseVisualStyleBackColor = False
		Me._lbl_a_1.AutoSize = True
		Me._lbl_a_1.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_a_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_a_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_a_1.Location = New System.Drawing.Point(231, 24)
		Me._lbl_a_1.Name = "_lbl_a_1"
		Me._lbl_a_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_a_1.Size = New System.Drawing.Size(13, 13)
		Me._lbl_a_1.TabIndex = 8
		Me._lbl_a_1.Text = "à"
		Me.fra_Prontuario.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Prontuario.Controls.Add(Me.chk_Imagens)
		Me.fra_Prontuario.Controls.Add(Me.chk_Condutas)
		Me.fra_Prontuario.Controls.Add(Me.chk_Historico)
		Me.fra_Prontuario.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Prontuario.Location = New System.Drawing.Point(8, 194)
		Me.fra_Prontuario.Name = "fra_Prontuario"
		Me.fra_Prontuario.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Prontuario.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Prontuario.Size = New System.Drawing.Size(349, 57)
		Me.fra_Prontuario.TabIndex = 12
		Me.fra_Prontuario.TabStop = False
		Me.fra_Prontuario.Text = "Prontuário"
		Me.chk_Imagens.AutoSize = True
		Me.chk_Imagens.BackColor = System.Drawing.SystemColors.Control
		Me.chk_Imagens.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_Imagens.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_Imagens.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_Imagens.Location = New System.Drawing.Point(256, 21)
		Me.chk_Imagens.Name = "chk_Imagens"
		Me.chk_Imagens.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_Imagens.Size = New System.Drawing.Size(75, 19)
		Me.chk_Imagens.TabIndex = 15
		Me.chk_Imagens.Text = "Imagens"
		Me.chk_Imagens.UseVisualStyleBackColor = False
		Me.chk_Condutas.AutoSize = True
		Me.chk_Condutas.BackColor = System.Drawing.SystemColors.Control
		Me.chk_Condutas.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_Condutas.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_Condutas.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_Condutas.Location = New System.Drawing.Point(136, 21)
		Me.chk_Condutas.Name = "chk_Condutas"
		Me.chk_Condutas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_Condutas.Size = New System.Drawing.Size(80, 19)
		Me.chk_Condutas.TabIndex = 14
		Me.chk_Condutas.Text = "Condutas"
		Me.chk_Condutas.UseVisualStyleBackColor = False
		Me.chk_Historico.AutoSize = True
		Me.chk_Historico.BackColor = System.Drawing.SystemColors.Control
		Me.chk_Historico.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_Historico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_Historico.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_Historico.Location = New System.Drawing.Point(16, 21)
		Me.chk_Historico.Name = "chk_Historico"
		Me.chk_Historico.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_Historico.Size = New System.Drawing.Size(77, 19)
		Me.chk_Historico.TabIndex = 13
		Me.chk_Historico.Text = "Histórico"
		Me.chk_Historico.UseVisualStyleBackColor = False
		Me.cmd_Paciente.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Paciente.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Paciente.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Paciente.Image = CType(resources.GetObject("cmd_Paciente.Image"), System.Drawing.Image)
		Me.cmd_Paciente.Location = New System.Drawing.Point(333, 76)
		Me.cmd_Paciente.Name = "cmd_Paciente"
		Me.cmd_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Paciente.Size = New System.Drawing.Size(25, 22)
		Me.cmd_Paciente.TabIndex = 4
		Me.cmd_Paciente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmd_Paciente.UseVisualStyleBackColor = False
		Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Cancelar.Location = New System.Drawing.Point(192, 265)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Cancelar.Size = New System.Drawing.Size(65, 22)
		Me.cmd_Cancelar.TabIndex = 17
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.cmd_Cancelar.UseVisualStyleBackColor = False
		Me.cmd_Imprimir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Imprimir.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Imprimir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Imprimir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Imprimir.Location = New System.Drawing.Point(108, 265)
		Me.cmd_Imprimir.Name = "cmd_Imprimir"
		Me.cmd_Imprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Imprimir.Size = New System.Drawing.Size(65, 22)
		Me.cmd_Imprimir.TabIndex = 16
		Me.cmd_Imprimir.Text = "&Imprimir"
		Me.cmd_Imprimir.UseVisualStyleBackColor = False
		Me.txt_NOMPAC.AcceptsReturn = True
		Me.txt_NOMPAC.BackColor = System.Drawing.SystemColors.Window
		Me.txt_NOMPAC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_NOMPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NOMPAC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_NOMPAC.Location = New System.Drawing.Point(8, 77)
		Me.txt_NOMPAC.MaxLength = 40
		Me.txt_NOMPAC.Name = "txt_NOMPAC"
		Me.txt_NOMPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_NOMPAC.Size = New System.Drawing.Size(324, 21)
		Me.txt_NOMPAC.TabIndex = 3
		Me.txt_NOMPAC.Text = "NOMPAC"
		Me.lbl_Medico.AutoSize = True
		Me.lbl_Medico.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Medico.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Medico.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Medico.Location = New System.Drawing.Point(8, 14)
		Me.lbl_Medico.Name = "lbl_Medico"
		Me.lbl_Medico.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Medico.Size = New System.Drawing.Size(116, 13)
		Me.lbl_Medico.TabIndex = 0
		Me.lbl_Medico.Text = "Médico ou Profissional:"
		Me.lbl_Paciente.AutoSize = True
		Me.lbl_Paciente.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Paciente.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Paciente.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Paciente.Location = New System.Drawing.Point(8, 63)
		Me.lbl_Paciente.Name = "lbl_Paciente"
		Me.lbl_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Paciente.Size = New System.Drawing.Size(52, 13)
		Me.lbl_Paciente.TabIndex = 2
		Me.lbl_Paciente.Text = "Paciente:"
		Me.AcceptButton = Me.cmd_Imprimir
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmd_Cancelar
		Me.ClientSize = New System.Drawing.Size(364, 302)
		Me.Controls.Add(Me.fra_Periodo)
		Me.Controls.Add(Me.fra_Prontuario)
		Me.Controls.Add(Me.cbo_MEDICO)
		Me.Controls.Add(Me.cmd_Paciente)
		Me.Controls.Add(Me.cmd_Cancelar)
		Me.Controls.Add(Me.cmd_Imprimir)
		Me.Controls.Add(Me.txt_NOMPAC)
		Me.Controls.Add(Me.lbl_Medico)
		Me.Controls.Add(Me.lbl_Paciente)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(51, 113)
		Me.MaximizeBox = False
		Me.Name = "frm_ImpProntuario"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Impressão de Prontuário"
		Me.fra_Periodo.ResumeLayout(False)
		Me.fra_Periodo.PerformLayout()
		Me.fra_Prontuario.ResumeLayout(False)
		Me.fra_Prontuario.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents txt_PeriodoFim As System.Windows.Forms.DateTimePicker
	Public WithEvents txt_PeriodoInicio As System.Windows.Forms.DateTimePicker
	Public WithEvents rad_ordem_anti As System.Windows.Forms.RadioButton
	Public WithEvents rad_ordem_crono As System.Windows.Forms.RadioButton
#End Region 
End Class
