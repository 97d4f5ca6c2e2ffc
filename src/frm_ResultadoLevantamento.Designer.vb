<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ResultadoLevantamento
#Region "Windows Form Designer generated code "
	<Global.System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = frmMDI_Sistema
		frmMDI_Sistema.Show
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
	Public WithEvents BarraProgresso As System.Windows.Forms.ProgressBar
	Public WithEvents fra_Progresso As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Prontuario As System.Windows.Forms.Button
	Public WithEvents cmd_Cadastro As System.Windows.Forms.Button
	Public WithEvents frm_Paciente As System.Windows.Forms.GroupBox
	Public WithEvents lst_Procura As System.Windows.Forms.ListBox
	Public WithEvents fra_ListaPacientes As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
    Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
    Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.fra_Progresso = New System.Windows.Forms.GroupBox()
    Me.BarraProgresso = New System.Windows.Forms.ProgressBar()
    Me.frm_Paciente = New System.Windows.Forms.GroupBox()
    Me.cmd_Prontuario = New System.Windows.Forms.Button()
    Me.cmd_Cadastro = New System.Windows.Forms.Button()
    Me.fra_ListaPacientes = New System.Windows.Forms.GroupBox()
    Me.lst_Procura = New System.Windows.Forms.ListBox()
    Me.cmd_Fechar = New System.Windows.Forms.Button()
    Me.frm_Grafico = New System.Windows.Forms.GroupBox()
    Me.MSChart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
    Me.fra_Progresso.SuspendLayout()
    Me.frm_Paciente.SuspendLayout()
    Me.fra_ListaPacientes.SuspendLayout()
    Me.frm_Grafico.SuspendLayout()
    CType(Me.MSChart1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'fra_Progresso
    '
    Me.fra_Progresso.BackColor = System.Drawing.SystemColors.Control
    Me.fra_Progresso.Controls.Add(Me.BarraProgresso)
    Me.fra_Progresso.ForeColor = System.Drawing.SystemColors.ControlText
    Me.fra_Progresso.Location = New System.Drawing.Point(8, 320)
    Me.fra_Progresso.Name = "fra_Progresso"
    Me.fra_Progresso.Padding = New System.Windows.Forms.Padding(0)
    Me.fra_Progresso.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.fra_Progresso.Size = New System.Drawing.Size(113, 49)
    Me.fra_Progresso.TabIndex = 4
    Me.fra_Progresso.TabStop = False
    Me.fra_Progresso.Text = "Progresso"
    '
    'BarraProgresso
    '
    Me.BarraProgresso.Location = New System.Drawing.Point(9, 18)
    Me.BarraProgresso.Name = "BarraProgresso"
    Me.BarraProgresso.Size = New System.Drawing.Size(97, 22)
    Me.BarraProgresso.TabIndex = 12
    '
    'frm_Paciente
    '
    Me.frm_Paciente.BackColor = System.Drawing.SystemColors.Control
    Me.frm_Paciente.Controls.Add(Me.cmd_Prontuario)
    Me.frm_Paciente.Controls.Add(Me.cmd_Cadastro)
    Me.frm_Paciente.ForeColor = System.Drawing.SystemColors.ControlText
    Me.frm_Paciente.Location = New System.Drawing.Point(254, 315)
    Me.frm_Paciente.Name = "frm_Paciente"
    Me.frm_Paciente.Padding = New System.Windows.Forms.Padding(0)
    Me.frm_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.frm_Paciente.Size = New System.Drawing.Size(185, 55)
    Me.frm_Paciente.TabIndex = 3
    Me.frm_Paciente.TabStop = False
    Me.frm_Paciente.Text = "Paciente"
    '
    'cmd_Prontuario
    '
    Me.cmd_Prontuario.BackColor = System.Drawing.SystemColors.Control
    Me.cmd_Prontuario.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cmd_Prontuario.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmd_Prontuario.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmd_Prontuario.Location = New System.Drawing.Point(97, 21)
    Me.cmd_Prontuario.Name = "cmd_Prontuario"
    Me.cmd_Prontuario.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmd_Prontuario.Size = New System.Drawing.Size(73, 23)
    Me.cmd_Prontuario.TabIndex = 11
    Me.cmd_Prontuario.Text = "Pron&tuário"
    Me.cmd_Prontuario.UseVisualStyleBackColor = False
    '
    'cmd_Cadastro
    '
    Me.cmd_Cadastro.BackColor = System.Drawing.SystemColors.Control
    Me.cmd_Cadastro.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cmd_Cadastro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmd_Cadastro.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmd_Cadastro.Location = New System.Drawing.Point(16, 21)
    Me.cmd_Cadastro.Name = "cmd_Cadastro"
    Me.cmd_Cadastro.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmd_Cadastro.Size = New System.Drawing.Size(73, 23)
    Me.cmd_Cadastro.TabIndex = 10
    Me.cmd_Cadastro.Text = "Ca&dastro"
    Me.cmd_Cadastro.UseVisualStyleBackColor = False
    '
    'fra_ListaPacientes
    '
    Me.fra_ListaPacientes.BackColor = System.Drawing.SystemColors.Control
    Me.fra_ListaPacientes.Controls.Add(Me.lst_Procura)
    Me.fra_ListaPacientes.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.fra_ListaPacientes.ForeColor = System.Drawing.SystemColors.ControlText
    Me.fra_ListaPacientes.Location = New System.Drawing.Point(8, 7)
    Me.fra_ListaPacientes.Name = "fra_ListaPacientes"
    Me.fra_ListaPacientes.Padding = New System.Windows.Forms.Padding(0)
    Me.fra_ListaPacientes.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.fra_ListaPacientes.Size = New System.Drawing.Size(377, 302)
    Me.fra_ListaPacientes.TabIndex = 1
    Me.fra_ListaPacientes.TabStop = False
    Me.fra_ListaPacientes.Text = "  Relação de Pacientes que atenderam todos os parâmetros do levantamento  "
    '
    'lst_Procura
    '
    Me.lst_Procura.BackColor = System.Drawing.SystemColors.Window
    Me.lst_Procura.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lst_Procura.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lst_Procura.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lst_Procura.ItemHeight = 14
    Me.lst_Procura.Location = New System.Drawing.Point(8, 19)
    Me.lst_Procura.Name = "lst_Procura"
    Me.lst_Procura.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lst_Procura.Size = New System.Drawing.Size(361, 270)
    Me.lst_Procura.TabIndex = 2
    '
    'cmd_Fechar
    '
    Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
    Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmd_Fechar.Location = New System.Drawing.Point(524, 330)
    Me.cmd_Fechar.Name = "cmd_Fechar"
    Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmd_Fechar.Size = New System.Drawing.Size(80, 31)
    Me.cmd_Fechar.TabIndex = 0
    Me.cmd_Fechar.Text = "&Fechar"
    Me.cmd_Fechar.UseVisualStyleBackColor = False
    '
    'frm_Grafico
    '
    Me.frm_Grafico.BackColor = System.Drawing.SystemColors.Control
    Me.frm_Grafico.Controls.Add(Me.MSChart1)
    Me.frm_Grafico.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.frm_Grafico.ForeColor = System.Drawing.SystemColors.ControlText
    Me.frm_Grafico.Location = New System.Drawing.Point(392, 6)
    Me.frm_Grafico.Name = "frm_Grafico"
    Me.frm_Grafico.Padding = New System.Windows.Forms.Padding(0)
    Me.frm_Grafico.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.frm_Grafico.Size = New System.Drawing.Size(289, 303)
    Me.frm_Grafico.TabIndex = 5
    Me.frm_Grafico.TabStop = False
    Me.frm_Grafico.Text = "Gráfico do Resultado do Levantamento "
    '
    'MSChart1
    '
    Me.MSChart1.BackColor = System.Drawing.SystemColors.Control
    Me.MSChart1.BackSecondaryColor = System.Drawing.SystemColors.Control
    ChartArea1.Name = "ChartArea1"
    ChartArea1.ShadowColor = System.Drawing.SystemColors.Control
    Me.MSChart1.ChartAreas.Add(ChartArea1)
    Legend1.BackColor = System.Drawing.SystemColors.Control
    Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
    Legend1.IsDockedInsideChartArea = False
    Legend1.IsTextAutoFit = False
    Legend1.ItemColumnSpacing = 80
    Legend1.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Column
    Legend1.MaximumAutoSize = 100.0!
    Legend1.Name = "Legend1"
    Legend1.TextWrapThreshold = 50
    Legend1.Title = "Legenda:"
    Legend1.TitleAlignment = System.Drawing.StringAlignment.Near
    Me.MSChart1.Legends.Add(Legend1)
    Me.MSChart1.Location = New System.Drawing.Point(5, 16)
    Me.MSChart1.Name = "MSChart1"
    Series1.ChartArea = "ChartArea1"
    Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
    Series1.CustomProperties = "CollectedColor=Control"
    Series1.LabelBackColor = System.Drawing.SystemColors.Control
    Series1.LabelBorderColor = System.Drawing.SystemColors.Control
    Series1.Legend = "Legend1"
    Series1.MarkerBorderColor = System.Drawing.SystemColors.Control
    Series1.MarkerColor = System.Drawing.SystemColors.Control
    Series1.Name = "Valores"
    Series1.SmartLabelStyle.CalloutBackColor = System.Drawing.SystemColors.Control
    Me.MSChart1.Series.Add(Series1)
    Me.MSChart1.Size = New System.Drawing.Size(279, 277)
    Me.MSChart1.TabIndex = 7
    Me.MSChart1.TabStop = False
    Me.MSChart1.Text = "Chart1"
    '
    'frm_ResultadoLevantamento
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.CancelButton = Me.cmd_Fechar
    Me.ClientSize = New System.Drawing.Size(688, 381)
    Me.ControlBox = False
    Me.Controls.Add(Me.frm_Grafico)
    Me.Controls.Add(Me.fra_Progresso)
    Me.Controls.Add(Me.frm_Paciente)
    Me.Controls.Add(Me.fra_ListaPacientes)
    Me.Controls.Add(Me.cmd_Fechar)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Location = New System.Drawing.Point(179, 80)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frm_ResultadoLevantamento"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "Resultado do Levantamento"
    Me.fra_Progresso.ResumeLayout(False)
    Me.frm_Paciente.ResumeLayout(False)
    Me.fra_ListaPacientes.ResumeLayout(False)
    Me.frm_Grafico.ResumeLayout(False)
    CType(Me.MSChart1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Public WithEvents frm_Grafico As System.Windows.Forms.GroupBox
  Friend WithEvents MSChart1 As System.Windows.Forms.DataVisualization.Charting.Chart
#End Region
End Class
