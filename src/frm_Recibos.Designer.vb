Partial Class frm_Recibos
    Inherits System.Windows.Forms.Form

    Public WithEvents txt_VALPRO2 As TextBox
    Public WithEvents txt_VALPRO1 As TextBox
    Public WithEvents txt_VALPRO0 As TextBox
    Public WithEvents cbo_TIPPRO2 As ComboBox
    Public WithEvents cbo_TIPPRO1 As ComboBox
    Public WithEvents cbo_TIPPRO0 As ComboBox
    Public WithEvents cbo_NUMDIA3 As ComboBox
    Public WithEvents cbo_NUMPRO2 As ComboBox
    Public WithEvents cbo_NUMDIA1 As ComboBox
    Public WithEvents cbo_NUMDIA0 As ComboBox
    Public WithEvents cbo_NUMDIA2 As ComboBox
    Public WithEvents cbo_NUMPRO1 As ComboBox
    Public WithEvents cbo_NUMPRO0 As ComboBox
    Public WithEvents cmd_Incluir As Button
    Public WithEvents cmd_Modificar As Button
    Public WithEvents cmd_Excluir As Button
    Public WithEvents cmd_Localizar As Button
    Public WithEvents cmd_Salvar As Button
    Public WithEvents cmd_Cancelar As Button
    Public WithEvents fra_Manutencao As GroupBox
    Public WithEvents cmd_Anterior As Button
    Public WithEvents cmd_Primeiro As Button
    Public WithEvents cmd_Proximo As Button
    Public WithEvents cmd_Ultimo As Button
    Public WithEvents fra_Movimentacao As GroupBox
    Public WithEvents cmd_Fechar As Button
    Public WithEvents lbl_CPF As Label
    Public WithEvents lbl_Anulado As Label
    Public WithEvents llb_SNTerceiro As Label
    Public WithEvents lbl_NomeTerceiro As Label
    Public WithEvents Label5 As Label
    Public WithEvents lbl_Medico1 As Label
    Public WithEvents lbl_Nome As Label
    Public WithEvents lbl_ValorTotal As Label
    Public WithEvents lbl_Recibo As Label
    Public WithEvents lbl_Tipo As Label
    Public WithEvents lbl_Descricao As Label
    Public WithEvents lbl_Valor As Label
    Public WithEvents lbl_Diagnosticos As Label
    Public WithEvents lbl_Procedimentos As Label
    Public WithEvents lbl_DataHistorico As Label
End Class
