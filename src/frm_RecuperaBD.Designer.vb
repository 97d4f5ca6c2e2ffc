<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_RecuperaBD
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
	Public WithEvents lbl_RecuperarDe As System.Windows.Forms.Label
	Public WithEvents fra_DriveDiretorio As System.Windows.Forms.GroupBox
	Public WithEvents chk_Fotos As System.Windows.Forms.CheckBox
	Public WithEvents chk_Imagens As System.Windows.Forms.CheckBox
	Public WithEvents fra_FotosImagens As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Recuperar As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_RecuperaBD))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fra_DriveDiretorio = New System.Windows.Forms.GroupBox()
        Me.cmd_Diretorio = New System.Windows.Forms.Button()
        Me.cmd_SobeDiretorio = New System.Windows.Forms.Button()
        Me.ComboDrive = New System.Windows.Forms.ComboBox()
        Me.FileListMDB = New System.Windows.Forms.ListBox()
        Me.FileListImagens = New System.Windows.Forms.ListBox()
        Me.FileListFotos = New System.Windows.Forms.ListBox()
        Me.lbl_RecuperarDe = New System.Windows.Forms.Label()
        Me.fra_FotosImagens = New System.Windows.Forms.GroupBox()
        Me.chk_Fotos = New System.Windows.Forms.CheckBox()
        Me.chk_Imagens = New System.Windows.Forms.CheckBox()
        Me.cmd_Recuperar = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.fra_DriveDiretorio.SuspendLayout()
        Me.fra_FotosImagens.SuspendLayout()
        Me.SuspendLayout()
        '
        'fra_DriveDiretorio
        '
        Me.fra_DriveDiretorio.BackColor = System.Drawing.SystemColors.Control
        Me.fra_DriveDiretorio.Controls.Add(Me.cmd_Diretorio)
        Me.fra_DriveDiretorio.Controls.Add(Me.cmd_SobeDiretorio)
        Me.fra_DriveDiretorio.Controls.Add(Me.ComboDrive)
        Me.fra_DriveDiretorio.Controls.Add(Me.FileListMDB)
        Me.fra_DriveDiretorio.Controls.Add(Me.FileListImagens)
        Me.fra_DriveDiretorio.Controls.Add(Me.FileListFotos)
        Me.fra_DriveDiretorio.Controls.Add(Me.lbl_RecuperarDe)
        Me.fra_DriveDiretorio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_DriveDiretorio.Location = New System.Drawing.Point(8, 0)
        Me.fra_DriveDiretorio.Name = "fra_DriveDiretorio"
        Me.fra_DriveDiretorio.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_DriveDiretorio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_DriveDiretorio.Size = New System.Drawing.Size(348, 219)
        Me.fra_DriveDiretorio.TabIndex = 0
        Me.fra_DriveDiretorio.TabStop = False
        '
        'cmd_Diretorio
        '
        Me.cmd_Diretorio.Image = My.Resources.Resources.FIND
        Me.cmd_Diretorio.Location = New System.Drawing.Point(310, 20)
        Me.cmd_Diretorio.Name = "cmd_Diretorio"
        Me.cmd_Diretorio.Size = New System.Drawing.Size(25, 25)
        Me.cmd_Diretorio.TabIndex = 4
        Me.cmd_Diretorio.UseVisualStyleBackColor = True
        '
        'cmd_SobeDiretorio
        '
        Me.cmd_SobeDiretorio.Image = CType(resources.GetObject("cmd_SobeDiretorio.Image"), System.Drawing.Image)
        Me.cmd_SobeDiretorio.Location = New System.Drawing.Point(280, 20)
        Me.cmd_SobeDiretorio.Name = "cmd_SobeDiretorio"
        Me.cmd_SobeDiretorio.Size = New System.Drawing.Size(25, 25)
        Me.cmd_SobeDiretorio.TabIndex = 3
        Me.cmd_SobeDiretorio.UseVisualStyleBackColor = True
        '
        'ComboDrive
        '
        Me.ComboDrive.FormattingEnabled = True
        Me.ComboDrive.Location = New System.Drawing.Point(94, 22)
        Me.ComboDrive.Name = "ComboDrive"
        Me.ComboDrive.Size = New System.Drawing.Size(181, 21)
        Me.ComboDrive.TabIndex = 2
        '
        'FileListMDB
        '
        Me.FileListMDB.FormattingEnabled = True
        Me.FileListMDB.Location = New System.Drawing.Point(144, 106)
        Me.FileListMDB.Name = "FileListMDB"
        Me.FileListMDB.Size = New System.Drawing.Size(94, 17)
        Me.FileListMDB.TabIndex = 17
        Me.FileListMDB.Visible = False
        '
        'FileListImagens
        '
        Me.FileListImagens.FormattingEnabled = True
        Me.FileListImagens.Location = New System.Drawing.Point(144, 83)
        Me.FileListImagens.Name = "FileListImagens"
        Me.FileListImagens.Size = New System.Drawing.Size(94, 17)
        Me.FileListImagens.TabIndex = 17
        Me.FileListImagens.Visible = False
        '
        'FileListFotos
        '
        Me.FileListFotos.FormattingEnabled = True
        Me.FileListFotos.Location = New System.Drawing.Point(144, 60)
        Me.FileListFotos.Name = "FileListFotos"
        Me.FileListFotos.Size = New System.Drawing.Size(94, 17)
        Me.FileListFotos.TabIndex = 16
        Me.FileListFotos.Visible = False
        '
        'lbl_RecuperarDe
        '
        Me.lbl_RecuperarDe.AutoSize = True
        Me.lbl_RecuperarDe.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_RecuperarDe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_RecuperarDe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_RecuperarDe.Location = New System.Drawing.Point(16, 25)
        Me.lbl_RecuperarDe.Name = "lbl_RecuperarDe"
        Me.lbl_RecuperarDe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_RecuperarDe.Size = New System.Drawing.Size(75, 13)
        Me.lbl_RecuperarDe.TabIndex = 1
        Me.lbl_RecuperarDe.Text = "Recuperar de:"
        '
        'fra_FotosImagens
        '
        Me.fra_FotosImagens.BackColor = System.Drawing.SystemColors.Control
        Me.fra_FotosImagens.Controls.Add(Me.chk_Fotos)
        Me.fra_FotosImagens.Controls.Add(Me.chk_Imagens)
        Me.fra_FotosImagens.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_FotosImagens.Location = New System.Drawing.Point(8, 225)
        Me.fra_FotosImagens.Name = "fra_FotosImagens"
        Me.fra_FotosImagens.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_FotosImagens.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_FotosImagens.Size = New System.Drawing.Size(348, 57)
        Me.fra_FotosImagens.TabIndex = 5
        Me.fra_FotosImagens.TabStop = False
        '
        'chk_Fotos
        '
        Me.chk_Fotos.AutoSize = True
        Me.chk_Fotos.BackColor = System.Drawing.SystemColors.Control
        Me.chk_Fotos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Fotos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Fotos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_Fotos.Location = New System.Drawing.Point(71, 21)
        Me.chk_Fotos.Name = "chk_Fotos"
        Me.chk_Fotos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Fotos.Size = New System.Drawing.Size(95, 19)
        Me.chk_Fotos.TabIndex = 6
        Me.chk_Fotos.Text = "Incluir Fotos"
        Me.chk_Fotos.UseVisualStyleBackColor = False
        '
        'chk_Imagens
        '
        Me.chk_Imagens.AutoSize = True
        Me.chk_Imagens.BackColor = System.Drawing.SystemColors.Control
        Me.chk_Imagens.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Imagens.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Imagens.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_Imagens.Location = New System.Drawing.Point(183, 21)
        Me.chk_Imagens.Name = "chk_Imagens"
        Me.chk_Imagens.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Imagens.Size = New System.Drawing.Size(113, 19)
        Me.chk_Imagens.TabIndex = 7
        Me.chk_Imagens.Text = "Incluir Imagens"
        Me.chk_Imagens.UseVisualStyleBackColor = False
        '
        'cmd_Recuperar
        '
        Me.cmd_Recuperar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Recuperar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Recuperar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Recuperar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Recuperar.Location = New System.Drawing.Point(102, 295)
        Me.cmd_Recuperar.Name = "cmd_Recuperar"
        Me.cmd_Recuperar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Recuperar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Recuperar.TabIndex = 8
        Me.cmd_Recuperar.Text = "&Recuperar"
        Me.cmd_Recuperar.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(198, 295)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Cancelar.TabIndex = 9
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        '
        'frm_RecuperaBD
        '
        Me.AcceptButton = Me.cmd_Recuperar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(368, 329)
        Me.Controls.Add(Me.fra_DriveDiretorio)
        Me.Controls.Add(Me.fra_FotosImagens)
        Me.Controls.Add(Me.cmd_Recuperar)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_RecuperaBD"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Recupera Banco de Dados"
        Me.fra_DriveDiretorio.ResumeLayout(False)
        Me.fra_DriveDiretorio.PerformLayout()
        Me.fra_FotosImagens.ResumeLayout(False)
        Me.fra_FotosImagens.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FileListImagens As System.Windows.Forms.ListBox
    Friend WithEvents FileListFotos As System.Windows.Forms.ListBox
    Friend WithEvents FileListMDB As System.Windows.Forms.ListBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmd_SobeDiretorio As System.Windows.Forms.Button
    Friend WithEvents ComboDrive As System.Windows.Forms.ComboBox
    Friend WithEvents cmd_Diretorio As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
#End Region
End Class
