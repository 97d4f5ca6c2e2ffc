<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CopiaBD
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
	Public WithEvents fra_MsgAndamento As System.Windows.Forms.GroupBox
	Public WithEvents lbl_CopiarEm As System.Windows.Forms.Label
	Public WithEvents fra_DriveDiretorio As System.Windows.Forms.GroupBox
	Public WithEvents chk_Imagens As System.Windows.Forms.CheckBox
	Public WithEvents chk_Fotos As System.Windows.Forms.CheckBox
	Public WithEvents fra_FotosImagens As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_Copiar As System.Windows.Forms.Button
	Public WithEvents lbl_MsgEspaco As System.Windows.Forms.Label
	Public WithEvents fra_MsgEspaco As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CopiaBD))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fra_MsgAndamento = New System.Windows.Forms.GroupBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.pba__BarraProgressoBD = New System.Windows.Forms.ProgressBar
		Me.Label2 = New System.Windows.Forms.Label
		Me.pba__BarraProgressoFotos = New System.Windows.Forms.ProgressBar
		Me.Label1 = New System.Windows.Forms.Label
		Me.pba__BarraProgressoImagens = New System.Windows.Forms.ProgressBar
		Me.fra_DriveDiretorio = New System.Windows.Forms.GroupBox
		Me.cmd_Diretorio = New System.Windows.Forms.Button
		Me.cmd_SobeDiretorio = New System.Windows.Forms.Button
		Me.ComboDrive = New System.Windows.Forms.ComboBox
		Me.FileListImagens = New System.Windows.Forms.ListBox
		Me.FileListFotos = New System.Windows.Forms.ListBox
		Me.lbl_CopiarEm = New System.Windows.Forms.Label
		Me.fra_FotosImagens = New System.Windows.Forms.GroupBox
		Me.chk_Imagens = New System.Windows.Forms.CheckBox
		Me.chk_Fotos = New System.Windows.Forms.CheckBox
		Me.cmd_Cancelar = New System.Windows.Forms.Button
		Me.cmd_Copiar = New System.Windows.Forms.Button
		Me.fra_MsgEspaco = New System.Windows.Forms.GroupBox
		Me.lbl_MsgEspaco = New System.Windows.Forms.Label
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
		Me.fra_MsgAndamento.SuspendLayout()
		Me.fra_DriveDiretorio.SuspendLayout()
		Me.fra_FotosImagens.SuspendLayout()
		Me.fra_MsgEspaco.SuspendLayout()
		Me.SuspendLayout()
		Me.fra_MsgAndamento.BackColor = System.Drawing.SystemColors.Control
		Me.fra_MsgAndamento.Controls.Add(Me.Label3)
		Me.fra_MsgAndamento.Controls.Add(Me.pba__BarraProgressoBD)
		Me.fra_MsgAndamento.Controls.Add(Me.Label2)
		Me.fra_MsgAndamento.Controls.Add(Me.pba__BarraProgressoFotos)
		Me.fra_MsgAndamento.Controls.Add(Me.Label1)
		Me.fra_MsgAndamento.Controls.Add(Me.pba__BarraProgressoImagens)
		Me.fra_MsgAndamento.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_MsgAndamento.Location = New System.Drawing.Point(8, 288)
		Me.fra_MsgAndamento.Name = "fra_MsgAndamento"
		Me.fra_MsgAndamento.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_MsgAndamento.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_MsgAndamento.Size = New System.Drawing.Size(353, 105)
		Me.fra_MsgAndamento.TabIndex = 11
		Me.fra_MsgAndamento.TabStop = False
		Me.fra_MsgAndamento.Text = " Andamento da Cópia "
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(14, 74)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(50, 13)
		Me.Label3.TabIndex = 16
		Me.Label3.Text = "Imagens:"
		Me.pba__BarraProgressoBD.Location = New System.Drawing.Point(116, 29)
		Me.pba__BarraProgressoBD.Name = "pba__BarraProgressoBD"
		Me.pba__BarraProgressoBD.Size = New System.Drawing.Size(217, 15)
		Me.pba__BarraProgressoBD.TabIndex = 13
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(14, 51)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(36, 13)
		Me.Label2.TabIndex = 14
		Me.Label2.Text = "Fotos:"
		Me.pba__BarraProgressoFotos.Location = New System.Drawing.Point(68, 51)
		Me.pba__BarraProgressoFotos.Name = "pba__BarraProgressoFotos"
		Me.pba__BarraProgressoFotos.Size = New System.Drawing.Size(265, 15)
		Me.pba__BarraProgressoFotos.TabIndex = 15
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(14, 29)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(90, 13)
		Me.Label1.TabIndex = 12
		Me.Label1.Text = "Banco de Dados:"
		Me.pba__BarraProgressoImagens.Location = New System.Drawing.Point(68, 74)
		Me.pba__BarraProgressoImagens.Name = "pba__BarraProgressoImagens"
		Me.pba__BarraProgressoImagens.Size = New System.Drawing.Size(265, 15)
		Me.pba__BarraProgressoImagens.TabIndex = 17
		Me.fra_DriveDiretorio.BackColor = System.Drawing.SystemColors.Control
		Me.fra_DriveDiretorio.Controls.Add(Me.cmd_Diretorio)
		Me.fra_DriveDiretorio.Controls.Add(Me.cmd_SobeDiretorio)
		Me.fra_DriveDiretorio.Controls.Add(Me.ComboDrive)
		Me.fra_DriveDiretorio.Controls.Add(Me.FileListImagens)
		Me.fra_DriveDiretorio.Controls.Add(Me.FileListFotos)
		Me.fra_DriveDiretorio.Controls.Add(Me.lbl_CopiarEm)
		Me.fra_DriveDiretorio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_DriveDiretorio.Location = New System.Drawing.Point(8, 0)
		Me.fra_DriveDiretorio.Name = "fra_DriveDiretorio"
		Me.fra_DriveDiretorio.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_DriveDiretorio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_DriveDiretorio.Size = New System.Drawing.Size(353, 176)
		Me.fra_DriveDiretorio.TabIndex = 0
		Me.fra_DriveDiretorio.TabStop = False
		Me.cmd_Diretorio.Image = My.Resources.Resources.FIND
		Me.cmd_Diretorio.Location = New System.Drawing.Point(308, 20)
		Me.cmd_Diretorio.Name = "cmd_Diretorio"
		Me.cmd_Diretorio.Size = New System.Drawing.Size(25, 25)
		Me.cmd_Diretorio.TabIndex = 4
		Me.cmd_Diretorio.UseVisualStyleBackColor = True
		Me.cmd_SobeDiretorio.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_SobeDiretorio.Image = CType(resources.GetObject("cmd_SobeDiretorio.Image"), System.Drawing.Image)
		Me.cmd_SobeDiretorio.Location = New System.Drawing.Point(278, 20)
		Me.cmd_SobeDiretorio.Name = "cmd_SobeDiretorio"
		Me.cmd_SobeDiretorio.Size = New System.Drawing.Size(25, 25)
		Me.cmd_SobeDiretorio.TabIndex = 3
		Me.cmd_SobeDiretorio.UseVisualStyleBackColor = False
		Me.ComboDrive.FormattingEnabled = True
		Me.ComboDrive.Location = New System.Drawing.Point(76, 22)
		Me.ComboDrive.Name = "ComboDrive"
		Me.ComboDrive.Size = New System.Drawing.Size(197, 21)
		Me.ComboDrive.TabIndex = 2
		Me.FileListImagens.FormattingEnabled = True
		Me.FileListImagens.Location = New System.Drawing.Point(217, 107)
		Me.FileListImagens.Name = "FileListImagens"
		Me.FileListImagens.Size = New System.Drawing.Size(94, 43)
		Me.FileListImagens.TabIndex = 6
		Me.FileListImagens.Visible = False
		Me.FileListFotos.FormattingEnabled = True
		Me.FileListFotos.Location = New System.Drawing.Point(217, 58)
		Me.FileListFotos.Name = "FileListFotos"
		Me.FileListFotos.Size = New System.Drawing.Size(94, 43)
		Me.FileListFotos.TabIndex = 5
		Me.FileListFotos.Visible = False
		Me.lbl_CopiarEm.AutoSize = True
		Me.lbl_CopiarEm.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_CopiarEm.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_CopiarEm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_CopiarEm.Location = New System.Drawing.Point(16, 25)
		Me.lbl_CopiarEm.Name = "lbl_CopiarEm"
		Me.lbl_CopiarEm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_CopiarEm.Size = New System.Drawing.Size(57, 13)
		Me.lbl_CopiarEm.TabIndex = 1
		Me.lbl_CopiarEm.Text = "Copiar em:"
		Me.fra_FotosImagens.BackColor = System.Drawing.SystemColors.Control
		Me.fra_FotosImagens.Controls.Add(Me.chk_Imagens)
		Me.fra_FotosImagens.Controls.Add(Me.chk_Fotos)
		Me.fra_FotosImagens.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_FotosImagens.Location = New System.Drawing.Point(8, 175)
		Me.fra_FotosImagens.Name = "fra_FotosImagens"
		Me.fra_FotosImagens.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_FotosImagens.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_FotosImagens.Size = New System.Drawing.Size(353, 57)
		Me.fra_FotosImagens.TabIndex = 7
		Me.fra_FotosImagens.TabStop = False
		Me.chk_Imagens.AutoSize = True
		Me.chk_Imagens.BackColor = System.Drawing.SystemColors.Control
		Me.chk_Imagens.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_Imagens.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_Imagens.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_Imagens.Location = New System.Drawing.Point(184, 21)
		Me.chk_Imagens.Name = "chk_Imagens"
		Me.chk_Imagens.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_Imagens.Size = New System.Drawing.Size(113, 19)
		Me.chk_Imagens.TabIndex = 9
		Me.chk_Imagens.Text = "Incluir Imagens"
		Me.chk_Imagens.UseVisualStyleBackColor = False
		Me.chk_Fotos.AutoSize = True
		Me.chk_Fotos.BackColor = System.Drawing.SystemColors.Control
		Me.chk_Fotos.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_Fotos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_Fotos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_Fotos.Location = New System.Drawing.Point(64, 21)
		Me.chk_Fotos.Name = "chk_Fotos"
		Me.chk_Fotos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_Fotos.Size = New System.Drawing.Size(95, 19)
		Me.chk_Fotos.TabIndex = 8
		Me.chk_Fotos.Text = "Incluir Fotos"
		Me.chk_Fotos.UseVisualStyleBackColor = False
		Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Cancelar.Location = New System.Drawing.Point(200, 405)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Cancelar.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Cancelar.TabIndex = 19
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.cmd_Cancelar.UseVisualStyleBackColor = False
		Me.cmd_Copiar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Copiar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Copiar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Copiar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Copiar.Location = New System.Drawing.Point(96, 406)
		Me.cmd_Copiar.Name = "cmd_Copiar"
		Me.cmd_Copiar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Copiar.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Copiar.TabIndex = 18
		Me.cmd_Copiar.Text = "C&opiar"
		Me.cmd_Copiar.UseVisualStyleBackColor = False
		Me.fra_MsgEspaco.BackColor = System.Drawing.SystemColors.Control
		Me.fra_MsgEspaco.Controls.Add(Me.lbl_MsgEspaco)
		Me.fra_MsgEspaco.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_MsgEspaco.Location = New System.Drawing.Point(8, 231)
		Me.fra_MsgEspaco.Name = "fra_MsgEspaco"
		Me.fra_MsgEspaco.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_MsgEspaco.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_MsgEspaco.Size = New System.Drawing.Size(353, 57)
		Me.fra_MsgEspaco.TabIndex = 11
		Me.fra_MsgEspaco.TabStop = False
		Me.lbl_MsgEspaco.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_MsgEspaco.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_MsgEspaco.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_MsgEspaco.Location = New System.Drawing.Point(8, 11)
		Me.lbl_MsgEspaco.Name = "lbl_MsgEspaco"
		Me.lbl_MsgEspaco.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_MsgEspaco.Size = New System.Drawing.Size(337, 41)
		Me.lbl_MsgEspaco.TabIndex = 10
		Me.lbl_MsgEspaco.Text = "Mensagem de Espaço"
		Me.lbl_MsgEspaco.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		Me.ImageList1.Images.SetKeyName(0, "")
		Me.ImageList1.Images.SetKeyName(1, "")
		Me.ImageList1.Images.SetKeyName(2, "")
		Me.ImageList1.Images.SetKeyName(3, "")
		Me.ImageList1.Images.SetKeyName(4, "")
		Me.ImageList1.Images.SetKeyName(5, "")
		Me.ImageList1.Images.SetKeyName(6, "")
		Me.AcceptButton = Me.cmd_Copiar
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmd_Cancelar
		Me.ClientSize = New System.Drawing.Size(368, 439)
		Me.Controls.Add(Me.fra_MsgAndamento)
		Me.Controls.Add(Me.fra_DriveDiretorio)
		Me.Controls.Add(Me.fra_FotosImagens)
		Me.Controls.Add(Me.cmd_Cancelar)
		Me.Controls.Add(Me.cmd_Copiar)
		Me.Controls.Add(Me.fra_MsgEspaco)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frm_CopiaBD"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Copia Banco de Dados"
		Me.fra_MsgAndamento.ResumeLayout(False)
		Me.fra_MsgAndamento.PerformLayout()
		Me.fra_DriveDiretorio.ResumeLayout(False)
		Me.fra_DriveDiretorio.PerformLayout()
		Me.fra_FotosImagens.ResumeLayout(False)
		Me.fra_FotosImagens.PerformLayout()
		Me.fra_MsgEspaco.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pba__BarraProgressoBD As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pba__BarraProgressoFotos As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pba__BarraProgressoImagens As System.Windows.Forms.ProgressBar
    Friend WithEvents FileListFotos As System.Windows.Forms.ListBox
    Friend WithEvents FileListImagens As System.Windows.Forms.ListBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmd_SobeDiretorio As System.Windows.Forms.Button
    Friend WithEvents ComboDrive As System.Windows.Forms.ComboBox
    Friend WithEvents cmd_Diretorio As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents DirListBox As DirListBox.clsDirListBox
End Class
