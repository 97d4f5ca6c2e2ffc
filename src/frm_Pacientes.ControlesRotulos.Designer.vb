Partial Class frm_Pacientes
    Inherits System.Windows.Forms.Form

    Public WithEvents txt_DTNPAC As System.Windows.Forms.MaskedTextBox
    Public WithEvents txt_DVCPAC As System.Windows.Forms.MaskedTextBox
    Public WithEvents txt_Status As System.Windows.Forms.Label
    Public WithEvents lbl_CNSPAC As System.Windows.Forms.Label
    Public WithEvents img_FOTPAC As System.Windows.Forms.PictureBox
    Public WithEvents lbl_FotografiaMsg As System.Windows.Forms.Label
    Public WithEvents txt_RG As System.Windows.Forms.Label
    Public WithEvents txt_CPF As System.Windows.Forms.Label
    Public WithEvents lbl_email As System.Windows.Forms.Label
    Public WithEvents lbl_Telefone2 As System.Windows.Forms.Label
    Public WithEvents lbl_Idade As System.Windows.Forms.Label
    Public WithEvents lbl_Tipo As System.Windows.Forms.Label
    Public WithEvents lbl_Medico2 As System.Windows.Forms.Label
    Public WithEvents lbl_RetornoPrevisto As System.Windows.Forms.Label
    Public WithEvents lbl_UltimaConsulta As System.Windows.Forms.Label
    Public WithEvents lbl_Observacao As System.Windows.Forms.Label
    Public WithEvents lbl_Validade As System.Windows.Forms.Label
    Public WithEvents lbl_Registro As System.Windows.Forms.Label
    Public WithEvents lbl_Convenio As System.Windows.Forms.Label
    Public WithEvents lbl_Indicacao As System.Windows.Forms.Label
    Public WithEvents lbl_Fax As System.Windows.Forms.Label
    Public WithEvents lbl_Telefone1 As System.Windows.Forms.Label
    Public WithEvents lbl_Nacionalidade As System.Windows.Forms.Label
    Public WithEvents lbl_Cep As System.Windows.Forms.Label
    Public WithEvents lbl_Estado As System.Windows.Forms.Label
    Public WithEvents lbl_Cidade As System.Windows.Forms.Label
    Public WithEvents lbl_bairro As System.Windows.Forms.Label
    Public WithEvents lbl_Endereco As System.Windows.Forms.Label
    Public WithEvents lbl_RespConjuge As System.Windows.Forms.Label
    Public WithEvents lbl_Profissao As System.Windows.Forms.Label
    Public WithEvents lbl_DataNascimento As System.Windows.Forms.Label
    Public WithEvents lbl_Cor As System.Windows.Forms.Label
    Public WithEvents lbl_Sexo As System.Windows.Forms.Label
    Public WithEvents lbl_EstadoCivil As System.Windows.Forms.Label
    Public WithEvents lbl_DataCadastro As System.Windows.Forms.Label
    Public WithEvents lbl_Nome As System.Windows.Forms.Label
    Public WithEvents lbl_Medico1 As System.Windows.Forms.Label
    Public WithEvents lbl_Codigo As System.Windows.Forms.Label
    Public WithEvents lbl_Fotografia As System.Windows.Forms.Label
End Class
