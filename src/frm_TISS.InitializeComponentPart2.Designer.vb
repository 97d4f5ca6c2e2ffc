Partial Class frm_TISS
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TISS))
        Me.cbo_NUMPROH2.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMPROH2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_NUMPROH2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMPROH2.Enabled = False
        Me.cbo_NUMPROH2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMPROH2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMPROH2.Location = New System.Drawing.Point(117, 72)
        Me.cbo_NUMPROH2.Name = "cbo_NUMPROH2"
        Me.cbo_NUMPROH2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMPROH2.Size = New System.Drawing.Size(381, 23)
        Me.cbo_NUMPROH2.TabIndex = 47
        '
        'cbo_NUMPROH1
        '
        Me.cbo_NUMPROH1.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMPROH1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_NUMPROH1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMPROH1.Enabled = False
        Me.cbo_NUMPROH1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMPROH1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMPROH1.Location = New System.Drawing.Point(117, 48)
        Me.cbo_NUMPROH1.Name = "cbo_NUMPROH1"
        Me.cbo_NUMPROH1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMPROH1.Size = New System.Drawing.Size(381, 23)
        Me.cbo_NUMPROH1.TabIndex = 41
        '
        'cbo_NUMPROH0
        '
        Me.cbo_NUMPROH0.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMPROH0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_NUMPROH0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMPROH0.Enabled = False
        Me.cbo_NUMPROH0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMPROH0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMPROH0.Location = New System.Drawing.Point(117, 23)
        Me.cbo_NUMPROH0.Name = "cbo_NUMPROH0"
        Me.cbo_NUMPROH0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMPROH0.Size = New System.Drawing.Size(381, 23)
        Me.cbo_NUMPROH0.TabIndex = 35
        '
        'lbl_Tecnica
        '
        Me.lbl_Tecnica.AutoSize = True
        Me.lbl_Tecnica.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Tecnica.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Tecnica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Tecnica.Location = New System.Drawing.Point(537, 9)
        Me.lbl_Tecnica.Name = "lbl_Tecnica"
        Me.lbl_Tecnica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Tecnica.Size = New System.Drawing.Size(46, 13)
        Me.lbl_Tecnica.TabIndex = 32
        Me.lbl_Tecnica.Text = "Técnica"
        '
        'lbl_Via
        '
        Me.lbl_Via.AutoSize = True
        Me.lbl_Via.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Via.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Via.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Via.Location = New System.Drawing.Point(501, 10)
        Me.lbl_Via.Name = "lbl_Via"
        Me.lbl_Via.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Via.Size = New System.Drawing.Size(22, 13)
        Me.lbl_Via.TabIndex = 31
        Me.lbl_Via.Text = "Via"
        '
        'lbl_TotalParticipantes
        '
        Me.lbl_TotalParticipantes.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TotalParticipantes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TotalParticipantes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_TotalParticipantes.Location = New System.Drawing.Point(295, 135)
        Me.lbl_TotalParticipantes.Name = "lbl_TotalParticipantes"
        Me.lbl_TotalParticipantes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_TotalParticipantes.Size = New System.Drawing.Size(278, 14)
        Me.lbl_TotalParticipantes.TabIndex = 54
        Me.lbl_TotalParticipantes.Text = "Total de Referência para os Participantes:"
        Me.lbl_TotalParticipantes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_TotalHonorarios
        '
        Me.lbl_TotalHonorarios.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TotalHonorarios.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TotalHonorarios.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_TotalHonorarios.Location = New System.Drawing.Point(523, 107)
        Me.lbl_TotalHonorarios.Name = "lbl_TotalHonorarios"
        Me.lbl_TotalHonorarios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_TotalHonorarios.Size = New System.Drawing.Size(62, 14)
        Me.lbl_TotalHonorarios.TabIndex = 52
        Me.lbl_TotalHonorarios.Text = "Total:"
        Me.lbl_TotalHonorarios.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Pro_Descricao
        '
        Me.lbl_Pro_Descricao.AutoSize = True
        Me.lbl_Pro_Descricao.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Pro_Descricao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Pro_Descricao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Pro_Descricao.Location = New System.Drawing.Point(124, 10)
        Me.lbl_Pro_Descricao.Name = "lbl_Pro_Descricao"
        Me.lbl_Pro_Descricao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Pro_Descricao.Size = New System.Drawing.Size(55, 13)
        Me.lbl_Pro_Descricao.TabIndex = 30
        Me.lbl_Pro_Descricao.Text = "Descrição"
        '
        'lbl_Pro_Tipo
        '
        Me.lbl_Pro_Tipo.AutoSize = True
        Me.lbl_Pro_Tipo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Pro_Tipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Pro_Tipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Pro_Tipo.Location = New System.Drawing.Point(10, 10)
        Me.lbl_Pro_Tipo.Name = "lbl_Pro_Tipo"
        Me.lbl_Pro_Tipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Pro_Tipo.Size = New System.Drawing.Size(28, 13)
        Me.lbl_Pro_Tipo.TabIndex = 29
        Me.lbl_Pro_Tipo.Text = "Tipo"
        '
        'lbl_Pro_Valor
        '
        Me.lbl_Pro_Valor.AutoSize = True
        Me.lbl_Pro_Valor.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Pro_Valor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Pro_Valor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Pro_Valor.Location = New System.Drawing.Point(595, 10)
        Me.lbl_Pro_Valor.Name = "lbl_Pro_Valor"
        Me.lbl_Pro_Valor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Pro_Valor.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Pro_Valor.TabIndex = 33
        Me.lbl_Pro_Valor.Text = "Valor R$"
        '
        '_tab_Honorarios_TabPage1
        '
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cmd_LocalizaParticipante5)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cmd_LocalizaParticipante4)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cmd_LocalizaParticipante3)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cmd_LocalizaParticipante2)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cmd_LocalizaParticipante1)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cmd_LocalizaParticipante0)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.lbl_GrauParticipacao)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.lbl_NomePariticipante)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.lbl_Participacao)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.lbl_CRM)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_VALPAR5)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_VALPAR4)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_VALPAR3)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_VALPAR2)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_VALPAR1)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_VALPAR0)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cbo_TIPPAR4)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cbo_TIPPAR3)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cbo_TIPPAR2)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cbo_TIPPAR1)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cbo_TIPPAR0)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_NOMPAR0)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_NOMPAR1)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_NOMPAR2)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_NOMPAR3)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_NOMPAR4)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_PERPAR0)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_PERPAR1)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_PERPAR2)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_PERPAR3)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_PERPAR4)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_PERPAR5)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_NOMPAR5)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cbo_TIPPAR5)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_CUFPAR0)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cbo_CRGPAR0)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_CRMPAR0)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_CUFPAR1)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cbo_CRGPAR1)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_CRMPAR1)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_CUFPAR2)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cbo_CRGPAR2)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_CRMPAR2)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_CUFPAR3)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cbo_CRGPAR3)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_CRMPAR3)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_CUFPAR4)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cbo_CRGPAR4)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_CRMPAR4)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_CUFPAR5)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.cbo_CRGPAR5)
        Me._tab_Honorarios_TabPage1.Controls.Add(Me.txt_CRMPAR5)
        Me._tab_Honorarios_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._tab_Honorarios_TabPage1.Name = "_tab_Honorarios_TabPage1"
        Me._tab_Honorarios_TabPage1.Size = New System.Drawing.Size(697, 171)
        Me._tab_Honorarios_TabPage1.TabIndex = 1
        Me._tab_Honorarios_TabPage1.Text = "Participantes"
        '
        'cmd_LocalizaParticipante5
        '
        Me.cmd_LocalizaParticipante5.Image = CType(resources.GetObject("cmd_LocalizaParticipante5.Image"), System.Drawing.Image)
        Me.cmd_LocalizaParticipante5.Location = New System.Drawing.Point(551, 135)
        Me.cmd_LocalizaParticipante5.Name = "cmd_LocalizaParticipante5"
        Me.cmd_LocalizaParticipante5.Size = New System.Drawing.Size(25, 25)
        Me.cmd_LocalizaParticipante5.TabIndex = 161
        Me.cmd_LocalizaParticipante5.UseVisualStyleBackColor = True
        '
        'cmd_LocalizaParticipante4
        '
        Me.cmd_LocalizaParticipante4.Image = CType(resources.GetObject("cmd_LocalizaParticipante4.Image"), System.Drawing.Image)
        Me.cmd_LocalizaParticipante4.Location = New System.Drawing.Point(551, 112)
        Me.cmd_LocalizaParticipante4.Name = "cmd_LocalizaParticipante4"
        Me.cmd_LocalizaParticipante4.Size = New System.Drawing.Size(25, 25)
        Me.cmd_LocalizaParticipante4.TabIndex = 162
        Me.cmd_LocalizaParticipante4.UseVisualStyleBackColor = True
        '
        'cmd_LocalizaParticipante3
        '
        Me.cmd_LocalizaParticipante3.Image = CType(resources.GetObject("cmd_LocalizaParticipante3.Image"), System.Drawing.Image)
        Me.cmd_LocalizaParticipante3.Location = New System.Drawing.Point(551, 87)
        Me.cmd_LocalizaParticipante3.Name = "cmd_LocalizaParticipante3"
        Me.cmd_LocalizaParticipante3.Size = New System.Drawing.Size(25, 25)
        Me.cmd_LocalizaParticipante3.TabIndex = 163
        Me.cmd_LocalizaParticipante3.UseVisualStyleBackColor = True
        '
        'cmd_LocalizaParticipante2
        '
        Me.cmd_LocalizaParticipante2.Image = CType(resources.GetObject("cmd_LocalizaParticipante2.Image"), System.Drawing.Image)
        Me.cmd_LocalizaParticipante2.Location = New System.Drawing.Point(551, 62)
        Me.cmd_LocalizaParticipante2.Name = "cmd_LocalizaParticipante2"
        Me.cmd_LocalizaParticipante2.Size = New System.Drawing.Size(25, 25)
        Me.cmd_LocalizaParticipante2.TabIndex = 164
        Me.cmd_LocalizaParticipante2.UseVisualStyleBackColor = True
        '
        'cmd_LocalizaParticipante1
        '
        Me.cmd_LocalizaParticipante1.Image = CType(resources.GetObject("cmd_LocalizaParticipante1.Image"), System.Drawing.Image)
        Me.cmd_LocalizaParticipante1.Location = New System.Drawing.Point(551, 40)
        Me.cmd_LocalizaParticipante1.Name = "cmd_LocalizaParticipante1"
        Me.cmd_LocalizaParticipante1.Size = New System.Drawing.Size(25, 25)
        Me.cmd_LocalizaParticipante1.TabIndex = 165
        Me.cmd_LocalizaParticipante1.UseVisualStyleBackColor = True
        '
        'cmd_LocalizaParticipante0
        '
        Me.cmd_LocalizaParticipante0.Image = CType(resources.GetObject("cmd_LocalizaParticipante0.Image"), System.Drawing.Image)
        Me.cmd_LocalizaParticipante0.Location = New System.Drawing.Point(551, 16)
        Me.cmd_LocalizaParticipante0.Name = "cmd_LocalizaParticipante0"
        Me.cmd_LocalizaParticipante0.Size = New System.Drawing.Size(25, 25)
        Me.cmd_LocalizaParticipante0.TabIndex = 166
        Me.cmd_LocalizaParticipante0.UseVisualStyleBackColor = True
        '
        'lbl_GrauParticipacao
        '
        Me.lbl_GrauParticipacao.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_GrauParticipacao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_GrauParticipacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_GrauParticipacao.Location = New System.Drawing.Point(5, 1)
        Me.lbl_GrauParticipacao.Name = "lbl_GrauParticipacao"
        Me.lbl_GrauParticipacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_GrauParticipacao.Size = New System.Drawing.Size(115, 13)
        Me.lbl_GrauParticipacao.TabIndex = 56
        Me.lbl_GrauParticipacao.Text = "Grau Participação:"
        '
        'lbl_NomePariticipante
        '
        Me.lbl_NomePariticipante.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_NomePariticipante.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_NomePariticipante.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_NomePariticipante.Location = New System.Drawing.Point(137, 1)
        Me.lbl_NomePariticipante.Name = "lbl_NomePariticipante"
        Me.lbl_NomePariticipante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NomePariticipante.Size = New System.Drawing.Size(115, 15)
        Me.lbl_NomePariticipante.TabIndex = 57
        Me.lbl_NomePariticipante.Text = "Nome Participante:"
        '
        'lbl_Participacao
        '
        Me.lbl_Participacao.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Participacao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Participacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Participacao.Location = New System.Drawing.Point(588, 0)
        Me.lbl_Participacao.Name = "lbl_Participacao"
        Me.lbl_Participacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Participacao.Size = New System.Drawing.Size(95, 15)
        Me.lbl_Participacao.TabIndex = 59
        Me.lbl_Participacao.Text = "(%)              R$:"
        '
        'lbl_CRM
        '
        Me.lbl_CRM.AutoSize = True
        Me.lbl_CRM.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_CRM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_CRM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_CRM.Location = New System.Drawing.Point(379, 2)
        Me.lbl_CRM.Name = "lbl_CRM"
        Me.lbl_CRM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_CRM.Size = New System.Drawing.Size(131, 13)
        Me.lbl_CRM.TabIndex = 58
        Me.lbl_CRM.Text = "C.R.                   UF    No.:"
        '
        'txt_VALPAR5
        '
        Me.txt_VALPAR5.AcceptsReturn = True
        Me.txt_VALPAR5.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VALPAR5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VALPAR5.Enabled = False
        Me.txt_VALPAR5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPAR5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VALPAR5.Location = New System.Drawing.Point(614, 137)
        Me.txt_VALPAR5.MaxLength = 10
        Me.txt_VALPAR5.Name = "txt_VALPAR5"
        Me.txt_VALPAR5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VALPAR5.Size = New System.Drawing.Size(80, 21)
        Me.txt_VALPAR5.TabIndex = 107
        Me.txt_VALPAR5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_VALPAR4
        '
        Me.txt_VALPAR4.AcceptsReturn = True
        Me.txt_VALPAR4.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VALPAR4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VALPAR4.Enabled = False
        Me.txt_VALPAR4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPAR4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VALPAR4.Location = New System.Drawing.Point(614, 113)
        Me.txt_VALPAR4.MaxLength = 10
        Me.txt_VALPAR4.Name = "txt_VALPAR4"
        Me.txt_VALPAR4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VALPAR4.Size = New System.Drawing.Size(80, 21)
        Me.txt_VALPAR4.TabIndex = 99
        Me.txt_VALPAR4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_VALPAR3
        '
        Me.txt_VALPAR3.AcceptsReturn = True
        Me.txt_VALPAR3.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VALPAR3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VALPAR3.Enabled = False
        Me.txt_VALPAR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPAR3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VALPAR3.Location = New System.Drawing.Point(614, 88)
        Me.txt_VALPAR3.MaxLength = 10
        Me.txt_VALPAR3.Name = "txt_VALPAR3"
        Me.txt_VALPAR3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VALPAR3.Size = New System.Drawing.Size(80, 21)
        Me.txt_VALPAR3.TabIndex = 91
        Me.txt_VALPAR3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_VALPAR2
        '
        Me.txt_VALPAR2.AcceptsReturn = True
        Me.txt_VALPAR2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VALPAR2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VALPAR2.Enabled = False
        Me.txt_VALPAR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPAR2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VALPAR2.Location = New System.Drawing.Point(614, 64)
        Me.txt_VALPAR2.MaxLength = 10
        Me.txt_VALPAR2.Name = "txt_VALPAR2"
        Me.txt_VALPAR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VALPAR2.Size = New System.Drawing.Size(80, 21)
        Me.txt_VALPAR2.TabIndex = 83
        Me.txt_VALPAR2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_VALPAR1
        '
        Me.txt_VALPAR1.AcceptsReturn = True
        Me.txt_VALPAR1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VALPAR1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VALPAR1.Enabled = False
        Me.txt_VALPAR1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPAR1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VALPAR1.Location = New System.Drawing.Point(614, 40)
        Me.txt_VALPAR1.MaxLength = 10
        Me.txt_VALPAR1.Name = "txt_VALPAR1"
        Me.txt_VALPAR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VALPAR1.Size = New System.Drawing.Size(80, 21)
        Me.txt_VALPAR1.TabIndex = 75
        Me.txt_VALPAR1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_VALPAR0
        '
        Me.txt_VALPAR0.AcceptsReturn = True
        Me.txt_VALPAR0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VALPAR0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VALPAR0.Enabled = False
        Me.txt_VALPAR0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPAR0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VALPAR0.Location = New System.Drawing.Point(614, 16)
        Me.txt_VALPAR0.MaxLength = 10
        Me.txt_VALPAR0.Name = "txt_VALPAR0"
        Me.txt_VALPAR0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VALPAR0.Size = New System.Drawing.Size(80, 21)
        Me.txt_VALPAR0.TabIndex = 67
        Me.txt_VALPAR0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo_TIPPAR4
        '
        Me.cbo_TIPPAR4.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TIPPAR4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TIPPAR4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPAR4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPAR4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TIPPAR4.Location = New System.Drawing.Point(3, 113)
        Me.cbo_TIPPAR4.Name = "cbo_TIPPAR4"
        Me.cbo_TIPPAR4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TIPPAR4.Size = New System.Drawing.Size(130, 23)
        Me.cbo_TIPPAR4.TabIndex = 92
        '
        'cbo_TIPPAR3
        '
        Me.cbo_TIPPAR3.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TIPPAR3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TIPPAR3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPAR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPAR3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TIPPAR3.Location = New System.Drawing.Point(3, 89)
        Me.cbo_TIPPAR3.Name = "cbo_TIPPAR3"
        Me.cbo_TIPPAR3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TIPPAR3.Size = New System.Drawing.Size(130, 23)
        Me.cbo_TIPPAR3.TabIndex = 84
        '
        'cbo_TIPPAR2
        '
        Me.cbo_TIPPAR2.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TIPPAR2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TIPPAR2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPAR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPAR2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TIPPAR2.Location = New System.Drawing.Point(3, 65)
        Me.cbo_TIPPAR2.Name = "cbo_TIPPAR2"
        Me.cbo_TIPPAR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TIPPAR2.Size = New System.Drawing.Size(130, 23)
        Me.cbo_TIPPAR2.TabIndex = 76
        '
        'cbo_TIPPAR1
        '
        Me.cbo_TIPPAR1.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TIPPAR1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TIPPAR1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPAR1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPAR1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TIPPAR1.Location = New System.Drawing.Point(3, 40)
        Me.cbo_TIPPAR1.Name = "cbo_TIPPAR1"
        Me.cbo_TIPPAR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TIPPAR1.Size = New System.Drawing.Size(130, 23)
        Me.cbo_TIPPAR1.TabIndex = 68
        '
        'cbo_TIPPAR0
        '
        Me.cbo_TIPPAR0.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TIPPAR0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TIPPAR0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPAR0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPAR0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TIPPAR0.Location = New System.Drawing.Point(3, 17)
        Me.cbo_TIPPAR0.Name = "cbo_TIPPAR0"
        Me.cbo_TIPPAR0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TIPPAR0.Size = New System.Drawing.Size(130, 23)
        Me.cbo_TIPPAR0.TabIndex = 60
        '
        'txt_NOMPAR0
        '
        Me.txt_NOMPAR0.AcceptsReturn = True
        Me.txt_NOMPAR0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMPAR0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMPAR0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMPAR0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMPAR0.Location = New System.Drawing.Point(135, 17)
        Me.txt_NOMPAR0.MaxLength = 40
        Me.txt_NOMPAR0.Name = "txt_NOMPAR0"
        Me.txt_NOMPAR0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMPAR0.Size = New System.Drawing.Size(242, 21)
        Me.txt_NOMPAR0.TabIndex = 61
        Me.txt_NOMPAR0.Text = "NomeParticipante"
        '
        'txt_NOMPAR1
        '
        Me.txt_NOMPAR1.AcceptsReturn = True
        Me.txt_NOMPAR1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMPAR1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMPAR1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMPAR1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMPAR1.Location = New System.Drawing.Point(135, 41)
        Me.txt_NOMPAR1.MaxLength = 40
        Me.txt_NOMPAR1.Name = "txt_NOMPAR1"
        Me.txt_NOMPAR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMPAR1.Size = New System.Drawing.Size(242, 21)
        Me.txt_NOMPAR1.TabIndex = 69
        Me.txt_NOMPAR1.Text = "NomeParticipante"
        '
        'txt_NOMPAR2
        '
        Me.txt_NOMPAR2.AcceptsReturn = True
        Me.txt_NOMPAR2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMPAR2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMPAR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMPAR2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMPAR2.Location = New System.Drawing.Point(135, 65)
        Me.txt_NOMPAR2.MaxLength = 40
        Me.txt_NOMPAR2.Name = "txt_NOMPAR2"
        Me.txt_NOMPAR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMPAR2.Size = New System.Drawing.Size(242, 21)
        Me.txt_NOMPAR2.TabIndex = 77
        Me.txt_NOMPAR2.Text = "NomeParticipante"
        '
        'txt_NOMPAR3
        '
        Me.txt_NOMPAR3.AcceptsReturn = True
        Me.txt_NOMPAR3.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMPAR3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMPAR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMPAR3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMPAR3.Location = New System.Drawing.Point(135, 89)
        Me.txt_NOMPAR3.MaxLength = 40
        Me.txt_NOMPAR3.Name = "txt_NOMPAR3"
        Me.txt_NOMPAR3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMPAR3.Size = New System.Drawing.Size(242, 21)
        Me.txt_NOMPAR3.TabIndex = 85
        Me.txt_NOMPAR3.Text = "NomeParticipante"
        '
        'txt_NOMPAR4
        '
        Me.txt_NOMPAR4.AcceptsReturn = True
        Me.txt_NOMPAR4.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMPAR4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMPAR4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMPAR4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMPAR4.Location = New System.Drawing.Point(135, 113)
        Me.txt_NOMPAR4.MaxLength = 40
        Me.txt_NOMPAR4.Name = "txt_NOMPAR4"
        Me.txt_NOMPAR4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMPAR4.Size = New System.Drawing.Size(242, 21)
        Me.txt_NOMPAR4.TabIndex = 93
        Me.txt_NOMPAR4.Text = "NomeParticipante"
        '
        'txt_PERPAR0
        '
        Me.txt_PERPAR0.AcceptsReturn = True
        Me.txt_PERPAR0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_PERPAR0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PERPAR0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PERPAR0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PERPAR0.Location = New System.Drawing.Point(579, 17)
        Me.txt_PERPAR0.MaxLength = 3
        Me.txt_PERPAR0.Name = "txt_PERPAR0"
        Me.txt_PERPAR0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_PERPAR0.Size = New System.Drawing.Size(34, 21)
        Me.txt_PERPAR0.TabIndex = 66
        Me.txt_PERPAR0.Text = "% Part"
        '
        'txt_PERPAR1
        '
        Me.txt_PERPAR1.AcceptsReturn = True
        Me.txt_PERPAR1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_PERPAR1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PERPAR1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PERPAR1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PERPAR1.Location = New System.Drawing.Point(579, 41)
        Me.txt_PERPAR1.MaxLength = 3
        Me.txt_PERPAR1.Name = "txt_PERPAR1"
        Me.txt_PERPAR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_PERPAR1.Size = New System.Drawing.Size(34, 21)
        Me.txt_PERPAR1.TabIndex = 74
        Me.txt_PERPAR1.Text = "% Part"
        '
        'txt_PERPAR2
        '
        Me.txt_PERPAR2.AcceptsReturn = True
        Me.txt_PERPAR2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_PERPAR2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PERPAR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PERPAR2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PERPAR2.Location = New System.Drawing.Point(579, 65)
        Me.txt_PERPAR2.MaxLength = 3
        Me.txt_PERPAR2.Name = "txt_PERPAR2"
        Me.txt_PERPAR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_PERPAR2.Size = New System.Drawing.Size(34, 21)
        Me.txt_PERPAR2.TabIndex = 82
        Me.txt_PERPAR2.Text = "% Part"
        '
        'txt_PERPAR3
        '
        Me.txt_PERPAR3.AcceptsReturn = True
        Me.txt_PERPAR3.BackColor = System.Drawing.SystemColors.Window
        Me.txt_PERPAR3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PERPAR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PERPAR3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PERPAR3.Location = New System.Drawing.Point(579, 89)
        Me.txt_PERPAR3.MaxLength = 3
        Me.txt_PERPAR3.Name = "txt_PERPAR3"
        Me.txt_PERPAR3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_PERPAR3.Size = New System.Drawing.Size(34, 21)
        Me.txt_PERPAR3.TabIndex = 90
        Me.txt_PERPAR3.Text = "% Part"
        '
        'txt_PERPAR4
        '
        Me.txt_PERPAR4.AcceptsReturn = True
        Me.txt_PERPAR4.BackColor = System.Drawing.SystemColors.Window
        Me.txt_PERPAR4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PERPAR4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PERPAR4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PERPAR4.Location = New System.Drawing.Point(579, 113)
        Me.txt_PERPAR4.MaxLength = 3
        Me.txt_PERPAR4.Name = "txt_PERPAR4"
        Me.txt_PERPAR4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_PERPAR4.Size = New System.Drawing.Size(34, 21)
        Me.txt_PERPAR4.TabIndex = 98
        Me.txt_PERPAR4.Text = "% Part"
        '
        'txt_PERPAR5
        '
        Me.txt_PERPAR5.AcceptsReturn = True
        Me.txt_PERPAR5.BackColor = System.Drawing.SystemColors.Window
        Me.txt_PERPAR5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PERPAR5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PERPAR5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PERPAR5.Location = New System.Drawing.Point(579, 137)
        Me.txt_PERPAR5.MaxLength = 3
        Me.txt_PERPAR5.Name = "txt_PERPAR5"
        Me.txt_PERPAR5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_PERPAR5.Size = New System.Drawing.Size(34, 21)
        Me.txt_PERPAR5.TabIndex = 106
        Me.txt_PERPAR5.Text = "% Part"
        '
        'txt_NOMPAR5
        '
        Me.txt_NOMPAR5.AcceptsReturn = True
        Me.txt_NOMPAR5.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMPAR5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMPAR5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMPAR5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMPAR5.Location = New System.Drawing.Point(135, 137)
        Me.txt_NOMPAR5.MaxLength = 40
        Me.txt_NOMPAR5.Name = "txt_NOMPAR5"
        Me.txt_NOMPAR5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMPAR5.Size = New System.Drawing.Size(242, 21)
        Me.txt_NOMPAR5.TabIndex = 101
        Me.txt_NOMPAR5.Text = "NomeParticipante"
        '
        'cbo_TIPPAR5
        '
        Me.cbo_TIPPAR5.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TIPPAR5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TIPPAR5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPAR5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPAR5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TIPPAR5.Location = New System.Drawing.Point(3, 137)
        Me.cbo_TIPPAR5.Name = "cbo_TIPPAR5"
        Me.cbo_TIPPAR5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TIPPAR5.Size = New System.Drawing.Size(130, 23)
        Me.cbo_TIPPAR5.TabIndex = 100
        '
        'txt_CUFPAR0
        '
        Me.txt_CUFPAR0.AcceptsReturn = True
        Me.txt_CUFPAR0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CUFPAR0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CUFPAR0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CUFPAR0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CUFPAR0.Location = New System.Drawing.Point(453, 17)
        Me.txt_CUFPAR0.MaxLength = 2
        Me.txt_CUFPAR0.Name = "txt_CUFPAR0"
        Me.txt_CUFPAR0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CUFPAR0.Size = New System.Drawing.Size(25, 21)
        Me.txt_CUFPAR0.TabIndex = 63
        Me.txt_CUFPAR0.Text = "UF"
        '
        'cbo_CRGPAR0
        '
        Me.cbo_CRGPAR0.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_CRGPAR0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_CRGPAR0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CRGPAR0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_CRGPAR0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_CRGPAR0.Location = New System.Drawing.Point(378, 17)
        Me.cbo_CRGPAR0.Name = "cbo_CRGPAR0"
        Me.cbo_CRGPAR0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_CRGPAR0.Size = New System.Drawing.Size(74, 23)
        Me.cbo_CRGPAR0.TabIndex = 62
        '
        'txt_CRMPAR0
        '
        Me.txt_CRMPAR0.AcceptsReturn = True
        Me.txt_CRMPAR0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CRMPAR0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CRMPAR0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CRMPAR0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CRMPAR0.Location = New System.Drawing.Point(480, 17)
        Me.txt_CRMPAR0.MaxLength = 14
        Me.txt_CRMPAR0.Name = "txt_CRMPAR0"
        Me.txt_CRMPAR0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CRMPAR0.Size = New System.Drawing.Size(69, 21)
        Me.txt_CRMPAR0.TabIndex = 64
        Me.txt_CRMPAR0.Text = "CRM"
        '
        'txt_CUFPAR1
        '
        Me.txt_CUFPAR1.AcceptsReturn = True
        Me.txt_CUFPAR1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CUFPAR1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CUFPAR1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CUFPAR1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CUFPAR1.Location = New System.Drawing.Point(453, 41)
        Me.txt_CUFPAR1.MaxLength = 2
        Me.txt_CUFPAR1.Name = "txt_CUFPAR1"
        Me.txt_CUFPAR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CUFPAR1.Size = New System.Drawing.Size(25, 21)
        Me.txt_CUFPAR1.TabIndex = 71
        Me.txt_CUFPAR1.Text = "UF"
        '
        'cbo_CRGPAR1
        '
        Me.cbo_CRGPAR1.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_CRGPAR1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_CRGPAR1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CRGPAR1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_CRGPAR1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_CRGPAR1.Location = New System.Drawing.Point(378, 41)
        Me.cbo_CRGPAR1.Name = "cbo_CRGPAR1"
        Me.cbo_CRGPAR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_CRGPAR1.Size = New System.Drawing.Size(74, 23)
        Me.cbo_CRGPAR1.TabIndex = 70
        '
        'txt_CRMPAR1
        '
        Me.txt_CRMPAR1.AcceptsReturn = True
        Me.txt_CRMPAR1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CRMPAR1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CRMPAR1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CRMPAR1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CRMPAR1.Location = New System.Drawing.Point(480, 41)
        Me.txt_CRMPAR1.MaxLength = 14
        Me.txt_CRMPAR1.Name = "txt_CRMPAR1"
        Me.txt_CRMPAR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CRMPAR1.Size = New System.Drawing.Size(69, 21)
        Me.txt_CRMPAR1.TabIndex = 72
        Me.txt_CRMPAR1.Text = "CRM"
        '
        'txt_CUFPAR2
        '
        Me.txt_CUFPAR2.AcceptsReturn = True
        Me.txt_CUFPAR2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CUFPAR2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CUFPAR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CUFPAR2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CUFPAR2.Location = New System.Drawing.Point(453, 65)
        Me.txt_CUFPAR2.MaxLength = 2
        Me.txt_CUFPAR2.Name = "txt_CUFPAR2"
        Me.txt_CUFPAR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CUFPAR2.Size = New System.Drawing.Size(25, 21)
        Me.txt_CUFPAR2.TabIndex = 79
        Me.txt_CUFPAR2.Text = "UF"
        '
        'cbo_CRGPAR2
        '
        Me.cbo_CRGPAR2.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_CRGPAR2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_CRGPAR2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CRGPAR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_CRGPAR2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_CRGPAR2.Location = New System.Drawing.Point(378, 65)
        Me.cbo_CRGPAR2.Name = "cbo_CRGPAR2"
        Me.cbo_CRGPAR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_CRGPAR2.Size = New System.Drawing.Size(74, 23)
        Me.cbo_CRGPAR2.TabIndex = 78
        '
        'txt_CRMPAR2
        '
        Me.txt_CRMPAR2.AcceptsReturn = True
        Me.txt_CRMPAR2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CRMPAR2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CRMPAR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CRMPAR2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CRMPAR2.Location = New System.Drawing.Point(480, 64)
        Me.txt_CRMPAR2.MaxLength = 14
        Me.txt_CRMPAR2.Name = "txt_CRMPAR2"
        Me.txt_CRMPAR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CRMPAR2.Size = New System.Drawing.Size(69, 21)
        Me.txt_CRMPAR2.TabIndex = 80
        Me.txt_CRMPAR2.Text = "CRM"
        '
        'txt_CUFPAR3
        '
        Me.txt_CUFPAR3.AcceptsReturn = True
        Me.txt_CUFPAR3.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CUFPAR3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CUFPAR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CUFPAR3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CUFPAR3.Location = New System.Drawing.Point(453, 89)
        Me.txt_CUFPAR3.MaxLength = 2
        Me.txt_CUFPAR3.Name = "txt_CUFPAR3"
        Me.txt_CUFPAR3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CUFPAR3.Size = New System.Drawing.Size(25, 21)
        Me.txt_CUFPAR3.TabIndex = 87
        Me.txt_CUFPAR3.Text = "UF"
        '
        'cbo_CRGPAR3
        '
        Me.cbo_CRGPAR3.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_CRGPAR3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_CRGPAR3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CRGPAR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_CRGPAR3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_CRGPAR3.Location = New System.Drawing.Point(378, 89)
        Me.cbo_CRGPAR3.Name = "cbo_CRGPAR3"
        Me.cbo_CRGPAR3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_CRGPAR3.Size = New System.Drawing.Size(74, 23)
        Me.cbo_CRGPAR3.TabIndex = 86
        '
        'txt_CRMPAR3
        '
        Me.txt_CRMPAR3.AcceptsReturn = True
        Me.txt_CRMPAR3.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CRMPAR3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CRMPAR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CRMPAR3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CRMPAR3.Location = New System.Drawing.Point(480, 89)
        Me.txt_CRMPAR3.MaxLength = 14
        Me.txt_CRMPAR3.Name = "txt_CRMPAR3"
        Me.txt_CRMPAR3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CRMPAR3.Size = New System.Drawing.Size(69, 21)
        Me.txt_CRMPAR3.TabIndex = 88
        Me.txt_CRMPAR3.Text = "CRM"
        '
        'txt_CUFPAR4
        '
        Me.txt_CUFPAR4.AcceptsReturn = True
        Me.txt_CUFPAR4.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CUFPAR4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CUFPAR4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CUFPAR4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CUFPAR4.Location = New System.Drawing.Point(453, 113)
        Me.txt_CUFPAR4.MaxLength = 2
        Me.txt_CUFPAR4.Name = "txt_CUFPAR4"
        Me.txt_CUFPAR4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CUFPAR4.Size = New System.Drawing.Size(25, 21)
        Me.txt_CUFPAR4.TabIndex = 95
        Me.txt_CUFPAR4.Text = "UF"
        '
        'cbo_CRGPAR4
        '
        Me.cbo_CRGPAR4.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_CRGPAR4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_CRGPAR4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CRGPAR4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_CRGPAR4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_CRGPAR4.Location = New System.Drawing.Point(378, 113)
        Me.cbo_CRGPAR4.Name = "cbo_CRGPAR4"
        Me.cbo_CRGPAR4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_CRGPAR4.Size = New System.Drawing.Size(74, 23)
        Me.cbo_CRGPAR4.TabIndex = 94
        '
        'txt_CRMPAR4
        '
        Me.txt_CRMPAR4.AcceptsReturn = True
        Me.txt_CRMPAR4.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CRMPAR4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CRMPAR4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CRMPAR4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CRMPAR4.Location = New System.Drawing.Point(480, 113)
        Me.txt_CRMPAR4.MaxLength = 14
        Me.txt_CRMPAR4.Name = "txt_CRMPAR4"
        Me.txt_CRMPAR4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CRMPAR4.Size = New System.Drawing.Size(69, 21)
        Me.txt_CRMPAR4.TabIndex = 96
        Me.txt_CRMPAR4.Text = "CRM"
        '
        'txt_CUFPAR5
        '
        Me.txt_CUFPAR5.AcceptsReturn = True
        Me.txt_CUFPAR5.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CUFPAR5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CUFPAR5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CUFPAR5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CUFPAR5.Location = New System.Drawing.Point(454, 138)
        Me.txt_CUFPAR5.MaxLength = 2
        Me.txt_CUFPAR5.Name = "txt_CUFPAR5"
        Me.txt_CUFPAR5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CUFPAR5.Size = New System.Drawing.Size(25, 21)
        Me.txt_CUFPAR5.TabIndex = 103
        Me.txt_CUFPAR5.Text = "UF"
        '
        'cbo_CRGPAR5
        '
        Me.cbo_CRGPAR5.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_CRGPAR5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_CRGPAR5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CRGPAR5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_CRGPAR5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_CRGPAR5.Location = New System.Drawing.Point(379, 137)
        Me.cbo_CRGPAR5.Name = "cbo_CRGPAR5"
        Me.cbo_CRGPAR5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_CRGPAR5.Size = New System.Drawing.Size(74, 23)
        Me.cbo_CRGPAR5.TabIndex = 102
        '
        'txt_CRMPAR5
        '
        Me.txt_CRMPAR5.AcceptsReturn = True
        Me.txt_CRMPAR5.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CRMPAR5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CRMPAR5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CRMPAR5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CRMPAR5.Location = New System.Drawing.Point(481, 137)
        Me.txt_CRMPAR5.MaxLength = 14
        Me.txt_CRMPAR5.Name = "txt_CRMPAR5"
        Me.txt_CRMPAR5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CRMPAR5.Size = New System.Drawing.Size(69, 21)
        Me.txt_CRMPAR5.TabIndex = 104
        Me.txt_CRMPAR5.Text = "CRM"
        '
        'cbo_ViasHonorario
        '
        Me.cbo_ViasHonorario.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ViasHonorario.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_ViasHonorario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ViasHonorario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ViasHonorario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ViasHonorario.Location = New System.Drawing.Point(652, 313)
        Me.cbo_ViasHonorario.Name = "cbo_ViasHonorario"
        Me.cbo_ViasHonorario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ViasHonorario.Size = New System.Drawing.Size(45, 23)
        Me.cbo_ViasHonorario.TabIndex = 113
        '
        'cbo_NomeContratadoHonorario
        '
        Me.cbo_NomeContratadoHonorario.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NomeContratadoHonorario.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_NomeContratadoHonorario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NomeContratadoHonorario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NomeContratadoHonorario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NomeContratadoHonorario.Location = New System.Drawing.Point(49, 21)
        Me.cbo_NomeContratadoHonorario.Name = "cbo_NomeContratadoHonorario"
        Me.cbo_NomeContratadoHonorario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NomeContratadoHonorario.Size = New System.Drawing.Size(132, 23)
        Me.cbo_NomeContratadoHonorario.TabIndex = 17
        '
        'txt_ObservacaoHonorario
        '
        Me.txt_ObservacaoHonorario.AcceptsReturn = True
        Me.txt_ObservacaoHonorario.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ObservacaoHonorario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ObservacaoHonorario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ObservacaoHonorario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ObservacaoHonorario.Location = New System.Drawing.Point(170, 307)
        Me.txt_ObservacaoHonorario.MaxLength = 120
        Me.txt_ObservacaoHonorario.Multiline = True
        Me.txt_ObservacaoHonorario.Name = "txt_ObservacaoHonorario"
        Me.txt_ObservacaoHonorario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ObservacaoHonorario.Size = New System.Drawing.Size(471, 36)
        Me.txt_ObservacaoHonorario.TabIndex = 111
        '
        'txt_Senha
        '
        Me.txt_Senha.AcceptsReturn = True
        Me.txt_Senha.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Senha.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Senha.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Senha.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Senha.Location = New System.Drawing.Point(286, 21)
        Me.txt_Senha.MaxLength = 20
        Me.txt_Senha.Name = "txt_Senha"
        Me.txt_Senha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Senha.Size = New System.Drawing.Size(149, 21)
        Me.txt_Senha.TabIndex = 19
        Me.txt_Senha.Text = "Senha               "
        '
        'txt_SenhaData
        '
        Me.txt_SenhaData.AllowPromptAsInput = False
        Me.txt_SenhaData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_SenhaData.Location = New System.Drawing.Point(571, 21)
        Me.txt_SenhaData.Mask = "99/99/9999"
        Me.txt_SenhaData.Name = "txt_SenhaData"
        Me.txt_SenhaData.Size = New System.Drawing.Size(75, 21)
        Me.txt_SenhaData.TabIndex = 21
        '
        'lbl_CNES_H
        '
        Me.lbl_CNES_H.AutoSize = True
        Me.lbl_CNES_H.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_CNES_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_CNES_H.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_CNES_H.Location = New System.Drawing.Point(605, 48)
        Me.lbl_CNES_H.Name = "lbl_CNES_H"
        Me.lbl_CNES_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_CNES_H.Size = New System.Drawing.Size(39, 13)
        Me.lbl_CNES_H.TabIndex = 21
        Me.lbl_CNES_H.Text = "CNES:"
        '
        'lbl_CNPJ_H
        '
        Me.lbl_CNPJ_H.AutoSize = True
        Me.lbl_CNPJ_H.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_CNPJ_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_CNPJ_H.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_CNPJ_H.Location = New System.Drawing.Point(490, 48)
        Me.lbl_CNPJ_H.Name = "lbl_CNPJ_H"
        Me.lbl_CNPJ_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_CNPJ_H.Size = New System.Drawing.Size(37, 13)
        Me.lbl_CNPJ_H.TabIndex = 21
        Me.lbl_CNPJ_H.Text = "CNPJ:"
        '
        'lbl_Nome
        '
        Me.lbl_Nome.AutoSize = True
        Me.lbl_Nome.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Nome.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Nome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Nome.Location = New System.Drawing.Point(49, 48)
        Me.lbl_Nome.Name = "lbl_Nome"
        Me.lbl_Nome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Nome.Size = New System.Drawing.Size(238, 13)
        Me.lbl_Nome.TabIndex = 21
        Me.lbl_Nome.Text = "Contratado (onde foi executado o procedimento):"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(602, 290)
    End Sub

End Class
