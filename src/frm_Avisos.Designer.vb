<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Avisos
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
	Public WithEvents lbl_avisos As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Atualizar As System.Windows.Forms.Button
	Public WithEvents lbl_revisao As System.Windows.Forms.Label
	Public WithEvents lbl_atualizacao As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmd_Atualizar = New System.Windows.Forms.Button
		Me.cmd_Fechar = New System.Windows.Forms.Button
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.lbl_avisos = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.lbl_revisao = New System.Windows.Forms.Label
		Me.lbl_atualizacao = New System.Windows.Forms.Label
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		Me.cmd_Atualizar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Atualizar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Atualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Atualizar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Atualizar.Location = New System.Drawing.Point(328, 126)
		Me.cmd_Atualizar.Name = "cmd_Atualizar"
		Me.cmd_Atualizar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Atualizar.Size = New System.Drawing.Size(114, 34)
		Me.cmd_Atualizar.TabIndex = 5
		Me.cmd_Atualizar.Text = "Atualizar Medical"
		Me.ToolTip1.SetToolTip(Me.cmd_Atualizar, "Faz download do arquivo de atualização, o sistema será fechado")
		Me.cmd_Atualizar.UseVisualStyleBackColor = False
		Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Fechar.Location = New System.Drawing.Point(202, 323)
		Me.cmd_Fechar.Name = "cmd_Fechar"
		Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Fechar.Size = New System.Drawing.Size(81, 25)
		Me.cmd_Fechar.TabIndex = 0
		Me.cmd_Fechar.Text = "Fechar"
		Me.ToolTip1.SetToolTip(Me.cmd_Fechar, "Fechar janela de notificações e avisos")
		Me.cmd_Fechar.UseVisualStyleBackColor = False
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.lbl_avisos)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(7, 176)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(468, 135)
		Me.Frame2.TabIndex = 2
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Últimos Avisos do RaltaZa"
		Me.lbl_avisos.AutoEllipsis = True
		Me.lbl_avisos.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_avisos.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_avisos.Font = New System.Drawing.Font("Arial", 8.5!, System.Drawing.FontStyle.Bold)
		Me.lbl_avisos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_avisos.Location = New System.Drawing.Point(6, 16)
		Me.lbl_avisos.Name = "lbl_avisos"
		Me.lbl_avisos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_avisos.Size = New System.Drawing.Size(452, 110)
		Me.lbl_avisos.TabIndex = 4
		Me.lbl_avisos.Text = "msg de avisos e/ou notificações"
		Me.lbl_avisos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.cmd_Atualizar)
		Me.Frame1.Controls.Add(Me.lbl_revisao)
		Me.Frame1.Controls.Add(Me.lbl_atualizacao)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(7, 4)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(468, 166)
		Me.Frame1.TabIndex = 1
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Notificações de Atualizações do RaltaZa"
		Me.lbl_revisao.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_revisao.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_revisao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_revisao.Location = New System.Drawing.Point(25, 130)
		Me.lbl_revisao.Name = "lbl_revisao"
		Me.lbl_revisao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_revisao.Size = New System.Drawing.Size(298, 30)
		Me.lbl_revisao.TabIndex = 6
		Me.lbl_revisao.Text = "info de revisão"
		Me.lbl_atualizacao.AutoEllipsis = True
		Me.lbl_atualizacao.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_atualizacao.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_atualizacao.Font = New System.Drawing.Font("Arial", 8.5!, System.Drawing.FontStyle.Bold)
		Me.lbl_atualizacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_atualizacao.Location = New System.Drawing.Point(8, 14)
		Me.lbl_atualizacao.Name = "lbl_atualizacao"
		Me.lbl_atualizacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_atualizacao.Size = New System.Drawing.Size(452, 110)
		Me.lbl_atualizacao.TabIndex = 3
		Me.lbl_atualizacao.Text = "msg de atualização"
		Me.lbl_atualizacao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(483, 360)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.cmd_Fechar)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(184, 250)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frm_Avisos"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Notificações e Avisos"
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
