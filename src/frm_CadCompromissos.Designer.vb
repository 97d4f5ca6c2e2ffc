<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CadCompromissos
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponent()
		MdiParent = frmMDI_Sistema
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
	Public WithEvents txt_Detalhes As System.Windows.Forms.TextBox
	Public WithEvents cmd_Pacientes As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_Salvar As System.Windows.Forms.Button
	Public WithEvents txt_Paciente As System.Windows.Forms.TextBox
	Public WithEvents cbo_Tipo As System.Windows.Forms.ComboBox
	Public WithEvents lbl_Detalhes As System.Windows.Forms.Label
	Public WithEvents lbl_Paciente As System.Windows.Forms.Label
	Public WithEvents lbl_Tipo As System.Windows.Forms.Label
	Public WithEvents lbl_Hora As System.Windows.Forms.Label
	Public WithEvents lbl_Data As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CadCompromissos))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_Detalhes = New System.Windows.Forms.TextBox
        Me.cmd_Pacientes = New System.Windows.Forms.Button
        Me.cmd_Cancelar = New System.Windows.Forms.Button
        Me.cmd_Salvar = New System.Windows.Forms.Button
        Me.txt_Paciente = New System.Windows.Forms.TextBox
        Me.cbo_Tipo = New System.Windows.Forms.ComboBox
        Me.lbl_Detalhes = New System.Windows.Forms.Label
        Me.lbl_Paciente = New System.Windows.Forms.Label
        Me.lbl_Tipo = New System.Windows.Forms.Label
        Me.lbl_Hora = New System.Windows.Forms.Label
        Me.lbl_Data = New System.Windows.Forms.Label
        Me.txt_Hora = New System.Windows.Forms.DateTimePicker
        Me.txt_Data = New System.Windows.Forms.DateTimePicker
        Me.SuspendLayout()
        '
        'txt_Detalhes
        '
        Me.txt_Detalhes.AcceptsReturn = True
        Me.txt_Detalhes.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Detalhes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Detalhes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Detalhes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Detalhes.Location = New System.Drawing.Point(8, 133)
        Me.txt_Detalhes.MaxLength = 256
        Me.txt_Detalhes.Multiline = True
        Me.txt_Detalhes.Name = "txt_Detalhes"
        Me.txt_Detalhes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Detalhes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Detalhes.Size = New System.Drawing.Size(349, 64)
        Me.txt_Detalhes.TabIndex = 10
        Me.txt_Detalhes.Text = "Detalhes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmd_Pacientes
        '
        Me.cmd_Pacientes.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Pacientes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Pacientes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Pacientes.Image = CType(resources.GetObject("cmd_Pacientes.Image"), System.Drawing.Image)
        Me.cmd_Pacientes.Location = New System.Drawing.Point(335, 80)
        Me.cmd_Pacientes.Name = "cmd_Pacientes"
        Me.cmd_Pacientes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Pacientes.Size = New System.Drawing.Size(25, 22)
        Me.cmd_Pacientes.TabIndex = 8
        Me.cmd_Pacientes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Pacientes.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(200, 216)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Cancelar.TabIndex = 12
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'cmd_Salvar
        '
        Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Salvar.Location = New System.Drawing.Point(96, 216)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Salvar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Salvar.TabIndex = 11
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Salvar.UseVisualStyleBackColor = False
        '
        'txt_Paciente
        '
        Me.txt_Paciente.AcceptsReturn = True
        Me.txt_Paciente.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Paciente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Paciente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Paciente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Paciente.Location = New System.Drawing.Point(8, 81)
        Me.txt_Paciente.MaxLength = 40
        Me.txt_Paciente.Name = "txt_Paciente"
        Me.txt_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Paciente.Size = New System.Drawing.Size(326, 21)
        Me.txt_Paciente.TabIndex = 7
        Me.txt_Paciente.Text = "XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'cbo_Tipo
        '
        Me.cbo_Tipo.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Tipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_Tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Tipo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Tipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Tipo.Location = New System.Drawing.Point(254, 32)
        Me.cbo_Tipo.Name = "cbo_Tipo"
        Me.cbo_Tipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Tipo.Size = New System.Drawing.Size(105, 23)
        Me.cbo_Tipo.TabIndex = 5
        '
        'lbl_Detalhes
        '
        Me.lbl_Detalhes.AutoSize = True
        Me.lbl_Detalhes.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Detalhes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Detalhes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Detalhes.Location = New System.Drawing.Point(8, 114)
        Me.lbl_Detalhes.Name = "lbl_Detalhes"
        Me.lbl_Detalhes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Detalhes.Size = New System.Drawing.Size(131, 13)
        Me.lbl_Detalhes.TabIndex = 9
        Me.lbl_Detalhes.Text = "Detalhes do compromisso:"
        '
        'lbl_Paciente
        '
        Me.lbl_Paciente.AutoSize = True
        Me.lbl_Paciente.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Paciente.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Paciente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Paciente.Location = New System.Drawing.Point(8, 63)
        Me.lbl_Paciente.Name = "lbl_Paciente"
        Me.lbl_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Paciente.Size = New System.Drawing.Size(52, 13)
        Me.lbl_Paciente.TabIndex = 6
        Me.lbl_Paciente.Text = "Paciente:"
        '
        'lbl_Tipo
        '
        Me.lbl_Tipo.AutoSize = True
        Me.lbl_Tipo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Tipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Tipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Tipo.Location = New System.Drawing.Point(254, 14)
        Me.lbl_Tipo.Name = "lbl_Tipo"
        Me.lbl_Tipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Tipo.Size = New System.Drawing.Size(31, 13)
        Me.lbl_Tipo.TabIndex = 2
        Me.lbl_Tipo.Text = "Tipo:"
        '
        'lbl_Hora
        '
        Me.lbl_Hora.AutoSize = True
        Me.lbl_Hora.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Hora.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Hora.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Hora.Location = New System.Drawing.Point(148, 14)
        Me.lbl_Hora.Name = "lbl_Hora"
        Me.lbl_Hora.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Hora.Size = New System.Drawing.Size(33, 13)
        Me.lbl_Hora.TabIndex = 1
        Me.lbl_Hora.Text = "Hora:"
        '
        'lbl_Data
        '
        Me.lbl_Data.AutoSize = True
        Me.lbl_Data.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Data.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Data.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Data.Location = New System.Drawing.Point(8, 14)
        Me.lbl_Data.Name = "lbl_Data"
        Me.lbl_Data.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Data.Size = New System.Drawing.Size(33, 13)
        Me.lbl_Data.TabIndex = 0
        Me.lbl_Data.Text = "Data:"
        '
        'txt_Hora
        '
        Me.txt_Hora.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_Hora.CustomFormat = "HH:mm"
        Me.txt_Hora.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Hora.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.txt_Hora.Location = New System.Drawing.Point(147, 33)
        Me.txt_Hora.Name = "txt_Hora"
        Me.txt_Hora.ShowUpDown = True
        Me.txt_Hora.Size = New System.Drawing.Size(56, 21)
        Me.txt_Hora.TabIndex = 14
        '
        'txt_Data
        '
        Me.txt_Data.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_Data.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Data.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_Data.Location = New System.Drawing.Point(11, 33)
        Me.txt_Data.Name = "txt_Data"
        Me.txt_Data.Size = New System.Drawing.Size(91, 21)
        Me.txt_Data.TabIndex = 13
        '
        'frm_CadCompromissos
        '
        Me.AcceptButton = Me.cmd_Salvar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(368, 255)
        Me.Controls.Add(Me.txt_Hora)
        Me.Controls.Add(Me.txt_Data)
        Me.Controls.Add(Me.txt_Detalhes)
        Me.Controls.Add(Me.cmd_Pacientes)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Controls.Add(Me.cmd_Salvar)
        Me.Controls.Add(Me.txt_Paciente)
        Me.Controls.Add(Me.cbo_Tipo)
        Me.Controls.Add(Me.lbl_Detalhes)
        Me.Controls.Add(Me.lbl_Paciente)
        Me.Controls.Add(Me.lbl_Tipo)
        Me.Controls.Add(Me.lbl_Hora)
        Me.Controls.Add(Me.lbl_Data)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "frm_CadCompromissos"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro de Compromissos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txt_Hora As System.Windows.Forms.DateTimePicker
    Public WithEvents txt_Data As System.Windows.Forms.DateTimePicker
#End Region 
End Class
