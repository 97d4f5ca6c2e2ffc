<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CadRecados
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = frmMDI_Sistema
        frmMDI_Sistema.Show()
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
    Public WithEvents cbo_MEDICO As System.Windows.Forms.ComboBox
    Public WithEvents txt_Recado As System.Windows.Forms.TextBox
    Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
    Public WithEvents cmd_Salvar As System.Windows.Forms.Button
    Public WithEvents lbl_Medico As System.Windows.Forms.Label
    Public WithEvents lbl_Detalhes As System.Windows.Forms.Label
    Public WithEvents lbl_Data As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CadRecados))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbo_MEDICO = New System.Windows.Forms.ComboBox()
        Me.txt_Recado = New System.Windows.Forms.TextBox()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.cmd_Salvar = New System.Windows.Forms.Button()
        Me.lbl_Medico = New System.Windows.Forms.Label()
        Me.lbl_Detalhes = New System.Windows.Forms.Label()
        Me.lbl_Data = New System.Windows.Forms.Label()
        Me.txt_Data = New System.Windows.Forms.DateTimePicker()
        Me.SuspendLayout()
        '
        'cbo_MEDICO
        '
        Me.cbo_MEDICO.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_MEDICO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_MEDICO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_MEDICO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_MEDICO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_MEDICO.Location = New System.Drawing.Point(309, 34)
        Me.cbo_MEDICO.Name = "cbo_MEDICO"
        Me.cbo_MEDICO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_MEDICO.Size = New System.Drawing.Size(129, 23)
        Me.cbo_MEDICO.TabIndex = 3
        '
        'txt_Recado
        '
        Me.txt_Recado.AcceptsReturn = True
        Me.txt_Recado.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Recado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Recado.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Recado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Recado.Location = New System.Drawing.Point(8, 84)
        Me.txt_Recado.MaxLength = 180
        Me.txt_Recado.Multiline = True
        Me.txt_Recado.Name = "txt_Recado"
        Me.txt_Recado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Recado.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Recado.Size = New System.Drawing.Size(430, 57)
        Me.txt_Recado.TabIndex = 5
        Me.txt_Recado.Text = "Recado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(245, 161)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Cancelar.TabIndex = 7
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'cmd_Salvar
        '
        Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Salvar.Location = New System.Drawing.Point(141, 161)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Salvar.Size = New System.Drawing.Size(73, 22)
        Me.cmd_Salvar.TabIndex = 6
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Salvar.UseVisualStyleBackColor = False
        '
        'lbl_Medico
        '
        Me.lbl_Medico.AutoSize = True
        Me.lbl_Medico.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Medico.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Medico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Medico.Location = New System.Drawing.Point(310, 16)
        Me.lbl_Medico.Name = "lbl_Medico"
        Me.lbl_Medico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Medico.Size = New System.Drawing.Size(45, 13)
        Me.lbl_Medico.TabIndex = 1
        Me.lbl_Medico.Text = "Médico:"
        '
        'lbl_Detalhes
        '
        Me.lbl_Detalhes.AutoSize = True
        Me.lbl_Detalhes.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Detalhes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Detalhes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Detalhes.Location = New System.Drawing.Point(8, 67)
        Me.lbl_Detalhes.Name = "lbl_Detalhes"
        Me.lbl_Detalhes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Detalhes.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Detalhes.TabIndex = 4
        Me.lbl_Detalhes.Text = "Recado:"
        '
        'lbl_Data
        '
        Me.lbl_Data.AutoSize = True
        Me.lbl_Data.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Data.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Data.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Data.Location = New System.Drawing.Point(8, 16)
        Me.lbl_Data.Name = "lbl_Data"
        Me.lbl_Data.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Data.Size = New System.Drawing.Size(33, 13)
        Me.lbl_Data.TabIndex = 0
        Me.lbl_Data.Text = "Data:"
        '
        'txt_Data
        '
        Me.txt_Data.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_Data.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Data.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_Data.Location = New System.Drawing.Point(8, 34)
        Me.txt_Data.Name = "txt_Data"
        Me.txt_Data.Size = New System.Drawing.Size(91, 21)
        Me.txt_Data.TabIndex = 14
        '
        'frm_CadRecados
        '
        Me.AcceptButton = Me.cmd_Salvar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(448, 195)
        Me.Controls.Add(Me.txt_Data)
        Me.Controls.Add(Me.cbo_MEDICO)
        Me.Controls.Add(Me.txt_Recado)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Controls.Add(Me.cmd_Salvar)
        Me.Controls.Add(Me.lbl_Medico)
        Me.Controls.Add(Me.lbl_Detalhes)
        Me.Controls.Add(Me.lbl_Data)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "frm_CadRecados"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro de Recados"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txt_Data As System.Windows.Forms.DateTimePicker
#End Region
End Class
