<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ImpLaudo
#Region "Código gerado pelo Windows Form Designer "
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = My.Forms.frmMDI_Sistema
        My.Forms.frmMDI_Sistema.Show()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents cmd_Indicacao As System.Windows.Forms.Button
    Public WithEvents txt_TEXTOO As System.Windows.Forms.TextBox
    Public WithEvents txt_NOMPAC As System.Windows.Forms.TextBox
    Public WithEvents cmd_Paciente As System.Windows.Forms.Button
    Public WithEvents cbo_MEDICO As System.Windows.Forms.ComboBox
    Public WithEvents txt_NOMMED As System.Windows.Forms.TextBox
    Public WithEvents txt_TITLAU As System.Windows.Forms.TextBox
    Public WithEvents cmd_Laudos As System.Windows.Forms.Button
    Public WithEvents lbl_QuantidadeVias As System.Windows.Forms.Label
    Public WithEvents lbl_Texto As System.Windows.Forms.Label
    Public WithEvents lbl_Paciente As System.Windows.Forms.Label
    Public WithEvents lbl_Medico As System.Windows.Forms.Label
    Public WithEvents lbl_Data As System.Windows.Forms.Label
    Public WithEvents lbl_AC As System.Windows.Forms.Label
    Public WithEvents lbl_Titulo As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ImpLaudo))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbo_MEDICO = New System.Windows.Forms.ComboBox()
        Me.cmd_Indicacao = New System.Windows.Forms.Button()
        Me.txt_TEXTOO = New System.Windows.Forms.TextBox()
        Me.txt_NOMPAC = New System.Windows.Forms.TextBox()
        Me.cmd_Paciente = New System.Windows.Forms.Button()
        Me.txt_NOMMED = New System.Windows.Forms.TextBox()
        Me.txt_TITLAU = New System.Windows.Forms.TextBox()
        Me.cmd_Laudos = New System.Windows.Forms.Button()
        Me.lbl_QuantidadeVias = New System.Windows.Forms.Label()
        Me.lbl_Texto = New System.Windows.Forms.Label()
        Me.lbl_Paciente = New System.Windows.Forms.Label()
        Me.lbl_Medico = New System.Windows.Forms.Label()
        Me.lbl_Data = New System.Windows.Forms.Label()
        Me.lbl_AC = New System.Windows.Forms.Label()
        Me.lbl_Titulo = New System.Windows.Forms.Label()
        Me.txt_DATCON = New System.Windows.Forms.DateTimePicker()
        Me.Cbo_Vias = New System.Windows.Forms.ComboBox()
        Me.cmd_VerificarOrtografia = New System.Windows.Forms.Button()
        Me.cmd_EnvioWhatsAppSMS = New System.Windows.Forms.Button()
        Me.cmd_EnvioEmail = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.cmd_Imprimir = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cbo_MEDICO
        '
        Me.cbo_MEDICO.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_MEDICO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_MEDICO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_MEDICO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_MEDICO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_MEDICO.Location = New System.Drawing.Point(528, 14)
        Me.cbo_MEDICO.Name = "cbo_MEDICO"
        Me.cbo_MEDICO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_MEDICO.Size = New System.Drawing.Size(129, 23)
        Me.cbo_MEDICO.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cbo_MEDICO, "Escolha o médico ")
        '
        'cmd_Indicacao
        '
        Me.cmd_Indicacao.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Indicacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Indicacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Indicacao.Image = CType(resources.GetObject("cmd_Indicacao.Image"), System.Drawing.Image)
        Me.cmd_Indicacao.Location = New System.Drawing.Point(391, 47)
        Me.cmd_Indicacao.Name = "cmd_Indicacao"
        Me.cmd_Indicacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Indicacao.Size = New System.Drawing.Size(25, 22)
        Me.cmd_Indicacao.TabIndex = 6
        Me.cmd_Indicacao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Indicacao.UseVisualStyleBackColor = False
        '
        'txt_TEXTOO
        '
        Me.txt_TEXTOO.AcceptsReturn = True
        Me.txt_TEXTOO.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TEXTOO.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TEXTOO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TEXTOO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TEXTOO.Location = New System.Drawing.Point(8, 163)
        Me.txt_TEXTOO.MaxLength = 0
        Me.txt_TEXTOO.Multiline = True
        Me.txt_TEXTOO.Name = "txt_TEXTOO"
        Me.txt_TEXTOO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TEXTOO.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_TEXTOO.Size = New System.Drawing.Size(651, 212)
        Me.txt_TEXTOO.TabIndex = 13
        Me.txt_TEXTOO.Text = "TEX"
        '
        'txt_NOMPAC
        '
        Me.txt_NOMPAC.AcceptsReturn = True
        Me.txt_NOMPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMPAC.Location = New System.Drawing.Point(63, 84)
        Me.txt_NOMPAC.MaxLength = 40
        Me.txt_NOMPAC.Name = "txt_NOMPAC"
        Me.txt_NOMPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMPAC.Size = New System.Drawing.Size(326, 21)
        Me.txt_NOMPAC.TabIndex = 7
        Me.txt_NOMPAC.Text = "NOMPAC"
        '
        'cmd_Paciente
        '
        Me.cmd_Paciente.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Paciente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Paciente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Paciente.Image = CType(resources.GetObject("cmd_Paciente.Image"), System.Drawing.Image)
        Me.cmd_Paciente.Location = New System.Drawing.Point(391, 83)
        Me.cmd_Paciente.Name = "cmd_Paciente"
        Me.cmd_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Paciente.Size = New System.Drawing.Size(25, 22)
        Me.cmd_Paciente.TabIndex = 8
        Me.cmd_Paciente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Paciente.UseVisualStyleBackColor = False
        '
        'txt_NOMMED
        '
        Me.txt_NOMMED.AcceptsReturn = True
        Me.txt_NOMMED.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMMED.Location = New System.Drawing.Point(63, 48)
        Me.txt_NOMMED.MaxLength = 45
        Me.txt_NOMMED.Name = "txt_NOMMED"
        Me.txt_NOMMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMMED.Size = New System.Drawing.Size(326, 21)
        Me.txt_NOMMED.TabIndex = 5
        Me.txt_NOMMED.Text = "NOMMED"
        '
        'txt_TITLAU
        '
        Me.txt_TITLAU.AcceptsReturn = True
        Me.txt_TITLAU.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TITLAU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TITLAU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TITLAU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TITLAU.Location = New System.Drawing.Point(172, 135)
        Me.txt_TITLAU.MaxLength = 40
        Me.txt_TITLAU.Name = "txt_TITLAU"
        Me.txt_TITLAU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TITLAU.Size = New System.Drawing.Size(326, 21)
        Me.txt_TITLAU.TabIndex = 11
        Me.txt_TITLAU.Text = "TITLAU"
        '
        'cmd_Laudos
        '
        Me.cmd_Laudos.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Laudos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Laudos.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Laudos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Laudos.Location = New System.Drawing.Point(528, 84)
        Me.cmd_Laudos.Name = "cmd_Laudos"
        Me.cmd_Laudos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Laudos.Size = New System.Drawing.Size(129, 22)
        Me.cmd_Laudos.TabIndex = 9
        Me.cmd_Laudos.Text = "&Laudos [F10]"
        Me.cmd_Laudos.UseVisualStyleBackColor = False
        '
        'lbl_QuantidadeVias
        '
        Me.lbl_QuantidadeVias.AutoSize = True
        Me.lbl_QuantidadeVias.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_QuantidadeVias.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_QuantidadeVias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_QuantidadeVias.Location = New System.Drawing.Point(444, 389)
        Me.lbl_QuantidadeVias.Name = "lbl_QuantidadeVias"
        Me.lbl_QuantidadeVias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_QuantidadeVias.Size = New System.Drawing.Size(103, 13)
        Me.lbl_QuantidadeVias.TabIndex = 15
        Me.lbl_QuantidadeVias.Text = "Quantidade de Vias:"
        '
        'lbl_Texto
        '
        Me.lbl_Texto.AutoSize = True
        Me.lbl_Texto.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Texto.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Texto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Texto.Location = New System.Drawing.Point(8, 146)
        Me.lbl_Texto.Name = "lbl_Texto"
        Me.lbl_Texto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Texto.Size = New System.Drawing.Size(37, 13)
        Me.lbl_Texto.TabIndex = 12
        Me.lbl_Texto.Text = "Texto:"
        '
        'lbl_Paciente
        '
        Me.lbl_Paciente.AutoSize = True
        Me.lbl_Paciente.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Paciente.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Paciente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Paciente.Location = New System.Drawing.Point(8, 85)
        Me.lbl_Paciente.Name = "lbl_Paciente"
        Me.lbl_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Paciente.Size = New System.Drawing.Size(52, 13)
        Me.lbl_Paciente.TabIndex = 6
        Me.lbl_Paciente.Text = "Paciente:"
        '
        'lbl_Medico
        '
        Me.lbl_Medico.AutoSize = True
        Me.lbl_Medico.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Medico.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Medico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Medico.Location = New System.Drawing.Point(406, 19)
        Me.lbl_Medico.Name = "lbl_Medico"
        Me.lbl_Medico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Medico.Size = New System.Drawing.Size(116, 13)
        Me.lbl_Medico.TabIndex = 2
        Me.lbl_Medico.Text = "Médico ou Profissional:"
        '
        'lbl_Data
        '
        Me.lbl_Data.AutoSize = True
        Me.lbl_Data.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Data.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Data.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Data.Location = New System.Drawing.Point(8, 19)
        Me.lbl_Data.Name = "lbl_Data"
        Me.lbl_Data.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Data.Size = New System.Drawing.Size(33, 13)
        Me.lbl_Data.TabIndex = 0
        Me.lbl_Data.Text = "Data:"
        '
        'lbl_AC
        '
        Me.lbl_AC.AutoSize = True
        Me.lbl_AC.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_AC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_AC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_AC.Location = New System.Drawing.Point(8, 49)
        Me.lbl_AC.Name = "lbl_AC"
        Me.lbl_AC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_AC.Size = New System.Drawing.Size(44, 13)
        Me.lbl_AC.TabIndex = 4
        Me.lbl_AC.Text = "A/C de:"
        '
        'lbl_Titulo
        '
        Me.lbl_Titulo.AutoSize = True
        Me.lbl_Titulo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Titulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Titulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Titulo.Location = New System.Drawing.Point(252, 117)
        Me.lbl_Titulo.Name = "lbl_Titulo"
        Me.lbl_Titulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Titulo.Size = New System.Drawing.Size(168, 13)
        Me.lbl_Titulo.TabIndex = 10
        Me.lbl_Titulo.Text = "Título do Laudo/Relatório Médico"
        '
        'txt_DATCON
        '
        Me.txt_DATCON.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_DATCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DATCON.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txt_DATCON.Location = New System.Drawing.Point(63, 16)
        Me.txt_DATCON.Name = "txt_DATCON"
        Me.txt_DATCON.Size = New System.Drawing.Size(91, 21)
        Me.txt_DATCON.TabIndex = 1
        '
        'Cbo_Vias
        '
        Me.Cbo_Vias.FormattingEnabled = True
        Me.Cbo_Vias.Location = New System.Drawing.Point(553, 386)
        Me.Cbo_Vias.Name = "Cbo_Vias"
        Me.Cbo_Vias.Size = New System.Drawing.Size(53, 21)
        Me.Cbo_Vias.TabIndex = 16
        '
        'cmd_VerificarOrtografia
        '
        Me.cmd_VerificarOrtografia.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_VerificarOrtografia.Location = New System.Drawing.Point(255, 383)
        Me.cmd_VerificarOrtografia.Name = "cmd_VerificarOrtografia"
        Me.cmd_VerificarOrtografia.Size = New System.Drawing.Size(157, 22)
        Me.cmd_VerificarOrtografia.TabIndex = 14
        Me.cmd_VerificarOrtografia.Text = "Verificar Ortografia"
        Me.cmd_VerificarOrtografia.UseVisualStyleBackColor = True
        '
        'cmd_EnvioWhatsAppSMS
        '
        Me.cmd_EnvioWhatsAppSMS.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_EnvioWhatsAppSMS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_EnvioWhatsAppSMS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_EnvioWhatsAppSMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_EnvioWhatsAppSMS.Location = New System.Drawing.Point(335, 416)
        Me.cmd_EnvioWhatsAppSMS.Name = "cmd_EnvioWhatsAppSMS"
        Me.cmd_EnvioWhatsAppSMS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_EnvioWhatsAppSMS.Size = New System.Drawing.Size(72, 22)
        Me.cmd_EnvioWhatsAppSMS.TabIndex = 19
        Me.cmd_EnvioWhatsAppSMS.Text = "WhatsApp"
        Me.cmd_EnvioWhatsAppSMS.UseVisualStyleBackColor = False
        '
        'cmd_EnvioEmail
        '
        Me.cmd_EnvioEmail.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_EnvioEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_EnvioEmail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_EnvioEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_EnvioEmail.Location = New System.Drawing.Point(260, 416)
        Me.cmd_EnvioEmail.Name = "cmd_EnvioEmail"
        Me.cmd_EnvioEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_EnvioEmail.Size = New System.Drawing.Size(72, 22)
        Me.cmd_EnvioEmail.TabIndex = 18
        Me.cmd_EnvioEmail.Text = "e-mail"
        Me.cmd_EnvioEmail.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(411, 416)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(72, 22)
        Me.cmd_Cancelar.TabIndex = 20
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'cmd_Imprimir
        '
        Me.cmd_Imprimir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Imprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Imprimir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Imprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Imprimir.Location = New System.Drawing.Point(184, 416)
        Me.cmd_Imprimir.Name = "cmd_Imprimir"
        Me.cmd_Imprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Imprimir.Size = New System.Drawing.Size(72, 22)
        Me.cmd_Imprimir.TabIndex = 17
        Me.cmd_Imprimir.Text = "&Imprimir"
        Me.cmd_Imprimir.UseVisualStyleBackColor = False
        '
        'frm_ImpLaudo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(668, 451)
        Me.Controls.Add(Me.cmd_EnvioWhatsAppSMS)
        Me.Controls.Add(Me.cmd_EnvioEmail)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Controls.Add(Me.cmd_Imprimir)
        Me.Controls.Add(Me.cmd_VerificarOrtografia)
        Me.Controls.Add(Me.Cbo_Vias)
        Me.Controls.Add(Me.txt_DATCON)
        Me.Controls.Add(Me.cmd_Indicacao)
        Me.Controls.Add(Me.txt_TEXTOO)
        Me.Controls.Add(Me.txt_NOMPAC)
        Me.Controls.Add(Me.cmd_Paciente)
        Me.Controls.Add(Me.cbo_MEDICO)
        Me.Controls.Add(Me.txt_NOMMED)
        Me.Controls.Add(Me.txt_TITLAU)
        Me.Controls.Add(Me.cmd_Laudos)
        Me.Controls.Add(Me.lbl_QuantidadeVias)
        Me.Controls.Add(Me.lbl_Texto)
        Me.Controls.Add(Me.lbl_Paciente)
        Me.Controls.Add(Me.lbl_Medico)
        Me.Controls.Add(Me.lbl_Data)
        Me.Controls.Add(Me.lbl_AC)
        Me.Controls.Add(Me.lbl_Titulo)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.Name = "frm_ImpLaudo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Impressão de Laudo / Relatório Médico"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txt_DATCON As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cbo_Vias As System.Windows.Forms.ComboBox
    Friend WithEvents cmd_VerificarOrtografia As System.Windows.Forms.Button
    Public WithEvents cmd_EnvioWhatsAppSMS As System.Windows.Forms.Button
    Public WithEvents cmd_EnvioEmail As System.Windows.Forms.Button
    Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
    Public WithEvents cmd_Imprimir As System.Windows.Forms.Button
#End Region
End Class
