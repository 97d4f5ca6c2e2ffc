Partial Class frm_Configuracoes
    Inherits System.Windows.Forms.Form

End Class
