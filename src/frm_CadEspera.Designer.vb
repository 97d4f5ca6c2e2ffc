<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_CadEspera
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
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
    Public WithEvents txt_Observacao As System.Windows.Forms.TextBox
    Public WithEvents cmd_Pacientes As System.Windows.Forms.Button
    Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
    Public WithEvents cmd_Salvar As System.Windows.Forms.Button
    Public WithEvents cbo_Convenios As System.Windows.Forms.ComboBox
    Public WithEvents txt_Telefone As System.Windows.Forms.TextBox
    Public WithEvents txt_Paciente As System.Windows.Forms.TextBox
    Public WithEvents cbo_Tipo As System.Windows.Forms.ComboBox
    Public WithEvents lbl_Observacao As System.Windows.Forms.Label
    Public WithEvents lbl_Convenio As System.Windows.Forms.Label
    Public WithEvents lbl_Telefone As System.Windows.Forms.Label
    Public WithEvents lbl_Paciente As System.Windows.Forms.Label
    Public WithEvents lbl_Tipo As System.Windows.Forms.Label
    Public WithEvents lbl_Data As System.Windows.Forms.Label
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CadEspera))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_Observacao = New System.Windows.Forms.TextBox()
        Me.cmd_Pacientes = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.cmd_Salvar = New System.Windows.Forms.Button()
        Me.cbo_Convenios = New System.Windows.Forms.ComboBox()
        Me.txt_Telefone = New System.Windows.Forms.TextBox()
        Me.txt_Paciente = New System.Windows.Forms.TextBox()
        Me.cbo_Tipo = New System.Windows.Forms.ComboBox()
        Me.lbl_Observacao = New System.Windows.Forms.Label()
        Me.lbl_Convenio = New System.Windows.Forms.Label()
        Me.lbl_Telefone = New System.Windows.Forms.Label()
        Me.lbl_Paciente = New System.Windows.Forms.Label()
        Me.lbl_Tipo = New System.Windows.Forms.Label()
        Me.lbl_Data = New System.Windows.Forms.Label()
        Me.txt_Data = New System.Windows.Forms.DateTimePicker()
        Me.SuspendLayout()
        '
        'txt_Observacao
        '
        Me.txt_Observacao.AcceptsReturn = True
        Me.txt_Observacao.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Observacao.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Observacao.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Observacao.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Observacao.Location = New System.Drawing.Point(90, 177)
        Me.txt_Observacao.MaxLength = 30
        Me.txt_Observacao.Name = "txt_Observacao"
        Me.txt_Observacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Observacao.Size = New System.Drawing.Size(264, 21)
        Me.txt_Observacao.TabIndex = 13
        Me.txt_Observacao.Text = "Obs"
        '
        'cmd_Pacientes
        '
        Me.cmd_Pacientes.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Pacientes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Pacientes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Pacientes.Image = CType(resources.GetObject("cmd_Pacientes.Image"), System.Drawing.Image)
        Me.cmd_Pacientes.Location = New System.Drawing.Point(334, 77)
        Me.cmd_Pacientes.Name = "cmd_Pacientes"
        Me.cmd_Pacientes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Pacientes.Size = New System.Drawing.Size(25, 25)
        Me.cmd_Pacientes.TabIndex = 6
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
        Me.cmd_Cancelar.Location = New System.Drawing.Point(196, 220)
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
        Me.cmd_Salvar.Location = New System.Drawing.Point(92, 220)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Salvar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Salvar.TabIndex = 11
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Salvar.UseVisualStyleBackColor = False
        '
        'cbo_Convenios
        '
        Me.cbo_Convenios.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Convenios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_Convenios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Convenios.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Convenios.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Convenios.Location = New System.Drawing.Point(181, 130)
        Me.cbo_Convenios.Name = "cbo_Convenios"
        Me.cbo_Convenios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Convenios.Size = New System.Drawing.Size(176, 23)
        Me.cbo_Convenios.TabIndex = 10
        '
        'txt_Telefone
        '
        Me.txt_Telefone.AcceptsReturn = True
        Me.txt_Telefone.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Telefone.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Telefone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Telefone.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Telefone.Location = New System.Drawing.Point(8, 130)
        Me.txt_Telefone.MaxLength = 20
        Me.txt_Telefone.Name = "txt_Telefone"
        Me.txt_Telefone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Telefone.Size = New System.Drawing.Size(163, 21)
        Me.txt_Telefone.TabIndex = 9
        Me.txt_Telefone.Text = "XXXXXXXXXXXXXXXXXXXX"
        '
        'txt_Paciente
        '
        Me.txt_Paciente.AcceptsReturn = True
        Me.txt_Paciente.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Paciente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Paciente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Paciente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Paciente.Location = New System.Drawing.Point(8, 79)
        Me.txt_Paciente.MaxLength = 40
        Me.txt_Paciente.Name = "txt_Paciente"
        Me.txt_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Paciente.Size = New System.Drawing.Size(326, 21)
        Me.txt_Paciente.TabIndex = 5
        Me.txt_Paciente.Text = "XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'cbo_Tipo
        '
        Me.cbo_Tipo.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Tipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_Tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Tipo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Tipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Tipo.Location = New System.Drawing.Point(253, 30)
        Me.cbo_Tipo.Name = "cbo_Tipo"
        Me.cbo_Tipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Tipo.Size = New System.Drawing.Size(105, 23)
        Me.cbo_Tipo.TabIndex = 3
        '
        'lbl_Observacao
        '
        Me.lbl_Observacao.AutoSize = True
        Me.lbl_Observacao.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Observacao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Observacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Observacao.Location = New System.Drawing.Point(12, 180)
        Me.lbl_Observacao.Name = "lbl_Observacao"
        Me.lbl_Observacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Observacao.Size = New System.Drawing.Size(68, 13)
        Me.lbl_Observacao.TabIndex = 14
        Me.lbl_Observacao.Text = "Observação:"
        '
        'lbl_Convenio
        '
        Me.lbl_Convenio.AutoSize = True
        Me.lbl_Convenio.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Convenio.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Convenio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Convenio.Location = New System.Drawing.Point(181, 113)
        Me.lbl_Convenio.Name = "lbl_Convenio"
        Me.lbl_Convenio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Convenio.Size = New System.Drawing.Size(87, 13)
        Me.lbl_Convenio.TabIndex = 8
        Me.lbl_Convenio.Text = "Convênio/Plano:"
        '
        'lbl_Telefone
        '
        Me.lbl_Telefone.AutoSize = True
        Me.lbl_Telefone.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Telefone.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Telefone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Telefone.Location = New System.Drawing.Point(8, 113)
        Me.lbl_Telefone.Name = "lbl_Telefone"
        Me.lbl_Telefone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Telefone.Size = New System.Drawing.Size(52, 13)
        Me.lbl_Telefone.TabIndex = 7
        Me.lbl_Telefone.Text = "Telefone:"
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
        Me.lbl_Paciente.TabIndex = 4
        Me.lbl_Paciente.Text = "Paciente:"
        '
        'lbl_Tipo
        '
        Me.lbl_Tipo.AutoSize = True
        Me.lbl_Tipo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Tipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Tipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Tipo.Location = New System.Drawing.Point(253, 14)
        Me.lbl_Tipo.Name = "lbl_Tipo"
        Me.lbl_Tipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Tipo.Size = New System.Drawing.Size(31, 13)
        Me.lbl_Tipo.TabIndex = 1
        Me.lbl_Tipo.Text = "Tipo:"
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
        'txt_Data
        '
        Me.txt_Data.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_Data.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Data.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_Data.Location = New System.Drawing.Point(8, 31)
        Me.txt_Data.Name = "txt_Data"
        Me.txt_Data.Size = New System.Drawing.Size(91, 21)
        Me.txt_Data.TabIndex = 15
        '
        'frm_CadEspera
        '
        Me.AcceptButton = Me.cmd_Salvar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(365, 264)
        Me.Controls.Add(Me.txt_Data)
        Me.Controls.Add(Me.txt_Observacao)
        Me.Controls.Add(Me.cmd_Pacientes)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Controls.Add(Me.cmd_Salvar)
        Me.Controls.Add(Me.cbo_Convenios)
        Me.Controls.Add(Me.txt_Telefone)
        Me.Controls.Add(Me.txt_Paciente)
        Me.Controls.Add(Me.cbo_Tipo)
        Me.Controls.Add(Me.lbl_Observacao)
        Me.Controls.Add(Me.lbl_Convenio)
        Me.Controls.Add(Me.lbl_Telefone)
        Me.Controls.Add(Me.lbl_Paciente)
        Me.Controls.Add(Me.lbl_Tipo)
        Me.Controls.Add(Me.lbl_Data)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "frm_CadEspera"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro de Espera"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txt_Data As System.Windows.Forms.DateTimePicker
#End Region
End Class
