<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AgendaEspera
#Region "Código gerado pelo Windows Form Designer "
	Inherits System.Windows.Forms.Form
	
	'UPGRADE_NOTE: O método Dispose da classe pai foi substituído para limpar o código do Windows Form Designer. Clique em "Mais" para obter mais informações.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	
	'Exigido pelo Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'O procedimento a seguir é exigido pelo Windows Form Designer
	'Pode ser modificado usando o Windows Form Designer.
	'Não o modifique usando o editor de códigos.
	Public WithEvents cbo_MEDICO As System.Windows.Forms.ComboBox
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	Public WithEvents cmd_Agendar As System.Windows.Forms.Button
	Public WithEvents cmd_Incluir As System.Windows.Forms.Button
	Public WithEvents cmd_Modificar As System.Windows.Forms.Button
	Public WithEvents cmd_Excluir As System.Windows.Forms.Button
	Public WithEvents cmd_Localizar As System.Windows.Forms.Button
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Cadastrar As System.Windows.Forms.Button
	Public WithEvents cmd_Cadastro As System.Windows.Forms.Button
	Public WithEvents cmd_Prontuario As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents lbl_Medico As System.Windows.Forms.Label
	'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
	'Pode ser modificado usando o Windows Form Designer.
	'Não o modifique usando o editor de códigos.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AgendaEspera))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbo_MEDICO = New System.Windows.Forms.ComboBox()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.cmd_Agendar = New System.Windows.Forms.Button()
        Me.cmd_Incluir = New System.Windows.Forms.Button()
        Me.cmd_Modificar = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.cmd_Localizar = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.cmd_Cadastrar = New System.Windows.Forms.Button()
        Me.cmd_Cadastro = New System.Windows.Forms.Button()
        Me.cmd_Prontuario = New System.Windows.Forms.Button()
        Me.lbl_Medico = New System.Windows.Forms.Label()
        Me.grd_Consultas = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.grd_Consultas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbo_MEDICO
        '
        Me.cbo_MEDICO.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_MEDICO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_MEDICO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_MEDICO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_MEDICO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_MEDICO.Location = New System.Drawing.Point(128, 10)
        Me.cbo_MEDICO.Name = "cbo_MEDICO"
        Me.cbo_MEDICO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_MEDICO.Size = New System.Drawing.Size(129, 23)
        Me.cbo_MEDICO.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cbo_MEDICO, "Escolha o médico ")
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(686, 375)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(89, 29)
        Me.cmd_Fechar.TabIndex = 13
        Me.cmd_Fechar.Text = "&Fechar"
        Me.cmd_Fechar.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmd_Agendar)
        Me.Frame3.Controls.Add(Me.cmd_Incluir)
        Me.Frame3.Controls.Add(Me.cmd_Modificar)
        Me.Frame3.Controls.Add(Me.cmd_Excluir)
        Me.Frame3.Controls.Add(Me.cmd_Localizar)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(192, 354)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(233, 60)
        Me.Frame3.TabIndex = 3
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Espera"
        '
        'cmd_Agendar
        '
        Me.cmd_Agendar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Agendar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Agendar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Agendar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Agendar.Location = New System.Drawing.Point(153, 14)
        Me.cmd_Agendar.Name = "cmd_Agendar"
        Me.cmd_Agendar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Agendar.Size = New System.Drawing.Size(73, 43)
        Me.cmd_Agendar.TabIndex = 8
        Me.cmd_Agendar.Text = "&Agendar"
        Me.cmd_Agendar.UseVisualStyleBackColor = False
        '
        'cmd_Incluir
        '
        Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Incluir.Location = New System.Drawing.Point(8, 14)
        Me.cmd_Incluir.Name = "cmd_Incluir"
        Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Incluir.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Incluir.TabIndex = 4
        Me.cmd_Incluir.Text = "&Incluir"
        Me.cmd_Incluir.UseVisualStyleBackColor = False
        '
        'cmd_Modificar
        '
        Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Modificar.Location = New System.Drawing.Point(80, 14)
        Me.cmd_Modificar.Name = "cmd_Modificar"
        Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Modificar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Modificar.TabIndex = 5
        Me.cmd_Modificar.Text = "&Modificar"
        Me.cmd_Modificar.UseVisualStyleBackColor = False
        '
        'cmd_Excluir
        '
        Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Excluir.Location = New System.Drawing.Point(8, 35)
        Me.cmd_Excluir.Name = "cmd_Excluir"
        Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Excluir.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Excluir.TabIndex = 6
        Me.cmd_Excluir.Text = "&Excluir"
        Me.cmd_Excluir.UseVisualStyleBackColor = False
        '
        'cmd_Localizar
        '
        Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Localizar.Location = New System.Drawing.Point(80, 35)
        Me.cmd_Localizar.Name = "cmd_Localizar"
        Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Localizar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Localizar.TabIndex = 7
        Me.cmd_Localizar.Text = "&Localizar"
        Me.cmd_Localizar.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmd_Cadastrar)
        Me.Frame4.Controls.Add(Me.cmd_Cadastro)
        Me.Frame4.Controls.Add(Me.cmd_Prontuario)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(432, 354)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(161, 60)
        Me.Frame4.TabIndex = 9
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Paciente"
        '
        'cmd_Cadastrar
        '
        Me.cmd_Cadastrar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cadastrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cadastrar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cadastrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cadastrar.Location = New System.Drawing.Point(8, 14)
        Me.cmd_Cadastrar.Name = "cmd_Cadastrar"
        Me.cmd_Cadastrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cadastrar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Cadastrar.TabIndex = 10
        Me.cmd_Cadastrar.Text = "Ca&dastrar"
        Me.cmd_Cadastrar.UseVisualStyleBackColor = False
        '
        'cmd_Cadastro
        '
        Me.cmd_Cadastro.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cadastro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cadastro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cadastro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cadastro.Location = New System.Drawing.Point(8, 35)
        Me.cmd_Cadastro.Name = "cmd_Cadastro"
        Me.cmd_Cadastro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cadastro.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Cadastro.TabIndex = 12
        Me.cmd_Cadastro.Text = "Ca&dastro"
        Me.cmd_Cadastro.UseVisualStyleBackColor = False
        '
        'cmd_Prontuario
        '
        Me.cmd_Prontuario.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Prontuario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Prontuario.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Prontuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Prontuario.Location = New System.Drawing.Point(80, 14)
        Me.cmd_Prontuario.Name = "cmd_Prontuario"
        Me.cmd_Prontuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Prontuario.Size = New System.Drawing.Size(73, 43)
        Me.cmd_Prontuario.TabIndex = 11
        Me.cmd_Prontuario.Text = "Pron&tuário"
        Me.cmd_Prontuario.UseVisualStyleBackColor = False
        '
        'lbl_Medico
        '
        Me.lbl_Medico.AutoSize = True
        Me.lbl_Medico.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Medico.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Medico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Medico.Location = New System.Drawing.Point(8, 14)
        Me.lbl_Medico.Name = "lbl_Medico"
        Me.lbl_Medico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Medico.Size = New System.Drawing.Size(116, 13)
        Me.lbl_Medico.TabIndex = 1
        Me.lbl_Medico.Text = "Médico ou Profissional:"
        '
        'grd_Consultas
        '
        Me.grd_Consultas.AllowUserToAddRows = False
        Me.grd_Consultas.AllowUserToDeleteRows = False
        Me.grd_Consultas.AllowUserToResizeColumns = False
        Me.grd_Consultas.AllowUserToResizeRows = False
        Me.grd_Consultas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.grd_Consultas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grd_Consultas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9})
        Me.grd_Consultas.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grd_Consultas.Location = New System.Drawing.Point(11, 41)
        Me.grd_Consultas.Margin = New System.Windows.Forms.Padding(1)
        Me.grd_Consultas.MultiSelect = False
        Me.grd_Consultas.Name = "grd_Consultas"
        Me.grd_Consultas.RowHeadersVisible = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd_Consultas.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grd_Consultas.RowTemplate.Height = 18
        Me.grd_Consultas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grd_Consultas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grd_Consultas.ShowCellErrors = False
        Me.grd_Consultas.ShowEditingIcon = False
        Me.grd_Consultas.ShowRowErrors = False
        Me.grd_Consultas.Size = New System.Drawing.Size(824, 300)
        Me.grd_Consultas.TabIndex = 14
        '
        'Column1
        '
        Me.Column1.HeaderText = "Data"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 60
        '
        'Column2
        '
        Me.Column2.HeaderText = "Tipo"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 80
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 65
        '
        'Column4
        '
        Me.Column4.HeaderText = "Column4"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 65
        '
        'Column5
        '
        Me.Column5.HeaderText = "Column5"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 65
        '
        'Column6
        '
        Me.Column6.HeaderText = "Column6"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 65
        '
        'Column7
        '
        Me.Column7.HeaderText = "Column7"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 65
        '
        'Column8
        '
        Me.Column8.HeaderText = "Column8"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 65
        '
        'Column9
        '
        Me.Column9.HeaderText = "Column9"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 65
        '
        'frm_AgendaEspera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(844, 426)
        Me.Controls.Add(Me.grd_Consultas)
        Me.Controls.Add(Me.cbo_MEDICO)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.lbl_Medico)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "frm_AgendaEspera"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Agenda de Espera"
        Me.Frame3.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        CType(Me.grd_Consultas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grd_Consultas As DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
#End Region
End Class
