<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Calculadora
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = frmMDI_Sistema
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
	Public WithEvents txt_Visor As System.Windows.Forms.TextBox
	Public WithEvents cmd_Limpa As System.Windows.Forms.Button
	Public WithEvents cmd_7 As System.Windows.Forms.Button
	Public WithEvents cmd_8 As System.Windows.Forms.Button
	Public WithEvents cmd_9 As System.Windows.Forms.Button
	Public WithEvents cmd_Divide As System.Windows.Forms.Button
	Public WithEvents cmd_4 As System.Windows.Forms.Button
	Public WithEvents cmd_5 As System.Windows.Forms.Button
	Public WithEvents cmd_6 As System.Windows.Forms.Button
	Public WithEvents cmd_Multiplica As System.Windows.Forms.Button
	Public WithEvents cmd_1 As System.Windows.Forms.Button
	Public WithEvents cmd_2 As System.Windows.Forms.Button
	Public WithEvents cmd_3 As System.Windows.Forms.Button
	Public WithEvents cmd_Subtrai As System.Windows.Forms.Button
	Public WithEvents cmd_0 As System.Windows.Forms.Button
	Public WithEvents cmd_Virgula As System.Windows.Forms.Button
	Public WithEvents cmd_Igual As System.Windows.Forms.Button
	Public WithEvents cmd_Soma As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.txt_Visor = New System.Windows.Forms.TextBox
		Me.cmd_Limpa = New System.Windows.Forms.Button
		Me.cmd_7 = New System.Windows.Forms.Button
		Me.cmd_8 = New System.Windows.Forms.Button
		Me.cmd_9 = New System.Windows.Forms.Button
		Me.cmd_Divide = New System.Windows.Forms.Button
		Me.cmd_4 = New System.Windows.Forms.Button
		Me.cmd_5 = New System.Windows.Forms.Button
		Me.cmd_6 = New System.Windows.Forms.Button
		Me.cmd_Multiplica = New System.Windows.Forms.Button
		Me.cmd_1 = New System.Windows.Forms.Button
		Me.cmd_2 = New System.Windows.Forms.Button
		Me.cmd_3 = New System.Windows.Forms.Button
		Me.cmd_Subtrai = New System.Windows.Forms.Button
		Me.cmd_0 = New System.Windows.Forms.Button
		Me.cmd_Virgula = New System.Windows.Forms.Button
		Me.cmd_Igual = New System.Windows.Forms.Button
		Me.cmd_Soma = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.txt_Visor.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_Visor.Location = New System.Drawing.Point(8, 8)
		Me.txt_Visor.Name = "txt_Visor"
		Me.txt_Visor.ReadOnly = True
		Me.txt_Visor.Size = New System.Drawing.Size(180, 26)
		Me.txt_Visor.TabStop = False
		Me.txt_Visor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.cmd_7.Location = New System.Drawing.Point(8, 42)
		Me.cmd_7.Name = "cmd_7"
		Me.cmd_7.Size = New System.Drawing.Size(42, 30)
		Me.cmd_7.Text = "7"
		Me.cmd_8.Location = New System.Drawing.Point(54, 42)
		Me.cmd_8.Name = "cmd_8"
		Me.cmd_8.Size = New System.Drawing.Size(42, 30)
		Me.cmd_8.Text = "8"
		Me.cmd_9.Location = New System.Drawing.Point(100, 42)
		Me.cmd_9.Name = "cmd_9"
		Me.cmd_9.Size = New System.Drawing.Size(42, 30)
		Me.cmd_9.Text = "9"
		Me.cmd_Divide.Location = New System.Drawing.Point(146, 42)
		Me.cmd_Divide.Name = "cmd_Divide"
		Me.cmd_Divide.Size = New System.Drawing.Size(42, 30)
		Me.cmd_Divide.Text = "/"
		Me.cmd_4.Location = New System.Drawing.Point(8, 76)
		Me.cmd_4.Name = "cmd_4"
		Me.cmd_4.Size = New System.Drawing.Size(42, 30)
		Me.cmd_4.Text = "4"
		Me.cmd_5.Location = New System.Drawing.Point(54, 76)
		Me.cmd_5.Name = "cmd_5"
		Me.cmd_5.Size = New System.Drawing.Size(42, 30)
		Me.cmd_5.Text = "5"
		Me.cmd_6.Location = New System.Drawing.Point(100, 76)
		Me.cmd_6.Name = "cmd_6"
		Me.cmd_6.Size = New System.Drawing.Size(42, 30)
		Me.cmd_6.Text = "6"
		Me.cmd_Multiplica.Location = New System.Drawing.Point(146, 76)
		Me.cmd_Multiplica.Name = "cmd_Multiplica"
		Me.cmd_Multiplica.Size = New System.Drawing.Size(42, 30)
		Me.cmd_Multiplica.Text = "*"
		Me.cmd_1.Location = New System.Drawing.Point(8, 110)
		Me.cmd_1.Name = "cmd_1"
		Me.cmd_1.Size = New System.Drawing.Size(42, 30)
		Me.cmd_1.Text = "1"
		Me.cmd_2.Location = New System.Drawing.Point(54, 110)
		Me.cmd_2.Name = "cmd_2"
		Me.cmd_2.Size = New System.Drawing.Size(42, 30)
		Me.cmd_2.Text = "2"
		Me.cmd_3.Location = New System.Drawing.Point(100, 110)
		Me.cmd_3.Name = "cmd_3"
		Me.cmd_3.Size = New System.Drawing.Size(42, 30)
		Me.cmd_3.Text = "3"
		Me.cmd_Subtrai.Location = New System.Drawing.Point(146, 110)
		Me.cmd_Subtrai.Name = "cmd_Subtrai"
		Me.cmd_Subtrai.Size = New System.Drawing.Size(42, 30)
		Me.cmd_Subtrai.Text = "-"
		Me.cmd_0.Location = New System.Drawing.Point(8, 144)
		Me.cmd_0.Name = "cmd_0"
		Me.cmd_0.Size = New System.Drawing.Size(42, 30)
		Me.cmd_0.Text = "0"
		Me.cmd_Virgula.Location = New System.Drawing.Point(54, 144)
		Me.cmd_Virgula.Name = "cmd_Virgula"
		Me.cmd_Virgula.Size = New System.Drawing.Size(42, 30)
		Me.cmd_Virgula.Text = ","
		Me.cmd_Igual.Location = New System.Drawing.Point(100, 144)
		Me.cmd_Igual.Name = "cmd_Igual"
		Me.cmd_Igual.Size = New System.Drawing.Size(42, 30)
		Me.cmd_Igual.Text = "="
		Me.cmd_Soma.Location = New System.Drawing.Point(146, 144)
		Me.cmd_Soma.Name = "cmd_Soma"
		Me.cmd_Soma.Size = New System.Drawing.Size(42, 30)
		Me.cmd_Soma.Text = "+"
		Me.cmd_Limpa.Location = New System.Drawing.Point(8, 178)
		Me.cmd_Limpa.Name = "cmd_Limpa"
		Me.cmd_Limpa.Size = New System.Drawing.Size(180, 30)
		Me.cmd_Limpa.Text = "&Limpar"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(196, 212)
		Me.Controls.Add(Me.txt_Visor)
		Me.Controls.Add(Me.cmd_7)
		Me.Controls.Add(Me.cmd_8)
		Me.Controls.Add(Me.cmd_9)
		Me.Controls.Add(Me.cmd_Divide)
		Me.Controls.Add(Me.cmd_4)
		Me.Controls.Add(Me.cmd_5)
		Me.Controls.Add(Me.cmd_6)
		Me.Controls.Add(Me.cmd_Multiplica)
		Me.Controls.Add(Me.cmd_1)
		Me.Controls.Add(Me.cmd_2)
		Me.Controls.Add(Me.cmd_3)
		Me.Controls.Add(Me.cmd_Subtrai)
		Me.Controls.Add(Me.cmd_0)
		Me.Controls.Add(Me.cmd_Virgula)
		Me.Controls.Add(Me.cmd_Igual)
		Me.Controls.Add(Me.cmd_Soma)
		Me.Controls.Add(Me.cmd_Limpa)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.Name = "frm_Calculadora"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Calculadora"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region
End Class
