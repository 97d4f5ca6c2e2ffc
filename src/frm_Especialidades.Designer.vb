<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Especialidades
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = frmMDI_Sistema
		frmMDI_Sistema.Show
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
	Public WithEvents txt_CBOESP As System.Windows.Forms.TextBox
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	Public WithEvents cmd_Incluir As System.Windows.Forms.Button
	Public WithEvents cmd_Modificar As System.Windows.Forms.Button
	Public WithEvents cmd_Salvar As System.Windows.Forms.Button
	Public WithEvents cmd_Excluir As System.Windows.Forms.Button
	Public WithEvents cmd_Localizar As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents fra_Manutencao As System.Windows.Forms.GroupBox
	Public WithEvents cmd_OrdNome As System.Windows.Forms.Button
	Public WithEvents cmd_OrdCodigo As System.Windows.Forms.Button
	Public WithEvents fra_Ordem As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Anterior As System.Windows.Forms.Button
	Public WithEvents cmd_Proximo As System.Windows.Forms.Button
	Public WithEvents cmd_Primeiro As System.Windows.Forms.Button
	Public WithEvents cmd_Ultimo As System.Windows.Forms.Button
	Public WithEvents fra_Movimentacao As System.Windows.Forms.GroupBox
	Public WithEvents txt_NUMESP As System.Windows.Forms.TextBox
	Public WithEvents txt_NOMESP As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lbl_Nome As System.Windows.Forms.Label
	Public WithEvents lbl_Codigo As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Especialidades))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txt_CBOESP = New System.Windows.Forms.TextBox
		Me.cmd_Fechar = New System.Windows.Forms.Button
		Me.fra_Manutencao = New System.Windows.Forms.GroupBox
		Me.cmd_Incluir = New System.Windows.Forms.Button
		Me.cmd_Modificar = New System.Windows.Forms.Button
		Me.cmd_Salvar = New System.Windows.Forms.Button
		Me.cmd_Excluir = New System.Windows.Forms.Button
		Me.cmd_Localizar = New System.Windows.Forms.Button
		Me.cmd_Cancelar = New System.Windows.Forms.Button
		Me.fra_Ordem = New System.Windows.Forms.GroupBox
		Me.cmd_OrdNome = New System.Windows.Forms.Button
		Me.cmd_OrdCodigo = New System.Windows.Forms.Button
		Me.fra_Movimentacao = New System.Windows.Forms.GroupBox
		Me.cmd_Anterior = New System.Windows.Forms.Button
		Me.cmd_Proximo = New System.Windows.Forms.Button
		Me.cmd_Primeiro = New System.Windows.Forms.Button
		Me.cmd_Ultimo = New System.Windows.Forms.Button
		Me.txt_NUMESP = New System.Windows.Forms.TextBox
		Me.txt_NOMESP = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.lbl_Nome = New System.Windows.Forms.Label
		Me.lbl_Codigo = New System.Windows.Forms.Label
		Me.fra_Manutencao.SuspendLayout()
		Me.fra_Ordem.SuspendLayout()
		Me.fra_Movimentacao.SuspendLayout()
		Me.SuspendLayout()
		Me.txt_CBOESP.AcceptsReturn = True
		Me.txt_CBOESP.BackColor = System.Drawing.SystemColors.Window
		Me.txt_CBOESP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_CBOESP.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_CBOESP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_CBOESP.Location = New System.Drawing.Point(459, 21)
		Me.txt_CBOESP.MaxLength = 5
		Me.txt_CBOESP.Name = "txt_CBOESP"
		Me.txt_CBOESP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_CBOESP.Size = New System.Drawing.Size(43, 21)
		Me.txt_CBOESP.TabIndex = 3
		Me.txt_CBOESP.Text = "00000"
		Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Fechar.Location = New System.Drawing.Point(432, 119)
		Me.cmd_Fechar.Name = "cmd_Fechar"
		Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Fechar.Size = New System.Drawing.Size(73, 29)
		Me.cmd_Fechar.TabIndex = 21
		Me.cmd_Fechar.Text = "&Fechar"
		Me.cmd_Fechar.UseVisualStyleBackColor = False
		Me.fra_Manutencao.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Manutencao.Controls.Add(Me.cmd_Incluir)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Modificar)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Salvar)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Excluir)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Localizar)
		Me.fra_Manutencao.Controls.Add(Me.cmd_Cancelar)
		Me.fra_Manutencao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Manutencao.Location = New System.Drawing.Point(224, 91)
		Me.fra_Manutencao.Name = "fra_Manutencao"
		Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Manutencao.Size = New System.Drawing.Size(197, 71)
		Me.fra_Manutencao.TabIndex = 14
		Me.fra_Manutencao.TabStop = False
		Me.fra_Manutencao.Text = "Manutenção"
		Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Incluir.Location = New System.Drawing.Point(8, 21)
		Me.cmd_Incluir.Name = "cmd_Incluir"
		Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Incluir.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Incluir.TabIndex = 15
		Me.cmd_Incluir.Text = "&Incluir"
		Me.cmd_Incluir.UseVisualStyleBackColor = False
		Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Modificar.Location = New System.Drawing.Point(68, 21)
		Me.cmd_Modificar.Name = "cmd_Modificar"
		Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Modificar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Modificar.TabIndex = 16
		Me.cmd_Modificar.Text = "&Modificar"
		Me.cmd_Modificar.UseVisualStyleBackColor = False
		Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Salvar.Location = New System.Drawing.Point(128, 21)
		Me.cmd_Salvar.Name = "cmd_Salvar"
		Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Salvar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Salvar.TabIndex = 19
		Me.cmd_Salvar.Text = "&Salvar"
		Me.cmd_Salvar.UseVisualStyleBackColor = False
		Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Excluir.Location = New System.Drawing.Point(8, 42)
		Me.cmd_Excluir.Name = "cmd_Excluir"
		Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Excluir.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Excluir.TabIndex = 17
		Me.cmd_Excluir.Text = "&Excluir"
		Me.cmd_Excluir.UseVisualStyleBackColor = False
		Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Localizar.Location = New System.Drawing.Point(68, 42)
		Me.cmd_Localizar.Name = "cmd_Localizar"
		Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Localizar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Localizar.TabIndex = 18
		Me.cmd_Localizar.Text = "&Localizar"
		Me.cmd_Localizar.UseVisualStyleBackColor = False
		Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Cancelar.Location = New System.Drawing.Point(128, 42)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Cancelar.Size = New System.Drawing.Size(61, 22)
		Me.cmd_Cancelar.TabIndex = 20
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.cmd_Cancelar.UseVisualStyleBackColor = False
		Me.fra_Ordem.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Ordem.Controls.Add(Me.cmd_OrdNome)
		Me.fra_Ordem.Controls.Add(Me.cmd_OrdCodigo)
		Me.fra_Ordem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Ordem.Location = New System.Drawing.Point(144, 91)
		Me.fra_Ordem.Name = "fra_Ordem"
		Me.fra_Ordem.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Ordem.Size = New System.Drawing.Size(73, 71)
		Me.fra_Ordem.TabIndex = 11
		Me.fra_Ordem.TabStop = False
		Me.fra_Ordem.Text = "Ordem"
		Me.cmd_OrdNome.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_OrdNome.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_OrdNome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_OrdNome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_OrdNome.Location = New System.Drawing.Point(8, 21)
		Me.cmd_OrdNome.Name = "cmd_OrdNome"
		Me.cmd_OrdNome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_OrdNome.Size = New System.Drawing.Size(57, 22)
		Me.cmd_OrdNome.TabIndex = 12
		Me.cmd_OrdNome.Text = "&Nome"
		Me.cmd_OrdNome.UseVisualStyleBackColor = False
		Me.cmd_OrdCodigo.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_OrdCodigo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_OrdCodigo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_OrdCodigo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_OrdCodigo.Location = New System.Drawing.Point(8, 42)
		Me.cmd_OrdCodigo.Name = "cmd_OrdCodigo"
		Me.cmd_OrdCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_OrdCodigo.Size = New System.Drawing.Size(57, 22)
		Me.cmd_OrdCodigo.TabIndex = 13
		Me.cmd_OrdCodigo.Text = "&Código"
		Me.cmd_OrdCodigo.UseVisualStyleBackColor = False
		Me.fra_Movimentacao.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
		Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
		Me.fra_Movimentacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Movimentacao.Location = New System.Drawing.Point(8, 91)
		Me.fra_Movimentacao.Name = "fra_Movimentacao"
		Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 71)
		Me.fra_Movimentacao.TabIndex = 6
		Me.fra_Movimentacao.TabStop = False
		Me.fra_Movimentacao.Text = "Movimentação"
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
		Me.txt_NUMESP.AcceptsReturn = True
		Me.txt_NUMESP.BackColor = System.Drawing.SystemColors.Window
		Me.txt_NUMESP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_NUMESP.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NUMESP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_NUMESP.Location = New System.Drawing.Point(56, 21)
		Me.txt_NUMESP.MaxLength = 2
		Me.txt_NUMESP.Name = "txt_NUMESP"
		Me.txt_NUMESP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_NUMESP.Size = New System.Drawing.Size(25, 21)
		Me.txt_NUMESP.TabIndex = 1
		Me.txt_NUMESP.Text = "NUM"
		Me.txt_NOMESP.AcceptsReturn = True
		Me.txt_NOMESP.BackColor = System.Drawing.SystemColors.Window
		Me.txt_NOMESP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_NOMESP.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NOMESP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_NOMESP.Location = New System.Drawing.Point(56, 56)
		Me.txt_NOMESP.MaxLength = 40
		Me.txt_NOMESP.Name = "txt_NOMESP"
		Me.txt_NOMESP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_NOMESP.Size = New System.Drawing.Size(449, 21)
		Me.txt_NOMESP.TabIndex = 5
		Me.txt_NOMESP.Text = "NOM"
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(424, 23)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(32, 13)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "CBO:"
		Me.lbl_Nome.AutoSize = True
		Me.lbl_Nome.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Nome.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Nome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Nome.Location = New System.Drawing.Point(8, 56)
		Me.lbl_Nome.Name = "lbl_Nome"
		Me.lbl_Nome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Nome.Size = New System.Drawing.Size(38, 13)
		Me.lbl_Nome.TabIndex = 4
		Me.lbl_Nome.Text = "Nome:"
		Me.lbl_Codigo.AutoSize = True
		Me.lbl_Codigo.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Codigo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Codigo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Codigo.Location = New System.Drawing.Point(8, 23)
		Me.lbl_Codigo.Name = "lbl_Codigo"
		Me.lbl_Codigo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Codigo.Size = New System.Drawing.Size(43, 13)
		Me.lbl_Codigo.TabIndex = 0
		Me.lbl_Codigo.Text = "Código:"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmd_Fechar
		Me.ClientSize = New System.Drawing.Size(514, 170)
		Me.Controls.Add(Me.txt_CBOESP)
		Me.Controls.Add(Me.cmd_Fechar)
		Me.Controls.Add(Me.fra_Manutencao)
		Me.Controls.Add(Me.fra_Ordem)
		Me.Controls.Add(Me.fra_Movimentacao)
		Me.Controls.Add(Me.txt_NUMESP)
		Me.Controls.Add(Me.txt_NOMESP)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.lbl_Nome)
		Me.Controls.Add(Me.lbl_Codigo)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(51, 113)
		Me.MaximizeBox = False
		Me.Name = "frm_Especialidades"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Cadastro de Especialidades"
		Me.fra_Manutencao.ResumeLayout(False)
		Me.fra_Ordem.ResumeLayout(False)
		Me.fra_Movimentacao.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
