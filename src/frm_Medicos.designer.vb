Partial Class frm_Medicos
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.MdiParent = frmMDI_Sistema
        frmMDI_Sistema.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents txt_CUFMED As TextBox
    Public WithEvents txt_PPAMED As TextBox
    Public WithEvents txt_PCOMED As TextBox
    Public WithEvents lbl_ParticipaçãoParticular As Label
    Public WithEvents lbl_ParticipaçãoConvenio As Label
    Public WithEvents frm_Participacao As GroupBox
    Public WithEvents chk_CANMED As CheckBox
    Public WithEvents txt_CNEMED As TextBox
    Public WithEvents cbo_CRGMED As ComboBox
    Public WithEvents cbo_SEXMED As ComboBox
    Public WithEvents cmd_Incluir As Button
    Public WithEvents cmd_Excluir As Button
    Public WithEvents fra_Administracao As GroupBox
    Public WithEvents cmd_Fechar As Button
    Public WithEvents cmd_Modificar As Button
    Public WithEvents cmd_Salvar As Button
    Public WithEvents cmd_Localizar As Button
    Public WithEvents cmd_Cancelar As Button
    Public WithEvents fra_Manutencao As GroupBox
    Public WithEvents cmd_OrdNome As Button
    Public WithEvents cmd_OrdCodigo As Button
    Public WithEvents fra_Ordem As GroupBox
    Public WithEvents cmd_Anterior As Button
    Public WithEvents cmd_Proximo As Button
    Public WithEvents cmd_Primeiro As Button
    Public WithEvents cmd_Ultimo As Button
    Public WithEvents fra_Movimentacao As GroupBox
    Public WithEvents cbo_CTPMED As ComboBox
    Public WithEvents txt_EMAMED As TextBox
    Public WithEvents txt_SIGMED As TextBox
    Public WithEvents txt_CBIMED As TextBox
    Public WithEvents txt_TBIMED As TextBox
    Public WithEvents txt_TCEMED As TextBox
    Public WithEvents txt_TREMED As TextBox
    Public WithEvents txt_CRMMED As TextBox
    Public WithEvents cbo_ESPECI As ComboBox
    Public WithEvents txt_NUMMED As TextBox
    Public WithEvents txt_NOMMED As TextBox
    Public WithEvents txt_CPFMED As MaskedTextBox
    Public WithEvents lbl_CNES As Label
    Public WithEvents lbl_Titularidades As Label
    Public WithEvents lbl_Sexo As Label
    Public WithEvents lbl_ImprimeCabecalho As Label
    Public WithEvents lbl_EMail As Label
    Public WithEvents lbl_DiasTrab As Label
    Public WithEvents Lbl_Pausa As Label
    Public WithEvents lbl_Sabado As Label
    Public WithEvents lbl_Sexta As Label
    Public WithEvents lbl_Quinta As Label
    Public WithEvents lbl_Quarta As Label
    Public WithEvents lbl_Terca As Label
    Public WithEvents lbl_Segunda As Label
    Public WithEvents lbl_Domingo As Label
    Public WithEvents lbl_minutos As Label
    Public WithEvents lbl_TelBip As Label
    Public WithEvents lbl_IntConsulta As Label
    Public WithEvents lbl_TelCel As Label
    Public WithEvents lbl_TelRes As Label
    Public WithEvents lbl_CRM As Label
    Public WithEvents lbl_CPF As Label
    Public WithEvents lbl_Apelido As Label
    Public WithEvents lbl_Especialidade As Label
End Class
