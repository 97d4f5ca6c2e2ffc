<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AgendaSecretaria
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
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
	Public WithEvents cmd_Hoje As System.Windows.Forms.Button
	Public WithEvents cmd_Anterior As System.Windows.Forms.Button
	Public WithEvents cmd_Proximo As System.Windows.Forms.Button
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmd_StatusPendente As System.Windows.Forms.Button
	Public WithEvents cmd_StatusOK As System.Windows.Forms.Button
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents lbl_DATORI As System.Windows.Forms.Label
	Public WithEvents fra_DataOrigem As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	Public WithEvents cmd_Incluir As System.Windows.Forms.Button
	Public WithEvents cmd_Modificar As System.Windows.Forms.Button
	Public WithEvents cmd_Adiar As System.Windows.Forms.Button
	Public WithEvents cmd_Localizar As System.Windows.Forms.Button
	Public WithEvents cmd_Excluir As System.Windows.Forms.Button
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AgendaSecretaria))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cal_DataAgenda = New System.Windows.Forms.MonthCalendar()
        Me.cmd_Hoje = New System.Windows.Forms.Button()
        Me.cmd_Anterior = New System.Windows.Forms.Button()
        Me.cmd_Proximo = New System.Windows.Forms.Button()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.cmd_StatusPendente = New System.Windows.Forms.Button()
        Me.cmd_StatusOK = New System.Windows.Forms.Button()
        Me.fra_DataOrigem = New System.Windows.Forms.GroupBox()
        Me.lbl_DATORI = New System.Windows.Forms.Label()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.cmd_Incluir = New System.Windows.Forms.Button()
        Me.cmd_Modificar = New System.Windows.Forms.Button()
        Me.cmd_Adiar = New System.Windows.Forms.Button()
        Me.cmd_Localizar = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.cmd_Atualiza = New System.Windows.Forms.Button()
        Me.grd_Recado = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Frame2.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.fra_DataOrigem.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.grd_Recado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cal_DataAgenda)
        Me.Frame2.Controls.Add(Me.cmd_Hoje)
        Me.Frame2.Controls.Add(Me.cmd_Anterior)
        Me.Frame2.Controls.Add(Me.cmd_Proximo)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(600, 8)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(188, 251)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Data"
        '
        'cal_DataAgenda
        '
        Me.cal_DataAgenda.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cal_DataAgenda.Location = New System.Drawing.Point(11, 36)
        Me.cal_DataAgenda.Margin = New System.Windows.Forms.Padding(1)
        Me.cal_DataAgenda.MaxSelectionCount = 1
        Me.cal_DataAgenda.MinDate = New Date(1950, 1, 1, 0, 0, 0, 0)
        Me.cal_DataAgenda.Name = "cal_DataAgenda"
        Me.cal_DataAgenda.TabIndex = 37
        Me.cal_DataAgenda.TitleBackColor = System.Drawing.SystemColors.ActiveBorder
        '
        'cmd_Hoje
        '
        Me.cmd_Hoje.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Hoje.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Hoje.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Hoje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Hoje.Location = New System.Drawing.Point(74, 203)
        Me.cmd_Hoje.Name = "cmd_Hoje"
        Me.cmd_Hoje.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Hoje.Size = New System.Drawing.Size(40, 22)
        Me.cmd_Hoje.TabIndex = 4
        Me.cmd_Hoje.Text = "&Hoje"
        Me.cmd_Hoje.UseVisualStyleBackColor = False
        '
        'cmd_Anterior
        '
        Me.cmd_Anterior.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Anterior.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Anterior.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Anterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Anterior.Location = New System.Drawing.Point(11, 203)
        Me.cmd_Anterior.Name = "cmd_Anterior"
        Me.cmd_Anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Anterior.Size = New System.Drawing.Size(64, 22)
        Me.cmd_Anterior.TabIndex = 3
        Me.cmd_Anterior.Text = "&Anterior"
        Me.cmd_Anterior.UseVisualStyleBackColor = False
        '
        'cmd_Proximo
        '
        Me.cmd_Proximo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Proximo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Proximo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Proximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Proximo.Location = New System.Drawing.Point(113, 203)
        Me.cmd_Proximo.Name = "cmd_Proximo"
        Me.cmd_Proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Proximo.Size = New System.Drawing.Size(64, 22)
        Me.cmd_Proximo.TabIndex = 5
        Me.cmd_Proximo.Text = "&Próximo"
        Me.cmd_Proximo.UseVisualStyleBackColor = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.cmd_StatusPendente)
        Me.Frame5.Controls.Add(Me.cmd_StatusOK)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(408, 330)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(154, 43)
        Me.Frame5.TabIndex = 14
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Status"
        '
        'cmd_StatusPendente
        '
        Me.cmd_StatusPendente.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_StatusPendente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_StatusPendente.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_StatusPendente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_StatusPendente.Location = New System.Drawing.Point(8, 15)
        Me.cmd_StatusPendente.Name = "cmd_StatusPendente"
        Me.cmd_StatusPendente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_StatusPendente.Size = New System.Drawing.Size(70, 22)
        Me.cmd_StatusPendente.TabIndex = 15
        Me.cmd_StatusPendente.Text = "Pe&ndente"
        Me.cmd_StatusPendente.UseVisualStyleBackColor = False
        '
        'cmd_StatusOK
        '
        Me.cmd_StatusOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_StatusOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_StatusOK.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_StatusOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_StatusOK.Location = New System.Drawing.Point(77, 15)
        Me.cmd_StatusOK.Name = "cmd_StatusOK"
        Me.cmd_StatusOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_StatusOK.Size = New System.Drawing.Size(70, 22)
        Me.cmd_StatusOK.TabIndex = 16
        Me.cmd_StatusOK.Text = "&OK"
        Me.cmd_StatusOK.UseVisualStyleBackColor = False
        '
        'fra_DataOrigem
        '
        Me.fra_DataOrigem.BackColor = System.Drawing.SystemColors.Control
        Me.fra_DataOrigem.Controls.Add(Me.lbl_DATORI)
        Me.fra_DataOrigem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fra_DataOrigem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_DataOrigem.Location = New System.Drawing.Point(600, 273)
        Me.fra_DataOrigem.Name = "fra_DataOrigem"
        Me.fra_DataOrigem.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_DataOrigem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_DataOrigem.Size = New System.Drawing.Size(188, 50)
        Me.fra_DataOrigem.TabIndex = 6
        Me.fra_DataOrigem.TabStop = False
        Me.fra_DataOrigem.Text = "Data/Hora de origem do recado:"
        '
        'lbl_DATORI
        '
        Me.lbl_DATORI.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_DATORI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_DATORI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DATORI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_DATORI.Location = New System.Drawing.Point(26, 21)
        Me.lbl_DATORI.Name = "lbl_DATORI"
        Me.lbl_DATORI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_DATORI.Size = New System.Drawing.Size(137, 15)
        Me.lbl_DATORI.TabIndex = 7
        Me.lbl_DATORI.Text = "DD/MM/AA - HH:MM"
        Me.lbl_DATORI.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(650, 336)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(89, 29)
        Me.cmd_Fechar.TabIndex = 17
        Me.cmd_Fechar.Text = "&Fechar"
        Me.cmd_Fechar.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmd_Incluir)
        Me.Frame3.Controls.Add(Me.cmd_Modificar)
        Me.Frame3.Controls.Add(Me.cmd_Adiar)
        Me.Frame3.Controls.Add(Me.cmd_Localizar)
        Me.Frame3.Controls.Add(Me.cmd_Excluir)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(24, 329)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(362, 43)
        Me.Frame3.TabIndex = 8
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Recado/Compromisso"
        '
        'cmd_Incluir
        '
        Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Incluir.Location = New System.Drawing.Point(7, 15)
        Me.cmd_Incluir.Name = "cmd_Incluir"
        Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Incluir.Size = New System.Drawing.Size(70, 22)
        Me.cmd_Incluir.TabIndex = 9
        Me.cmd_Incluir.Text = "&Incluir"
        Me.cmd_Incluir.UseVisualStyleBackColor = False
        '
        'cmd_Modificar
        '
        Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Modificar.Location = New System.Drawing.Point(76, 15)
        Me.cmd_Modificar.Name = "cmd_Modificar"
        Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Modificar.Size = New System.Drawing.Size(70, 22)
        Me.cmd_Modificar.TabIndex = 10
        Me.cmd_Modificar.Text = "&Modificar"
        Me.cmd_Modificar.UseVisualStyleBackColor = False
        '
        'cmd_Adiar
        '
        Me.cmd_Adiar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Adiar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Adiar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Adiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Adiar.Location = New System.Drawing.Point(145, 15)
        Me.cmd_Adiar.Name = "cmd_Adiar"
        Me.cmd_Adiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Adiar.Size = New System.Drawing.Size(70, 22)
        Me.cmd_Adiar.TabIndex = 11
        Me.cmd_Adiar.Text = "A&diar"
        Me.cmd_Adiar.UseVisualStyleBackColor = False
        '
        'cmd_Localizar
        '
        Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Localizar.Location = New System.Drawing.Point(214, 15)
        Me.cmd_Localizar.Name = "cmd_Localizar"
        Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Localizar.Size = New System.Drawing.Size(70, 22)
        Me.cmd_Localizar.TabIndex = 12
        Me.cmd_Localizar.Text = "&Localizar"
        Me.cmd_Localizar.UseVisualStyleBackColor = False
        '
        'cmd_Excluir
        '
        Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Excluir.Location = New System.Drawing.Point(283, 15)
        Me.cmd_Excluir.Name = "cmd_Excluir"
        Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Excluir.Size = New System.Drawing.Size(70, 22)
        Me.cmd_Excluir.TabIndex = 13
        Me.cmd_Excluir.Text = "&Excluir"
        Me.cmd_Excluir.UseVisualStyleBackColor = False
        '
        'cmd_Atualiza
        '
        Me.cmd_Atualiza.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Atualiza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Atualiza.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Atualiza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Atualiza.Image = CType(resources.GetObject("cmd_Atualiza.Image"), System.Drawing.Image)
        Me.cmd_Atualiza.Location = New System.Drawing.Point(600, 336)
        Me.cmd_Atualiza.Name = "cmd_Atualiza"
        Me.cmd_Atualiza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Atualiza.Size = New System.Drawing.Size(27, 27)
        Me.cmd_Atualiza.TabIndex = 103
        Me.cmd_Atualiza.UseVisualStyleBackColor = False
        '
        'grd_Recado
        '
        Me.grd_Recado.AllowUserToAddRows = False
        Me.grd_Recado.AllowUserToDeleteRows = False
        Me.grd_Recado.AllowUserToResizeColumns = False
        Me.grd_Recado.AllowUserToResizeRows = False
        Me.grd_Recado.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.grd_Recado.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.grd_Recado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grd_Recado.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6})
        Me.grd_Recado.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grd_Recado.Location = New System.Drawing.Point(10, 8)
        Me.grd_Recado.Margin = New System.Windows.Forms.Padding(1)
        Me.grd_Recado.MultiSelect = False
        Me.grd_Recado.Name = "grd_Recado"
        Me.grd_Recado.RowHeadersVisible = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd_Recado.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grd_Recado.RowTemplate.Height = 18
        Me.grd_Recado.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd_Recado.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grd_Recado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grd_Recado.ShowCellErrors = False
        Me.grd_Recado.ShowEditingIcon = False
        Me.grd_Recado.ShowRowErrors = False
        Me.grd_Recado.Size = New System.Drawing.Size(578, 315)
        Me.grd_Recado.TabIndex = 104
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Column4"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Column5"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "Column6"
        Me.Column6.Name = "Column6"
        '
        'frm_AgendaSecretaria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(799, 381)
        Me.Controls.Add(Me.grd_Recado)
        Me.Controls.Add(Me.cmd_Atualiza)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.fra_DataOrigem)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.Frame3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "frm_AgendaSecretaria"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Agenda da Secratária(o)"
        Me.Frame2.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.fra_DataOrigem.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        CType(Me.grd_Recado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
#End Region
    Friend WithEvents cal_DataAgenda As System.Windows.Forms.MonthCalendar
    Friend WithEvents cmd_Atualiza As System.Windows.Forms.Button
    Friend WithEvents grd_Recado As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
