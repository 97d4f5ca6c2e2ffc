<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_Localizar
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
	Public WithEvents txt_Visualizar As System.Windows.Forms.TextBox
    Public WithEvents lst_Procura As System.Windows.Forms.ListBox
	Public WithEvents cbo_Ordem As System.Windows.Forms.ComboBox
	Public WithEvents cmd_Exibir As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents lbl_Visulizar As System.Windows.Forms.Label
	Public WithEvents lbl_EscolhaCampo As System.Windows.Forms.Label
	Public WithEvents _Label_0 As System.Windows.Forms.Label
	Public WithEvents _Label_4 As System.Windows.Forms.Label
	Public WithEvents _Label_2 As System.Windows.Forms.Label
	Public WithEvents lbl_TextoDaProcura As System.Windows.Forms.Label
	Public WithEvents lbl_EscolhaRegistro As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_Visualizar = New System.Windows.Forms.TextBox()
        Me.lst_Procura = New System.Windows.Forms.ListBox()
        Me.cbo_Ordem = New System.Windows.Forms.ComboBox()
        Me.cmd_Exibir = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.txt_Procura = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_Visulizar = New System.Windows.Forms.Label()
        Me.lbl_EscolhaCampo = New System.Windows.Forms.Label()
        Me._Label_0 = New System.Windows.Forms.Label()
        Me._Label_4 = New System.Windows.Forms.Label()
        Me._Label_2 = New System.Windows.Forms.Label()
        Me.lbl_TextoDaProcura = New System.Windows.Forms.Label()
        Me.lbl_EscolhaRegistro = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txt_Visualizar
        '
        Me.txt_Visualizar.AcceptsReturn = True
        Me.txt_Visualizar.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Visualizar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Visualizar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Visualizar.Location = New System.Drawing.Point(15, 324)
        Me.txt_Visualizar.MaxLength = 0
        Me.txt_Visualizar.Multiline = True
        Me.txt_Visualizar.Name = "txt_Visualizar"
        Me.txt_Visualizar.ReadOnly = True
        Me.txt_Visualizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Visualizar.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Visualizar.Size = New System.Drawing.Size(422, 129)
        Me.txt_Visualizar.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txt_Visualizar, "Exibe informações detalhadas do registro selecionado acima")
        '
        'lst_Procura
        '
        Me.lst_Procura.BackColor = System.Drawing.SystemColors.Window
        Me.lst_Procura.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lst_Procura.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lst_Procura.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lst_Procura.ItemHeight = 15
        Me.lst_Procura.Location = New System.Drawing.Point(15, 127)
        Me.lst_Procura.Name = "lst_Procura"
        Me.lst_Procura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lst_Procura.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lst_Procura.Size = New System.Drawing.Size(422, 169)
        Me.lst_Procura.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.lst_Procura, "De clique duplo no registro desejado para exibí-lo")
        '
        'cbo_Ordem
        '
        Me.cbo_Ordem.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Ordem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_Ordem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Ordem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Ordem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Ordem.Location = New System.Drawing.Point(15, 22)
        Me.cbo_Ordem.Name = "cbo_Ordem"
        Me.cbo_Ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Ordem.Size = New System.Drawing.Size(422, 23)
        Me.cbo_Ordem.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbo_Ordem, "Escolha o campo para ordenar a procura")
        '
        'cmd_Exibir
        '
        Me.cmd_Exibir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Exibir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Exibir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Exibir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Exibir.Location = New System.Drawing.Point(131, 460)
        Me.cmd_Exibir.Name = "cmd_Exibir"
        Me.cmd_Exibir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Exibir.Size = New System.Drawing.Size(80, 22)
        Me.cmd_Exibir.TabIndex = 4
        Me.cmd_Exibir.Text = "&Exibir"
        Me.ToolTip1.SetToolTip(Me.cmd_Exibir, "Exibi cadastro do registro selecionado")
        Me.cmd_Exibir.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(239, 461)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(80, 22)
        Me.cmd_Cancelar.TabIndex = 5
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.ToolTip1.SetToolTip(Me.cmd_Cancelar, "Cancela localização do cadastro")
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'txt_Procura
        '
        Me.txt_Procura.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Procura.Location = New System.Drawing.Point(15, 81)
        Me.txt_Procura.Name = "txt_Procura"
        Me.txt_Procura.Size = New System.Drawing.Size(422, 21)
        Me.txt_Procura.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txt_Procura, "Digite parte do campo para pesquisa")
        '
        'lbl_Visulizar
        '
        Me.lbl_Visulizar.AutoSize = True
        Me.lbl_Visulizar.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Visulizar.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Visulizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Visulizar.Location = New System.Drawing.Point(16, 307)
        Me.lbl_Visulizar.Name = "lbl_Visulizar"
        Me.lbl_Visulizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Visulizar.Size = New System.Drawing.Size(242, 13)
        Me.lbl_Visulizar.TabIndex = 12
        Me.lbl_Visulizar.Text = "4    Exibe registro selecionado acima em detalhes."
        '
        'lbl_EscolhaCampo
        '
        Me.lbl_EscolhaCampo.AutoSize = True
        Me.lbl_EscolhaCampo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_EscolhaCampo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_EscolhaCampo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_EscolhaCampo.Location = New System.Drawing.Point(32, 7)
        Me.lbl_EscolhaCampo.Name = "lbl_EscolhaCampo"
        Me.lbl_EscolhaCampo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_EscolhaCampo.Size = New System.Drawing.Size(200, 13)
        Me.lbl_EscolhaCampo.TabIndex = 11
        Me.lbl_EscolhaCampo.Text = "Escolha o campo para ordenar a procura"
        '
        '_Label_0
        '
        Me._Label_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_0.Location = New System.Drawing.Point(15, 7)
        Me._Label_0.Name = "_Label_0"
        Me._Label_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_0.Size = New System.Drawing.Size(9, 17)
        Me._Label_0.TabIndex = 10
        Me._Label_0.Text = "1"
        '
        '_Label_4
        '
        Me._Label_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_4.Location = New System.Drawing.Point(17, 110)
        Me._Label_4.Name = "_Label_4"
        Me._Label_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_4.Size = New System.Drawing.Size(9, 19)
        Me._Label_4.TabIndex = 9
        Me._Label_4.Text = "3"
        '
        '_Label_2
        '
        Me._Label_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_2.Location = New System.Drawing.Point(16, 51)
        Me._Label_2.Name = "_Label_2"
        Me._Label_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_2.Size = New System.Drawing.Size(9, 17)
        Me._Label_2.TabIndex = 8
        Me._Label_2.Text = "2"
        '
        'lbl_TextoDaProcura
        '
        Me.lbl_TextoDaProcura.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TextoDaProcura.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TextoDaProcura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_TextoDaProcura.Location = New System.Drawing.Point(32, 51)
        Me.lbl_TextoDaProcura.Name = "lbl_TextoDaProcura"
        Me.lbl_TextoDaProcura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_TextoDaProcura.Size = New System.Drawing.Size(402, 27)
        Me.lbl_TextoDaProcura.TabIndex = 6
        Me.lbl_TextoDaProcura.Text = "Digite .........................."
        '
        'lbl_EscolhaRegistro
        '
        Me.lbl_EscolhaRegistro.AutoSize = True
        Me.lbl_EscolhaRegistro.BackColor = System.Drawing.Color.Transparent
        Me.lbl_EscolhaRegistro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_EscolhaRegistro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_EscolhaRegistro.Location = New System.Drawing.Point(32, 110)
        Me.lbl_EscolhaRegistro.Name = "lbl_EscolhaRegistro"
        Me.lbl_EscolhaRegistro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_EscolhaRegistro.Size = New System.Drawing.Size(283, 13)
        Me.lbl_EscolhaRegistro.TabIndex = 7
        Me.lbl_EscolhaRegistro.Text = "Clique no registro desejado e, em seguida, no botão 'Exibir'"
        '
        'frm_Localizar
        '
        Me.AcceptButton = Me.cmd_Exibir
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(453, 507)
        Me.Controls.Add(Me.txt_Procura)
        Me.Controls.Add(Me.txt_Visualizar)
        Me.Controls.Add(Me.lst_Procura)
        Me.Controls.Add(Me.cbo_Ordem)
        Me.Controls.Add(Me.cmd_Exibir)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Controls.Add(Me.lbl_Visulizar)
        Me.Controls.Add(Me.lbl_EscolhaCampo)
        Me.Controls.Add(Me._Label_0)
        Me.Controls.Add(Me._Label_4)
        Me.Controls.Add(Me._Label_2)
        Me.Controls.Add(Me.lbl_TextoDaProcura)
        Me.Controls.Add(Me.lbl_EscolhaRegistro)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(179, 80)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Localizar"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Localizar ..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Procura As System.Windows.Forms.MaskedTextBox
#End Region 
End Class
