<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_VisualizaImagens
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
	Public WithEvents mnu_copiar As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnu_imprimir As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnu_Tamanho_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnu_Tamanho_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnu_Tamanho_2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnu_Tamanho_3 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnu_Tamanho_4 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnu_Tamanho_5 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnu_Tamanho_6 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnu_Tamanho_7 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnu_Tamanho_8 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnu_Tamanho_9 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnu_Tamanho_10 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnu_Tamanho As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnu_fechar As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents img_Imagem As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnu_copiar = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_imprimir = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_Tamanho = New System.Windows.Forms.ToolStripMenuItem
        Me._mnu_Tamanho_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnu_Tamanho_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnu_Tamanho_2 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnu_Tamanho_3 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnu_Tamanho_4 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnu_Tamanho_5 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnu_Tamanho_6 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnu_Tamanho_7 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnu_Tamanho_8 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnu_Tamanho_9 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnu_Tamanho_10 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_fechar = New System.Windows.Forms.ToolStripMenuItem
        Me.img_Imagem = New System.Windows.Forms.PictureBox
        Me.img_ImagemTMP = New System.Windows.Forms.PictureBox
        Me.MainMenu1.SuspendLayout()
        CType(Me.img_Imagem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_ImagemTMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_copiar, Me.mnu_imprimir, Me.mnu_Tamanho, Me.mnu_fechar})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(307, 24)
        Me.MainMenu1.TabIndex = 1
        '
        'mnu_copiar
        '
        Me.mnu_copiar.Name = "mnu_copiar"
        Me.mnu_copiar.Size = New System.Drawing.Size(53, 20)
        Me.mnu_copiar.Text = "&Copiar"
        '
        'mnu_imprimir
        '
        Me.mnu_imprimir.Name = "mnu_imprimir"
        Me.mnu_imprimir.Size = New System.Drawing.Size(61, 20)
        Me.mnu_imprimir.Text = "&Imprimir"
        '
        'mnu_Tamanho
        '
        Me.mnu_Tamanho.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnu_Tamanho_0, Me._mnu_Tamanho_1, Me._mnu_Tamanho_2, Me._mnu_Tamanho_3, Me._mnu_Tamanho_4, Me._mnu_Tamanho_5, Me._mnu_Tamanho_6, Me._mnu_Tamanho_7, Me._mnu_Tamanho_8, Me._mnu_Tamanho_9, Me._mnu_Tamanho_10})
        Me.mnu_Tamanho.Name = "mnu_Tamanho"
        Me.mnu_Tamanho.Size = New System.Drawing.Size(66, 20)
        Me.mnu_Tamanho.Text = "&Tamanho"
        '
        '_mnu_Tamanho_0
        '
        Me._mnu_Tamanho_0.Name = "_mnu_Tamanho_0"
        Me._mnu_Tamanho_0.Size = New System.Drawing.Size(180, 22)
        Me._mnu_Tamanho_0.Text = "150%"
        '
        '_mnu_Tamanho_1
        '
        Me._mnu_Tamanho_1.Name = "_mnu_Tamanho_1"
        Me._mnu_Tamanho_1.Size = New System.Drawing.Size(180, 22)
        Me._mnu_Tamanho_1.Text = "140%"
        '
        '_mnu_Tamanho_2
        '
        Me._mnu_Tamanho_2.Name = "_mnu_Tamanho_2"
        Me._mnu_Tamanho_2.Size = New System.Drawing.Size(180, 22)
        Me._mnu_Tamanho_2.Text = "130%"
        '
        '_mnu_Tamanho_3
        '
        Me._mnu_Tamanho_3.Name = "_mnu_Tamanho_3"
        Me._mnu_Tamanho_3.Size = New System.Drawing.Size(180, 22)
        Me._mnu_Tamanho_3.Text = "120%"
        '
        '_mnu_Tamanho_4
        '
        Me._mnu_Tamanho_4.Name = "_mnu_Tamanho_4"
        Me._mnu_Tamanho_4.Size = New System.Drawing.Size(180, 22)
        Me._mnu_Tamanho_4.Text = "110%"
        '
        '_mnu_Tamanho_5
        '
        Me._mnu_Tamanho_5.Name = "_mnu_Tamanho_5"
        Me._mnu_Tamanho_5.Size = New System.Drawing.Size(180, 22)
        Me._mnu_Tamanho_5.Text = "100 %"
        '
        '_mnu_Tamanho_6
        '
        Me._mnu_Tamanho_6.Name = "_mnu_Tamanho_6"
        Me._mnu_Tamanho_6.Size = New System.Drawing.Size(180, 22)
        Me._mnu_Tamanho_6.Text = "90%"
        '
        '_mnu_Tamanho_7
        '
        Me._mnu_Tamanho_7.Name = "_mnu_Tamanho_7"
        Me._mnu_Tamanho_7.Size = New System.Drawing.Size(180, 22)
        Me._mnu_Tamanho_7.Text = "80%"
        '
        '_mnu_Tamanho_8
        '
        Me._mnu_Tamanho_8.Name = "_mnu_Tamanho_8"
        Me._mnu_Tamanho_8.Size = New System.Drawing.Size(180, 22)
        Me._mnu_Tamanho_8.Text = "70%"
        '
        '_mnu_Tamanho_9
        '
        Me._mnu_Tamanho_9.Name = "_mnu_Tamanho_9"
        Me._mnu_Tamanho_9.Size = New System.Drawing.Size(180, 22)
        Me._mnu_Tamanho_9.Text = "60%"
        '
        '_mnu_Tamanho_10
        '
        Me._mnu_Tamanho_10.Name = "_mnu_Tamanho_10"
        Me._mnu_Tamanho_10.Size = New System.Drawing.Size(180, 22)
        Me._mnu_Tamanho_10.Text = "50%"
        '
        'mnu_fechar
        '
        Me.mnu_fechar.Name = "mnu_fechar"
        Me.mnu_fechar.Size = New System.Drawing.Size(53, 20)
        Me.mnu_fechar.Text = "&Fechar"
        '
        'img_Imagem
        '
        Me.img_Imagem.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_Imagem.Location = New System.Drawing.Point(4, 31)
        Me.img_Imagem.Name = "img_Imagem"
        Me.img_Imagem.Size = New System.Drawing.Size(90, 120)
        Me.img_Imagem.TabIndex = 0
        Me.img_Imagem.TabStop = False
        '
        'img_ImagemTMP
        '
        Me.img_ImagemTMP.Location = New System.Drawing.Point(112, 31)
        Me.img_ImagemTMP.Name = "img_ImagemTMP"
        Me.img_ImagemTMP.Size = New System.Drawing.Size(100, 50)
        Me.img_ImagemTMP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.img_ImagemTMP.TabIndex = 2
        Me.img_ImagemTMP.TabStop = False
        Me.img_ImagemTMP.Visible = False
        '
        'frm_VisualizaImagens
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(307, 270)
        Me.Controls.Add(Me.img_ImagemTMP)
        Me.Controls.Add(Me.img_Imagem)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(148, 165)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_VisualizaImagens"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visualização em Tamanho Real"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.img_Imagem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_ImagemTMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
	Friend WithEvents img_ImagemTMP As System.Windows.Forms.PictureBox
#End Region
End Class
