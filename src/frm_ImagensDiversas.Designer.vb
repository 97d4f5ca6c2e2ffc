<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ImagensDiversas
#Region "Código gerado pelo Windows Form Designer "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'Chamada exigida pelo Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = RaltaZa.frmMDI_Sistema
		frmMDI_Sistema.Show
	End Sub
	'Descartar substituições de formulário para limpar a lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Exigido pelo Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txt_TITIMG As System.Windows.Forms.TextBox
    Public WithEvents cmd_Imagem As System.Windows.Forms.Button
    Public WithEvents txt_COMIMG As System.Windows.Forms.TextBox
    Public WithEvents cmd_Anterior As System.Windows.Forms.Button
    Public WithEvents cmd_Primeiro As System.Windows.Forms.Button
    Public WithEvents cmd_Proximo As System.Windows.Forms.Button
    Public WithEvents cmd_Ultimo As System.Windows.Forms.Button
    Public WithEvents fra_Movimentacao As System.Windows.Forms.GroupBox
    Public WithEvents cmd_Incluir As System.Windows.Forms.Button
    Public WithEvents cmd_Modificar As System.Windows.Forms.Button
    Public WithEvents cmd_Salvar As System.Windows.Forms.Button
    Public WithEvents cmd_Excluir As System.Windows.Forms.Button
    Public WithEvents cmd_Localizar As System.Windows.Forms.Button
    Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
    Public WithEvents fra_Manutencao As System.Windows.Forms.GroupBox
    Public WithEvents cmd_Fechar As System.Windows.Forms.Button
    Public WithEvents lbl_Titulo As System.Windows.Forms.Label
    Public WithEvents img_IMAGEM As System.Windows.Forms.PictureBox
    Public WithEvents lbl_Comentarios As System.Windows.Forms.Label
    Public WithEvents lbl_Imagem1 As System.Windows.Forms.Label
    Public WithEvents lbl_ImagemMsg As System.Windows.Forms.Label
    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.
    'Não o modifique com o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ImagensDiversas))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_TITIMG = New System.Windows.Forms.TextBox
        Me.cmd_Imagem = New System.Windows.Forms.Button
        Me.txt_COMIMG = New System.Windows.Forms.TextBox
        Me.fra_Movimentacao = New System.Windows.Forms.GroupBox
        Me.cmd_Anterior = New System.Windows.Forms.Button
        Me.cmd_Primeiro = New System.Windows.Forms.Button
        Me.cmd_Proximo = New System.Windows.Forms.Button
        Me.cmd_Ultimo = New System.Windows.Forms.Button
        Me.fra_Manutencao = New System.Windows.Forms.GroupBox
        Me.cmd_Incluir = New System.Windows.Forms.Button
        Me.cmd_Modificar = New System.Windows.Forms.Button
        Me.cmd_Salvar = New System.Windows.Forms.Button
        Me.cmd_Excluir = New System.Windows.Forms.Button
        Me.cmd_Localizar = New System.Windows.Forms.Button
        Me.cmd_Cancelar = New System.Windows.Forms.Button
        Me.cmd_Fechar = New System.Windows.Forms.Button
        Me.lbl_Titulo = New System.Windows.Forms.Label
        Me.img_IMAGEM = New System.Windows.Forms.PictureBox
        Me.lbl_Comentarios = New System.Windows.Forms.Label
        Me.lbl_Imagem1 = New System.Windows.Forms.Label
        Me.lbl_ImagemMsg = New System.Windows.Forms.Label
        Me.fra_Movimentacao.SuspendLayout()
        Me.fra_Manutencao.SuspendLayout()
        CType(Me.img_IMAGEM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_TITIMG
        '
        Me.txt_TITIMG.AcceptsReturn = True
        Me.txt_TITIMG.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TITIMG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TITIMG.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TITIMG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TITIMG.Location = New System.Drawing.Point(340, 24)
        Me.txt_TITIMG.MaxLength = 40
        Me.txt_TITIMG.Name = "txt_TITIMG"
        Me.txt_TITIMG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TITIMG.Size = New System.Drawing.Size(326, 21)
        Me.txt_TITIMG.TabIndex = 3
        Me.txt_TITIMG.Text = "TITIMG"
        '
        'cmd_Imagem
        '
        Me.cmd_Imagem.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Imagem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Imagem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Imagem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Imagem.Location = New System.Drawing.Point(340, 240)
        Me.cmd_Imagem.Name = "cmd_Imagem"
        Me.cmd_Imagem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Imagem.Size = New System.Drawing.Size(81, 22)
        Me.cmd_Imagem.TabIndex = 6
        Me.cmd_Imagem.Text = "&Imagem"
        Me.cmd_Imagem.UseVisualStyleBackColor = False
        '
        'txt_COMIMG
        '
        Me.txt_COMIMG.AcceptsReturn = True
        Me.txt_COMIMG.BackColor = System.Drawing.SystemColors.Window
        Me.txt_COMIMG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_COMIMG.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_COMIMG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_COMIMG.Location = New System.Drawing.Point(340, 72)
        Me.txt_COMIMG.MaxLength = 0
        Me.txt_COMIMG.Multiline = True
        Me.txt_COMIMG.Name = "txt_COMIMG"
        Me.txt_COMIMG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_COMIMG.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_COMIMG.Size = New System.Drawing.Size(325, 155)
        Me.txt_COMIMG.TabIndex = 5
        Me.txt_COMIMG.Text = "COMIMG" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'fra_Movimentacao
        '
        Me.fra_Movimentacao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
        Me.fra_Movimentacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Movimentacao.Location = New System.Drawing.Point(8, 276)
        Me.fra_Movimentacao.Name = "fra_Movimentacao"
        Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 73)
        Me.fra_Movimentacao.TabIndex = 7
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
        Me.cmd_Anterior.TabIndex = 8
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
        Me.cmd_Primeiro.TabIndex = 10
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
        Me.cmd_Proximo.TabIndex = 9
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
        Me.cmd_Ultimo.TabIndex = 11
        Me.cmd_Ultimo.Text = "Último"
        Me.cmd_Ultimo.UseVisualStyleBackColor = False
        '
        'fra_Manutencao
        '
        Me.fra_Manutencao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Manutencao.Controls.Add(Me.cmd_Incluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Modificar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Salvar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Excluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Localizar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Cancelar)
        Me.fra_Manutencao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Manutencao.Location = New System.Drawing.Point(144, 276)
        Me.fra_Manutencao.Name = "fra_Manutencao"
        Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Manutencao.Size = New System.Drawing.Size(197, 73)
        Me.fra_Manutencao.TabIndex = 12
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
        Me.cmd_Incluir.TabIndex = 13
        Me.cmd_Incluir.Text = "&Incluir"
        Me.cmd_Incluir.UseVisualStyleBackColor = False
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
        Me.cmd_Modificar.TabIndex = 14
        Me.cmd_Modificar.Text = "&Modificar"
        Me.cmd_Modificar.UseVisualStyleBackColor = False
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
        Me.cmd_Salvar.TabIndex = 15
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Salvar.UseVisualStyleBackColor = False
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
        Me.cmd_Excluir.TabIndex = 16
        Me.cmd_Excluir.Text = "&Excluir"
        Me.cmd_Excluir.UseVisualStyleBackColor = False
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
        Me.cmd_Localizar.TabIndex = 17
        Me.cmd_Localizar.Text = "&Localizar"
        Me.cmd_Localizar.UseVisualStyleBackColor = False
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
        Me.cmd_Cancelar.TabIndex = 18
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
        Me.cmd_Fechar.Location = New System.Drawing.Point(560, 300)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(73, 31)
        Me.cmd_Fechar.TabIndex = 19
        Me.cmd_Fechar.Text = "&Fechar"
        Me.cmd_Fechar.UseVisualStyleBackColor = False
        '
        'lbl_Titulo
        '
        Me.lbl_Titulo.AutoSize = True
        Me.lbl_Titulo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Titulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Titulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Titulo.Location = New System.Drawing.Point(340, 9)
        Me.lbl_Titulo.Name = "lbl_Titulo"
        Me.lbl_Titulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Titulo.Size = New System.Drawing.Size(108, 13)
        Me.lbl_Titulo.TabIndex = 2
        Me.lbl_Titulo.Text = "Título (Identificação):"
        '
        'img_IMAGEM
        '
        Me.img_IMAGEM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_IMAGEM.Location = New System.Drawing.Point(8, 24)
        Me.img_IMAGEM.Name = "img_IMAGEM"
        Me.img_IMAGEM.Size = New System.Drawing.Size(320, 240)
        Me.img_IMAGEM.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_IMAGEM.TabIndex = 20
        Me.img_IMAGEM.TabStop = False
        Me.img_IMAGEM.Tag = "5"
        '
        'lbl_Comentarios
        '
        Me.lbl_Comentarios.AutoSize = True
        Me.lbl_Comentarios.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Comentarios.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Comentarios.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Comentarios.Location = New System.Drawing.Point(340, 57)
        Me.lbl_Comentarios.Name = "lbl_Comentarios"
        Me.lbl_Comentarios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Comentarios.Size = New System.Drawing.Size(68, 13)
        Me.lbl_Comentarios.TabIndex = 4
        Me.lbl_Comentarios.Text = "Comentários:"
        '
        'lbl_Imagem1
        '
        Me.lbl_Imagem1.AutoSize = True
        Me.lbl_Imagem1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Imagem1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Imagem1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Imagem1.Location = New System.Drawing.Point(12, 9)
        Me.lbl_Imagem1.Name = "lbl_Imagem1"
        Me.lbl_Imagem1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Imagem1.Size = New System.Drawing.Size(47, 13)
        Me.lbl_Imagem1.TabIndex = 0
        Me.lbl_Imagem1.Text = "Imagem:"
        '
        'lbl_ImagemMsg
        '
        Me.lbl_ImagemMsg.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ImagemMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ImagemMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ImagemMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_ImagemMsg.Location = New System.Drawing.Point(99, 89)
        Me.lbl_ImagemMsg.Name = "lbl_ImagemMsg"
        Me.lbl_ImagemMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ImagemMsg.Size = New System.Drawing.Size(135, 108)
        Me.lbl_ImagemMsg.TabIndex = 1
        Me.lbl_ImagemMsg.Text = "Para inserir imagem diversa, clique no botão ao lado  ""Imagem"""
        Me.lbl_ImagemMsg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_ImagemMsg.Visible = False
        '
        'frm_ImagensDiversas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(673, 359)
        Me.Controls.Add(Me.txt_TITIMG)
        Me.Controls.Add(Me.cmd_Imagem)
        Me.Controls.Add(Me.txt_COMIMG)
        Me.Controls.Add(Me.fra_Movimentacao)
        Me.Controls.Add(Me.fra_Manutencao)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.lbl_Titulo)
        Me.Controls.Add(Me.lbl_Comentarios)
        Me.Controls.Add(Me.lbl_Imagem1)
        Me.Controls.Add(Me.lbl_ImagemMsg)
        Me.Controls.Add(Me.img_IMAGEM)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.Name = "frm_ImagensDiversas"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro de Imagens"
        Me.fra_Movimentacao.ResumeLayout(False)
        Me.fra_Manutencao.ResumeLayout(False)
        CType(Me.img_IMAGEM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
