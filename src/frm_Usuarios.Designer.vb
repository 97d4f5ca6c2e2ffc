Partial Class frm_Usuarios
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		MyBase.New()

		'Esta chamada é exigida pelo Windows Form Designer.
		InitializeComponent()
        Me.MdiParent = frmMDI_Sistema
        frmMDI_Sistema.Show()

    End Sub

	'Substitui Dispose para limpar a lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	'Exigido pelo Windows Form Designer
	Public WithEvents cbo_RECAVI As System.Windows.Forms.ComboBox
	Public WithEvents cbo_GRPUSU As System.Windows.Forms.ComboBox
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	Public WithEvents cmd_Incluir As System.Windows.Forms.Button
	Public WithEvents cmd_Modificar As System.Windows.Forms.Button
	Public WithEvents cmd_Salvar As System.Windows.Forms.Button
	Public WithEvents cmd_Excluir As System.Windows.Forms.Button
	Public WithEvents cmd_Localizar As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents fra_Manutencao As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Anterior As System.Windows.Forms.Button
	Public WithEvents cmd_Proximo As System.Windows.Forms.Button
	Public WithEvents cmd_Primeiro As System.Windows.Forms.Button
	Public WithEvents cmd_Ultimo As System.Windows.Forms.Button
	Public WithEvents fra_Movimentacao As System.Windows.Forms.GroupBox
	Public WithEvents lbl_Paciente As System.Windows.Forms.Label
	Public WithEvents lbl_Historico As System.Windows.Forms.Label
	Public WithEvents lbl_Condutas As System.Windows.Forms.Label
	Public WithEvents lbl_Imagens As System.Windows.Forms.Label
	Public WithEvents lbl_Consutas As System.Windows.Forms.Label
	Public WithEvents lbl_Compromissos As System.Windows.Forms.Label
	Public WithEvents lbl_Recados As System.Windows.Forms.Label
	Public WithEvents lbl_Secretarias As System.Windows.Forms.Label
	Public WithEvents lbl_Telefonica As System.Windows.Forms.Label
	Public WithEvents lbl_Medicos As System.Windows.Forms.Label
	Public WithEvents lbl_Usuarios As System.Windows.Forms.Label
	Public WithEvents lbl_Licenca As System.Windows.Forms.Label
	Public WithEvents _lbl_Acesso_0 As System.Windows.Forms.Label
	Public WithEvents lbl_Esperas As System.Windows.Forms.Label
	Public WithEvents lbl_ImagensDiversas As System.Windows.Forms.Label
	Public WithEvents lbl_Copia As System.Windows.Forms.Label
	Public WithEvents lbl_Recupera As System.Windows.Forms.Label
	Public WithEvents cbo_ACEPAC As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACEPRH As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACEPRC As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACEPRI As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACEAGE As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACEAGC As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACEAGR As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACEAGS As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACEAGT As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACEMED As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACEUSU As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACELIC As System.Windows.Forms.ComboBox
	Public WithEvents cmd_Acesso_0 As System.Windows.Forms.Button
	Public WithEvents cmd_Acesso_1 As System.Windows.Forms.Button
	Public WithEvents cmd_Acesso_2 As System.Windows.Forms.Button
	Public WithEvents cbo_ACEAGL As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACEIMG As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACECOP As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ACEREC As System.Windows.Forms.ComboBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents lbl_Anamnese As System.Windows.Forms.Label
	Public WithEvents lbl_Laudo As System.Windows.Forms.Label
	Public WithEvents lbl_Orientacao As System.Windows.Forms.Label
	Public WithEvents lbl_Dieta As System.Windows.Forms.Label
	Public WithEvents lbl_Remedio As System.Windows.Forms.Label
	Public WithEvents lbl_Exame As System.Windows.Forms.Label
	Public WithEvents lbl_TratCirurgico As System.Windows.Forms.Label
	Public WithEvents lbl_TratClinico As System.Windows.Forms.Label
	Public WithEvents lbl_Diagnostico As System.Windows.Forms.Label
	Public WithEvents lbl_Especialidade As System.Windows.Forms.Label
	Public WithEvents lbl_Indicacoes As System.Windows.Forms.Label
	Public WithEvents lbl_Convenio As System.Windows.Forms.Label
	Public WithEvents lbl_Anotacao As System.Windows.Forms.Label
End Class
