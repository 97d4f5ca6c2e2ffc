Partial Class frm_TISS
    Inherits System.Windows.Forms.Form

    Public WithEvents txt_VLUDES3 As TextBox
    Public WithEvents txt_PERDES3 As TextBox
    Public WithEvents txt_QTDDES3 As TextBox
    Public WithEvents cbo_NATDES3 As ComboBox
    Public WithEvents txt_VLTDES2 As TextBox
    Public WithEvents txt_VLUDES2 As TextBox
    Public WithEvents txt_PERDES2 As TextBox
    Public WithEvents txt_QTDDES2 As TextBox
    Public WithEvents cbo_NATDES2 As ComboBox
    Public WithEvents cbo_ViasDespesas As ComboBox
    Public WithEvents txt_VLTDES5 As TextBox
    Public WithEvents txt_VLUDES5 As TextBox
    Public WithEvents txt_PERDES5 As TextBox
    Public WithEvents txt_QTDDES5 As TextBox
    Public WithEvents cbo_NATDES5 As ComboBox
    Public WithEvents txt_VLTDES4 As TextBox
    Public WithEvents txt_VLUDES4 As TextBox
    Public WithEvents txt_PERDES4 As TextBox
    Public WithEvents txt_QTDDES4 As TextBox
    Public WithEvents cbo_NATDES4 As ComboBox
    Public WithEvents txt_VLTDES1 As TextBox
    Public WithEvents txt_VLUDES1 As TextBox
    Public WithEvents txt_PERDES1 As TextBox
    Public WithEvents txt_QTDDES1 As TextBox
    Public WithEvents cbo_NATDES1 As ComboBox
    Public WithEvents txt_VLTDES0 As TextBox
    Public WithEvents cbo_NomeContratadoDespesas As ComboBox
    Public WithEvents txt_VLUDES0 As TextBox
    Public WithEvents txt_PERDES0 As TextBox
    Public WithEvents txt_QTDDES0 As TextBox
    Public WithEvents cbo_NATDES0 As ComboBox
    Public WithEvents Label4 As Label
    Public WithEvents Label3 As Label
    Public WithEvents _tab_Guias_TabPage2 As TabPage
    Public WithEvents cbo_NUMPRO0 As ComboBox
    Public WithEvents cbo_NUMPRO1 As ComboBox
    Public WithEvents cbo_NUMPRO2 As ComboBox
    Public WithEvents cbo_TIPPRO0 As ComboBox
    Public WithEvents cbo_TIPPRO1 As ComboBox
    Public WithEvents cbo_TIPPRO2 As ComboBox
    Public WithEvents cbo_TIPPRO3 As ComboBox
    Public WithEvents cbo_TIPPRO4 As ComboBox
    Public WithEvents cbo_NUMPRO3 As ComboBox
End Class
