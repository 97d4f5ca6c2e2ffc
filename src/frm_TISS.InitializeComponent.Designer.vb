Partial Class frm_TISS
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TISS))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_Salvar = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.cmd_Imprimir = New System.Windows.Forms.Button()
        Me.tab_Guias = New System.Windows.Forms.TabControl()
        Me._tab_Guias_TabPage0 = New System.Windows.Forms.TabPage()
        Me.fra_Consulta = New System.Windows.Forms.GroupBox()
        Me.txt_ValConsulta = New System.Windows.Forms.TextBox()
        Me.lbl_TotalConsulta = New System.Windows.Forms.Label()
        Me.cbo_ViasConsulta = New System.Windows.Forms.ComboBox()
        Me.cbo_NomeContratadoConsulta = New System.Windows.Forms.ComboBox()
        Me.txt_ObservacaoConsulta = New System.Windows.Forms.TextBox()
        Me.cbo_IndicacaoAcidente = New System.Windows.Forms.ComboBox()
        Me.cbo_TipoSaida = New System.Windows.Forms.ComboBox()
        Me.cbo_EscalaTempo = New System.Windows.Forms.ComboBox()
        Me.txt_TempoDoenca = New System.Windows.Forms.TextBox()
        Me.cbo_TipoDoenca = New System.Windows.Forms.ComboBox()
        Me.lbl_QtdViasConsulta = New System.Windows.Forms.Label()
        Me.lbl_obsConsulta = New System.Windows.Forms.Label()
        Me.lbl_TipoSaida = New System.Windows.Forms.Label()
        Me.lbl_IndicaçaoAcidente = New System.Windows.Forms.Label()
        Me.lbl_TempoDoenca = New System.Windows.Forms.Label()
        Me.lbl_ContratadoConsulta = New System.Windows.Forms.Label()
        Me.lbl_TipoDoenca = New System.Windows.Forms.Label()
        Me._tab_Guias_TabPage1 = New System.Windows.Forms.TabPage()
        Me.cbo_TipoAcomodacao = New System.Windows.Forms.ComboBox()
        Me.cmd_LocalizaContratado = New System.Windows.Forms.Button()
        Me.txt_LocalNome = New System.Windows.Forms.TextBox()
        Me.txt_LocalCNPJ = New System.Windows.Forms.TextBox()
        Me.txt_LocalCNES = New System.Windows.Forms.TextBox()
        Me.tab_Honorarios = New System.Windows.Forms.TabControl()
        Me._tab_Honorarios_TabPage0 = New System.Windows.Forms.TabPage()
        Me.chk_Participantes2 = New System.Windows.Forms.CheckBox()
        Me.chk_Participantes1 = New System.Windows.Forms.CheckBox()
        Me.chk_Participantes0 = New System.Windows.Forms.CheckBox()
        Me.cbo_TecnicaUtilizada2 = New System.Windows.Forms.ComboBox()
        Me.cbo_TecnicaUtilizada1 = New System.Windows.Forms.ComboBox()
        Me.cbo_TecnicaUtilizada0 = New System.Windows.Forms.ComboBox()
        Me.cbo_ViaAcesso2 = New System.Windows.Forms.ComboBox()
        Me.cbo_ViaAcesso1 = New System.Windows.Forms.ComboBox()
        Me.cbo_ViaAcesso0 = New System.Windows.Forms.ComboBox()
        Me.txt_ValParticipantes = New System.Windows.Forms.TextBox()
        Me.txt_ValTotal = New System.Windows.Forms.TextBox()
        Me.txt_VALPROH2 = New System.Windows.Forms.TextBox()
        Me.txt_VALPROH1 = New System.Windows.Forms.TextBox()
        Me.txt_VALPROH0 = New System.Windows.Forms.TextBox()
        Me.cbo_TIPPROH2 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPROH1 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPROH0 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPROH2 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPROH1 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPROH0 = New System.Windows.Forms.ComboBox()
        Me.lbl_Tecnica = New System.Windows.Forms.Label()
        Me.lbl_Via = New System.Windows.Forms.Label()
        Me.lbl_TotalParticipantes = New System.Windows.Forms.Label()
        Me.lbl_TotalHonorarios = New System.Windows.Forms.Label()
        Me.lbl_Pro_Descricao = New System.Windows.Forms.Label()
        Me.lbl_Pro_Tipo = New System.Windows.Forms.Label()
        Me.lbl_Pro_Valor = New System.Windows.Forms.Label()
        Me._tab_Honorarios_TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmd_LocalizaParticipante5 = New System.Windows.Forms.Button()
        Me.cmd_LocalizaParticipante4 = New System.Windows.Forms.Button()
        Me.cmd_LocalizaParticipante3 = New System.Windows.Forms.Button()
        Me.cmd_LocalizaParticipante2 = New System.Windows.Forms.Button()
        Me.cmd_LocalizaParticipante1 = New System.Windows.Forms.Button()
        Me.cmd_LocalizaParticipante0 = New System.Windows.Forms.Button()
        Me.lbl_GrauParticipacao = New System.Windows.Forms.Label()
        Me.lbl_NomePariticipante = New System.Windows.Forms.Label()
        Me.lbl_Participacao = New System.Windows.Forms.Label()
        Me.lbl_CRM = New System.Windows.Forms.Label()
        Me.txt_VALPAR5 = New System.Windows.Forms.TextBox()
        Me.txt_VALPAR4 = New System.Windows.Forms.TextBox()
        Me.txt_VALPAR3 = New System.Windows.Forms.TextBox()
        Me.txt_VALPAR2 = New System.Windows.Forms.TextBox()
        Me.txt_VALPAR1 = New System.Windows.Forms.TextBox()
        Me.txt_VALPAR0 = New System.Windows.Forms.TextBox()
        Me.cbo_TIPPAR4 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPAR3 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPAR2 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPAR1 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPAR0 = New System.Windows.Forms.ComboBox()
        Me.txt_NOMPAR0 = New System.Windows.Forms.TextBox()
        Me.txt_NOMPAR1 = New System.Windows.Forms.TextBox()
        Me.txt_NOMPAR2 = New System.Windows.Forms.TextBox()
        Me.txt_NOMPAR3 = New System.Windows.Forms.TextBox()
        Me.txt_NOMPAR4 = New System.Windows.Forms.TextBox()
        Me.txt_PERPAR0 = New System.Windows.Forms.TextBox()
        Me.txt_PERPAR1 = New System.Windows.Forms.TextBox()
        Me.txt_PERPAR2 = New System.Windows.Forms.TextBox()
        Me.txt_PERPAR3 = New System.Windows.Forms.TextBox()
        Me.txt_PERPAR4 = New System.Windows.Forms.TextBox()
        Me.txt_PERPAR5 = New System.Windows.Forms.TextBox()
        Me.txt_NOMPAR5 = New System.Windows.Forms.TextBox()
        Me.cbo_TIPPAR5 = New System.Windows.Forms.ComboBox()
        Me.txt_CUFPAR0 = New System.Windows.Forms.TextBox()
        Me.cbo_CRGPAR0 = New System.Windows.Forms.ComboBox()
        Me.txt_CRMPAR0 = New System.Windows.Forms.TextBox()
        Me.txt_CUFPAR1 = New System.Windows.Forms.TextBox()
        Me.cbo_CRGPAR1 = New System.Windows.Forms.ComboBox()
        Me.txt_CRMPAR1 = New System.Windows.Forms.TextBox()
        Me.txt_CUFPAR2 = New System.Windows.Forms.TextBox()
        Me.cbo_CRGPAR2 = New System.Windows.Forms.ComboBox()
        Me.txt_CRMPAR2 = New System.Windows.Forms.TextBox()
        Me.txt_CUFPAR3 = New System.Windows.Forms.TextBox()
        Me.cbo_CRGPAR3 = New System.Windows.Forms.ComboBox()
        Me.txt_CRMPAR3 = New System.Windows.Forms.TextBox()
        Me.txt_CUFPAR4 = New System.Windows.Forms.TextBox()
        Me.cbo_CRGPAR4 = New System.Windows.Forms.ComboBox()
        Me.txt_CRMPAR4 = New System.Windows.Forms.TextBox()
        Me.txt_CUFPAR5 = New System.Windows.Forms.TextBox()
        Me.cbo_CRGPAR5 = New System.Windows.Forms.ComboBox()
        Me.txt_CRMPAR5 = New System.Windows.Forms.TextBox()
        Me.cbo_ViasHonorario = New System.Windows.Forms.ComboBox()
        Me.cbo_NomeContratadoHonorario = New System.Windows.Forms.ComboBox()
        Me.txt_ObservacaoHonorario = New System.Windows.Forms.TextBox()
        Me.txt_Senha = New System.Windows.Forms.TextBox()
        Me.txt_SenhaData = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_CNES_H = New System.Windows.Forms.Label()
        Me.lbl_CNPJ_H = New System.Windows.Forms.Label()
        Me.lbl_Nome = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_obsHonorario = New System.Windows.Forms.Label()
        Me.lbl_ContratadoHonorarios = New System.Windows.Forms.Label()
        Me.lbl_Senha = New System.Windows.Forms.Label()
        Me.lbl_SenhaData = New System.Windows.Forms.Label()
        Me._tab_Guias_TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmd_LocalizaDespesas5 = New System.Windows.Forms.Button()
        Me.cmd_LocalizaDespesas4 = New System.Windows.Forms.Button()
        Me.cmd_LocalizaDespesas3 = New System.Windows.Forms.Button()
        Me.cmd_LocalizaDespesas2 = New System.Windows.Forms.Button()
        Me.cmd_LocalizaDespesas1 = New System.Windows.Forms.Button()
        Me.cmd_LocalizaDespesas0 = New System.Windows.Forms.Button()
        Me.txt_DESDES5 = New System.Windows.Forms.TextBox()
        Me.txt_DESDES4 = New System.Windows.Forms.TextBox()
        Me.txt_DESDES3 = New System.Windows.Forms.TextBox()
        Me.txt_DESDES2 = New System.Windows.Forms.TextBox()
        Me.txt_DESDES1 = New System.Windows.Forms.TextBox()
        Me.txt_DESDES0 = New System.Windows.Forms.TextBox()
        Me.txt_VLTDES3 = New System.Windows.Forms.TextBox()
        Me.txt_VLUDES3 = New System.Windows.Forms.TextBox()
        Me.txt_PERDES3 = New System.Windows.Forms.TextBox()
        Me.txt_QTDDES3 = New System.Windows.Forms.TextBox()
        Me.cbo_NATDES3 = New System.Windows.Forms.ComboBox()
        Me.txt_VLTDES2 = New System.Windows.Forms.TextBox()
        Me.txt_VLUDES2 = New System.Windows.Forms.TextBox()
        Me.txt_PERDES2 = New System.Windows.Forms.TextBox()
        Me.txt_QTDDES2 = New System.Windows.Forms.TextBox()
        Me.cbo_NATDES2 = New System.Windows.Forms.ComboBox()
        Me.cbo_ViasDespesas = New System.Windows.Forms.ComboBox()
        Me.txt_VLTDES5 = New System.Windows.Forms.TextBox()
        Me.txt_VLUDES5 = New System.Windows.Forms.TextBox()
        Me.txt_PERDES5 = New System.Windows.Forms.TextBox()
        Me.txt_QTDDES5 = New System.Windows.Forms.TextBox()
        Me.cbo_NATDES5 = New System.Windows.Forms.ComboBox()
        Me.txt_VLTDES4 = New System.Windows.Forms.TextBox()
        Me.txt_VLUDES4 = New System.Windows.Forms.TextBox()
        Me.txt_PERDES4 = New System.Windows.Forms.TextBox()
        Me.txt_QTDDES4 = New System.Windows.Forms.TextBox()
        Me.cbo_NATDES4 = New System.Windows.Forms.ComboBox()
        Me.txt_VLTDES1 = New System.Windows.Forms.TextBox()
        Me.txt_VLUDES1 = New System.Windows.Forms.TextBox()
        Me.txt_PERDES1 = New System.Windows.Forms.TextBox()
        Me.txt_QTDDES1 = New System.Windows.Forms.TextBox()
        Me.cbo_NATDES1 = New System.Windows.Forms.ComboBox()
        Me.txt_VLTDES0 = New System.Windows.Forms.TextBox()
        Me.cbo_NomeContratadoDespesas = New System.Windows.Forms.ComboBox()
        Me.txt_VLUDES0 = New System.Windows.Forms.TextBox()
        Me.txt_PERDES0 = New System.Windows.Forms.TextBox()
        Me.txt_QTDDES0 = New System.Windows.Forms.TextBox()
        Me.cbo_NATDES0 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me._tab_Guias_TabPage3 = New System.Windows.Forms.TabPage()
        Me.txt_Data = New System.Windows.Forms.DateTimePicker()
        Me.frm_SE = New System.Windows.Forms.GroupBox()
        Me.cbo_NUMPRO0 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO1 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO2 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPRO0 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPRO1 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPRO2 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPRO3 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPRO4 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO3 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO4 = New System.Windows.Forms.ComboBox()
        Me.cbo_GuiaSEno0 = New System.Windows.Forms.ComboBox()
        Me.cbo_GuiaSEno1 = New System.Windows.Forms.ComboBox()
        Me.cbo_GuiaSEno2 = New System.Windows.Forms.ComboBox()
        Me.cbo_GuiaSEno3 = New System.Windows.Forms.ComboBox()
        Me.cbo_GuiaSEno4 = New System.Windows.Forms.ComboBox()
        Me.txt_ObservacaoSE = New System.Windows.Forms.TextBox()
        Me.cbo_CaraterSolicitacao = New System.Windows.Forms.ComboBox()
        Me.cbo_TipoAtendimento = New System.Windows.Forms.ComboBox()
        Me.txt_IndicacaoClinicaSE = New System.Windows.Forms.TextBox()
        Me.lbl_obsSE = New System.Windows.Forms.Label()
        Me.lbl_CaraterSolicitacao = New System.Windows.Forms.Label()
        Me.lbl_TipoAtendimento = New System.Windows.Forms.Label()
        Me.lbl_IndicacaoClinicaSE = New System.Windows.Forms.Label()
        Me.lbl_Data = New System.Windows.Forms.Label()
        Me._tab_Guias_TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbl_obsSI = New System.Windows.Forms.Label()
        Me.lbl_CaraterInternacaO = New System.Windows.Forms.Label()
        Me.lbl_TipoInternacao = New System.Windows.Forms.Label()
        Me.lbl_RegimeInternacao = New System.Windows.Forms.Label()
        Me.lbl_QtdDiarias = New System.Windows.Forms.Label()
        Me.lbl_IndicacaoClinicaSI = New System.Windows.Forms.Label()
        Me.txt_DataAdmissao = New System.Windows.Forms.MaskedTextBox()
        Me.txt_ObservacaoSI = New System.Windows.Forms.TextBox()
        Me.cbo_CaraterInternacao = New System.Windows.Forms.ComboBox()
        Me.cbo_TipoInternacao = New System.Windows.Forms.ComboBox()
        Me.cbo_RegimeInternacao = New System.Windows.Forms.ComboBox()
        Me.txt_QtdDiarias = New System.Windows.Forms.TextBox()
        Me.txt_IndicacaoClinicaSI = New System.Windows.Forms.TextBox()
        Me.frm_SI = New System.Windows.Forms.GroupBox()
        Me.cbo_NUMPRO9 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO8 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPRO9 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPRO8 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPRO7 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPRO6 = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPRO5 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO7 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO6 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO5 = New System.Windows.Forms.ComboBox()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.tab_Guias.SuspendLayout()
        Me._tab_Guias_TabPage0.SuspendLayout()
        Me.fra_Consulta.SuspendLayout()
        Me._tab_Guias_TabPage1.SuspendLayout()
        Me.tab_Honorarios.SuspendLayout()
        Me._tab_Honorarios_TabPage0.SuspendLayout()
        Me._tab_Honorarios_TabPage1.SuspendLayout()
        Me._tab_Guias_TabPage2.SuspendLayout()
        Me._tab_Guias_TabPage3.SuspendLayout()
        Me.frm_SE.SuspendLayout()
        Me._tab_Guias_TabPage4.SuspendLayout()
        Me.frm_SI.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmd_Salvar
        '
        Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Salvar.Location = New System.Drawing.Point(263, 405)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Salvar.Size = New System.Drawing.Size(88, 25)
        Me.cmd_Salvar.TabIndex = 211
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Salvar.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(161, 405)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(88, 25)
        Me.cmd_Cancelar.TabIndex = 210
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'cmd_Imprimir
        '
        Me.cmd_Imprimir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Imprimir.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Imprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Imprimir.Location = New System.Drawing.Point(471, 405)
        Me.cmd_Imprimir.Name = "cmd_Imprimir"
        Me.cmd_Imprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Imprimir.Size = New System.Drawing.Size(107, 26)
        Me.cmd_Imprimir.TabIndex = 213
        Me.cmd_Imprimir.Text = "&Imprimir e Salvar"
        Me.cmd_Imprimir.UseVisualStyleBackColor = False
        '
        'tab_Guias
        '
        Me.tab_Guias.Controls.Add(Me._tab_Guias_TabPage0)
        Me.tab_Guias.Controls.Add(Me._tab_Guias_TabPage1)
        Me.tab_Guias.Controls.Add(Me._tab_Guias_TabPage2)
        Me.tab_Guias.Controls.Add(Me._tab_Guias_TabPage3)
        Me.tab_Guias.Controls.Add(Me._tab_Guias_TabPage4)
        Me.tab_Guias.ItemSize = New System.Drawing.Size(42, 27)
        Me.tab_Guias.Location = New System.Drawing.Point(4, 5)
        Me.tab_Guias.Name = "tab_Guias"
        Me.tab_Guias.SelectedIndex = 4
        Me.tab_Guias.Size = New System.Drawing.Size(717, 391)
        Me.tab_Guias.TabIndex = 0
        '
        '_tab_Guias_TabPage0
        '
        Me._tab_Guias_TabPage0.Controls.Add(Me.fra_Consulta)
        Me._tab_Guias_TabPage0.Controls.Add(Me.cbo_ViasConsulta)
        Me._tab_Guias_TabPage0.Controls.Add(Me.cbo_NomeContratadoConsulta)
        Me._tab_Guias_TabPage0.Controls.Add(Me.txt_ObservacaoConsulta)
        Me._tab_Guias_TabPage0.Controls.Add(Me.cbo_IndicacaoAcidente)
        Me._tab_Guias_TabPage0.Controls.Add(Me.cbo_TipoSaida)
        Me._tab_Guias_TabPage0.Controls.Add(Me.cbo_EscalaTempo)
        Me._tab_Guias_TabPage0.Controls.Add(Me.txt_TempoDoenca)
        Me._tab_Guias_TabPage0.Controls.Add(Me.cbo_TipoDoenca)
        Me._tab_Guias_TabPage0.Controls.Add(Me.lbl_QtdViasConsulta)
        Me._tab_Guias_TabPage0.Controls.Add(Me.lbl_obsConsulta)
        Me._tab_Guias_TabPage0.Controls.Add(Me.lbl_TipoSaida)
        Me._tab_Guias_TabPage0.Controls.Add(Me.lbl_IndicaçaoAcidente)
        Me._tab_Guias_TabPage0.Controls.Add(Me.lbl_TempoDoenca)
        Me._tab_Guias_TabPage0.Controls.Add(Me.lbl_ContratadoConsulta)
        Me._tab_Guias_TabPage0.Controls.Add(Me.lbl_TipoDoenca)
        Me._tab_Guias_TabPage0.Location = New System.Drawing.Point(4, 31)
        Me._tab_Guias_TabPage0.Name = "_tab_Guias_TabPage0"
        Me._tab_Guias_TabPage0.Size = New System.Drawing.Size(709, 356)
        Me._tab_Guias_TabPage0.TabIndex = 0
        Me._tab_Guias_TabPage0.Text = "Consulta"
        '
        'fra_Consulta
        '
        Me.fra_Consulta.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Consulta.Controls.Add(Me.txt_ValConsulta)
        Me.fra_Consulta.Controls.Add(Me.lbl_TotalConsulta)
        Me.fra_Consulta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Consulta.Location = New System.Drawing.Point(53, 251)
        Me.fra_Consulta.Name = "fra_Consulta"
        Me.fra_Consulta.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Consulta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Consulta.Size = New System.Drawing.Size(611, 79)
        Me.fra_Consulta.TabIndex = 214
        Me.fra_Consulta.TabStop = False
        Me.fra_Consulta.Text = "Valor da Consulta"
        '
        'txt_ValConsulta
        '
        Me.txt_ValConsulta.AcceptsReturn = True
        Me.txt_ValConsulta.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ValConsulta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ValConsulta.Enabled = False
        Me.txt_ValConsulta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ValConsulta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ValConsulta.Location = New System.Drawing.Point(328, 32)
        Me.txt_ValConsulta.MaxLength = 10
        Me.txt_ValConsulta.Name = "txt_ValConsulta"
        Me.txt_ValConsulta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ValConsulta.Size = New System.Drawing.Size(80, 21)
        Me.txt_ValConsulta.TabIndex = 216
        Me.txt_ValConsulta.Text = "0"
        Me.txt_ValConsulta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_TotalConsulta
        '
        Me.lbl_TotalConsulta.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TotalConsulta.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TotalConsulta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_TotalConsulta.Location = New System.Drawing.Point(179, 35)
        Me.lbl_TotalConsulta.Name = "lbl_TotalConsulta"
        Me.lbl_TotalConsulta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_TotalConsulta.Size = New System.Drawing.Size(138, 14)
        Me.lbl_TotalConsulta.TabIndex = 215
        Me.lbl_TotalConsulta.Text = "Valor da Consulta:"
        Me.lbl_TotalConsulta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbo_ViasConsulta
        '
        Me.cbo_ViasConsulta.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ViasConsulta.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_ViasConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ViasConsulta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ViasConsulta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ViasConsulta.Location = New System.Drawing.Point(583, 199)
        Me.cbo_ViasConsulta.Name = "cbo_ViasConsulta"
        Me.cbo_ViasConsulta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ViasConsulta.Size = New System.Drawing.Size(45, 23)
        Me.cbo_ViasConsulta.TabIndex = 15
        '
        'cbo_NomeContratadoConsulta
        '
        Me.cbo_NomeContratadoConsulta.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NomeContratadoConsulta.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_NomeContratadoConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NomeContratadoConsulta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NomeContratadoConsulta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NomeContratadoConsulta.Location = New System.Drawing.Point(52, 80)
        Me.cbo_NomeContratadoConsulta.Name = "cbo_NomeContratadoConsulta"
        Me.cbo_NomeContratadoConsulta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NomeContratadoConsulta.Size = New System.Drawing.Size(132, 23)
        Me.cbo_NomeContratadoConsulta.TabIndex = 2
        '
        'txt_ObservacaoConsulta
        '
        Me.txt_ObservacaoConsulta.AcceptsReturn = True
        Me.txt_ObservacaoConsulta.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ObservacaoConsulta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ObservacaoConsulta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ObservacaoConsulta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ObservacaoConsulta.Location = New System.Drawing.Point(52, 188)
        Me.txt_ObservacaoConsulta.MaxLength = 120
        Me.txt_ObservacaoConsulta.Multiline = True
        Me.txt_ObservacaoConsulta.Name = "txt_ObservacaoConsulta"
        Me.txt_ObservacaoConsulta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ObservacaoConsulta.Size = New System.Drawing.Size(464, 36)
        Me.txt_ObservacaoConsulta.TabIndex = 13
        '
        'cbo_IndicacaoAcidente
        '
        Me.cbo_IndicacaoAcidente.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_IndicacaoAcidente.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_IndicacaoAcidente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_IndicacaoAcidente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_IndicacaoAcidente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_IndicacaoAcidente.Location = New System.Drawing.Point(52, 133)
        Me.cbo_IndicacaoAcidente.Name = "cbo_IndicacaoAcidente"
        Me.cbo_IndicacaoAcidente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_IndicacaoAcidente.Size = New System.Drawing.Size(430, 23)
        Me.cbo_IndicacaoAcidente.TabIndex = 9
        '
        'cbo_TipoSaida
        '
        Me.cbo_TipoSaida.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TipoSaida.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TipoSaida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TipoSaida.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TipoSaida.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TipoSaida.Location = New System.Drawing.Point(550, 133)
        Me.cbo_TipoSaida.Name = "cbo_TipoSaida"
        Me.cbo_TipoSaida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TipoSaida.Size = New System.Drawing.Size(117, 23)
        Me.cbo_TipoSaida.TabIndex = 11
        '
        'cbo_EscalaTempo
        '
        Me.cbo_EscalaTempo.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_EscalaTempo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_EscalaTempo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_EscalaTempo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_EscalaTempo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_EscalaTempo.Location = New System.Drawing.Point(588, 80)
        Me.cbo_EscalaTempo.Name = "cbo_EscalaTempo"
        Me.cbo_EscalaTempo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_EscalaTempo.Size = New System.Drawing.Size(77, 23)
        Me.cbo_EscalaTempo.TabIndex = 7
        '
        'txt_TempoDoenca
        '
        Me.txt_TempoDoenca.AcceptsReturn = True
        Me.txt_TempoDoenca.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TempoDoenca.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TempoDoenca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TempoDoenca.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TempoDoenca.Location = New System.Drawing.Point(558, 80)
        Me.txt_TempoDoenca.MaxLength = 2
        Me.txt_TempoDoenca.Name = "txt_TempoDoenca"
        Me.txt_TempoDoenca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TempoDoenca.Size = New System.Drawing.Size(22, 21)
        Me.txt_TempoDoenca.TabIndex = 6
        Me.txt_TempoDoenca.Text = "00"
        '
        'cbo_TipoDoenca
        '
        Me.cbo_TipoDoenca.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TipoDoenca.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TipoDoenca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TipoDoenca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TipoDoenca.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TipoDoenca.Location = New System.Drawing.Point(204, 80)
        Me.cbo_TipoDoenca.Name = "cbo_TipoDoenca"
        Me.cbo_TipoDoenca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TipoDoenca.Size = New System.Drawing.Size(101, 23)
        Me.cbo_TipoDoenca.TabIndex = 4
        '
        'lbl_QtdViasConsulta
        '
        Me.lbl_QtdViasConsulta.AutoSize = True
        Me.lbl_QtdViasConsulta.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_QtdViasConsulta.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_QtdViasConsulta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_QtdViasConsulta.Location = New System.Drawing.Point(557, 179)
        Me.lbl_QtdViasConsulta.Name = "lbl_QtdViasConsulta"
        Me.lbl_QtdViasConsulta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_QtdViasConsulta.Size = New System.Drawing.Size(102, 13)
        Me.lbl_QtdViasConsulta.TabIndex = 12
        Me.lbl_QtdViasConsulta.Text = "Quantidade de vias:"
        '
        'lbl_obsConsulta
        '
        Me.lbl_obsConsulta.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_obsConsulta.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_obsConsulta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_obsConsulta.Location = New System.Drawing.Point(53, 173)
        Me.lbl_obsConsulta.Name = "lbl_obsConsulta"
        Me.lbl_obsConsulta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_obsConsulta.Size = New System.Drawing.Size(120, 12)
        Me.lbl_obsConsulta.TabIndex = 12
        Me.lbl_obsConsulta.Text = "Observação (opcional):"
        '
        'lbl_TipoSaida
        '
        Me.lbl_TipoSaida.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TipoSaida.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TipoSaida.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_TipoSaida.Location = New System.Drawing.Point(550, 119)
        Me.lbl_TipoSaida.Name = "lbl_TipoSaida"
        Me.lbl_TipoSaida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_TipoSaida.Size = New System.Drawing.Size(66, 15)
        Me.lbl_TipoSaida.TabIndex = 10
        Me.lbl_TipoSaida.Text = "Tipo Saida:"
        '
        'lbl_IndicaçaoAcidente
        '
        Me.lbl_IndicaçaoAcidente.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IndicaçaoAcidente.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IndicaçaoAcidente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IndicaçaoAcidente.Location = New System.Drawing.Point(52, 119)
        Me.lbl_IndicaçaoAcidente.Name = "lbl_IndicaçaoAcidente"
        Me.lbl_IndicaçaoAcidente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IndicaçaoAcidente.Size = New System.Drawing.Size(105, 15)
        Me.lbl_IndicaçaoAcidente.TabIndex = 8
        Me.lbl_IndicaçaoAcidente.Text = "Indicação Acidente:"
        '
        'lbl_TempoDoenca
        '
        Me.lbl_TempoDoenca.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TempoDoenca.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TempoDoenca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_TempoDoenca.Location = New System.Drawing.Point(555, 64)
        Me.lbl_TempoDoenca.Name = "lbl_TempoDoenca"
        Me.lbl_TempoDoenca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_TempoDoenca.Size = New System.Drawing.Size(88, 15)
        Me.lbl_TempoDoenca.TabIndex = 5
        Me.lbl_TempoDoenca.Text = "Tempo Doença:"
        '
        'lbl_ContratadoConsulta
        '
        Me.lbl_ContratadoConsulta.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ContratadoConsulta.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ContratadoConsulta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_ContratadoConsulta.Location = New System.Drawing.Point(53, 64)
        Me.lbl_ContratadoConsulta.Name = "lbl_ContratadoConsulta"
        Me.lbl_ContratadoConsulta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ContratadoConsulta.Size = New System.Drawing.Size(87, 15)
        Me.lbl_ContratadoConsulta.TabIndex = 3
        Me.lbl_ContratadoConsulta.Text = "Contratado:"
        '
        'lbl_TipoDoenca
        '
        Me.lbl_TipoDoenca.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TipoDoenca.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TipoDoenca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_TipoDoenca.Location = New System.Drawing.Point(203, 64)
        Me.lbl_TipoDoenca.Name = "lbl_TipoDoenca"
        Me.lbl_TipoDoenca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_TipoDoenca.Size = New System.Drawing.Size(87, 15)
        Me.lbl_TipoDoenca.TabIndex = 3
        Me.lbl_TipoDoenca.Text = "Tipo Doença:"
        '
        '_tab_Guias_TabPage1
        '
        Me._tab_Guias_TabPage1.Controls.Add(Me.cbo_TipoAcomodacao)
        Me._tab_Guias_TabPage1.Controls.Add(Me.cmd_LocalizaContratado)
        Me._tab_Guias_TabPage1.Controls.Add(Me.txt_LocalNome)
        Me._tab_Guias_TabPage1.Controls.Add(Me.txt_LocalCNPJ)
        Me._tab_Guias_TabPage1.Controls.Add(Me.txt_LocalCNES)
        Me._tab_Guias_TabPage1.Controls.Add(Me.tab_Honorarios)
        Me._tab_Guias_TabPage1.Controls.Add(Me.cbo_ViasHonorario)
        Me._tab_Guias_TabPage1.Controls.Add(Me.cbo_NomeContratadoHonorario)
        Me._tab_Guias_TabPage1.Controls.Add(Me.txt_ObservacaoHonorario)
        Me._tab_Guias_TabPage1.Controls.Add(Me.txt_Senha)
        Me._tab_Guias_TabPage1.Controls.Add(Me.txt_SenhaData)
        Me._tab_Guias_TabPage1.Controls.Add(Me.lbl_CNES_H)
        Me._tab_Guias_TabPage1.Controls.Add(Me.lbl_CNPJ_H)
        Me._tab_Guias_TabPage1.Controls.Add(Me.lbl_Nome)
        Me._tab_Guias_TabPage1.Controls.Add(Me.Label6)
        Me._tab_Guias_TabPage1.Controls.Add(Me.Label5)
        Me._tab_Guias_TabPage1.Controls.Add(Me.lbl_obsHonorario)
        Me._tab_Guias_TabPage1.Controls.Add(Me.lbl_ContratadoHonorarios)
        Me._tab_Guias_TabPage1.Controls.Add(Me.lbl_Senha)
        Me._tab_Guias_TabPage1.Controls.Add(Me.lbl_SenhaData)
        Me._tab_Guias_TabPage1.Location = New System.Drawing.Point(4, 31)
        Me._tab_Guias_TabPage1.Name = "_tab_Guias_TabPage1"
        Me._tab_Guias_TabPage1.Size = New System.Drawing.Size(709, 356)
        Me._tab_Guias_TabPage1.TabIndex = 1
        Me._tab_Guias_TabPage1.Text = "Honorários Individuais"
        '
        'cbo_TipoAcomodacao
        '
        Me.cbo_TipoAcomodacao.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TipoAcomodacao.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TipoAcomodacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TipoAcomodacao.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TipoAcomodacao.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TipoAcomodacao.Location = New System.Drawing.Point(15, 311)
        Me.cbo_TipoAcomodacao.Name = "cbo_TipoAcomodacao"
        Me.cbo_TipoAcomodacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TipoAcomodacao.Size = New System.Drawing.Size(145, 23)
        Me.cbo_TipoAcomodacao.TabIndex = 109
        '
        'cmd_LocalizaContratado
        '
        Me.cmd_LocalizaContratado.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_LocalizaContratado.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_LocalizaContratado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_LocalizaContratado.Image = CType(resources.GetObject("cmd_LocalizaContratado.Image"), System.Drawing.Image)
        Me.cmd_LocalizaContratado.Location = New System.Drawing.Point(460, 60)
        Me.cmd_LocalizaContratado.Name = "cmd_LocalizaContratado"
        Me.cmd_LocalizaContratado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_LocalizaContratado.Size = New System.Drawing.Size(25, 22)
        Me.cmd_LocalizaContratado.TabIndex = 23
        Me.cmd_LocalizaContratado.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_LocalizaContratado.UseVisualStyleBackColor = False
        '
        'txt_LocalNome
        '
        Me.txt_LocalNome.AcceptsReturn = True
        Me.txt_LocalNome.BackColor = System.Drawing.Color.White
        Me.txt_LocalNome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_LocalNome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_LocalNome.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_LocalNome.Location = New System.Drawing.Point(49, 61)
        Me.txt_LocalNome.MaxLength = 50
        Me.txt_LocalNome.Name = "txt_LocalNome"
        Me.txt_LocalNome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_LocalNome.Size = New System.Drawing.Size(410, 21)
        Me.txt_LocalNome.TabIndex = 22
        Me.txt_LocalNome.Text = "Hospital"
        '
        'txt_LocalCNPJ
        '
        Me.txt_LocalCNPJ.AcceptsReturn = True
        Me.txt_LocalCNPJ.BackColor = System.Drawing.SystemColors.Window
        Me.txt_LocalCNPJ.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_LocalCNPJ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_LocalCNPJ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_LocalCNPJ.Location = New System.Drawing.Point(491, 62)
        Me.txt_LocalCNPJ.MaxLength = 14
        Me.txt_LocalCNPJ.Name = "txt_LocalCNPJ"
        Me.txt_LocalCNPJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_LocalCNPJ.Size = New System.Drawing.Size(107, 21)
        Me.txt_LocalCNPJ.TabIndex = 25
        Me.txt_LocalCNPJ.Text = "00000000000000"
        '
        'txt_LocalCNES
        '
        Me.txt_LocalCNES.AcceptsReturn = True
        Me.txt_LocalCNES.BackColor = System.Drawing.SystemColors.Window
        Me.txt_LocalCNES.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_LocalCNES.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_LocalCNES.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_LocalCNES.Location = New System.Drawing.Point(605, 62)
        Me.txt_LocalCNES.MaxLength = 7
        Me.txt_LocalCNES.Name = "txt_LocalCNES"
        Me.txt_LocalCNES.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_LocalCNES.Size = New System.Drawing.Size(57, 21)
        Me.txt_LocalCNES.TabIndex = 27
        Me.txt_LocalCNES.Text = "CNES"
        '
        'tab_Honorarios
        '
        Me.tab_Honorarios.Controls.Add(Me._tab_Honorarios_TabPage0)
        Me.tab_Honorarios.Controls.Add(Me._tab_Honorarios_TabPage1)
        Me.tab_Honorarios.ItemSize = New System.Drawing.Size(42, 18)
        Me.tab_Honorarios.Location = New System.Drawing.Point(5, 90)
        Me.tab_Honorarios.Name = "tab_Honorarios"
        Me.tab_Honorarios.SelectedIndex = 1
        Me.tab_Honorarios.Size = New System.Drawing.Size(705, 197)
        Me.tab_Honorarios.TabIndex = 28
        '
        '_tab_Honorarios_TabPage0
        '
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.chk_Participantes2)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.chk_Participantes1)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.chk_Participantes0)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.cbo_TecnicaUtilizada2)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.cbo_TecnicaUtilizada1)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.cbo_TecnicaUtilizada0)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.cbo_ViaAcesso2)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.cbo_ViaAcesso1)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.cbo_ViaAcesso0)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.txt_ValParticipantes)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.txt_ValTotal)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.txt_VALPROH2)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.txt_VALPROH1)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.txt_VALPROH0)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.cbo_TIPPROH2)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.cbo_TIPPROH1)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.cbo_TIPPROH0)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.cbo_NUMPROH2)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.cbo_NUMPROH1)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.cbo_NUMPROH0)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.lbl_Tecnica)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.lbl_Via)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.lbl_TotalParticipantes)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.lbl_TotalHonorarios)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.lbl_Pro_Descricao)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.lbl_Pro_Tipo)
        Me._tab_Honorarios_TabPage0.Controls.Add(Me.lbl_Pro_Valor)
        Me._tab_Honorarios_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._tab_Honorarios_TabPage0.Name = "_tab_Honorarios_TabPage0"
        Me._tab_Honorarios_TabPage0.Size = New System.Drawing.Size(697, 171)
        Me._tab_Honorarios_TabPage0.TabIndex = 0
        Me._tab_Honorarios_TabPage0.Text = "Exames e Procedimentos"
        '
        'chk_Participantes2
        '
        Me.chk_Participantes2.AutoSize = True
        Me.chk_Participantes2.Location = New System.Drawing.Point(669, 78)
        Me.chk_Participantes2.Name = "chk_Participantes2"
        Me.chk_Participantes2.Size = New System.Drawing.Size(15, 14)
        Me.chk_Participantes2.TabIndex = 56
        Me.chk_Participantes2.UseVisualStyleBackColor = True
        '
        'chk_Participantes1
        '
        Me.chk_Participantes1.AutoSize = True
        Me.chk_Participantes1.Location = New System.Drawing.Point(669, 53)
        Me.chk_Participantes1.Name = "chk_Participantes1"
        Me.chk_Participantes1.Size = New System.Drawing.Size(15, 14)
        Me.chk_Participantes1.TabIndex = 56
        Me.chk_Participantes1.UseVisualStyleBackColor = True
        '
        'chk_Participantes0
        '
        Me.chk_Participantes0.AutoSize = True
        Me.chk_Participantes0.Location = New System.Drawing.Point(669, 29)
        Me.chk_Participantes0.Name = "chk_Participantes0"
        Me.chk_Participantes0.Size = New System.Drawing.Size(15, 14)
        Me.chk_Participantes0.TabIndex = 56
        Me.chk_Participantes0.UseVisualStyleBackColor = True
        '
        'cbo_TecnicaUtilizada2
        '
        Me.cbo_TecnicaUtilizada2.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TecnicaUtilizada2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TecnicaUtilizada2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TecnicaUtilizada2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TecnicaUtilizada2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TecnicaUtilizada2.Location = New System.Drawing.Point(539, 72)
        Me.cbo_TecnicaUtilizada2.Name = "cbo_TecnicaUtilizada2"
        Me.cbo_TecnicaUtilizada2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TecnicaUtilizada2.Size = New System.Drawing.Size(39, 23)
        Me.cbo_TecnicaUtilizada2.TabIndex = 49
        '
        'cbo_TecnicaUtilizada1
        '
        Me.cbo_TecnicaUtilizada1.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TecnicaUtilizada1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TecnicaUtilizada1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TecnicaUtilizada1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TecnicaUtilizada1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TecnicaUtilizada1.Location = New System.Drawing.Point(539, 47)
        Me.cbo_TecnicaUtilizada1.Name = "cbo_TecnicaUtilizada1"
        Me.cbo_TecnicaUtilizada1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TecnicaUtilizada1.Size = New System.Drawing.Size(39, 23)
        Me.cbo_TecnicaUtilizada1.TabIndex = 43
        '
        'cbo_TecnicaUtilizada0
        '
        Me.cbo_TecnicaUtilizada0.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TecnicaUtilizada0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TecnicaUtilizada0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TecnicaUtilizada0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TecnicaUtilizada0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TecnicaUtilizada0.Location = New System.Drawing.Point(539, 23)
        Me.cbo_TecnicaUtilizada0.Name = "cbo_TecnicaUtilizada0"
        Me.cbo_TecnicaUtilizada0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TecnicaUtilizada0.Size = New System.Drawing.Size(39, 23)
        Me.cbo_TecnicaUtilizada0.TabIndex = 37
        '
        'cbo_ViaAcesso2
        '
        Me.cbo_ViaAcesso2.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ViaAcesso2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_ViaAcesso2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ViaAcesso2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ViaAcesso2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ViaAcesso2.Location = New System.Drawing.Point(499, 72)
        Me.cbo_ViaAcesso2.Name = "cbo_ViaAcesso2"
        Me.cbo_ViaAcesso2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ViaAcesso2.Size = New System.Drawing.Size(39, 23)
        Me.cbo_ViaAcesso2.TabIndex = 48
        '
        'cbo_ViaAcesso1
        '
        Me.cbo_ViaAcesso1.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ViaAcesso1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_ViaAcesso1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ViaAcesso1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ViaAcesso1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ViaAcesso1.Location = New System.Drawing.Point(499, 47)
        Me.cbo_ViaAcesso1.Name = "cbo_ViaAcesso1"
        Me.cbo_ViaAcesso1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ViaAcesso1.Size = New System.Drawing.Size(39, 23)
        Me.cbo_ViaAcesso1.TabIndex = 42
        '
        'cbo_ViaAcesso0
        '
        Me.cbo_ViaAcesso0.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ViaAcesso0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_ViaAcesso0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ViaAcesso0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ViaAcesso0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ViaAcesso0.Location = New System.Drawing.Point(499, 23)
        Me.cbo_ViaAcesso0.Name = "cbo_ViaAcesso0"
        Me.cbo_ViaAcesso0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ViaAcesso0.Size = New System.Drawing.Size(39, 23)
        Me.cbo_ViaAcesso0.TabIndex = 36
        '
        'txt_ValParticipantes
        '
        Me.txt_ValParticipantes.AcceptsReturn = True
        Me.txt_ValParticipantes.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ValParticipantes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ValParticipantes.Enabled = False
        Me.txt_ValParticipantes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ValParticipantes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ValParticipantes.Location = New System.Drawing.Point(579, 132)
        Me.txt_ValParticipantes.MaxLength = 10
        Me.txt_ValParticipantes.Name = "txt_ValParticipantes"
        Me.txt_ValParticipantes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ValParticipantes.Size = New System.Drawing.Size(80, 21)
        Me.txt_ValParticipantes.TabIndex = 55
        Me.txt_ValParticipantes.Text = "0"
        Me.txt_ValParticipantes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_ValTotal
        '
        Me.txt_ValTotal.AcceptsReturn = True
        Me.txt_ValTotal.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ValTotal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ValTotal.Enabled = False
        Me.txt_ValTotal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ValTotal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ValTotal.Location = New System.Drawing.Point(579, 103)
        Me.txt_ValTotal.MaxLength = 10
        Me.txt_ValTotal.Name = "txt_ValTotal"
        Me.txt_ValTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ValTotal.Size = New System.Drawing.Size(81, 21)
        Me.txt_ValTotal.TabIndex = 53
        Me.txt_ValTotal.Text = "0"
        Me.txt_ValTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_VALPROH2
        '
        Me.txt_VALPROH2.AcceptsReturn = True
        Me.txt_VALPROH2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VALPROH2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VALPROH2.Enabled = False
        Me.txt_VALPROH2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPROH2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VALPROH2.Location = New System.Drawing.Point(579, 73)
        Me.txt_VALPROH2.MaxLength = 10
        Me.txt_VALPROH2.Name = "txt_VALPROH2"
        Me.txt_VALPROH2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VALPROH2.Size = New System.Drawing.Size(81, 21)
        Me.txt_VALPROH2.TabIndex = 50
        Me.txt_VALPROH2.Text = "0"
        Me.txt_VALPROH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_VALPROH1
        '
        Me.txt_VALPROH1.AcceptsReturn = True
        Me.txt_VALPROH1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VALPROH1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VALPROH1.Enabled = False
        Me.txt_VALPROH1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPROH1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VALPROH1.Location = New System.Drawing.Point(579, 48)
        Me.txt_VALPROH1.MaxLength = 10
        Me.txt_VALPROH1.Name = "txt_VALPROH1"
        Me.txt_VALPROH1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VALPROH1.Size = New System.Drawing.Size(81, 21)
        Me.txt_VALPROH1.TabIndex = 44
        Me.txt_VALPROH1.Text = "0"
        Me.txt_VALPROH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_VALPROH0
        '
        Me.txt_VALPROH0.AcceptsReturn = True
        Me.txt_VALPROH0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VALPROH0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VALPROH0.Enabled = False
        Me.txt_VALPROH0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPROH0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VALPROH0.Location = New System.Drawing.Point(579, 24)
        Me.txt_VALPROH0.MaxLength = 10
        Me.txt_VALPROH0.Name = "txt_VALPROH0"
        Me.txt_VALPROH0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VALPROH0.Size = New System.Drawing.Size(81, 21)
        Me.txt_VALPROH0.TabIndex = 38
        Me.txt_VALPROH0.Text = "0"
        Me.txt_VALPROH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo_TIPPROH2
        '
        Me.cbo_TIPPROH2.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TIPPROH2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TIPPROH2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPROH2.Enabled = False
        Me.cbo_TIPPROH2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPROH2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TIPPROH2.Location = New System.Drawing.Point(11, 72)
        Me.cbo_TIPPROH2.Name = "cbo_TIPPROH2"
        Me.cbo_TIPPROH2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TIPPROH2.Size = New System.Drawing.Size(105, 23)
        Me.cbo_TIPPROH2.TabIndex = 46
        '
        'cbo_TIPPROH1
        '
        Me.cbo_TIPPROH1.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TIPPROH1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TIPPROH1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPROH1.Enabled = False
        Me.cbo_TIPPROH1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPROH1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TIPPROH1.Location = New System.Drawing.Point(11, 48)
        Me.cbo_TIPPROH1.Name = "cbo_TIPPROH1"
        Me.cbo_TIPPROH1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TIPPROH1.Size = New System.Drawing.Size(105, 23)
        Me.cbo_TIPPROH1.TabIndex = 40
        '
        'cbo_TIPPROH0
        '
        Me.cbo_TIPPROH0.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TIPPROH0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_TIPPROH0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPROH0.Enabled = False
        Me.cbo_TIPPROH0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPROH0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TIPPROH0.Location = New System.Drawing.Point(11, 23)
        Me.cbo_TIPPROH0.Name = "cbo_TIPPROH0"
        Me.cbo_TIPPROH0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TIPPROH0.Size = New System.Drawing.Size(105, 23)
        Me.cbo_TIPPROH0.TabIndex = 34
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
#End Region 
End Class
