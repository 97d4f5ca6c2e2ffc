Partial Class frm_TISS_XML
    Inherits System.Windows.Forms.Form

    Public WithEvents txt_Data As System.Windows.Forms.TextBox
    Public WithEvents cmd_VerXML As System.Windows.Forms.Button
    Public WithEvents _SSTab_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents SSTab As System.Windows.Forms.TabControl
End Class
