Partial Class frm_Recibos
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Recibos))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Cbo_Vias = New System.Windows.Forms.ComboBox()
        Me.lbl_QuantidadeVias = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.chk_SimRecNao = New System.Windows.Forms.CheckBox()
        Me.lbl_ReciboSimplificado = New System.Windows.Forms.Label()
        Me.chk_SimRecSim = New System.Windows.Forms.CheckBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.lbl_ReciboEmNome = New System.Windows.Forms.Label()
        Me.chk_AutRecMedico = New System.Windows.Forms.CheckBox()
        Me.chk_AutRecConsultorio = New System.Windows.Forms.CheckBox()
        Me.txt_CPFTER = New System.Windows.Forms.MaskedTextBox()
        Me.txt_NOMTER = New System.Windows.Forms.TextBox()
        Me.cbo_SNTERC = New System.Windows.Forms.ComboBox()
        Me.cbo_CONREC = New System.Windows.Forms.ComboBox()
        Me.cmd_Paciente = New System.Windows.Forms.Button()
        Me.cbo_MEDPAC = New System.Windows.Forms.ComboBox()
        Me.txt_NOMPAC = New System.Windows.Forms.TextBox()
        Me.txt_VALTOT = New System.Windows.Forms.TextBox()
        Me.txt_NUMREC = New System.Windows.Forms.TextBox()
        Me.txt_VALPRO2 = New System.Windows.Forms.TextBox()
        Me.txt_VALPRO1 = New System.Windows.Forms.TextBox()
        Me.txt_VALPRO0 = New System.Windows.Forms.TextBox()
        Me.cbo_TIPPRO2 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPRO1 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPRO0 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMDIA3 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO2 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMDIA1 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMDIA0 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMDIA2 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO1 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO0 = New System.Windows.Forms.ComboBox()
        Me.fra_Manutencao = New System.Windows.Forms.GroupBox()
        Me.cmd_Incluir = New System.Windows.Forms.Button()
        Me.cmd_Modificar = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.cmd_Localizar = New System.Windows.Forms.Button()
        Me.cmd_Salvar = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.fra_Movimentacao = New System.Windows.Forms.GroupBox()
        Me.cmd_Anterior = New System.Windows.Forms.Button()
        Me.cmd_Primeiro = New System.Windows.Forms.Button()
        Me.cmd_Proximo = New System.Windows.Forms.Button()
        Me.cmd_Ultimo = New System.Windows.Forms.Button()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.lbl_CPF = New System.Windows.Forms.Label()
        Me.lbl_Anulado = New System.Windows.Forms.Label()
        Me.llb_SNTerceiro = New System.Windows.Forms.Label()
        Me.lbl_NomeTerceiro = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_Medico1 = New System.Windows.Forms.Label()
        Me.lbl_Nome = New System.Windows.Forms.Label()
        Me.lbl_ValorTotal = New System.Windows.Forms.Label()
        Me.lbl_Recibo = New System.Windows.Forms.Label()
        Me.lbl_Tipo = New System.Windows.Forms.Label()
        Me.lbl_Descricao = New System.Windows.Forms.Label()
        Me.lbl_Valor = New System.Windows.Forms.Label()
        Me.lbl_Diagnosticos = New System.Windows.Forms.Label()
        Me.lbl_Procedimentos = New System.Windows.Forms.Label()
        Me.lbl_DataHistorico = New System.Windows.Forms.Label()
        Me.txt_DATREC = New System.Windows.Forms.DateTimePicker()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.fra_Manutencao.SuspendLayout()
        Me.fra_Movimentacao.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Cbo_Vias)
        Me.Frame3.Controls.Add(Me.lbl_QuantidadeVias)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame3.Location = New System.Drawing.Point(357, 342)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(235, 35)
        Me.Frame3.TabIndex = 63
        Me.Frame3.TabStop = False
        '
        'Cbo_Vias
        '
        Me.Cbo_Vias.FormattingEnabled = True
        Me.Cbo_Vias.Location = New System.Drawing.Point(132, 10)
        Me.Cbo_Vias.Name = "Cbo_Vias"
        Me.Cbo_Vias.Size = New System.Drawing.Size(74, 21)
        Me.Cbo_Vias.TabIndex = 64
        '
        'lbl_QuantidadeVias
        '
        Me.lbl_QuantidadeVias.AutoSize = True
        Me.lbl_QuantidadeVias.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_QuantidadeVias.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_QuantidadeVias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_QuantidadeVias.Location = New System.Drawing.Point(27, 14)
        Me.lbl_QuantidadeVias.Name = "lbl_QuantidadeVias"
        Me.lbl_QuantidadeVias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_QuantidadeVias.Size = New System.Drawing.Size(102, 13)
        Me.lbl_QuantidadeVias.TabIndex = 42
        Me.lbl_QuantidadeVias.Text = "Quantidade de vias:"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.chk_SimRecNao)
        Me.Frame2.Controls.Add(Me.lbl_ReciboSimplificado)
        Me.Frame2.Controls.Add(Me.chk_SimRecSim)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(358, 306)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(235, 36)
        Me.Frame2.TabIndex = 62
        Me.Frame2.TabStop = False
        '
        'chk_SimRecNao
        '
        Me.chk_SimRecNao.AutoSize = True
        Me.chk_SimRecNao.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_SimRecNao.Location = New System.Drawing.Point(176, 12)
        Me.chk_SimRecNao.Name = "chk_SimRecNao"
        Me.chk_SimRecNao.Size = New System.Drawing.Size(46, 18)
        Me.chk_SimRecNao.TabIndex = 64
        Me.chk_SimRecNao.Text = "Não"
        Me.chk_SimRecNao.UseVisualStyleBackColor = True
        '
        'lbl_ReciboSimplificado
        '
        Me.lbl_ReciboSimplificado.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ReciboSimplificado.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ReciboSimplificado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_ReciboSimplificado.Location = New System.Drawing.Point(10, 12)
        Me.lbl_ReciboSimplificado.Name = "lbl_ReciboSimplificado"
        Me.lbl_ReciboSimplificado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ReciboSimplificado.Size = New System.Drawing.Size(105, 16)
        Me.lbl_ReciboSimplificado.TabIndex = 39
        Me.lbl_ReciboSimplificado.Text = "Recibo simplificado:"
        '
        'chk_SimRecSim
        '
        Me.chk_SimRecSim.AutoSize = True
        Me.chk_SimRecSim.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_SimRecSim.Location = New System.Drawing.Point(128, 12)
        Me.chk_SimRecSim.Name = "chk_SimRecSim"
        Me.chk_SimRecSim.Size = New System.Drawing.Size(47, 18)
        Me.chk_SimRecSim.TabIndex = 64
        Me.chk_SimRecSim.Text = "Sim"
        Me.chk_SimRecSim.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lbl_ReciboEmNome)
        Me.Frame1.Controls.Add(Me.chk_AutRecMedico)
        Me.Frame1.Controls.Add(Me.chk_AutRecConsultorio)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame1.Location = New System.Drawing.Point(358, 257)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(235, 48)
        Me.Frame1.TabIndex = 61
        Me.Frame1.TabStop = False
        '
        'lbl_ReciboEmNome
        '
        Me.lbl_ReciboEmNome.AutoSize = True
        Me.lbl_ReciboEmNome.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ReciboEmNome.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ReciboEmNome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_ReciboEmNome.Location = New System.Drawing.Point(9, 18)
        Me.lbl_ReciboEmNome.Name = "lbl_ReciboEmNome"
        Me.lbl_ReciboEmNome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ReciboEmNome.Size = New System.Drawing.Size(105, 13)
        Me.lbl_ReciboEmNome.TabIndex = 36
        Me.lbl_ReciboEmNome.Text = "Recibo em nome do:"
        '
        'chk_AutRecMedico
        '
        Me.chk_AutRecMedico.AutoSize = True
        Me.chk_AutRecMedico.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AutRecMedico.Location = New System.Drawing.Point(128, 10)
        Me.chk_AutRecMedico.Name = "chk_AutRecMedico"
        Me.chk_AutRecMedico.Size = New System.Drawing.Size(66, 18)
        Me.chk_AutRecMedico.TabIndex = 64
        Me.chk_AutRecMedico.Text = "Médico"
        Me.chk_AutRecMedico.UseVisualStyleBackColor = True
        '
        'chk_AutRecConsultorio
        '
        Me.chk_AutRecConsultorio.AutoSize = True
        Me.chk_AutRecConsultorio.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AutRecConsultorio.Location = New System.Drawing.Point(128, 26)
        Me.chk_AutRecConsultorio.Name = "chk_AutRecConsultorio"
        Me.chk_AutRecConsultorio.Size = New System.Drawing.Size(91, 18)
        Me.chk_AutRecConsultorio.TabIndex = 65
        Me.chk_AutRecConsultorio.Text = "Consultorio"
        Me.chk_AutRecConsultorio.UseVisualStyleBackColor = True
        '
        'txt_CPFTER
        '
        Me.txt_CPFTER.AllowPromptAsInput = False
        Me.txt_CPFTER.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CPFTER.Location = New System.Drawing.Point(455, 105)
        Me.txt_CPFTER.Name = "txt_CPFTER"
        Me.txt_CPFTER.Size = New System.Drawing.Size(140, 21)
        Me.txt_CPFTER.TabIndex = 15
        Me.txt_CPFTER.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txt_NOMTER
        '
        Me.txt_NOMTER.AcceptsReturn = True
        Me.txt_NOMTER.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMTER.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMTER.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMTER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMTER.Location = New System.Drawing.Point(96, 105)
        Me.txt_NOMTER.MaxLength = 0
        Me.txt_NOMTER.Name = "txt_NOMTER"
        Me.txt_NOMTER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMTER.Size = New System.Drawing.Size(348, 21)
        Me.txt_NOMTER.TabIndex = 13
        Me.txt_NOMTER.Text = "NOMTER"
        '
        'cbo_SNTERC
        '
        Me.cbo_SNTERC.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_SNTERC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_SNTERC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_SNTERC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_SNTERC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_SNTERC.Location = New System.Drawing.Point(8, 105)
        Me.cbo_SNTERC.Name = "cbo_SNTERC"
        Me.cbo_SNTERC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_SNTERC.Size = New System.Drawing.Size(80, 23)
        Me.cbo_SNTERC.TabIndex = 11
        '
        'cbo_CONREC
        '
        Me.cbo_CONREC.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_CONREC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_CONREC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CONREC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_CONREC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_CONREC.Location = New System.Drawing.Point(417, 64)
        Me.cbo_CONREC.Name = "cbo_CONREC"
        Me.cbo_CONREC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_CONREC.Size = New System.Drawing.Size(176, 23)
        Me.cbo_CONREC.TabIndex = 9
        '
        'cmd_Paciente
        '
        Me.cmd_Paciente.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Paciente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Paciente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Paciente.Image = CType(resources.GetObject("cmd_Paciente.Image"), System.Drawing.Image)
        Me.cmd_Paciente.Location = New System.Drawing.Point(336, 62)
        Me.cmd_Paciente.Name = "cmd_Paciente"
        Me.cmd_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Paciente.Size = New System.Drawing.Size(25, 22)
        Me.cmd_Paciente.TabIndex = 7
        Me.cmd_Paciente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Paciente.UseVisualStyleBackColor = False
        '
        'cbo_MEDPAC
        '
        Me.cbo_MEDPAC.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_MEDPAC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_MEDPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_MEDPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_MEDPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_MEDPAC.Location = New System.Drawing.Point(456, 21)
        Me.cbo_MEDPAC.Name = "cbo_MEDPAC"
        Me.cbo_MEDPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_MEDPAC.Size = New System.Drawing.Size(137, 23)
        Me.cbo_MEDPAC.TabIndex = 4
        '
        'txt_NOMPAC
        '
        Me.txt_NOMPAC.AcceptsReturn = True
        Me.txt_NOMPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMPAC.Location = New System.Drawing.Point(8, 63)
        Me.txt_NOMPAC.MaxLength = 40
        Me.txt_NOMPAC.Name = "txt_NOMPAC"
        Me.txt_NOMPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMPAC.Size = New System.Drawing.Size(326, 21)
        Me.txt_NOMPAC.TabIndex = 6
        Me.txt_NOMPAC.Text = "NOMPAC"
        '
        'txt_VALTOT
        '
        Me.txt_VALTOT.AcceptsReturn = True
        Me.txt_VALTOT.BackColor = System.Drawing.SystemColors.Menu
        Me.txt_VALTOT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VALTOT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALTOT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VALTOT.Location = New System.Drawing.Point(512, 234)
        Me.txt_VALTOT.MaxLength = 0
        Me.txt_VALTOT.Name = "txt_VALTOT"
        Me.txt_VALTOT.ReadOnly = True
        Me.txt_VALTOT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VALTOT.Size = New System.Drawing.Size(81, 21)
        Me.txt_VALTOT.TabIndex = 30
        Me.txt_VALTOT.Text = "VALTOT"
        Me.txt_VALTOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_NUMREC
        '
        Me.txt_NUMREC.AcceptsReturn = True
        Me.txt_NUMREC.BackColor = System.Drawing.SystemColors.Menu
        Me.txt_NUMREC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NUMREC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NUMREC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NUMREC.Location = New System.Drawing.Point(8, 21)
        Me.txt_NUMREC.MaxLength = 0
        Me.txt_NUMREC.Name = "txt_NUMREC"
        Me.txt_NUMREC.ReadOnly = True
        Me.txt_NUMREC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NUMREC.Size = New System.Drawing.Size(57, 21)
        Me.txt_NUMREC.TabIndex = 1
        Me.txt_NUMREC.Text = "NUMREC"
        Me.txt_NUMREC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_VALPRO2
        '
        Me.txt_VALPRO2.AcceptsReturn = True
        Me.txt_VALPRO2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VALPRO2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VALPRO2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPRO2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VALPRO2.Location = New System.Drawing.Point(512, 207)
        Me.txt_VALPRO2.MaxLength = 9
        Me.txt_VALPRO2.Name = "txt_VALPRO2"
        Me.txt_VALPRO2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VALPRO2.Size = New System.Drawing.Size(81, 21)
        Me.txt_VALPRO2.TabIndex = 28
        Me.txt_VALPRO2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_VALPRO1
        '
        Me.txt_VALPRO1.AcceptsReturn = True
        Me.txt_VALPRO1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VALPRO1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VALPRO1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPRO1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VALPRO1.Location = New System.Drawing.Point(512, 186)
        Me.txt_VALPRO1.MaxLength = 9
        Me.txt_VALPRO1.Name = "txt_VALPRO1"
        Me.txt_VALPRO1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VALPRO1.Size = New System.Drawing.Size(81, 21)
        Me.txt_VALPRO1.TabIndex = 25
        Me.txt_VALPRO1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_VALPRO0
        '
        Me.txt_VALPRO0.AcceptsReturn = True
        Me.txt_VALPRO0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VALPRO0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VALPRO0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPRO0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VALPRO0.Location = New System.Drawing.Point(512, 165)
        Me.txt_VALPRO0.MaxLength = 9
        Me.txt_VALPRO0.Name = "txt_VALPRO0"
        Me.txt_VALPRO0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VALPRO0.Size = New System.Drawing.Size(81, 21)
        Me.txt_VALPRO0.TabIndex = 22
        Me.txt_VALPRO0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo_TIPPRO2
        '
        Me.cbo_TIPPRO2.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TIPPRO2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_TIPPRO2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPRO2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPRO2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TIPPRO2.Location = New System.Drawing.Point(8, 207)
        Me.cbo_TIPPRO2.Name = "cbo_TIPPRO2"
        Me.cbo_TIPPRO2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TIPPRO2.Size = New System.Drawing.Size(133, 23)
        Me.cbo_TIPPRO2.TabIndex = 26
        '
        'cbo_TIPPRO1
        '
        Me.cbo_TIPPRO1.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TIPPRO1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_TIPPRO1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPRO1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPRO1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TIPPRO1.Location = New System.Drawing.Point(8, 186)
        Me.cbo_TIPPRO1.Name = "cbo_TIPPRO1"
        Me.cbo_TIPPRO1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TIPPRO1.Size = New System.Drawing.Size(133, 23)
        Me.cbo_TIPPRO1.TabIndex = 23
        '
        'cbo_TIPPRO0
        '
        Me.cbo_TIPPRO0.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TIPPRO0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_TIPPRO0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPRO0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPRO0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TIPPRO0.Location = New System.Drawing.Point(8, 165)
        Me.cbo_TIPPRO0.Name = "cbo_TIPPRO0"
        Me.cbo_TIPPRO0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TIPPRO0.Size = New System.Drawing.Size(133, 23)
        Me.cbo_TIPPRO0.TabIndex = 18
        '
        'cbo_NUMDIA3
        '
        Me.cbo_NUMDIA3.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMDIA3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_NUMDIA3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMDIA3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMDIA3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMDIA3.Location = New System.Drawing.Point(8, 346)
        Me.cbo_NUMDIA3.Name = "cbo_NUMDIA3"
        Me.cbo_NUMDIA3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMDIA3.Size = New System.Drawing.Size(330, 23)
        Me.cbo_NUMDIA3.TabIndex = 35
        '
        'cbo_NUMPRO2
        '
        Me.cbo_NUMPRO2.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMPRO2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_NUMPRO2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMPRO2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMPRO2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMPRO2.Location = New System.Drawing.Point(153, 207)
        Me.cbo_NUMPRO2.Name = "cbo_NUMPRO2"
        Me.cbo_NUMPRO2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMPRO2.Size = New System.Drawing.Size(347, 23)
        Me.cbo_NUMPRO2.TabIndex = 27
        '
        'cbo_NUMDIA1
        '
        Me.cbo_NUMDIA1.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMDIA1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_NUMDIA1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMDIA1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMDIA1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMDIA1.Location = New System.Drawing.Point(8, 297)
        Me.cbo_NUMDIA1.Name = "cbo_NUMDIA1"
        Me.cbo_NUMDIA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMDIA1.Size = New System.Drawing.Size(330, 23)
        Me.cbo_NUMDIA1.TabIndex = 33
        '
        'cbo_NUMDIA0
        '
        Me.cbo_NUMDIA0.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMDIA0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_NUMDIA0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMDIA0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMDIA0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMDIA0.Location = New System.Drawing.Point(8, 273)
        Me.cbo_NUMDIA0.Name = "cbo_NUMDIA0"
        Me.cbo_NUMDIA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMDIA0.Size = New System.Drawing.Size(330, 23)
        Me.cbo_NUMDIA0.TabIndex = 32
        '
        'cbo_NUMDIA2
        '
        Me.cbo_NUMDIA2.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMDIA2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_NUMDIA2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMDIA2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMDIA2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMDIA2.Location = New System.Drawing.Point(8, 322)
        Me.cbo_NUMDIA2.Name = "cbo_NUMDIA2"
        Me.cbo_NUMDIA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMDIA2.Size = New System.Drawing.Size(330, 23)
        Me.cbo_NUMDIA2.TabIndex = 34
        '
        'cbo_NUMPRO1
        '
        Me.cbo_NUMPRO1.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMPRO1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_NUMPRO1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMPRO1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMPRO1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMPRO1.Location = New System.Drawing.Point(153, 186)
        Me.cbo_NUMPRO1.Name = "cbo_NUMPRO1"
        Me.cbo_NUMPRO1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMPRO1.Size = New System.Drawing.Size(347, 23)
        Me.cbo_NUMPRO1.TabIndex = 24
        '
        'cbo_NUMPRO0
        '
        Me.cbo_NUMPRO0.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMPRO0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_NUMPRO0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMPRO0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMPRO0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMPRO0.Location = New System.Drawing.Point(153, 165)
        Me.cbo_NUMPRO0.Name = "cbo_NUMPRO0"
        Me.cbo_NUMPRO0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMPRO0.Size = New System.Drawing.Size(347, 23)
        Me.cbo_NUMPRO0.TabIndex = 20
        '
        'fra_Manutencao
        '
        Me.fra_Manutencao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Manutencao.Controls.Add(Me.cmd_Incluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Modificar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Excluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Localizar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Salvar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Cancelar)
        Me.fra_Manutencao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Manutencao.Location = New System.Drawing.Point(160, 378)
        Me.fra_Manutencao.Name = "fra_Manutencao"
        Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Manutencao.Size = New System.Drawing.Size(199, 64)
        Me.fra_Manutencao.TabIndex = 51
        Me.fra_Manutencao.TabStop = False
        Me.fra_Manutencao.Text = "Manutenção"
        '
        'cmd_Incluir
        '
        Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Incluir.Location = New System.Drawing.Point(8, 15)
        Me.cmd_Incluir.Name = "cmd_Incluir"
        Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Incluir.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Incluir.TabIndex = 52
        Me.cmd_Incluir.Text = "&Incluir"
        Me.cmd_Incluir.UseVisualStyleBackColor = False
        '
        'cmd_Modificar
        '
        Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Modificar.Location = New System.Drawing.Point(68, 15)
        Me.cmd_Modificar.Name = "cmd_Modificar"
        Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Modificar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Modificar.TabIndex = 55
        Me.cmd_Modificar.Text = "&Modificar"
        Me.cmd_Modificar.UseVisualStyleBackColor = False
        '
        'cmd_Excluir
        '
        Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Excluir.Location = New System.Drawing.Point(8, 36)
        Me.cmd_Excluir.Name = "cmd_Excluir"
        Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Excluir.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Excluir.TabIndex = 53
        Me.cmd_Excluir.Text = "Anular"
        Me.cmd_Excluir.UseVisualStyleBackColor = False
        '
        'cmd_Localizar
        '
        Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Localizar.Location = New System.Drawing.Point(68, 36)
        Me.cmd_Localizar.Name = "cmd_Localizar"
        Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Localizar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Localizar.TabIndex = 56
        Me.cmd_Localizar.Text = "&Localizar"
        Me.cmd_Localizar.UseVisualStyleBackColor = False
        '
        'cmd_Salvar
        '
        Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Salvar.Location = New System.Drawing.Point(128, 15)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Salvar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Salvar.TabIndex = 54
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Salvar.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(128, 36)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Cancelar.TabIndex = 57
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'fra_Movimentacao
        '
        Me.fra_Movimentacao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
        Me.fra_Movimentacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Movimentacao.Location = New System.Drawing.Point(16, 378)
        Me.fra_Movimentacao.Name = "fra_Movimentacao"
        Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 64)
        Me.fra_Movimentacao.TabIndex = 46
        Me.fra_Movimentacao.TabStop = False
        Me.fra_Movimentacao.Text = "Movimentação"
        '
        'cmd_Anterior
        '
        Me.cmd_Anterior.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Anterior.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Anterior.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Anterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Anterior.Location = New System.Drawing.Point(8, 14)
        Me.cmd_Anterior.Name = "cmd_Anterior"
        Me.cmd_Anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Anterior.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Anterior.TabIndex = 47
        Me.cmd_Anterior.Text = "&Anterior"
        Me.cmd_Anterior.UseVisualStyleBackColor = False
        '
        'cmd_Primeiro
        '
        Me.cmd_Primeiro.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Primeiro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Primeiro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Primeiro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Primeiro.Location = New System.Drawing.Point(8, 35)
        Me.cmd_Primeiro.Name = "cmd_Primeiro"
        Me.cmd_Primeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Primeiro.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Primeiro.TabIndex = 49
        Me.cmd_Primeiro.Text = "Primeiro"
        Me.cmd_Primeiro.UseVisualStyleBackColor = False
        '
        'cmd_Proximo
        '
        Me.cmd_Proximo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Proximo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Proximo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Proximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Proximo.Location = New System.Drawing.Point(64, 14)
        Me.cmd_Proximo.Name = "cmd_Proximo"
        Me.cmd_Proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Proximo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Proximo.TabIndex = 48
        Me.cmd_Proximo.Text = "&Próximo"
        Me.cmd_Proximo.UseVisualStyleBackColor = False
        '
        'cmd_Ultimo
        '
        Me.cmd_Ultimo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Ultimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Ultimo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ultimo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Ultimo.Location = New System.Drawing.Point(64, 35)
        Me.cmd_Ultimo.Name = "cmd_Ultimo"
        Me.cmd_Ultimo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Ultimo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Ultimo.TabIndex = 50
        Me.cmd_Ultimo.Text = "Último"
        Me.cmd_Ultimo.UseVisualStyleBackColor = False
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(442, 399)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(73, 29)
        Me.cmd_Fechar.TabIndex = 58
        Me.cmd_Fechar.Text = "&Fechar"
        Me.cmd_Fechar.UseVisualStyleBackColor = False
        '
        'lbl_CPF
        '
        Me.lbl_CPF.AutoSize = True
        Me.lbl_CPF.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_CPF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_CPF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_CPF.Location = New System.Drawing.Point(456, 91)
        Me.lbl_CPF.Name = "lbl_CPF"
        Me.lbl_CPF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_CPF.Size = New System.Drawing.Size(68, 13)
        Me.lbl_CPF.TabIndex = 14
        Me.lbl_CPF.Text = "CPF / CNPJ:"
        '
        'lbl_Anulado
        '
        Me.lbl_Anulado.AutoSize = True
        Me.lbl_Anulado.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Anulado.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Anulado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Anulado.Location = New System.Drawing.Point(72, 28)
        Me.lbl_Anulado.Name = "lbl_Anulado"
        Me.lbl_Anulado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Anulado.Size = New System.Drawing.Size(46, 13)
        Me.lbl_Anulado.TabIndex = 59
        Me.lbl_Anulado.Text = "Anulado"
        '
        'llb_SNTerceiro
        '
        Me.llb_SNTerceiro.AutoSize = True
        Me.llb_SNTerceiro.BackColor = System.Drawing.SystemColors.Control
        Me.llb_SNTerceiro.Cursor = System.Windows.Forms.Cursors.Default
        Me.llb_SNTerceiro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.llb_SNTerceiro.Location = New System.Drawing.Point(8, 90)
        Me.llb_SNTerceiro.Name = "llb_SNTerceiro"
        Me.llb_SNTerceiro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.llb_SNTerceiro.Size = New System.Drawing.Size(49, 13)
        Me.llb_SNTerceiro.TabIndex = 10
        Me.llb_SNTerceiro.Text = "Terçeiro:"
        '
        'lbl_NomeTerceiro
        '
        Me.lbl_NomeTerceiro.AutoSize = True
        Me.lbl_NomeTerceiro.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_NomeTerceiro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_NomeTerceiro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_NomeTerceiro.Location = New System.Drawing.Point(96, 91)
        Me.lbl_NomeTerceiro.Name = "lbl_NomeTerceiro"
        Me.lbl_NomeTerceiro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NomeTerceiro.Size = New System.Drawing.Size(90, 13)
        Me.lbl_NomeTerceiro.TabIndex = 12
        Me.lbl_NomeTerceiro.Text = "Nome (PF ou PJ):"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(417, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Convênio/Plano:"
        '
        'lbl_Medico1
        '
        Me.lbl_Medico1.AutoSize = True
        Me.lbl_Medico1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Medico1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Medico1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Medico1.Location = New System.Drawing.Point(456, 7)
        Me.lbl_Medico1.Name = "lbl_Medico1"
        Me.lbl_Medico1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Medico1.Size = New System.Drawing.Size(128, 13)
        Me.lbl_Medico1.TabIndex = 3
        Me.lbl_Medico1.Text = "Médico(a) ou Profissional:"
        '
        'lbl_Nome
        '
        Me.lbl_Nome.AutoSize = True
        Me.lbl_Nome.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Nome.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Nome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Nome.Location = New System.Drawing.Point(8, 48)
        Me.lbl_Nome.Name = "lbl_Nome"
        Me.lbl_Nome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Nome.Size = New System.Drawing.Size(52, 13)
        Me.lbl_Nome.TabIndex = 5
        Me.lbl_Nome.Text = "Paciente:"
        '
        'lbl_ValorTotal
        '
        Me.lbl_ValorTotal.AutoSize = True
        Me.lbl_ValorTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ValorTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ValorTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_ValorTotal.Location = New System.Drawing.Point(433, 237)
        Me.lbl_ValorTotal.Name = "lbl_ValorTotal"
        Me.lbl_ValorTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ValorTotal.Size = New System.Drawing.Size(74, 13)
        Me.lbl_ValorTotal.TabIndex = 29
        Me.lbl_ValorTotal.Text = "Valor total R$:"
        '
        'lbl_Recibo
        '
        Me.lbl_Recibo.AutoSize = True
        Me.lbl_Recibo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Recibo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Recibo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Recibo.Location = New System.Drawing.Point(8, 7)
        Me.lbl_Recibo.Name = "lbl_Recibo"
        Me.lbl_Recibo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Recibo.Size = New System.Drawing.Size(62, 13)
        Me.lbl_Recibo.TabIndex = 0
        Me.lbl_Recibo.Text = "Recibo no.:"
        '
        'lbl_Tipo
        '
        Me.lbl_Tipo.AutoSize = True
        Me.lbl_Tipo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Tipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Tipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Tipo.Location = New System.Drawing.Point(8, 151)
        Me.lbl_Tipo.Name = "lbl_Tipo"
        Me.lbl_Tipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Tipo.Size = New System.Drawing.Size(28, 13)
        Me.lbl_Tipo.TabIndex = 17
        Me.lbl_Tipo.Text = "Tipo"
        '
        'lbl_Descricao
        '
        Me.lbl_Descricao.AutoSize = True
        Me.lbl_Descricao.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Descricao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Descricao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Descricao.Location = New System.Drawing.Point(153, 151)
        Me.lbl_Descricao.Name = "lbl_Descricao"
        Me.lbl_Descricao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Descricao.Size = New System.Drawing.Size(55, 13)
        Me.lbl_Descricao.TabIndex = 19
        Me.lbl_Descricao.Text = "Descrição"
        '
        'lbl_Valor
        '
        Me.lbl_Valor.AutoSize = True
        Me.lbl_Valor.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Valor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Valor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Valor.Location = New System.Drawing.Point(512, 150)
        Me.lbl_Valor.Name = "lbl_Valor"
        Me.lbl_Valor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Valor.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Valor.TabIndex = 21
        Me.lbl_Valor.Text = "Valor R$"
        '
        'lbl_Diagnosticos
        '
        Me.lbl_Diagnosticos.AutoSize = True
        Me.lbl_Diagnosticos.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Diagnosticos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Diagnosticos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Diagnosticos.Location = New System.Drawing.Point(9, 257)
        Me.lbl_Diagnosticos.Name = "lbl_Diagnosticos"
        Me.lbl_Diagnosticos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Diagnosticos.Size = New System.Drawing.Size(71, 13)
        Me.lbl_Diagnosticos.TabIndex = 31
        Me.lbl_Diagnosticos.Text = "Diagnósticos:"
        '
        'lbl_Procedimentos
        '
        Me.lbl_Procedimentos.AutoSize = True
        Me.lbl_Procedimentos.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Procedimentos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Procedimentos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Procedimentos.Location = New System.Drawing.Point(8, 137)
        Me.lbl_Procedimentos.Name = "lbl_Procedimentos"
        Me.lbl_Procedimentos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Procedimentos.Size = New System.Drawing.Size(80, 13)
        Me.lbl_Procedimentos.TabIndex = 16
        Me.lbl_Procedimentos.Text = "Procedimentos:"
        '
        'lbl_DataHistorico
        '
        Me.lbl_DataHistorico.AutoSize = True
        Me.lbl_DataHistorico.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_DataHistorico.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_DataHistorico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_DataHistorico.Location = New System.Drawing.Point(236, 8)
        Me.lbl_DataHistorico.Name = "lbl_DataHistorico"
        Me.lbl_DataHistorico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_DataHistorico.Size = New System.Drawing.Size(33, 13)
        Me.lbl_DataHistorico.TabIndex = 2
        Me.lbl_DataHistorico.Text = "Data:"
        '
        'txt_DATREC
        '
        Me.txt_DATREC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_DATREC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DATREC.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_DATREC.Location = New System.Drawing.Point(238, 22)
        Me.txt_DATREC.Name = "txt_DATREC"
        Me.txt_DATREC.Size = New System.Drawing.Size(91, 21)
        Me.txt_DATREC.TabIndex = 3
        '
        'frm_Recibos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(602, 448)
        Me.Controls.Add(Me.txt_DATREC)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.txt_CPFTER)
        Me.Controls.Add(Me.txt_NOMTER)
        Me.Controls.Add(Me.cbo_SNTERC)
        Me.Controls.Add(Me.cbo_CONREC)
        Me.Controls.Add(Me.cmd_Paciente)
        Me.Controls.Add(Me.cbo_MEDPAC)
        Me.Controls.Add(Me.txt_NOMPAC)
        Me.Controls.Add(Me.txt_VALTOT)
        Me.Controls.Add(Me.txt_NUMREC)
        Me.Controls.Add(Me.txt_VALPRO2)
        Me.Controls.Add(Me.txt_VALPRO1)
        Me.Controls.Add(Me.txt_VALPRO0)
        Me.Controls.Add(Me.cbo_TIPPRO2)
        Me.Controls.Add(Me.cbo_TIPPRO1)
        Me.Controls.Add(Me.cbo_TIPPRO0)
        Me.Controls.Add(Me.cbo_NUMDIA3)
        Me.Controls.Add(Me.cbo_NUMPRO2)
        Me.Controls.Add(Me.cbo_NUMDIA1)
        Me.Controls.Add(Me.cbo_NUMDIA0)
        Me.Controls.Add(Me.cbo_NUMDIA2)
        Me.Controls.Add(Me.cbo_NUMPRO1)
        Me.Controls.Add(Me.cbo_NUMPRO0)
        Me.Controls.Add(Me.fra_Manutencao)
        Me.Controls.Add(Me.fra_Movimentacao)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.lbl_CPF)
        Me.Controls.Add(Me.lbl_Anulado)
        Me.Controls.Add(Me.llb_SNTerceiro)
        Me.Controls.Add(Me.lbl_NomeTerceiro)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbl_Medico1)
        Me.Controls.Add(Me.lbl_Nome)
        Me.Controls.Add(Me.lbl_ValorTotal)
        Me.Controls.Add(Me.lbl_Recibo)
        Me.Controls.Add(Me.lbl_Tipo)
        Me.Controls.Add(Me.lbl_Descricao)
        Me.Controls.Add(Me.lbl_Valor)
        Me.Controls.Add(Me.lbl_Diagnosticos)
        Me.Controls.Add(Me.lbl_Procedimentos)
        Me.Controls.Add(Me.lbl_DataHistorico)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.Name = "frm_Recibos"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro de Recibos"
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.fra_Manutencao.ResumeLayout(False)
        Me.fra_Movimentacao.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
