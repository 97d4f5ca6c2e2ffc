''' <summary>The program's start: Siscon.ini, the three databases, licence, doctors and users.</summary>
<Collection("Programa")>
Public Class InicioTests

    <Fact>
    Public Sub Inicio_AbreOsBancosELeLicencaMedicosEUsuarios()
        Iniciar()
        Assert.True(mdg_AbrirBDTabelas())
        ' Unregistered licence: the code's demo number.
        Assert.Equal("000000", vag_REGLIC)
        Assert.True(vag_NUMMED(1) > 0)
        tbg_Usuarios.Index = "NOMUSU"
        tbg_Usuarios.Seek("=", "SUPERVISOR")
        Assert.False(tbg_Usuarios.NoMatch)
        Assert.Equal(mdg_Cripitografia1(mdg_UsuarioSomaCampo()), tbg_Usuarios.Fields("CR1USU").Value)
    End Sub

    <Fact>
    Public Sub Inicio_LoginAbreAJanelaPrincipalComOsMenusDoUsuario()
        AbrirPrograma()
        Assert.True(vag_USULOG)
        Assert.Equal("SUPERVISOR", vag_NOMUSU)
        Assert.True(vag_SISDEM)
        Assert.True(Forms.frmMDI_Sistema.Visible)
        Assert.Contains(Mensagens, Function(M) M.Contains("LGPD"))
    End Sub

End Class
