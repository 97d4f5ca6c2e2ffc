<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Logotipo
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
    Public WithEvents lbl_Foto As System.Windows.Forms.Label
    Public WithEvents lbl_Examinar As System.Windows.Forms.Label
    Public WithEvents fra_Examinar As System.Windows.Forms.GroupBox
    Public WithEvents img_Logo As System.Windows.Forms.PictureBox
    Public WithEvents lbl_Obs As System.Windows.Forms.Label
    Public WithEvents frm_Visualizacao As System.Windows.Forms.GroupBox
    Public WithEvents cmd_Seleciona As System.Windows.Forms.Button
    Public WithEvents cmd_Limpa As System.Windows.Forms.Button
    Public WithEvents cmd_Cancela As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Logotipo))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fra_Examinar = New System.Windows.Forms.GroupBox()
        Me.cmd_SobeDiretorio = New System.Windows.Forms.Button()
        Me.ComboDrive = New System.Windows.Forms.ComboBox()
        Me.FileList = New System.Windows.Forms.ListBox()
        Me.lbl_Foto = New System.Windows.Forms.Label()
        Me.lbl_Examinar = New System.Windows.Forms.Label()
        Me.frm_Visualizacao = New System.Windows.Forms.GroupBox()
        Me.lbl_Obs = New System.Windows.Forms.Label()
        Me.img_Logo = New System.Windows.Forms.PictureBox()
        Me.cmd_Seleciona = New System.Windows.Forms.Button()
        Me.cmd_Limpa = New System.Windows.Forms.Button()
        Me.cmd_Cancela = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.fra_Examinar.SuspendLayout()
        Me.frm_Visualizacao.SuspendLayout()
        CType(Me.img_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fra_Examinar
        '
        Me.fra_Examinar.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Examinar.Controls.Add(Me.cmd_SobeDiretorio)
        Me.fra_Examinar.Controls.Add(Me.ComboDrive)
        Me.fra_Examinar.Controls.Add(Me.FileList)
        Me.fra_Examinar.Controls.Add(Me.lbl_Foto)
        Me.fra_Examinar.Controls.Add(Me.lbl_Examinar)
        Me.fra_Examinar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Examinar.Location = New System.Drawing.Point(8, 3)
        Me.fra_Examinar.Name = "fra_Examinar"
        Me.fra_Examinar.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Examinar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Examinar.Size = New System.Drawing.Size(396, 268)
        Me.fra_Examinar.TabIndex = 0
        Me.fra_Examinar.TabStop = False
        '
        'cmd_SobeDiretorio
        '
        Me.cmd_SobeDiretorio.Image = CType(resources.GetObject("cmd_SobeDiretorio.Image"), System.Drawing.Image)
        Me.cmd_SobeDiretorio.Location = New System.Drawing.Point(221, 27)
        Me.cmd_SobeDiretorio.Name = "cmd_SobeDiretorio"
        Me.cmd_SobeDiretorio.Size = New System.Drawing.Size(23, 23)
        Me.cmd_SobeDiretorio.TabIndex = 8
        Me.cmd_SobeDiretorio.UseVisualStyleBackColor = True
        '
        'ComboDrive
        '
        Me.ComboDrive.FormattingEnabled = True
        Me.ComboDrive.Location = New System.Drawing.Point(10, 28)
        Me.ComboDrive.Name = "ComboDrive"
        Me.ComboDrive.Size = New System.Drawing.Size(204, 21)
        Me.ComboDrive.TabIndex = 8
        '
        'FileList
        '
        Me.FileList.FormattingEnabled = True
        Me.FileList.Location = New System.Drawing.Point(254, 28)
        Me.FileList.Name = "FileList"
        Me.FileList.Size = New System.Drawing.Size(129, 225)
        Me.FileList.TabIndex = 13
        '
        'lbl_Foto
        '
        Me.lbl_Foto.AutoSize = True
        Me.lbl_Foto.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Foto.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Foto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Foto.Location = New System.Drawing.Point(252, 14)
        Me.lbl_Foto.Name = "lbl_Foto"
        Me.lbl_Foto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Foto.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Foto.TabIndex = 10
        Me.lbl_Foto.Text = "Arquivos:"
        Me.lbl_Foto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Examinar
        '
        Me.lbl_Examinar.AutoSize = True
        Me.lbl_Examinar.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Examinar.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Examinar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Examinar.Location = New System.Drawing.Point(8, 14)
        Me.lbl_Examinar.Name = "lbl_Examinar"
        Me.lbl_Examinar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Examinar.Size = New System.Drawing.Size(70, 13)
        Me.lbl_Examinar.TabIndex = 9
        Me.lbl_Examinar.Text = "Examinar em:"
        '
        'frm_Visualizacao
        '
        Me.frm_Visualizacao.BackColor = System.Drawing.SystemColors.Control
        Me.frm_Visualizacao.Controls.Add(Me.lbl_Obs)
        Me.frm_Visualizacao.Controls.Add(Me.img_Logo)
        Me.frm_Visualizacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_Visualizacao.Location = New System.Drawing.Point(8, 275)
        Me.frm_Visualizacao.Name = "frm_Visualizacao"
        Me.frm_Visualizacao.Padding = New System.Windows.Forms.Padding(0)
        Me.frm_Visualizacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm_Visualizacao.Size = New System.Drawing.Size(493, 166)
        Me.frm_Visualizacao.TabIndex = 7
        Me.frm_Visualizacao.TabStop = False
        Me.frm_Visualizacao.Text = "Visualização"
        '
        'lbl_Obs
        '
        Me.lbl_Obs.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Obs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Obs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Obs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Obs.Location = New System.Drawing.Point(140, 53)
        Me.lbl_Obs.Name = "lbl_Obs"
        Me.lbl_Obs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Obs.Size = New System.Drawing.Size(185, 71)
        Me.lbl_Obs.TabIndex = 8
        Me.lbl_Obs.Text = "Obs"
        Me.lbl_Obs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'img_Logo
        '
        Me.img_Logo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_Logo.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_Logo.Location = New System.Drawing.Point(12, 20)
        Me.img_Logo.Name = "img_Logo"
        Me.img_Logo.Size = New System.Drawing.Size(466, 131)
        Me.img_Logo.TabIndex = 0
        Me.img_Logo.TabStop = False
        '
        'cmd_Seleciona
        '
        Me.cmd_Seleciona.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Seleciona.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Seleciona.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Seleciona.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Seleciona.Location = New System.Drawing.Point(420, 157)
        Me.cmd_Seleciona.Name = "cmd_Seleciona"
        Me.cmd_Seleciona.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Seleciona.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Seleciona.TabIndex = 6
        Me.cmd_Seleciona.Text = "&Selecionar"
        Me.cmd_Seleciona.UseVisualStyleBackColor = False
        '
        'cmd_Limpa
        '
        Me.cmd_Limpa.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Limpa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Limpa.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Limpa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Limpa.Location = New System.Drawing.Point(420, 122)
        Me.cmd_Limpa.Name = "cmd_Limpa"
        Me.cmd_Limpa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Limpa.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Limpa.TabIndex = 5
        Me.cmd_Limpa.Text = "&Limpar"
        Me.cmd_Limpa.UseVisualStyleBackColor = False
        '
        'cmd_Cancela
        '
        Me.cmd_Cancela.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancela.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancela.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancela.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancela.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancela.Location = New System.Drawing.Point(420, 87)
        Me.cmd_Cancela.Name = "cmd_Cancela"
        Me.cmd_Cancela.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancela.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Cancela.TabIndex = 4
        Me.cmd_Cancela.Text = "&Cancelar"
        Me.cmd_Cancela.UseVisualStyleBackColor = False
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
        'frm_Logotipo
        '
        Me.AcceptButton = Me.cmd_Seleciona
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancela
        Me.ClientSize = New System.Drawing.Size(509, 448)
        Me.Controls.Add(Me.fra_Examinar)
        Me.Controls.Add(Me.frm_Visualizacao)
        Me.Controls.Add(Me.cmd_Seleciona)
        Me.Controls.Add(Me.cmd_Limpa)
        Me.Controls.Add(Me.cmd_Cancela)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(148, 146)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Logotipo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Logotipo"
        Me.fra_Examinar.ResumeLayout(False)
        Me.fra_Examinar.PerformLayout()
        Me.frm_Visualizacao.ResumeLayout(False)
        CType(Me.img_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FileList As System.Windows.Forms.ListBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ComboDrive As System.Windows.Forms.ComboBox
    Friend WithEvents cmd_SobeDiretorio As System.Windows.Forms.Button
#End Region
End Class
