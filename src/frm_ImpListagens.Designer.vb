<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ImpListagens
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' Opening the form makes it a child of frmMDI_Sistema and shows that parent.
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
	Public WithEvents fra_Tabelas As System.Windows.Forms.GroupBox
	Public WithEvents fra_Filtro As System.Windows.Forms.GroupBox
	Public WithEvents cbo_Especialidades As System.Windows.Forms.ComboBox
	Public WithEvents fra_Ordem As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_Imprimir As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fra_Tabelas = New System.Windows.Forms.GroupBox()
        Me.fra_Filtro = New System.Windows.Forms.GroupBox()
        Me.cbo_Especialidades = New System.Windows.Forms.ComboBox()
        Me.fra_Ordem = New System.Windows.Forms.GroupBox()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.cmd_Imprimir = New System.Windows.Forms.Button()
        Me.opt_OrdemCodigo = New System.Windows.Forms.RadioButton()
        Me.opt_OrdemNome = New System.Windows.Forms.RadioButton()
        Me.chk_ListagensEspecialidades = New System.Windows.Forms.CheckBox()
        Me.chk_ListagensDiagnosticos = New System.Windows.Forms.CheckBox()
        Me.chk_ListagensTratClinicos = New System.Windows.Forms.CheckBox()
        Me.chk_ListagensTratCirurgicos = New System.Windows.Forms.CheckBox()
        Me.chk_ListagensExames = New System.Windows.Forms.CheckBox()
        Me.chk_ListagensRemedios = New System.Windows.Forms.CheckBox()
        Me.fra_Tabelas.SuspendLayout()
        Me.fra_Filtro.SuspendLayout()
        Me.fra_Ordem.SuspendLayout()
        Me.SuspendLayout()
        '
        'fra_Tabelas
        '
        Me.fra_Tabelas.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Tabelas.Controls.Add(Me.chk_ListagensEspecialidades)
        Me.fra_Tabelas.Controls.Add(Me.chk_ListagensDiagnosticos)
        Me.fra_Tabelas.Controls.Add(Me.chk_ListagensTratClinicos)
        Me.fra_Tabelas.Controls.Add(Me.chk_ListagensTratCirurgicos)
        Me.fra_Tabelas.Controls.Add(Me.chk_ListagensExames)
        Me.fra_Tabelas.Controls.Add(Me.chk_ListagensRemedios)
        Me.fra_Tabelas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Tabelas.Location = New System.Drawing.Point(8, 6)
        Me.fra_Tabelas.Name = "fra_Tabelas"
        Me.fra_Tabelas.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Tabelas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Tabelas.Size = New System.Drawing.Size(170, 190)
        Me.fra_Tabelas.TabIndex = 0
        Me.fra_Tabelas.TabStop = False
        Me.fra_Tabelas.Text = "Tabelas:"
        '
        'chk_ListagensEspecialidades
        '
        Me.chk_ListagensEspecialidades.BackColor = System.Drawing.SystemColors.Control
        Me.chk_ListagensEspecialidades.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ListagensEspecialidades.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_ListagensEspecialidades.Location = New System.Drawing.Point(12, 22)
        Me.chk_ListagensEspecialidades.Name = "chk_ListagensEspecialidades"
        Me.chk_ListagensEspecialidades.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_ListagensEspecialidades.Size = New System.Drawing.Size(150, 20)
        Me.chk_ListagensEspecialidades.TabIndex = 0
        Me.chk_ListagensEspecialidades.Text = "Especialidades"
        Me.chk_ListagensEspecialidades.UseVisualStyleBackColor = False
        '
        'chk_ListagensDiagnosticos
        '
        Me.chk_ListagensDiagnosticos.BackColor = System.Drawing.SystemColors.Control
        Me.chk_ListagensDiagnosticos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ListagensDiagnosticos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_ListagensDiagnosticos.Location = New System.Drawing.Point(12, 49)
        Me.chk_ListagensDiagnosticos.Name = "chk_ListagensDiagnosticos"
        Me.chk_ListagensDiagnosticos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_ListagensDiagnosticos.Size = New System.Drawing.Size(150, 20)
        Me.chk_ListagensDiagnosticos.TabIndex = 1
        Me.chk_ListagensDiagnosticos.Text = "Diagnósticos (CID)"
        Me.chk_ListagensDiagnosticos.UseVisualStyleBackColor = False
        '
        'chk_ListagensTratClinicos
        '
        Me.chk_ListagensTratClinicos.BackColor = System.Drawing.SystemColors.Control
        Me.chk_ListagensTratClinicos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ListagensTratClinicos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_ListagensTratClinicos.Location = New System.Drawing.Point(12, 76)
        Me.chk_ListagensTratClinicos.Name = "chk_ListagensTratClinicos"
        Me.chk_ListagensTratClinicos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_ListagensTratClinicos.Size = New System.Drawing.Size(150, 20)
        Me.chk_ListagensTratClinicos.TabIndex = 2
        Me.chk_ListagensTratClinicos.Text = "Trat. Clínicos"
        Me.chk_ListagensTratClinicos.UseVisualStyleBackColor = False
        '
        'chk_ListagensTratCirurgicos
        '
        Me.chk_ListagensTratCirurgicos.BackColor = System.Drawing.SystemColors.Control
        Me.chk_ListagensTratCirurgicos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ListagensTratCirurgicos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_ListagensTratCirurgicos.Location = New System.Drawing.Point(12, 103)
        Me.chk_ListagensTratCirurgicos.Name = "chk_ListagensTratCirurgicos"
        Me.chk_ListagensTratCirurgicos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_ListagensTratCirurgicos.Size = New System.Drawing.Size(150, 20)
        Me.chk_ListagensTratCirurgicos.TabIndex = 3
        Me.chk_ListagensTratCirurgicos.Text = "Trat. Cirúrgicos"
        Me.chk_ListagensTratCirurgicos.UseVisualStyleBackColor = False
        '
        'chk_ListagensExames
        '
        Me.chk_ListagensExames.BackColor = System.Drawing.SystemColors.Control
        Me.chk_ListagensExames.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ListagensExames.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_ListagensExames.Location = New System.Drawing.Point(12, 130)
        Me.chk_ListagensExames.Name = "chk_ListagensExames"
        Me.chk_ListagensExames.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_ListagensExames.Size = New System.Drawing.Size(150, 20)
        Me.chk_ListagensExames.TabIndex = 4
        Me.chk_ListagensExames.Text = "Exames"
        Me.chk_ListagensExames.UseVisualStyleBackColor = False
        '
        'chk_ListagensRemedios
        '
        Me.chk_ListagensRemedios.BackColor = System.Drawing.SystemColors.Control
        Me.chk_ListagensRemedios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ListagensRemedios.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_ListagensRemedios.Location = New System.Drawing.Point(12, 157)
        Me.chk_ListagensRemedios.Name = "chk_ListagensRemedios"
        Me.chk_ListagensRemedios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_ListagensRemedios.Size = New System.Drawing.Size(150, 20)
        Me.chk_ListagensRemedios.TabIndex = 5
        Me.chk_ListagensRemedios.Text = "Remédios"
        Me.chk_ListagensRemedios.UseVisualStyleBackColor = False
        '
        'fra_Filtro
        '
        Me.fra_Filtro.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Filtro.Controls.Add(Me.cbo_Especialidades)
        Me.fra_Filtro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Filtro.Location = New System.Drawing.Point(186, 6)
        Me.fra_Filtro.Name = "fra_Filtro"
        Me.fra_Filtro.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Filtro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Filtro.Size = New System.Drawing.Size(260, 60)
        Me.fra_Filtro.TabIndex = 1
        Me.fra_Filtro.TabStop = False
        Me.fra_Filtro.Text = "Especialidade:"
        '
        'cbo_Especialidades
        '
        Me.cbo_Especialidades.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Especialidades.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_Especialidades.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Especialidades.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Especialidades.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Especialidades.Location = New System.Drawing.Point(10, 24)
        Me.cbo_Especialidades.Name = "cbo_Especialidades"
        Me.cbo_Especialidades.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Especialidades.Size = New System.Drawing.Size(240, 23)
        Me.cbo_Especialidades.TabIndex = 0
        '
        'fra_Ordem
        '
        Me.fra_Ordem.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Ordem.Controls.Add(Me.opt_OrdemCodigo)
        Me.fra_Ordem.Controls.Add(Me.opt_OrdemNome)
        Me.fra_Ordem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Ordem.Location = New System.Drawing.Point(186, 74)
        Me.fra_Ordem.Name = "fra_Ordem"
        Me.fra_Ordem.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Ordem.Size = New System.Drawing.Size(260, 60)
        Me.fra_Ordem.TabIndex = 2
        Me.fra_Ordem.TabStop = False
        Me.fra_Ordem.Text = "Ordem:"
        '
        'opt_OrdemCodigo
        '
        Me.opt_OrdemCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.opt_OrdemCodigo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opt_OrdemCodigo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_OrdemCodigo.Location = New System.Drawing.Point(20, 26)
        Me.opt_OrdemCodigo.Name = "opt_OrdemCodigo"
        Me.opt_OrdemCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_OrdemCodigo.Size = New System.Drawing.Size(90, 20)
        Me.opt_OrdemCodigo.TabIndex = 0
        Me.opt_OrdemCodigo.Text = "Código"
        Me.opt_OrdemCodigo.UseVisualStyleBackColor = False
        '
        'opt_OrdemNome
        '
        Me.opt_OrdemNome.BackColor = System.Drawing.SystemColors.Control
        Me.opt_OrdemNome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opt_OrdemNome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_OrdemNome.Location = New System.Drawing.Point(130, 26)
        Me.opt_OrdemNome.Name = "opt_OrdemNome"
        Me.opt_OrdemNome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_OrdemNome.Size = New System.Drawing.Size(90, 20)
        Me.opt_OrdemNome.TabIndex = 1
        Me.opt_OrdemNome.Text = "Nome"
        Me.opt_OrdemNome.UseVisualStyleBackColor = False
        '
        'cmd_Imprimir
        '
        Me.cmd_Imprimir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Imprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Imprimir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Imprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Imprimir.Location = New System.Drawing.Point(186, 160)
        Me.cmd_Imprimir.Name = "cmd_Imprimir"
        Me.cmd_Imprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Imprimir.Size = New System.Drawing.Size(80, 24)
        Me.cmd_Imprimir.TabIndex = 3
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
        Me.cmd_Cancelar.Location = New System.Drawing.Point(290, 160)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(80, 24)
        Me.cmd_Cancelar.TabIndex = 4
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'frm_ImpListagens
        '
        Me.AcceptButton = Me.cmd_Imprimir
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(455, 205)
        Me.Controls.Add(Me.fra_Tabelas)
        Me.Controls.Add(Me.fra_Filtro)
        Me.Controls.Add(Me.fra_Ordem)
        Me.Controls.Add(Me.cmd_Imprimir)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.Name = "frm_ImpListagens"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Impressão de Listagens"
        Me.fra_Tabelas.ResumeLayout(False)
        Me.fra_Tabelas.PerformLayout()
        Me.fra_Filtro.ResumeLayout(False)
        Me.fra_Filtro.PerformLayout()
        Me.fra_Ordem.ResumeLayout(False)
        Me.fra_Ordem.PerformLayout()
        Me.ResumeLayout(False)

	End Sub
#End Region
	Friend WithEvents opt_OrdemCodigo As System.Windows.Forms.RadioButton
	Friend WithEvents opt_OrdemNome As System.Windows.Forms.RadioButton
	Friend WithEvents chk_ListagensEspecialidades As System.Windows.Forms.CheckBox
	Friend WithEvents chk_ListagensDiagnosticos As System.Windows.Forms.CheckBox
	Friend WithEvents chk_ListagensTratClinicos As System.Windows.Forms.CheckBox
	Friend WithEvents chk_ListagensTratCirurgicos As System.Windows.Forms.CheckBox
	Friend WithEvents chk_ListagensExames As System.Windows.Forms.CheckBox
	Friend WithEvents chk_ListagensRemedios As System.Windows.Forms.CheckBox
End Class
