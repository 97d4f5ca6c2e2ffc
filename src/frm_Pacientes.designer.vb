Partial Class frm_Pacientes
    Inherits System.Windows.Forms.Form

    'O Windows Form Designer requer o procedimento abaixo
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.MdiParent = frmMDI_Sistema
        frmMDI_Sistema.Show()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents cmd_Email As System.Windows.Forms.Button
    Public WithEvents cmd_EnvioEmail As System.Windows.Forms.Button
    Public WithEvents fra_email As GroupBox
    Public WithEvents txt_CPFPAC As MaskedTextBox
    Public WithEvents txt_CNSPAC As TextBox
    Public WithEvents chk_Excluido As CheckBox
    Public WithEvents chk_Cancela As CheckBox
    Public WithEvents chk_Obito As CheckBox
    Public WithEvents cmd_Endereco As Button
    Public WithEvents cmd_CEP As Button
    Public WithEvents txt_RGGPAC As TextBox
    Public WithEvents cbo_TUCPAC As ComboBox
    Public WithEvents cmd_Prontuario As Button
    Public WithEvents fra_Prontuario As GroupBox
    Public WithEvents cmd_ImgFotografia As Button
    Public WithEvents cmd_Anterior As Button
    Public WithEvents cmd_Primeiro As Button
    Public WithEvents cmd_Proximo As Button
    Public WithEvents cmd_Ultimo As Button
    Public WithEvents fra_Movimentacao As GroupBox
    Public WithEvents cmd_OrdNome As Button
    Public WithEvents cmd_OrdCodigo As Button
    Public WithEvents fra_Ordem As GroupBox
    Public WithEvents cmd_Fechar As Button
    Public WithEvents txt_EMAPAC As TextBox
    Public WithEvents txt_RGCPAC As TextBox
    Public WithEvents txt_FAXPAC As TextBox
    Public WithEvents txt_TE2PAC As TextBox
    Public WithEvents txt_TE1PAC As TextBox
    Public WithEvents txt_CEPPAC As TextBox
    Public WithEvents txt_ESTPAC As TextBox
    Public WithEvents txt_CIDPAC As TextBox
    Public WithEvents txt_ENDPAC As TextBox
    Public WithEvents txt_BAIPAC As TextBox
    Public WithEvents txt_NACPAC As TextBox
    Public WithEvents txt_PROPAC As TextBox
    Public WithEvents txt_PAIPAC As TextBox
    Public WithEvents txt_NUMPAC As TextBox
    Public WithEvents txt_NOMPAC As TextBox
    Public WithEvents cbo_MEDPAC As ComboBox
    Public WithEvents txt_OBSPAC As TextBox
    Public WithEvents txt_DTRPAC As TextBox
    Public WithEvents txt_DUCPAC As TextBox
    Public WithEvents cbo_NUMCON As ComboBox
    Public WithEvents cbo_NUMIND As ComboBox
    Public WithEvents cbo_CORPAC As ComboBox
    Public WithEvents cbo_SEXPAC As ComboBox
    Public WithEvents cbo_ECIPAC As ComboBox
    Public WithEvents cbo_MUCPAC As ComboBox
End Class
