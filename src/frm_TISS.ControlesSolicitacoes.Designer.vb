Partial Class frm_TISS
    Inherits System.Windows.Forms.Form

    Public WithEvents cbo_NUMPRO4 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_GuiaSEno0 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_GuiaSEno1 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_GuiaSEno2 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_GuiaSEno3 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_GuiaSEno4 As System.Windows.Forms.ComboBox
    Public WithEvents frm_SE As System.Windows.Forms.GroupBox
    Public WithEvents txt_ObservacaoSE As System.Windows.Forms.TextBox
    Public WithEvents cbo_CaraterSolicitacao As System.Windows.Forms.ComboBox
    Public WithEvents cbo_TipoAtendimento As System.Windows.Forms.ComboBox
    Public WithEvents txt_IndicacaoClinicaSE As System.Windows.Forms.TextBox
    Public WithEvents lbl_obsSE As System.Windows.Forms.Label
    Public WithEvents lbl_CaraterSolicitacao As System.Windows.Forms.Label
    Public WithEvents lbl_TipoAtendimento As System.Windows.Forms.Label
    Public WithEvents lbl_IndicacaoClinicaSE As System.Windows.Forms.Label
    Public WithEvents lbl_Data As System.Windows.Forms.Label
    Public WithEvents _tab_Guias_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents lbl_obsSI As System.Windows.Forms.Label
    Public WithEvents lbl_CaraterInternacaO As System.Windows.Forms.Label
    Public WithEvents lbl_TipoInternacao As System.Windows.Forms.Label
    Public WithEvents lbl_RegimeInternacao As System.Windows.Forms.Label
    Public WithEvents lbl_QtdDiarias As System.Windows.Forms.Label
    Public WithEvents lbl_IndicacaoClinicaSI As System.Windows.Forms.Label
    Public WithEvents txt_DataAdmissao As System.Windows.Forms.MaskedTextBox
    Public WithEvents txt_ObservacaoSI As System.Windows.Forms.TextBox
    Public WithEvents cbo_CaraterInternacao As System.Windows.Forms.ComboBox
    Public WithEvents cbo_TipoInternacao As System.Windows.Forms.ComboBox
    Public WithEvents cbo_RegimeInternacao As System.Windows.Forms.ComboBox
    Public WithEvents txt_QtdDiarias As System.Windows.Forms.TextBox
    Public WithEvents txt_IndicacaoClinicaSI As System.Windows.Forms.TextBox
    Public WithEvents cbo_NUMPRO9 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_NUMPRO8 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_TIPPRO9 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_TIPPRO8 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_TIPPRO7 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_TIPPRO6 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_TIPPRO5 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_NUMPRO7 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_NUMPRO6 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_NUMPRO5 As System.Windows.Forms.ComboBox
    Public WithEvents frm_SI As System.Windows.Forms.GroupBox
    Public WithEvents _tab_Guias_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents tab_Guias As System.Windows.Forms.TabControl
End Class
