<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AtualizaLicenca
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
	Public WithEvents cmd_Recuperar As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
    Public WithEvents lbl_RecuperarDe As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AtualizaLicenca))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_Recuperar = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.lbl_RecuperarDe = New System.Windows.Forms.Label()
        Me.cmd_SobeDiretorio = New System.Windows.Forms.Button()
        Me.ComboDrive = New System.Windows.Forms.ComboBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'cmd_Recuperar
        '
        Me.cmd_Recuperar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Recuperar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Recuperar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Recuperar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Recuperar.Location = New System.Drawing.Point(94, 286)
        Me.cmd_Recuperar.Name = "cmd_Recuperar"
        Me.cmd_Recuperar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Recuperar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Recuperar.TabIndex = 1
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
        Me.cmd_Cancelar.Location = New System.Drawing.Point(190, 286)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Cancelar.TabIndex = 0
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'lbl_RecuperarDe
        '
        Me.lbl_RecuperarDe.AutoSize = True
        Me.lbl_RecuperarDe.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_RecuperarDe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_RecuperarDe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_RecuperarDe.Location = New System.Drawing.Point(16, 14)
        Me.lbl_RecuperarDe.Name = "lbl_RecuperarDe"
        Me.lbl_RecuperarDe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_RecuperarDe.Size = New System.Drawing.Size(75, 13)
        Me.lbl_RecuperarDe.TabIndex = 4
        Me.lbl_RecuperarDe.Text = "Recuperar de:"
        '
        'cmd_SobeDiretorio
        '
        Me.cmd_SobeDiretorio.Image = CType(resources.GetObject("cmd_SobeDiretorio.Image"), System.Drawing.Image)
        Me.cmd_SobeDiretorio.Location = New System.Drawing.Point(310, 10)
        Me.cmd_SobeDiretorio.Name = "cmd_SobeDiretorio"
        Me.cmd_SobeDiretorio.Size = New System.Drawing.Size(25, 25)
        Me.cmd_SobeDiretorio.TabIndex = 28
        Me.cmd_SobeDiretorio.UseVisualStyleBackColor = True
        '
        'ComboDrive
        '
        Me.ComboDrive.FormattingEnabled = True
        Me.ComboDrive.Location = New System.Drawing.Point(95, 12)
        Me.ComboDrive.Name = "ComboDrive"
        Me.ComboDrive.Size = New System.Drawing.Size(210, 21)
        Me.ComboDrive.TabIndex = 29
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
        'frm_AtualizaLicenca
        '
        Me.AcceptButton = Me.cmd_Recuperar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(352, 329)
        Me.Controls.Add(Me.cmd_SobeDiretorio)
        Me.Controls.Add(Me.ComboDrive)
        Me.Controls.Add(Me.cmd_Recuperar)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Controls.Add(Me.lbl_RecuperarDe)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_AtualizaLicenca"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Atualiza/Recupera Licença"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmd_SobeDiretorio As System.Windows.Forms.Button
    Friend WithEvents ComboDrive As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
#End Region
End Class
