<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CriaBDTemporario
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
	Public WithEvents lbl_Mensagem As System.Windows.Forms.Label
	Public WithEvents fra_MsgAndamento As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Criar As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lbl_Mensagem = New System.Windows.Forms.Label
		Me.fra_MsgAndamento = New System.Windows.Forms.GroupBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.pba__BarraProgressoBD = New System.Windows.Forms.ProgressBar
		Me.Label2 = New System.Windows.Forms.Label
		Me.pba__BarraProgressoFotos = New System.Windows.Forms.ProgressBar
		Me.Label3 = New System.Windows.Forms.Label
		Me.pba__BarraProgressoImagens = New System.Windows.Forms.ProgressBar
		Me.FileListFotos = New System.Windows.Forms.ListBox
		Me.FileListImagens = New System.Windows.Forms.ListBox
		Me.cmd_Criar = New System.Windows.Forms.Button
		Me.cmd_Cancelar = New System.Windows.Forms.Button
		Me.fra_MsgAndamento.SuspendLayout()
		Me.SuspendLayout()
		Me.lbl_Mensagem.Location = New System.Drawing.Point(8, 8)
		Me.lbl_Mensagem.Name = "lbl_Mensagem"
		Me.lbl_Mensagem.Size = New System.Drawing.Size(353, 52)
		Me.lbl_Mensagem.Text = "Cria no diretório TEMP do sistema uma cópia do banco de dados, das fotos e das imagens, com a qual o sistema poderá operar em modo temporário quando o banco de dados não estiver disponível."
		Me.fra_MsgAndamento.Controls.Add(Me.Label1)
		Me.fra_MsgAndamento.Controls.Add(Me.pba__BarraProgressoBD)
		Me.fra_MsgAndamento.Controls.Add(Me.Label2)
		Me.fra_MsgAndamento.Controls.Add(Me.pba__BarraProgressoFotos)
		Me.fra_MsgAndamento.Controls.Add(Me.Label3)
		Me.fra_MsgAndamento.Controls.Add(Me.pba__BarraProgressoImagens)
		Me.fra_MsgAndamento.Location = New System.Drawing.Point(8, 64)
		Me.fra_MsgAndamento.Name = "fra_MsgAndamento"
		Me.fra_MsgAndamento.Size = New System.Drawing.Size(353, 105)
		Me.fra_MsgAndamento.TabStop = False
		Me.fra_MsgAndamento.Text = " Andamento da Cópia "
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(14, 29)
		Me.Label1.Name = "Label1"
		Me.Label1.Text = "Banco de Dados:"
		Me.pba__BarraProgressoBD.Location = New System.Drawing.Point(116, 29)
		Me.pba__BarraProgressoBD.Name = "pba__BarraProgressoBD"
		Me.pba__BarraProgressoBD.Size = New System.Drawing.Size(217, 15)
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(14, 51)
		Me.Label2.Name = "Label2"
		Me.Label2.Text = "Fotos:"
		Me.pba__BarraProgressoFotos.Location = New System.Drawing.Point(68, 51)
		Me.pba__BarraProgressoFotos.Name = "pba__BarraProgressoFotos"
		Me.pba__BarraProgressoFotos.Size = New System.Drawing.Size(265, 15)
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(14, 74)
		Me.Label3.Name = "Label3"
		Me.Label3.Text = "Imagens:"
		Me.pba__BarraProgressoImagens.Location = New System.Drawing.Point(68, 74)
		Me.pba__BarraProgressoImagens.Name = "pba__BarraProgressoImagens"
		Me.pba__BarraProgressoImagens.Size = New System.Drawing.Size(265, 15)
		Me.FileListFotos.Name = "FileListFotos"
		Me.FileListFotos.Visible = False
		Me.FileListImagens.Name = "FileListImagens"
		Me.FileListImagens.Visible = False
		Me.cmd_Criar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Criar.Location = New System.Drawing.Point(196, 178)
		Me.cmd_Criar.Name = "cmd_Criar"
		Me.cmd_Criar.Size = New System.Drawing.Size(80, 24)
		Me.cmd_Criar.TabIndex = 0
		Me.cmd_Criar.Text = "C&riar"
		Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Cancelar.Location = New System.Drawing.Point(281, 178)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.Size = New System.Drawing.Size(80, 24)
		Me.cmd_Cancelar.TabIndex = 1
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmd_Cancelar
		Me.ClientSize = New System.Drawing.Size(368, 212)
		Me.Controls.Add(Me.lbl_Mensagem)
		Me.Controls.Add(Me.fra_MsgAndamento)
		Me.Controls.Add(Me.FileListFotos)
		Me.Controls.Add(Me.FileListImagens)
		Me.Controls.Add(Me.cmd_Criar)
		Me.Controls.Add(Me.cmd_Cancelar)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frm_CriaBDTemporario"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Banco de Dados Temporário"
		Me.fra_MsgAndamento.ResumeLayout(False)
		Me.fra_MsgAndamento.PerformLayout()
		Me.ResumeLayout(False)
	End Sub
#End Region
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents pba__BarraProgressoBD As System.Windows.Forms.ProgressBar
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents pba__BarraProgressoFotos As System.Windows.Forms.ProgressBar
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents pba__BarraProgressoImagens As System.Windows.Forms.ProgressBar
	Friend WithEvents FileListFotos As System.Windows.Forms.ListBox
	Friend WithEvents FileListImagens As System.Windows.Forms.ListBox
End Class
