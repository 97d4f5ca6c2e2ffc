<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ImpAgenda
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
	'Required by the Windows Form Designer
    Private components As ComponentModel.IContainer
    Public ToolTip1 As ToolTip
    Public WithEvents chk_EspacamentoDuplo As CheckBox
    Public WithEvents chk_HorarioVago As CheckBox
    Public WithEvents chk_Resumida As CheckBox
    Public WithEvents chk_AgSecretaria As CheckBox
    Public WithEvents fra_AgSecretaria As GroupBox
    Public WithEvents chk_AgEsperas As CheckBox
    Public WithEvents cbo_MEDICO As ComboBox
    Public WithEvents chk_AgConsultas As CheckBox
    Public WithEvents chk_AgCompromissos As CheckBox
    Public WithEvents chk_AgRecados As CheckBox
    Public WithEvents Frame1 As GroupBox
    Public WithEvents lbl_Medico As Label
    Public WithEvents fra_AgMedicas As GroupBox
    Public WithEvents fra_DataAgenda As GroupBox
    Public WithEvents cmd_Imprimir As Button
    Public WithEvents cmd_Cancelar As Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ImpAgenda))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chk_EspacamentoDuplo = New System.Windows.Forms.CheckBox()
        Me.chk_HorarioVago = New System.Windows.Forms.CheckBox()
        Me.chk_Resumida = New System.Windows.Forms.CheckBox()
        Me.fra_AgSecretaria = New System.Windows.Forms.GroupBox()
        Me.chk_AgSecretaria = New System.Windows.Forms.CheckBox()
        Me.fra_AgMedicas = New System.Windows.Forms.GroupBox()
        Me.chk_AgEsperas = New System.Windows.Forms.CheckBox()
        Me.cbo_MEDICO = New System.Windows.Forms.ComboBox()
        Me.chk_AgConsultas = New System.Windows.Forms.CheckBox()
        Me.chk_AgCompromissos = New System.Windows.Forms.CheckBox()
        Me.chk_AgRecados = New System.Windows.Forms.CheckBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Medico = New System.Windows.Forms.Label()
        Me.fra_DataAgenda = New System.Windows.Forms.GroupBox()
        Me.cal_DataAgenda = New System.Windows.Forms.MonthCalendar()
        Me.cmd_Imprimir = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.fra_AgSecretaria.SuspendLayout()
        Me.fra_AgMedicas.SuspendLayout()
        Me.fra_DataAgenda.SuspendLayout()
        Me.SuspendLayout()
        '
        'chk_EspacamentoDuplo
        '
        Me.chk_EspacamentoDuplo.AutoSize = True
        Me.chk_EspacamentoDuplo.BackColor = System.Drawing.SystemColors.Control
        Me.chk_EspacamentoDuplo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_EspacamentoDuplo.Enabled = False
        Me.chk_EspacamentoDuplo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_EspacamentoDuplo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_EspacamentoDuplo.Location = New System.Drawing.Point(120, 124)
        Me.chk_EspacamentoDuplo.Name = "chk_EspacamentoDuplo"
        Me.chk_EspacamentoDuplo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_EspacamentoDuplo.Size = New System.Drawing.Size(121, 18)
        Me.chk_EspacamentoDuplo.TabIndex = 6
        Me.chk_EspacamentoDuplo.Text = "Espaçamento Duplo"
        Me.chk_EspacamentoDuplo.UseVisualStyleBackColor = False
        '
        'chk_HorarioVago
        '
        Me.chk_HorarioVago.AutoSize = True
        Me.chk_HorarioVago.BackColor = System.Drawing.SystemColors.Control
        Me.chk_HorarioVago.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_HorarioVago.Enabled = False
        Me.chk_HorarioVago.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_HorarioVago.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_HorarioVago.Location = New System.Drawing.Point(120, 107)
        Me.chk_HorarioVago.Name = "chk_HorarioVago"
        Me.chk_HorarioVago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_HorarioVago.Size = New System.Drawing.Size(89, 18)
        Me.chk_HorarioVago.TabIndex = 5
        Me.chk_HorarioVago.Text = "Horário Vago"
        Me.chk_HorarioVago.UseVisualStyleBackColor = False
        '
        'chk_Resumida
        '
        Me.chk_Resumida.AutoSize = True
        Me.chk_Resumida.BackColor = System.Drawing.SystemColors.Control
        Me.chk_Resumida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Resumida.Enabled = False
        Me.chk_Resumida.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Resumida.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_Resumida.Location = New System.Drawing.Point(120, 90)
        Me.chk_Resumida.Name = "chk_Resumida"
        Me.chk_Resumida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Resumida.Size = New System.Drawing.Size(73, 18)
        Me.chk_Resumida.TabIndex = 4
        Me.chk_Resumida.Text = "Resumida"
        Me.chk_Resumida.UseVisualStyleBackColor = False
        '
        'fra_AgSecretaria
        '
        Me.fra_AgSecretaria.BackColor = System.Drawing.SystemColors.Control
        Me.fra_AgSecretaria.Controls.Add(Me.chk_AgSecretaria)
        Me.fra_AgSecretaria.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_AgSecretaria.Location = New System.Drawing.Point(5, 246)
        Me.fra_AgSecretaria.Name = "fra_AgSecretaria"
        Me.fra_AgSecretaria.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_AgSecretaria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_AgSecretaria.Size = New System.Drawing.Size(270, 43)
        Me.fra_AgSecretaria.TabIndex = 10
        Me.fra_AgSecretaria.TabStop = False
        Me.fra_AgSecretaria.Text = "Agenda das Secretárias:"
        '
        'chk_AgSecretaria
        '
        Me.chk_AgSecretaria.AutoSize = True
        Me.chk_AgSecretaria.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AgSecretaria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_AgSecretaria.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AgSecretaria.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_AgSecretaria.Location = New System.Drawing.Point(16, 15)
        Me.chk_AgSecretaria.Name = "chk_AgSecretaria"
        Me.chk_AgSecretaria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_AgSecretaria.Size = New System.Drawing.Size(166, 19)
        Me.chk_AgSecretaria.TabIndex = 10
        Me.chk_AgSecretaria.Text = "Recados/Compromissos"
        Me.chk_AgSecretaria.UseVisualStyleBackColor = False
        '
        'fra_AgMedicas
        '
        Me.fra_AgMedicas.BackColor = System.Drawing.SystemColors.Control
        Me.fra_AgMedicas.Controls.Add(Me.chk_AgEsperas)
        Me.fra_AgMedicas.Controls.Add(Me.cbo_MEDICO)
        Me.fra_AgMedicas.Controls.Add(Me.chk_AgConsultas)
        Me.fra_AgMedicas.Controls.Add(Me.chk_AgCompromissos)
        Me.fra_AgMedicas.Controls.Add(Me.chk_AgRecados)
        Me.fra_AgMedicas.Controls.Add(Me.Frame1)
        Me.fra_AgMedicas.Controls.Add(Me.lbl_Medico)
        Me.fra_AgMedicas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_AgMedicas.Location = New System.Drawing.Point(5, 12)
        Me.fra_AgMedicas.Name = "fra_AgMedicas"
        Me.fra_AgMedicas.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_AgMedicas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_AgMedicas.Size = New System.Drawing.Size(270, 231)
        Me.fra_AgMedicas.TabIndex = 0
        Me.fra_AgMedicas.TabStop = False
        Me.fra_AgMedicas.Text = "Agendas Médicas/Profissionais:"
        '
        'chk_AgEsperas
        '
        Me.chk_AgEsperas.AutoSize = True
        Me.chk_AgEsperas.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AgEsperas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_AgEsperas.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AgEsperas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_AgEsperas.Location = New System.Drawing.Point(16, 149)
        Me.chk_AgEsperas.Name = "chk_AgEsperas"
        Me.chk_AgEsperas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_AgEsperas.Size = New System.Drawing.Size(73, 19)
        Me.chk_AgEsperas.TabIndex = 7
        Me.chk_AgEsperas.Text = "Esperas"
        Me.chk_AgEsperas.UseVisualStyleBackColor = False
        '
        'cbo_MEDICO
        '
        Me.cbo_MEDICO.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_MEDICO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_MEDICO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_MEDICO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_MEDICO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_MEDICO.Location = New System.Drawing.Point(16, 36)
        Me.cbo_MEDICO.Name = "cbo_MEDICO"
        Me.cbo_MEDICO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_MEDICO.Size = New System.Drawing.Size(129, 23)
        Me.cbo_MEDICO.TabIndex = 2
        '
        'chk_AgConsultas
        '
        Me.chk_AgConsultas.AutoSize = True
        Me.chk_AgConsultas.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AgConsultas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_AgConsultas.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AgConsultas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_AgConsultas.Location = New System.Drawing.Point(18, 95)
        Me.chk_AgConsultas.Name = "chk_AgConsultas"
        Me.chk_AgConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_AgConsultas.Size = New System.Drawing.Size(83, 19)
        Me.chk_AgConsultas.TabIndex = 3
        Me.chk_AgConsultas.Text = "Consultas"
        Me.chk_AgConsultas.UseVisualStyleBackColor = False
        '
        'chk_AgCompromissos
        '
        Me.chk_AgCompromissos.AutoSize = True
        Me.chk_AgCompromissos.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AgCompromissos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_AgCompromissos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AgCompromissos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_AgCompromissos.Location = New System.Drawing.Point(16, 172)
        Me.chk_AgCompromissos.Name = "chk_AgCompromissos"
        Me.chk_AgCompromissos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_AgCompromissos.Size = New System.Drawing.Size(113, 19)
        Me.chk_AgCompromissos.TabIndex = 8
        Me.chk_AgCompromissos.Text = "Compromissos"
        Me.chk_AgCompromissos.UseVisualStyleBackColor = False
        '
        'chk_AgRecados
        '
        Me.chk_AgRecados.AutoSize = True
        Me.chk_AgRecados.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AgRecados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_AgRecados.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AgRecados.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_AgRecados.Location = New System.Drawing.Point(16, 196)
        Me.chk_AgRecados.Name = "chk_AgRecados"
        Me.chk_AgRecados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_AgRecados.Size = New System.Drawing.Size(76, 19)
        Me.chk_AgRecados.TabIndex = 9
        Me.chk_AgRecados.Text = "Recados"
        Me.chk_AgRecados.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(9, 65)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(252, 69)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        '
        'lbl_Medico
        '
        Me.lbl_Medico.AutoSize = True
        Me.lbl_Medico.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Medico.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Medico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Medico.Location = New System.Drawing.Point(16, 21)
        Me.lbl_Medico.Name = "lbl_Medico"
        Me.lbl_Medico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Medico.Size = New System.Drawing.Size(116, 13)
        Me.lbl_Medico.TabIndex = 1
        Me.lbl_Medico.Text = "Médico ou Profissional:"
        '
        'fra_DataAgenda
        '
        Me.fra_DataAgenda.BackColor = System.Drawing.SystemColors.Control
        Me.fra_DataAgenda.Controls.Add(Me.cal_DataAgenda)
        Me.fra_DataAgenda.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_DataAgenda.Location = New System.Drawing.Point(283, 12)
        Me.fra_DataAgenda.Name = "fra_DataAgenda"
        Me.fra_DataAgenda.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_DataAgenda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_DataAgenda.Size = New System.Drawing.Size(188, 278)
        Me.fra_DataAgenda.TabIndex = 11
        Me.fra_DataAgenda.TabStop = False
        Me.fra_DataAgenda.Text = "Data:"
        '
        'cal_DataAgenda
        '
        Me.cal_DataAgenda.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cal_DataAgenda.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cal_DataAgenda.Location = New System.Drawing.Point(11, 53)
        Me.cal_DataAgenda.Margin = New System.Windows.Forms.Padding(1)
        Me.cal_DataAgenda.MaxSelectionCount = 1
        Me.cal_DataAgenda.MinDate = New Date(1950, 1, 1, 0, 0, 0, 0)
        Me.cal_DataAgenda.Name = "cal_DataAgenda"
        Me.cal_DataAgenda.TabIndex = 11
        '
        'cmd_Imprimir
        '
        Me.cmd_Imprimir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Imprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Imprimir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Imprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Imprimir.Location = New System.Drawing.Point(161, 306)
        Me.cmd_Imprimir.Name = "cmd_Imprimir"
        Me.cmd_Imprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Imprimir.Size = New System.Drawing.Size(65, 22)
        Me.cmd_Imprimir.TabIndex = 12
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
        Me.cmd_Cancelar.Location = New System.Drawing.Point(253, 306)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(65, 22)
        Me.cmd_Cancelar.TabIndex = 13
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'frm_ImpAgenda
        '
        Me.AcceptButton = Me.cmd_Imprimir
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(478, 340)
        Me.Controls.Add(Me.chk_EspacamentoDuplo)
        Me.Controls.Add(Me.chk_HorarioVago)
        Me.Controls.Add(Me.chk_Resumida)
        Me.Controls.Add(Me.fra_AgSecretaria)
        Me.Controls.Add(Me.fra_AgMedicas)
        Me.Controls.Add(Me.fra_DataAgenda)
        Me.Controls.Add(Me.cmd_Imprimir)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ImpAgenda"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Impressão de Agendas"
        Me.fra_AgSecretaria.ResumeLayout(False)
        Me.fra_AgSecretaria.PerformLayout()
        Me.fra_AgMedicas.ResumeLayout(False)
        Me.fra_AgMedicas.PerformLayout()
        Me.fra_DataAgenda.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cal_DataAgenda As MonthCalendar
#End Region
End Class
