<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ImpListagemRecibos
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'This form is an MDI child.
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
	Public WithEvents lbl_QuantidadeVias As System.Windows.Forms.Label
	Public WithEvents fra_QuantidadeVias As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Visualizar As System.Windows.Forms.Button
	Public WithEvents cmd_Imprimir As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents cbo_Medicos As System.Windows.Forms.ComboBox
	Public WithEvents opt_Geral As System.Windows.Forms.RadioButton
	Public WithEvents opt_Consultorio As System.Windows.Forms.RadioButton
	Public WithEvents opt_Medico As System.Windows.Forms.RadioButton
	Public WithEvents fra_ReciboEmNome As System.Windows.Forms.GroupBox
	Public WithEvents lbl_a As System.Windows.Forms.Label
	Public WithEvents lbl_Medico As System.Windows.Forms.Label
	Public WithEvents lbl_Periodo As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ImpListagemRecibos))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbo_Medicos = New System.Windows.Forms.ComboBox()
        Me.fra_QuantidadeVias = New System.Windows.Forms.GroupBox()
        Me.Cbo_Vias = New System.Windows.Forms.ComboBox()
        Me.lbl_QuantidadeVias = New System.Windows.Forms.Label()
        Me.cmd_Visualizar = New System.Windows.Forms.Button()
        Me.cmd_Imprimir = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.fra_ReciboEmNome = New System.Windows.Forms.GroupBox()
        Me.opt_Geral = New System.Windows.Forms.RadioButton()
        Me.opt_Consultorio = New System.Windows.Forms.RadioButton()
        Me.opt_Medico = New System.Windows.Forms.RadioButton()
        Me.lbl_a = New System.Windows.Forms.Label()
        Me.lbl_Medico = New System.Windows.Forms.Label()
        Me.lbl_Periodo = New System.Windows.Forms.Label()
        Me.txt_DataFim = New System.Windows.Forms.DateTimePicker()
        Me.txt_DataInicio = New System.Windows.Forms.DateTimePicker()
        Me.fra_QuantidadeVias.SuspendLayout()
        Me.fra_ReciboEmNome.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbo_Medicos
        '
        Me.cbo_Medicos.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Medicos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_Medicos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Medicos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Medicos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Medicos.Location = New System.Drawing.Point(8, 31)
        Me.cbo_Medicos.Name = "cbo_Medicos"
        Me.cbo_Medicos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Medicos.Size = New System.Drawing.Size(137, 23)
        Me.cbo_Medicos.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cbo_Medicos, "Escolha o médico ")
        '
        'fra_QuantidadeVias
        '
        Me.fra_QuantidadeVias.BackColor = System.Drawing.SystemColors.Control
        Me.fra_QuantidadeVias.Controls.Add(Me.Cbo_Vias)
        Me.fra_QuantidadeVias.Controls.Add(Me.lbl_QuantidadeVias)
        Me.fra_QuantidadeVias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_QuantidadeVias.Location = New System.Drawing.Point(8, 129)
        Me.fra_QuantidadeVias.Name = "fra_QuantidadeVias"
        Me.fra_QuantidadeVias.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_QuantidadeVias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_QuantidadeVias.Size = New System.Drawing.Size(358, 36)
        Me.fra_QuantidadeVias.TabIndex = 10
        Me.fra_QuantidadeVias.TabStop = False
        '
        'Cbo_Vias
        '
        Me.Cbo_Vias.FormattingEnabled = True
        Me.Cbo_Vias.Location = New System.Drawing.Point(206, 10)
        Me.Cbo_Vias.Name = "Cbo_Vias"
        Me.Cbo_Vias.Size = New System.Drawing.Size(56, 21)
        Me.Cbo_Vias.TabIndex = 65
        '
        'lbl_QuantidadeVias
        '
        Me.lbl_QuantidadeVias.AutoSize = True
        Me.lbl_QuantidadeVias.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_QuantidadeVias.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_QuantidadeVias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_QuantidadeVias.Location = New System.Drawing.Point(96, 14)
        Me.lbl_QuantidadeVias.Name = "lbl_QuantidadeVias"
        Me.lbl_QuantidadeVias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_QuantidadeVias.Size = New System.Drawing.Size(103, 13)
        Me.lbl_QuantidadeVias.TabIndex = 11
        Me.lbl_QuantidadeVias.Text = "Quantidade de Vias:"
        '
        'cmd_Visualizar
        '
        Me.cmd_Visualizar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Visualizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Visualizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Visualizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Visualizar.Location = New System.Drawing.Point(152, 180)
        Me.cmd_Visualizar.Name = "cmd_Visualizar"
        Me.cmd_Visualizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Visualizar.Size = New System.Drawing.Size(70, 22)
        Me.cmd_Visualizar.TabIndex = 16
        Me.cmd_Visualizar.Text = "&Visualizar"
        Me.cmd_Visualizar.UseVisualStyleBackColor = False
        '
        'cmd_Imprimir
        '
        Me.cmd_Imprimir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Imprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Imprimir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Imprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Imprimir.Location = New System.Drawing.Point(80, 180)
        Me.cmd_Imprimir.Name = "cmd_Imprimir"
        Me.cmd_Imprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Imprimir.Size = New System.Drawing.Size(65, 22)
        Me.cmd_Imprimir.TabIndex = 15
        Me.cmd_Imprimir.Text = "&Imprimir"
        Me.cmd_Imprimir.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(228, 180)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(65, 22)
        Me.cmd_Cancelar.TabIndex = 17
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'fra_ReciboEmNome
        '
        Me.fra_ReciboEmNome.BackColor = System.Drawing.SystemColors.Control
        Me.fra_ReciboEmNome.Controls.Add(Me.opt_Geral)
        Me.fra_ReciboEmNome.Controls.Add(Me.opt_Consultorio)
        Me.fra_ReciboEmNome.Controls.Add(Me.opt_Medico)
        Me.fra_ReciboEmNome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_ReciboEmNome.Location = New System.Drawing.Point(8, 69)
        Me.fra_ReciboEmNome.Name = "fra_ReciboEmNome"
        Me.fra_ReciboEmNome.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_ReciboEmNome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_ReciboEmNome.Size = New System.Drawing.Size(358, 50)
        Me.fra_ReciboEmNome.TabIndex = 6
        Me.fra_ReciboEmNome.TabStop = False
        Me.fra_ReciboEmNome.Text = "Recibos em nome:"
        '
        'opt_Geral
        '
        Me.opt_Geral.AutoSize = True
        Me.opt_Geral.BackColor = System.Drawing.SystemColors.Control
        Me.opt_Geral.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opt_Geral.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_Geral.ForeColor = System.Drawing.SystemColors.WindowText
        Me.opt_Geral.Location = New System.Drawing.Point(281, 21)
        Me.opt_Geral.Name = "opt_Geral"
        Me.opt_Geral.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_Geral.Size = New System.Drawing.Size(55, 19)
        Me.opt_Geral.TabIndex = 9
        Me.opt_Geral.TabStop = True
        Me.opt_Geral.Text = "Geral"
        Me.opt_Geral.UseVisualStyleBackColor = False
        '
        'opt_Consultorio
        '
        Me.opt_Consultorio.AutoSize = True
        Me.opt_Consultorio.BackColor = System.Drawing.SystemColors.Control
        Me.opt_Consultorio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opt_Consultorio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_Consultorio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.opt_Consultorio.Location = New System.Drawing.Point(171, 21)
        Me.opt_Consultorio.Name = "opt_Consultorio"
        Me.opt_Consultorio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_Consultorio.Size = New System.Drawing.Size(90, 19)
        Me.opt_Consultorio.TabIndex = 8
        Me.opt_Consultorio.TabStop = True
        Me.opt_Consultorio.Text = "Consultório"
        Me.opt_Consultorio.UseVisualStyleBackColor = False
        '
        'opt_Medico
        '
        Me.opt_Medico.AutoSize = True
        Me.opt_Medico.BackColor = System.Drawing.SystemColors.Control
        Me.opt_Medico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opt_Medico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_Medico.ForeColor = System.Drawing.SystemColors.WindowText
        Me.opt_Medico.Location = New System.Drawing.Point(16, 21)
        Me.opt_Medico.Name = "opt_Medico"
        Me.opt_Medico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_Medico.Size = New System.Drawing.Size(137, 19)
        Me.opt_Medico.TabIndex = 7
        Me.opt_Medico.TabStop = True
        Me.opt_Medico.Text = "Médico/Profissional"
        Me.opt_Medico.UseVisualStyleBackColor = False
        '
        'lbl_a
        '
        Me.lbl_a.AutoSize = True
        Me.lbl_a.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_a.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_a.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_a.Location = New System.Drawing.Point(256, 34)
        Me.lbl_a.Name = "lbl_a"
        Me.lbl_a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_a.Size = New System.Drawing.Size(13, 13)
        Me.lbl_a.TabIndex = 4
        Me.lbl_a.Text = "à"
        '
        'lbl_Medico
        '
        Me.lbl_Medico.AutoSize = True
        Me.lbl_Medico.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Medico.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Medico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Medico.Location = New System.Drawing.Point(8, 15)
        Me.lbl_Medico.Name = "lbl_Medico"
        Me.lbl_Medico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Medico.Size = New System.Drawing.Size(116, 13)
        Me.lbl_Medico.TabIndex = 0
        Me.lbl_Medico.Text = "Médico ou Profissional:"
        '
        'lbl_Periodo
        '
        Me.lbl_Periodo.AutoSize = True
        Me.lbl_Periodo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Periodo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Periodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Periodo.Location = New System.Drawing.Point(160, 15)
        Me.lbl_Periodo.Name = "lbl_Periodo"
        Me.lbl_Periodo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Periodo.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Periodo.TabIndex = 1
        Me.lbl_Periodo.Text = "Período:"
        '
        'txt_DataFim
        '
        Me.txt_DataFim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_DataFim.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_DataFim.Location = New System.Drawing.Point(273, 31)
        Me.txt_DataFim.Name = "txt_DataFim"
        Me.txt_DataFim.Size = New System.Drawing.Size(91, 21)
        Me.txt_DataFim.TabIndex = 5
        '
        'txt_DataInicio
        '
        Me.txt_DataInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_DataInicio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DataInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_DataInicio.Location = New System.Drawing.Point(161, 31)
        Me.txt_DataInicio.Name = "txt_DataInicio"
        Me.txt_DataInicio.Size = New System.Drawing.Size(91, 21)
        Me.txt_DataInicio.TabIndex = 3
        '
        'frm_ImpListagemRecibos
        '
        Me.AcceptButton = Me.cmd_Imprimir
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(374, 219)
        Me.Controls.Add(Me.txt_DataFim)
        Me.Controls.Add(Me.txt_DataInicio)
        Me.Controls.Add(Me.fra_QuantidadeVias)
        Me.Controls.Add(Me.cmd_Visualizar)
        Me.Controls.Add(Me.cmd_Imprimir)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Controls.Add(Me.cbo_Medicos)
        Me.Controls.Add(Me.fra_ReciboEmNome)
        Me.Controls.Add(Me.lbl_a)
        Me.Controls.Add(Me.lbl_Medico)
        Me.Controls.Add(Me.lbl_Periodo)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.Name = "frm_ImpListagemRecibos"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Impressão de Listagem de Recibos"
        Me.fra_QuantidadeVias.ResumeLayout(False)
        Me.fra_QuantidadeVias.PerformLayout()
        Me.fra_ReciboEmNome.ResumeLayout(False)
        Me.fra_ReciboEmNome.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txt_DataFim As System.Windows.Forms.DateTimePicker
    Public WithEvents txt_DataInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cbo_Vias As System.Windows.Forms.ComboBox
#End Region
End Class
