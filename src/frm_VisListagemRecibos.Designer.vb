<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_VisListagemRecibos
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = My.Forms.frmMDI_Sistema
		My.Forms.frmMDI_Sistema.Show()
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
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	Public WithEvents lbl_Total As System.Windows.Forms.Label
	Public WithEvents lbl_TotRec As System.Windows.Forms.Label
	Public WithEvents fra_Total As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_VisListagemRecibos))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.cmd_Fechar = New System.Windows.Forms.Button()
Me.fra_Total = New System.Windows.Forms.GroupBox()
Me.lbl_Total = New System.Windows.Forms.Label()
Me.lbl_TotRec = New System.Windows.Forms.Label()
Me.grd_Mostra = New System.Windows.Forms.DataGridView()
Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.fra_Total.SuspendLayout()
CType(Me.grd_Mostra, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'cmd_Fechar
'
Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmd_Fechar.Location = New System.Drawing.Point(624, 351)
Me.cmd_Fechar.Name = "cmd_Fechar"
Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmd_Fechar.Size = New System.Drawing.Size(65, 25)
Me.cmd_Fechar.TabIndex = 5
Me.cmd_Fechar.Text = "&Fechar"
Me.cmd_Fechar.UseVisualStyleBackColor = False
'
'fra_Total
'
Me.fra_Total.BackColor = System.Drawing.SystemColors.Control
Me.fra_Total.Controls.Add(Me.lbl_Total)
Me.fra_Total.Controls.Add(Me.lbl_TotRec)
Me.fra_Total.ForeColor = System.Drawing.SystemColors.WindowText
Me.fra_Total.Location = New System.Drawing.Point(8, 306)
Me.fra_Total.Name = "fra_Total"
Me.fra_Total.Padding = New System.Windows.Forms.Padding(0)
Me.fra_Total.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fra_Total.Size = New System.Drawing.Size(717, 34)
Me.fra_Total.TabIndex = 2
Me.fra_Total.TabStop = False
'
'lbl_Total
'
Me.lbl_Total.AutoSize = True
Me.lbl_Total.BackColor = System.Drawing.SystemColors.Control
Me.lbl_Total.Cursor = System.Windows.Forms.Cursors.Default
Me.lbl_Total.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lbl_Total.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl_Total.Location = New System.Drawing.Point(572, 12)
Me.lbl_Total.Name = "lbl_Total"
Me.lbl_Total.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lbl_Total.Size = New System.Drawing.Size(43, 16)
Me.lbl_Total.TabIndex = 3
Me.lbl_Total.Text = "Total:"
'
'lbl_TotRec
'
Me.lbl_TotRec.BackColor = System.Drawing.SystemColors.Control
Me.lbl_TotRec.Cursor = System.Windows.Forms.Cursors.Default
Me.lbl_TotRec.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lbl_TotRec.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl_TotRec.Location = New System.Drawing.Point(620, 12)
Me.lbl_TotRec.Name = "lbl_TotRec"
Me.lbl_TotRec.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lbl_TotRec.Size = New System.Drawing.Size(81, 19)
Me.lbl_TotRec.TabIndex = 4
Me.lbl_TotRec.Text = "0,00"
Me.lbl_TotRec.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'grd_Mostra
'
Me.grd_Mostra.AllowUserToAddRows = False
Me.grd_Mostra.AllowUserToDeleteRows = False
Me.grd_Mostra.AllowUserToResizeColumns = False
Me.grd_Mostra.AllowUserToResizeRows = False
Me.grd_Mostra.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
Me.grd_Mostra.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.grd_Mostra.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
Me.grd_Mostra.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
Me.grd_Mostra.Location = New System.Drawing.Point(10, 10)
Me.grd_Mostra.Margin = New System.Windows.Forms.Padding(1)
Me.grd_Mostra.MultiSelect = False
Me.grd_Mostra.Name = "grd_Mostra"
Me.grd_Mostra.RowHeadersVisible = False
DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.grd_Mostra.RowsDefaultCellStyle = DataGridViewCellStyle1
Me.grd_Mostra.RowTemplate.Height = 18
Me.grd_Mostra.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
Me.grd_Mostra.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
Me.grd_Mostra.ShowCellErrors = False
Me.grd_Mostra.ShowEditingIcon = False
Me.grd_Mostra.ShowRowErrors = False
Me.grd_Mostra.Size = New System.Drawing.Size(711, 292)
Me.grd_Mostra.TabIndex = 1
'
'Column1
'
Me.Column1.HeaderText = "Hora"
Me.Column1.Name = "Column1"
Me.Column1.Width = 65
'
'Column2
'
Me.Column2.HeaderText = "Tipo"
Me.Column2.Name = "Column2"
Me.Column2.Width = 65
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
'frm_VisListagemRecibos
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.CancelButton = Me.cmd_Fechar
Me.ClientSize = New System.Drawing.Size(731, 389)
Me.Controls.Add(Me.grd_Mostra)
Me.Controls.Add(Me.cmd_Fechar)
Me.Controls.Add(Me.fra_Total)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(51, 113)
Me.MaximizeBox = False
Me.Name = "frm_VisListagemRecibos"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.Text = "Visualização da Listagem de Recibos"
Me.fra_Total.ResumeLayout(False)
Me.fra_Total.PerformLayout()
CType(Me.grd_Mostra, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub
    Friend WithEvents grd_Mostra As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region
End Class
