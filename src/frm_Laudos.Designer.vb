<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Laudos
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'Set the MDI parent
		Me.MdiParent = frmMDI_Sistema
		frmMDI_Sistema.Show
		'Add any initialization after the InitializeComponent() call
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents txt_TEXLAU As System.Windows.Forms.TextBox
	Public WithEvents txt_TITLAU As System.Windows.Forms.TextBox
	Public WithEvents txt_CABLAU As System.Windows.Forms.TextBox
	Public WithEvents cbo_ESPECI As System.Windows.Forms.ComboBox
	Public WithEvents cmd_Anterior As System.Windows.Forms.Button
	Public WithEvents cmd_Primeiro As System.Windows.Forms.Button
	Public WithEvents cmd_Proximo As System.Windows.Forms.Button
	Public WithEvents cmd_Ultimo As System.Windows.Forms.Button
	Public WithEvents fra_Movimentacao As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Incluir As System.Windows.Forms.Button
	Public WithEvents cmd_Excluir As System.Windows.Forms.Button
	Public WithEvents cmd_Modificar As System.Windows.Forms.Button
	Public WithEvents cmd_Localizar As System.Windows.Forms.Button
	Public WithEvents cmd_Salvar As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents fra_Manutencao As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	Public WithEvents lbl_Texto As System.Windows.Forms.Label
	Public WithEvents lbl_Titulo As System.Windows.Forms.Label
	Public WithEvents lbl_Especialidade As System.Windows.Forms.Label
	Public WithEvents lbl_Cabecalho As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_TEXLAU = New System.Windows.Forms.TextBox()
        Me.txt_TITLAU = New System.Windows.Forms.TextBox()
        Me.txt_CABLAU = New System.Windows.Forms.TextBox()
        Me.cbo_ESPECI = New System.Windows.Forms.ComboBox()
        Me.fra_Movimentacao = New System.Windows.Forms.GroupBox()
        Me.cmd_Anterior = New System.Windows.Forms.Button()
        Me.cmd_Primeiro = New System.Windows.Forms.Button()
        Me.cmd_Proximo = New System.Windows.Forms.Button()
        Me.cmd_Ultimo = New System.Windows.Forms.Button()
        Me.fra_Manutencao = New System.Windows.Forms.GroupBox()
        Me.cmd_Incluir = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.cmd_Modificar = New System.Windows.Forms.Button()
        Me.cmd_Localizar = New System.Windows.Forms.Button()
        Me.cmd_Salvar = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.lbl_Texto = New System.Windows.Forms.Label()
        Me.lbl_Titulo = New System.Windows.Forms.Label()
        Me.lbl_Especialidade = New System.Windows.Forms.Label()
        Me.lbl_Cabecalho = New System.Windows.Forms.Label()
        Me.fra_Movimentacao.SuspendLayout()
        Me.fra_Manutencao.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_TEXLAU
        '
        Me.txt_TEXLAU.AcceptsReturn = True
        Me.txt_TEXLAU.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TEXLAU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TEXLAU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TEXLAU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TEXLAU.Location = New System.Drawing.Point(8, 126)
        Me.txt_TEXLAU.MaxLength = 0
        Me.txt_TEXLAU.Multiline = True
        Me.txt_TEXLAU.Name = "txt_TEXLAU"
        Me.txt_TEXLAU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TEXLAU.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_TEXLAU.Size = New System.Drawing.Size(651, 194)
        Me.txt_TEXLAU.TabIndex = 7
        Me.txt_TEXLAU.Text = "TEX"
        '
        'txt_TITLAU
        '
        Me.txt_TITLAU.AcceptsReturn = True
        Me.txt_TITLAU.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TITLAU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TITLAU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TITLAU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TITLAU.Location = New System.Drawing.Point(47, 12)
        Me.txt_TITLAU.MaxLength = 60
        Me.txt_TITLAU.Name = "txt_TITLAU"
        Me.txt_TITLAU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TITLAU.Size = New System.Drawing.Size(488, 21)
        Me.txt_TITLAU.TabIndex = 1
        Me.txt_TITLAU.Text = "TIT"
        '
        'txt_CABLAU
        '
        Me.txt_CABLAU.AcceptsReturn = True
        Me.txt_CABLAU.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CABLAU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CABLAU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CABLAU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CABLAU.Location = New System.Drawing.Point(75, 78)
        Me.txt_CABLAU.MaxLength = 40
        Me.txt_CABLAU.Name = "txt_CABLAU"
        Me.txt_CABLAU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CABLAU.Size = New System.Drawing.Size(349, 21)
        Me.txt_CABLAU.TabIndex = 5
        Me.txt_CABLAU.Text = "CAB"
        '
        'lbl_Cabecalho
        '
        Me.lbl_Cabecalho.AutoSize = True
        Me.lbl_Cabecalho.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Cabecalho.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Cabecalho.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Cabecalho.Location = New System.Drawing.Point(8, 81)
        Me.lbl_Cabecalho.Name = "lbl_Cabecalho"
        Me.lbl_Cabecalho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Cabecalho.Size = New System.Drawing.Size(66, 13)
        Me.lbl_Cabecalho.TabIndex = 4
        Me.lbl_Cabecalho.Text = "Cabeçalho:"
        '
        'cbo_ESPECI
        '
        Me.cbo_ESPECI.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ESPECI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_ESPECI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ESPECI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ESPECI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ESPECI.Location = New System.Drawing.Point(85, 45)
        Me.cbo_ESPECI.Name = "cbo_ESPECI"
        Me.cbo_ESPECI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ESPECI.Size = New System.Drawing.Size(339, 23)
        Me.cbo_ESPECI.TabIndex = 3
        '
        'fra_Movimentacao
        '
        Me.fra_Movimentacao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
        Me.fra_Movimentacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Movimentacao.Location = New System.Drawing.Point(8, 333)
        Me.fra_Movimentacao.Name = "fra_Movimentacao"
        Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 73)
        Me.fra_Movimentacao.TabIndex = 8
        Me.fra_Movimentacao.TabStop = False
        Me.fra_Movimentacao.Text = "Movimentação"
        '
        'cmd_Anterior
        '
        Me.cmd_Anterior.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Anterior.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Anterior.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Anterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Anterior.Location = New System.Drawing.Point(8, 21)
        Me.cmd_Anterior.Name = "cmd_Anterior"
        Me.cmd_Anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Anterior.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Anterior.TabIndex = 7
        Me.cmd_Anterior.Text = "&Anterior"
        Me.cmd_Anterior.UseVisualStyleBackColor = False
        '
        'cmd_Primeiro
        '
        Me.cmd_Primeiro.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Primeiro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Primeiro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Primeiro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Primeiro.Location = New System.Drawing.Point(8, 42)
        Me.cmd_Primeiro.Name = "cmd_Primeiro"
        Me.cmd_Primeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Primeiro.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Primeiro.TabIndex = 9
        Me.cmd_Primeiro.Text = "Primeiro"
        Me.cmd_Primeiro.UseVisualStyleBackColor = False
        '
        'cmd_Proximo
        '
        Me.cmd_Proximo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Proximo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Proximo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Proximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Proximo.Location = New System.Drawing.Point(64, 21)
        Me.cmd_Proximo.Name = "cmd_Proximo"
        Me.cmd_Proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Proximo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Proximo.TabIndex = 8
        Me.cmd_Proximo.Text = "&Próximo"
        Me.cmd_Proximo.UseVisualStyleBackColor = False
        '
        'cmd_Ultimo
        '
        Me.cmd_Ultimo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Ultimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Ultimo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ultimo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Ultimo.Location = New System.Drawing.Point(64, 42)
        Me.cmd_Ultimo.Name = "cmd_Ultimo"
        Me.cmd_Ultimo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Ultimo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Ultimo.TabIndex = 10
        Me.cmd_Ultimo.Text = "Último"
        Me.cmd_Ultimo.UseVisualStyleBackColor = False
        '
        'fra_Manutencao
        '
        Me.fra_Manutencao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Manutencao.Controls.Add(Me.cmd_Incluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Excluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Modificar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Localizar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Salvar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Cancelar)
        Me.fra_Manutencao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Manutencao.Location = New System.Drawing.Point(148, 333)
        Me.fra_Manutencao.Name = "fra_Manutencao"
        Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Manutencao.Size = New System.Drawing.Size(197, 73)
        Me.fra_Manutencao.TabIndex = 11
        Me.fra_Manutencao.TabStop = False
        Me.fra_Manutencao.Text = "Manutenção"
        '
        'cmd_Incluir
        '
        Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Incluir.Location = New System.Drawing.Point(8, 21)
        Me.cmd_Incluir.Name = "cmd_Incluir"
        Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Incluir.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Incluir.TabIndex = 12
        Me.cmd_Incluir.Text = "&Incluir"
        Me.cmd_Incluir.UseVisualStyleBackColor = False
        '
        'cmd_Excluir
        '
        Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Excluir.Location = New System.Drawing.Point(8, 42)
        Me.cmd_Excluir.Name = "cmd_Excluir"
        Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Excluir.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Excluir.TabIndex = 15
        Me.cmd_Excluir.Text = "&Excluir"
        Me.cmd_Excluir.UseVisualStyleBackColor = False
        '
        'cmd_Modificar
        '
        Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Modificar.Location = New System.Drawing.Point(68, 21)
        Me.cmd_Modificar.Name = "cmd_Modificar"
        Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Modificar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Modificar.TabIndex = 13
        Me.cmd_Modificar.Text = "&Modificar"
        Me.cmd_Modificar.UseVisualStyleBackColor = False
        '
        'cmd_Localizar
        '
        Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Localizar.Location = New System.Drawing.Point(68, 42)
        Me.cmd_Localizar.Name = "cmd_Localizar"
        Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Localizar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Localizar.TabIndex = 16
        Me.cmd_Localizar.Text = "&Localizar"
        Me.cmd_Localizar.UseVisualStyleBackColor = False
        '
        'cmd_Salvar
        '
        Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Salvar.Location = New System.Drawing.Point(128, 21)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Salvar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Salvar.TabIndex = 14
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Salvar.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(128, 42)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Cancelar.TabIndex = 17
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(556, 360)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(81, 29)
        Me.cmd_Fechar.TabIndex = 18
        Me.cmd_Fechar.Text = "&Fechar"
        Me.cmd_Fechar.UseVisualStyleBackColor = False
        '
        'lbl_Texto
        '
        Me.lbl_Texto.AutoSize = True
        Me.lbl_Texto.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Texto.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Texto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Texto.Location = New System.Drawing.Point(8, 111)
        Me.lbl_Texto.Name = "lbl_Texto"
        Me.lbl_Texto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Texto.Size = New System.Drawing.Size(37, 13)
        Me.lbl_Texto.TabIndex = 6
        Me.lbl_Texto.Text = "Texto:"
        '
        'lbl_Titulo
        '
        Me.lbl_Titulo.AutoSize = True
        Me.lbl_Titulo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Titulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Titulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Titulo.Location = New System.Drawing.Point(8, 14)
        Me.lbl_Titulo.Name = "lbl_Titulo"
        Me.lbl_Titulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Titulo.Size = New System.Drawing.Size(38, 13)
        Me.lbl_Titulo.TabIndex = 0
        Me.lbl_Titulo.Text = "Título:"
        '
        'lbl_Especialidade
        '
        Me.lbl_Especialidade.AutoSize = True
        Me.lbl_Especialidade.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Especialidade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Especialidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Especialidade.Location = New System.Drawing.Point(8, 48)
        Me.lbl_Especialidade.Name = "lbl_Especialidade"
        Me.lbl_Especialidade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Especialidade.Size = New System.Drawing.Size(76, 13)
        Me.lbl_Especialidade.TabIndex = 2
        Me.lbl_Especialidade.Text = "Especialidade:"
        '
        'frm_Laudos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(667, 414)
        Me.Controls.Add(Me.txt_TEXLAU)
        Me.Controls.Add(Me.txt_TITLAU)
        Me.Controls.Add(Me.txt_CABLAU)
        Me.Controls.Add(Me.cbo_ESPECI)
        Me.Controls.Add(Me.fra_Movimentacao)
        Me.Controls.Add(Me.fra_Manutencao)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.lbl_Texto)
        Me.Controls.Add(Me.lbl_Titulo)
        Me.Controls.Add(Me.lbl_Especialidade)
        Me.Controls.Add(Me.lbl_Cabecalho)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.Name = "frm_Laudos"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro de Laudos/Rel.Médicos (Modelo)"
        Me.fra_Movimentacao.ResumeLayout(False)
        Me.fra_Manutencao.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
