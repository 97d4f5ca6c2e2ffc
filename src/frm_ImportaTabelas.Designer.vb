<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ImportaTabelas
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
	Public WithEvents cbo_ESPECI As System.Windows.Forms.ComboBox
	Public WithEvents cmd_Importar As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_ExcluiTodos As System.Windows.Forms.Button
	Public WithEvents cmd_ColaTodos As System.Windows.Forms.Button
	Public WithEvents cmd_ExcluiSelecao As System.Windows.Forms.Button
	Public WithEvents cmd_ColaSelecao As System.Windows.Forms.Button
	Public WithEvents lbo_Destino As System.Windows.Forms.ListBox
	Public WithEvents lbo_Origem As System.Windows.Forms.ListBox
	Public WithEvents lbo_ordem As System.Windows.Forms.Label
	Public WithEvents lbo_Especialidade As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbo_ESPECI = New System.Windows.Forms.ComboBox()
        Me.cmd_Importar = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.cmd_ExcluiTodos = New System.Windows.Forms.Button()
        Me.cmd_ColaTodos = New System.Windows.Forms.Button()
        Me.cmd_ExcluiSelecao = New System.Windows.Forms.Button()
        Me.cmd_ColaSelecao = New System.Windows.Forms.Button()
        Me.lbo_Destino = New System.Windows.Forms.ListBox()
        Me.lbo_Origem = New System.Windows.Forms.ListBox()
        Me.lbo_ordem = New System.Windows.Forms.Label()
        Me.lbo_Especialidade = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbo_Codi = New System.Windows.Forms.RadioButton()
        Me.rbo_Alfa = New System.Windows.Forms.RadioButton()
        Me.cbo_TABPRO = New System.Windows.Forms.ComboBox()
        Me.lbl_TabeladeOrigem = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cbo_ESPECI
        '
        Me.cbo_ESPECI.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ESPECI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_ESPECI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ESPECI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ESPECI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ESPECI.Location = New System.Drawing.Point(402, 325)
        Me.cbo_ESPECI.Name = "cbo_ESPECI"
        Me.cbo_ESPECI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ESPECI.Size = New System.Drawing.Size(337, 23)
        Me.cbo_ESPECI.TabIndex = 10
        '
        'cmd_Importar
        '
        Me.cmd_Importar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Importar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Importar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Importar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Importar.Location = New System.Drawing.Point(287, 381)
        Me.cmd_Importar.Name = "cmd_Importar"
        Me.cmd_Importar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Importar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Importar.TabIndex = 9
        Me.cmd_Importar.Text = "&Importar"
        Me.cmd_Importar.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(391, 380)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Cancelar.TabIndex = 8
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'cmd_ExcluiTodos
        '
        Me.cmd_ExcluiTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_ExcluiTodos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_ExcluiTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_ExcluiTodos.Location = New System.Drawing.Point(355, 247)
        Me.cmd_ExcluiTodos.Name = "cmd_ExcluiTodos"
        Me.cmd_ExcluiTodos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ExcluiTodos.Size = New System.Drawing.Size(37, 23)
        Me.cmd_ExcluiTodos.TabIndex = 5
        Me.cmd_ExcluiTodos.Text = "<<-"
        Me.cmd_ExcluiTodos.UseVisualStyleBackColor = False
        '
        'cmd_ColaTodos
        '
        Me.cmd_ColaTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_ColaTodos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_ColaTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_ColaTodos.Location = New System.Drawing.Point(355, 209)
        Me.cmd_ColaTodos.Name = "cmd_ColaTodos"
        Me.cmd_ColaTodos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ColaTodos.Size = New System.Drawing.Size(37, 23)
        Me.cmd_ColaTodos.TabIndex = 4
        Me.cmd_ColaTodos.Text = "->>"
        Me.cmd_ColaTodos.UseVisualStyleBackColor = False
        '
        'cmd_ExcluiSelecao
        '
        Me.cmd_ExcluiSelecao.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_ExcluiSelecao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_ExcluiSelecao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_ExcluiSelecao.Location = New System.Drawing.Point(355, 160)
        Me.cmd_ExcluiSelecao.Name = "cmd_ExcluiSelecao"
        Me.cmd_ExcluiSelecao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ExcluiSelecao.Size = New System.Drawing.Size(37, 23)
        Me.cmd_ExcluiSelecao.TabIndex = 3
        Me.cmd_ExcluiSelecao.Text = "<--"
        Me.cmd_ExcluiSelecao.UseVisualStyleBackColor = False
        '
        'cmd_ColaSelecao
        '
        Me.cmd_ColaSelecao.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_ColaSelecao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_ColaSelecao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_ColaSelecao.Location = New System.Drawing.Point(355, 121)
        Me.cmd_ColaSelecao.Name = "cmd_ColaSelecao"
        Me.cmd_ColaSelecao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ColaSelecao.Size = New System.Drawing.Size(37, 23)
        Me.cmd_ColaSelecao.TabIndex = 2
        Me.cmd_ColaSelecao.Text = "-->"
        Me.cmd_ColaSelecao.UseVisualStyleBackColor = False
        '
        'lbo_Destino
        '
        Me.lbo_Destino.BackColor = System.Drawing.SystemColors.Window
        Me.lbo_Destino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbo_Destino.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbo_Destino.Location = New System.Drawing.Point(399, 27)
        Me.lbo_Destino.Name = "lbo_Destino"
        Me.lbo_Destino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbo_Destino.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbo_Destino.Size = New System.Drawing.Size(340, 277)
        Me.lbo_Destino.TabIndex = 1
        '
        'lbo_Origem
        '
        Me.lbo_Origem.BackColor = System.Drawing.SystemColors.Window
        Me.lbo_Origem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbo_Origem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbo_Origem.Location = New System.Drawing.Point(8, 27)
        Me.lbo_Origem.Name = "lbo_Origem"
        Me.lbo_Origem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbo_Origem.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbo_Origem.Size = New System.Drawing.Size(340, 277)
        Me.lbo_Origem.TabIndex = 0
        '
        'lbo_ordem
        '
        Me.lbo_ordem.AutoSize = True
        Me.lbo_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.lbo_ordem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbo_ordem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbo_ordem.Location = New System.Drawing.Point(80, 359)
        Me.lbo_ordem.Name = "lbo_ordem"
        Me.lbo_ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbo_ordem.Size = New System.Drawing.Size(41, 13)
        Me.lbo_ordem.TabIndex = 14
        Me.lbo_ordem.Text = "Ordem:"
        '
        'lbo_Especialidade
        '
        Me.lbo_Especialidade.AutoSize = True
        Me.lbo_Especialidade.BackColor = System.Drawing.SystemColors.Control
        Me.lbo_Especialidade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbo_Especialidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbo_Especialidade.Location = New System.Drawing.Point(400, 308)
        Me.lbo_Especialidade.Name = "lbo_Especialidade"
        Me.lbo_Especialidade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbo_Especialidade.Size = New System.Drawing.Size(76, 13)
        Me.lbo_Especialidade.TabIndex = 11
        Me.lbo_Especialidade.Text = "Especialidade:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(400, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(174, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Itens a serem inseridos (importados)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Itens Disponíveis"
        '
        'rbo_Codi
        '
        Me.rbo_Codi.AutoSize = True
        Me.rbo_Codi.Location = New System.Drawing.Point(130, 357)
        Me.rbo_Codi.Name = "rbo_Codi"
        Me.rbo_Codi.Size = New System.Drawing.Size(58, 17)
        Me.rbo_Codi.TabIndex = 15
        Me.rbo_Codi.Text = "Código"
        Me.rbo_Codi.UseVisualStyleBackColor = True
        '
        'rbo_Alfa
        '
        Me.rbo_Alfa.AutoSize = True
        Me.rbo_Alfa.Checked = True
        Me.rbo_Alfa.Location = New System.Drawing.Point(197, 357)
        Me.rbo_Alfa.Name = "rbo_Alfa"
        Me.rbo_Alfa.Size = New System.Drawing.Size(72, 17)
        Me.rbo_Alfa.TabIndex = 16
        Me.rbo_Alfa.TabStop = True
        Me.rbo_Alfa.Text = "Alfabética"
        Me.rbo_Alfa.UseVisualStyleBackColor = True
        '
        'cbo_TABPRO
        '
        Me.cbo_TABPRO.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TABPRO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_TABPRO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TABPRO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TABPRO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TABPRO.Location = New System.Drawing.Point(10, 325)
        Me.cbo_TABPRO.Name = "cbo_TABPRO"
        Me.cbo_TABPRO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TABPRO.Size = New System.Drawing.Size(337, 23)
        Me.cbo_TABPRO.TabIndex = 17
        '
        'lbl_TabeladeOrigem
        '
        Me.lbl_TabeladeOrigem.AutoSize = True
        Me.lbl_TabeladeOrigem.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TabeladeOrigem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TabeladeOrigem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_TabeladeOrigem.Location = New System.Drawing.Point(9, 308)
        Me.lbl_TabeladeOrigem.Name = "lbl_TabeladeOrigem"
        Me.lbl_TabeladeOrigem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_TabeladeOrigem.Size = New System.Drawing.Size(94, 13)
        Me.lbl_TabeladeOrigem.TabIndex = 18
        Me.lbl_TabeladeOrigem.Text = "Tabela de Origem:"
        '
        'frm_ImportaTabelas
        '
        Me.AcceptButton = Me.cmd_Importar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(747, 416)
        Me.Controls.Add(Me.lbl_TabeladeOrigem)
        Me.Controls.Add(Me.cbo_TABPRO)
        Me.Controls.Add(Me.rbo_Alfa)
        Me.Controls.Add(Me.rbo_Codi)
        Me.Controls.Add(Me.cbo_ESPECI)
        Me.Controls.Add(Me.cmd_Importar)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Controls.Add(Me.cmd_ExcluiTodos)
        Me.Controls.Add(Me.cmd_ColaTodos)
        Me.Controls.Add(Me.cmd_ExcluiSelecao)
        Me.Controls.Add(Me.cmd_ColaSelecao)
        Me.Controls.Add(Me.lbo_Destino)
        Me.Controls.Add(Me.lbo_Origem)
        Me.Controls.Add(Me.lbo_ordem)
        Me.Controls.Add(Me.lbo_Especialidade)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ImportaTabelas"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Importar"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbo_Codi As System.Windows.Forms.RadioButton
    Friend WithEvents rbo_Alfa As System.Windows.Forms.RadioButton
    Public WithEvents cbo_TABPRO As System.Windows.Forms.ComboBox
	Public WithEvents lbl_TabeladeOrigem As System.Windows.Forms.Label
#End Region 
End Class
