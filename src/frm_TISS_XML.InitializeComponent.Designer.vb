Partial Class frm_TISS_XML
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents fra_Guia As System.Windows.Forms.GroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TISS_XML))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbo_Medicos = New System.Windows.Forms.ComboBox()
        Me.txt_Lote = New System.Windows.Forms.TextBox()
        Me.cmd_LocalizaLote = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me._SSTab_TabPage0 = New System.Windows.Forms.TabPage()
        Me.txt_DataFim = New System.Windows.Forms.DateTimePicker()
        Me.txt_DataInicio = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Convenio = New System.Windows.Forms.Label()
        Me.lbl_a = New System.Windows.Forms.Label()
        Me.lbl_Periodo = New System.Windows.Forms.Label()
        Me.lbl_Contratado = New System.Windows.Forms.Label()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.fra_Guia = New System.Windows.Forms.GroupBox()
        Me.chk_Honorarios = New System.Windows.Forms.CheckBox()
        Me.chk_Consultas = New System.Windows.Forms.CheckBox()
        Me.cmd_XML = New System.Windows.Forms.Button()
        Me.cbo_Convenios = New System.Windows.Forms.ComboBox()
        Me.cmd_Visualizar = New System.Windows.Forms.Button()
        Me.cmd_Imprimir = New System.Windows.Forms.Button()
        Me._SSTab_TabPage1 = New System.Windows.Forms.TabPage()
        Me.lbl_Lote = New System.Windows.Forms.Label()
        Me.lbl_Tipo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbl_DataEmissao = New System.Windows.Forms.Label()
        Me.lbl_StatusLote = New System.Windows.Forms.Label()
        Me.cmd_Reprocessar = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.txt_Contratado = New System.Windows.Forms.TextBox()
        Me.txt_Inicio = New System.Windows.Forms.TextBox()
        Me.txt_Termino = New System.Windows.Forms.TextBox()
        Me.txt_Tipo = New System.Windows.Forms.TextBox()
        Me.txt_Convenio = New System.Windows.Forms.TextBox()
        Me.txt_qtdGuias = New System.Windows.Forms.TextBox()
        Me.txt_Valor = New System.Windows.Forms.TextBox()
        Me.txt_Data = New System.Windows.Forms.TextBox()
        Me.cmd_VerXML = New System.Windows.Forms.Button()
        Me.SSTab.SuspendLayout()
        Me._SSTab_TabPage0.SuspendLayout()
        Me.fra_Guia.SuspendLayout()
        Me._SSTab_TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbo_Medicos
        '
        Me.cbo_Medicos.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Medicos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_Medicos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Medicos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Medicos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Medicos.Location = New System.Drawing.Point(8, 27)
        Me.cbo_Medicos.Name = "cbo_Medicos"
        Me.cbo_Medicos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Medicos.Size = New System.Drawing.Size(137, 23)
        Me.cbo_Medicos.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cbo_Medicos, "Escolha o médico ")
        '
        'txt_Lote
        '
        Me.txt_Lote.AcceptsReturn = True
        Me.txt_Lote.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Lote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Lote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Lote.Location = New System.Drawing.Point(134, 18)
        Me.txt_Lote.MaxLength = 12
        Me.txt_Lote.Name = "txt_Lote"
        Me.txt_Lote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Lote.Size = New System.Drawing.Size(94, 20)
        Me.txt_Lote.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.txt_Lote, "Digite o número do lote")
        '
        'cmd_LocalizaLote
        '
        Me.cmd_LocalizaLote.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_LocalizaLote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_LocalizaLote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_LocalizaLote.Image = CType(resources.GetObject("cmd_LocalizaLote.Image"), System.Drawing.Image)
        Me.cmd_LocalizaLote.Location = New System.Drawing.Point(229, 17)
        Me.cmd_LocalizaLote.Name = "cmd_LocalizaLote"
        Me.cmd_LocalizaLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_LocalizaLote.Size = New System.Drawing.Size(25, 22)
        Me.cmd_LocalizaLote.TabIndex = 16
        Me.cmd_LocalizaLote.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmd_LocalizaLote, "Localiza lote")
        Me.cmd_LocalizaLote.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(289, 291)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(65, 22)
        Me.cmd_Cancelar.TabIndex = 35
        Me.cmd_Cancelar.Text = "&Finalizar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me._SSTab_TabPage0)
        Me.SSTab.Controls.Add(Me._SSTab_TabPage1)
        Me.SSTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SSTab.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab.Location = New System.Drawing.Point(5, 9)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 1
        Me.SSTab.Size = New System.Drawing.Size(366, 271)
        Me.SSTab.TabIndex = 0
        '
        '_SSTab_TabPage0
        '
        Me._SSTab_TabPage0.Controls.Add(Me.txt_DataFim)
        Me._SSTab_TabPage0.Controls.Add(Me.txt_DataInicio)
        Me._SSTab_TabPage0.Controls.Add(Me.lbl_Convenio)
        Me._SSTab_TabPage0.Controls.Add(Me.lbl_a)
        Me._SSTab_TabPage0.Controls.Add(Me.lbl_Periodo)
        Me._SSTab_TabPage0.Controls.Add(Me.lbl_Contratado)
        Me._SSTab_TabPage0.Controls.Add(Me.txtZip)
        Me._SSTab_TabPage0.Controls.Add(Me.fra_Guia)
        Me._SSTab_TabPage0.Controls.Add(Me.cmd_XML)
        Me._SSTab_TabPage0.Controls.Add(Me.cbo_Convenios)
        Me._SSTab_TabPage0.Controls.Add(Me.cmd_Visualizar)
        Me._SSTab_TabPage0.Controls.Add(Me.cbo_Medicos)
        Me._SSTab_TabPage0.Controls.Add(Me.cmd_Imprimir)
        Me._SSTab_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab_TabPage0.Name = "_SSTab_TabPage0"
        Me._SSTab_TabPage0.Size = New System.Drawing.Size(358, 245)
        Me._SSTab_TabPage0.TabIndex = 0
        Me._SSTab_TabPage0.Text = "Geração"
        '
        'txt_DataFim
        '
        Me.txt_DataFim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_DataFim.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DataFim.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txt_DataFim.Location = New System.Drawing.Point(264, 28)
        Me.txt_DataFim.Name = "txt_DataFim"
        Me.txt_DataFim.Size = New System.Drawing.Size(82, 21)
        Me.txt_DataFim.TabIndex = 6
        '
        'txt_DataInicio
        '
        Me.txt_DataInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_DataInicio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DataInicio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txt_DataInicio.Location = New System.Drawing.Point(156, 28)
        Me.txt_DataInicio.Name = "txt_DataInicio"
        Me.txt_DataInicio.Size = New System.Drawing.Size(82, 21)
        Me.txt_DataInicio.TabIndex = 4
        '
        'lbl_Convenio
        '
        Me.lbl_Convenio.AutoSize = True
        Me.lbl_Convenio.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Convenio.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Convenio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Convenio.Location = New System.Drawing.Point(13, 74)
        Me.lbl_Convenio.Name = "lbl_Convenio"
        Me.lbl_Convenio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Convenio.Size = New System.Drawing.Size(93, 13)
        Me.lbl_Convenio.TabIndex = 7
        Me.lbl_Convenio.Text = "Convênio / Plano:"
        '
        'lbl_a
        '
        Me.lbl_a.AutoSize = True
        Me.lbl_a.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_a.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_a.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_a.Location = New System.Drawing.Point(246, 30)
        Me.lbl_a.Name = "lbl_a"
        Me.lbl_a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_a.Size = New System.Drawing.Size(13, 13)
        Me.lbl_a.TabIndex = 5
        Me.lbl_a.Text = "à"
        '
        'lbl_Periodo
        '
        Me.lbl_Periodo.AutoSize = True
        Me.lbl_Periodo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Periodo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Periodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Periodo.Location = New System.Drawing.Point(155, 13)
        Me.lbl_Periodo.Name = "lbl_Periodo"
        Me.lbl_Periodo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Periodo.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Periodo.TabIndex = 3
        Me.lbl_Periodo.Text = "Período:"
        '
        'lbl_Contratado
        '
        Me.lbl_Contratado.AutoSize = True
        Me.lbl_Contratado.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Contratado.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Contratado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Contratado.Location = New System.Drawing.Point(8, 11)
        Me.lbl_Contratado.Name = "lbl_Contratado"
        Me.lbl_Contratado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Contratado.Size = New System.Drawing.Size(62, 13)
        Me.lbl_Contratado.TabIndex = 1
        Me.lbl_Contratado.Text = "Contratado:"
        '
        'txtZip
        '
        Me.txtZip.AcceptsReturn = True
        Me.txtZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtZip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtZip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtZip.Location = New System.Drawing.Point(9, 100)
        Me.txtZip.MaxLength = 0
        Me.txtZip.Name = "txtZip"
        Me.txtZip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtZip.Size = New System.Drawing.Size(337, 20)
        Me.txtZip.TabIndex = 9
        Me.txtZip.Text = "Esta TextBox é usado internamente p AddZip (NÃO ELIMINAR)"
        Me.txtZip.Visible = False
        '
        'fra_Guia
        '
        Me.fra_Guia.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Guia.Controls.Add(Me.chk_Honorarios)
        Me.fra_Guia.Controls.Add(Me.chk_Consultas)
        Me.fra_Guia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Guia.Location = New System.Drawing.Point(9, 122)
        Me.fra_Guia.Name = "fra_Guia"
        Me.fra_Guia.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Guia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Guia.Size = New System.Drawing.Size(336, 57)
        Me.fra_Guia.TabIndex = 10
        Me.fra_Guia.TabStop = False
        Me.fra_Guia.Text = "Guias"
        '
        'chk_Honorarios
        '
        Me.chk_Honorarios.AutoSize = True
        Me.chk_Honorarios.BackColor = System.Drawing.SystemColors.Control
        Me.chk_Honorarios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Honorarios.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Honorarios.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_Honorarios.Location = New System.Drawing.Point(200, 21)
        Me.chk_Honorarios.Name = "chk_Honorarios"
        Me.chk_Honorarios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Honorarios.Size = New System.Drawing.Size(89, 19)
        Me.chk_Honorarios.TabIndex = 12
        Me.chk_Honorarios.Text = "Honorários"
        Me.chk_Honorarios.UseVisualStyleBackColor = False
        '
        'chk_Consultas
        '
        Me.chk_Consultas.AutoSize = True
        Me.chk_Consultas.BackColor = System.Drawing.SystemColors.Control
        Me.chk_Consultas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Consultas.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Consultas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_Consultas.Location = New System.Drawing.Point(59, 22)
        Me.chk_Consultas.Name = "chk_Consultas"
        Me.chk_Consultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Consultas.Size = New System.Drawing.Size(83, 19)
        Me.chk_Consultas.TabIndex = 11
        Me.chk_Consultas.Text = "Consultas"
        Me.chk_Consultas.UseVisualStyleBackColor = False
        '
        'cmd_XML
        '
        Me.cmd_XML.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_XML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_XML.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_XML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_XML.Location = New System.Drawing.Point(133, 200)
        Me.cmd_XML.Name = "cmd_XML"
        Me.cmd_XML.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_XML.Size = New System.Drawing.Size(89, 22)
        Me.cmd_XML.TabIndex = 13
        Me.cmd_XML.Text = "&XML Gerar"
        Me.cmd_XML.UseVisualStyleBackColor = False
        '
        'cbo_Convenios
        '
        Me.cbo_Convenios.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Convenios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_Convenios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Convenios.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Convenios.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Convenios.Location = New System.Drawing.Point(110, 72)
        Me.cbo_Convenios.Name = "cbo_Convenios"
        Me.cbo_Convenios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Convenios.Size = New System.Drawing.Size(236, 23)
        Me.cbo_Convenios.TabIndex = 8
        '
        'cmd_Visualizar
        '
        Me.cmd_Visualizar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Visualizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Visualizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Visualizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Visualizar.Location = New System.Drawing.Point(281, 213)
        Me.cmd_Visualizar.Name = "cmd_Visualizar"
        Me.cmd_Visualizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Visualizar.Size = New System.Drawing.Size(65, 22)
        Me.cmd_Visualizar.TabIndex = 15
        Me.cmd_Visualizar.Text = "&Visualizar"
        Me.cmd_Visualizar.UseVisualStyleBackColor = False
        Me.cmd_Visualizar.Visible = False
        '
        'cmd_Imprimir
        '
        Me.cmd_Imprimir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Imprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Imprimir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Imprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Imprimir.Location = New System.Drawing.Point(281, 188)
        Me.cmd_Imprimir.Name = "cmd_Imprimir"
        Me.cmd_Imprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Imprimir.Size = New System.Drawing.Size(65, 22)
        Me.cmd_Imprimir.TabIndex = 14
        Me.cmd_Imprimir.Text = "&Imprimir"
        Me.cmd_Imprimir.UseVisualStyleBackColor = False
        Me.cmd_Imprimir.Visible = False
        '
        '_SSTab_TabPage1
        '
        Me._SSTab_TabPage1.Controls.Add(Me.lbl_Lote)
        Me._SSTab_TabPage1.Controls.Add(Me.lbl_Tipo)
        Me._SSTab_TabPage1.Controls.Add(Me.Label3)
        Me._SSTab_TabPage1.Controls.Add(Me.Label4)
        Me._SSTab_TabPage1.Controls.Add(Me.Label5)
        Me._SSTab_TabPage1.Controls.Add(Me.Label6)
        Me._SSTab_TabPage1.Controls.Add(Me.Label7)
        Me._SSTab_TabPage1.Controls.Add(Me.lbl_DataEmissao)
        Me._SSTab_TabPage1.Controls.Add(Me.lbl_StatusLote)
        Me._SSTab_TabPage1.Controls.Add(Me.txt_Lote)
        Me._SSTab_TabPage1.Controls.Add(Me.cmd_Reprocessar)
        Me._SSTab_TabPage1.Controls.Add(Me.cmd_Excluir)
        Me._SSTab_TabPage1.Controls.Add(Me.txt_Contratado)
        Me._SSTab_TabPage1.Controls.Add(Me.txt_Inicio)
        Me._SSTab_TabPage1.Controls.Add(Me.txt_Termino)
        Me._SSTab_TabPage1.Controls.Add(Me.txt_Tipo)
        Me._SSTab_TabPage1.Controls.Add(Me.txt_Convenio)
        Me._SSTab_TabPage1.Controls.Add(Me.txt_qtdGuias)
        Me._SSTab_TabPage1.Controls.Add(Me.txt_Valor)
        Me._SSTab_TabPage1.Controls.Add(Me.cmd_LocalizaLote)
        Me._SSTab_TabPage1.Controls.Add(Me.txt_Data)
        Me._SSTab_TabPage1.Controls.Add(Me.cmd_VerXML)
        Me._SSTab_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab_TabPage1.Name = "_SSTab_TabPage1"
        Me._SSTab_TabPage1.Size = New System.Drawing.Size(358, 245)
        Me._SSTab_TabPage1.TabIndex = 1
        Me._SSTab_TabPage1.Text = "Manutenção"
        '
        'lbl_Lote
        '
        Me.lbl_Lote.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Lote.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Lote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Lote.Location = New System.Drawing.Point(99, 20)
        Me.lbl_Lote.Name = "lbl_Lote"
        Me.lbl_Lote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Lote.Size = New System.Drawing.Size(31, 15)
        Me.lbl_Lote.TabIndex = 14
        Me.lbl_Lote.Text = "Lote:"
        '
        'lbl_Tipo
        '
        Me.lbl_Tipo.AutoSize = True
        Me.lbl_Tipo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Tipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Tipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Tipo.Location = New System.Drawing.Point(207, 48)
        Me.lbl_Tipo.Name = "lbl_Tipo"
        Me.lbl_Tipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Tipo.Size = New System.Drawing.Size(31, 13)
        Me.lbl_Tipo.TabIndex = 19
        Me.lbl_Tipo.Text = "Tipo:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(19, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Contratado:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(207, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Convênio:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(19, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Período:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(184, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Qtd Guias:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(250, 138)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Valor Total:"
        '
        'lbl_DataEmissao
        '
        Me.lbl_DataEmissao.AutoSize = True
        Me.lbl_DataEmissao.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_DataEmissao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_DataEmissao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_DataEmissao.Location = New System.Drawing.Point(19, 48)
        Me.lbl_DataEmissao.Name = "lbl_DataEmissao"
        Me.lbl_DataEmissao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_DataEmissao.Size = New System.Drawing.Size(90, 13)
        Me.lbl_DataEmissao.TabIndex = 17
        Me.lbl_DataEmissao.Text = "Data de Emissão:"
        '
        'lbl_StatusLote
        '
        Me.lbl_StatusLote.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_StatusLote.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_StatusLote.ForeColor = System.Drawing.Color.Red
        Me.lbl_StatusLote.Location = New System.Drawing.Point(20, 183)
        Me.lbl_StatusLote.Name = "lbl_StatusLote"
        Me.lbl_StatusLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_StatusLote.Size = New System.Drawing.Size(322, 16)
        Me.lbl_StatusLote.TabIndex = 36
        Me.lbl_StatusLote.Text = "Status"
        Me.lbl_StatusLote.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmd_Reprocessar
        '
        Me.cmd_Reprocessar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Reprocessar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Reprocessar.Enabled = False
        Me.cmd_Reprocessar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Reprocessar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Reprocessar.Location = New System.Drawing.Point(34, 209)
        Me.cmd_Reprocessar.Name = "cmd_Reprocessar"
        Me.cmd_Reprocessar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Reprocessar.Size = New System.Drawing.Size(79, 22)
        Me.cmd_Reprocessar.TabIndex = 32
        Me.cmd_Reprocessar.Text = "&Reprocessar"
        Me.cmd_Reprocessar.UseVisualStyleBackColor = False
        '
        'cmd_Excluir
        '
        Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Excluir.Enabled = False
        Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Excluir.Location = New System.Drawing.Point(140, 210)
        Me.cmd_Excluir.Name = "cmd_Excluir"
        Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Excluir.Size = New System.Drawing.Size(78, 22)
        Me.cmd_Excluir.TabIndex = 33
        Me.cmd_Excluir.Text = "&Excluir"
        Me.cmd_Excluir.UseVisualStyleBackColor = False
        '
        'txt_Contratado
        '
        Me.txt_Contratado.AcceptsReturn = True
        Me.txt_Contratado.BackColor = System.Drawing.SystemColors.Control
        Me.txt_Contratado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Contratado.Enabled = False
        Me.txt_Contratado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Contratado.Location = New System.Drawing.Point(19, 108)
        Me.txt_Contratado.MaxLength = 0
        Me.txt_Contratado.Name = "txt_Contratado"
        Me.txt_Contratado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Contratado.Size = New System.Drawing.Size(132, 20)
        Me.txt_Contratado.TabIndex = 22
        '
        'txt_Inicio
        '
        Me.txt_Inicio.AcceptsReturn = True
        Me.txt_Inicio.BackColor = System.Drawing.SystemColors.Control
        Me.txt_Inicio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Inicio.Enabled = False
        Me.txt_Inicio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Inicio.Location = New System.Drawing.Point(19, 153)
        Me.txt_Inicio.MaxLength = 0
        Me.txt_Inicio.Name = "txt_Inicio"
        Me.txt_Inicio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Inicio.Size = New System.Drawing.Size(77, 20)
        Me.txt_Inicio.TabIndex = 26
        Me.txt_Inicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Termino
        '
        Me.txt_Termino.AcceptsReturn = True
        Me.txt_Termino.BackColor = System.Drawing.SystemColors.Control
        Me.txt_Termino.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Termino.Enabled = False
        Me.txt_Termino.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Termino.Location = New System.Drawing.Point(97, 153)
        Me.txt_Termino.MaxLength = 0
        Me.txt_Termino.Name = "txt_Termino"
        Me.txt_Termino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Termino.Size = New System.Drawing.Size(77, 20)
        Me.txt_Termino.TabIndex = 27
        Me.txt_Termino.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Tipo
        '
        Me.txt_Tipo.AcceptsReturn = True
        Me.txt_Tipo.BackColor = System.Drawing.SystemColors.Control
        Me.txt_Tipo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Tipo.Enabled = False
        Me.txt_Tipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Tipo.Location = New System.Drawing.Point(207, 63)
        Me.txt_Tipo.MaxLength = 0
        Me.txt_Tipo.Name = "txt_Tipo"
        Me.txt_Tipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Tipo.Size = New System.Drawing.Size(133, 20)
        Me.txt_Tipo.TabIndex = 20
        '
        'txt_Convenio
        '
        Me.txt_Convenio.AcceptsReturn = True
        Me.txt_Convenio.BackColor = System.Drawing.SystemColors.Control
        Me.txt_Convenio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Convenio.Enabled = False
        Me.txt_Convenio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Convenio.Location = New System.Drawing.Point(207, 108)
        Me.txt_Convenio.MaxLength = 0
        Me.txt_Convenio.Name = "txt_Convenio"
        Me.txt_Convenio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Convenio.Size = New System.Drawing.Size(134, 20)
        Me.txt_Convenio.TabIndex = 24
        '
        'txt_qtdGuias
        '
        Me.txt_qtdGuias.AcceptsReturn = True
        Me.txt_qtdGuias.BackColor = System.Drawing.SystemColors.Control
        Me.txt_qtdGuias.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_qtdGuias.Enabled = False
        Me.txt_qtdGuias.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_qtdGuias.Location = New System.Drawing.Point(183, 153)
        Me.txt_qtdGuias.MaxLength = 0
        Me.txt_qtdGuias.Name = "txt_qtdGuias"
        Me.txt_qtdGuias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_qtdGuias.Size = New System.Drawing.Size(34, 20)
        Me.txt_qtdGuias.TabIndex = 29
        Me.txt_qtdGuias.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Valor
        '
        Me.txt_Valor.AcceptsReturn = True
        Me.txt_Valor.BackColor = System.Drawing.SystemColors.Control
        Me.txt_Valor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Valor.Enabled = False
        Me.txt_Valor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Valor.Location = New System.Drawing.Point(248, 153)
        Me.txt_Valor.MaxLength = 0
        Me.txt_Valor.Name = "txt_Valor"
        Me.txt_Valor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Valor.Size = New System.Drawing.Size(92, 20)
        Me.txt_Valor.TabIndex = 31
        Me.txt_Valor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_Data
        '
        Me.txt_Data.AcceptsReturn = True
        Me.txt_Data.BackColor = System.Drawing.SystemColors.Control
        Me.txt_Data.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Data.Enabled = False
        Me.txt_Data.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Data.Location = New System.Drawing.Point(19, 63)
        Me.txt_Data.MaxLength = 0
        Me.txt_Data.Name = "txt_Data"
        Me.txt_Data.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Data.Size = New System.Drawing.Size(77, 20)
        Me.txt_Data.TabIndex = 18
        '
        'cmd_VerXML
        '
        Me.cmd_VerXML.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_VerXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_VerXML.Enabled = False
        Me.cmd_VerXML.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_VerXML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_VerXML.Location = New System.Drawing.Point(241, 210)
        Me.cmd_VerXML.Name = "cmd_VerXML"
        Me.cmd_VerXML.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_VerXML.Size = New System.Drawing.Size(90, 22)
        Me.cmd_VerXML.TabIndex = 34
        Me.cmd_VerXML.Text = "&Visualizar XML"
        Me.cmd_VerXML.UseVisualStyleBackColor = False
        '
        'frm_TISS_XML
        '
        Me.AcceptButton = Me.cmd_Imprimir
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(374, 328)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Controls.Add(Me.SSTab)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.Name = "frm_TISS_XML"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Guia TISS (XML)"
        Me.SSTab.ResumeLayout(False)
        Me._SSTab_TabPage0.ResumeLayout(False)
        Me._SSTab_TabPage0.PerformLayout()
        Me.fra_Guia.ResumeLayout(False)
        Me.fra_Guia.PerformLayout()
        Me._SSTab_TabPage1.ResumeLayout(False)
        Me._SSTab_TabPage1.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
End Class
