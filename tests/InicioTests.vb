''' <summary>The program's start: Siscon.ini, the three databases, licence, doctors and users.</summary>
<Collection("Programa")>
Public Class InicioTests

    ''' <summary>
    ''' Checks that Siscon.ini is written on a first start and read back on the next one.
    ''' </summary>
    <Fact>
    Public Sub Inicio_SisconIniEscritoNaPrimeiraPartidaELidoNaSeguinte()
        Preparar()
        ' Every copy is deleted, including the one in COPIA, so this start finds no settings file
        ' at all.
        For Each Ini In {"Siscon.ini", "Siscon.cop", Path.Combine("COPIA", "Siscon.ini")}
            File.Delete(Path.Combine(Pasta, Ini))
        Next
        Responder()
        Assert.True(mdg_LerConfiguracaoInicial())
        Assert.Contains(Mensagens, Function(M) M.Contains("(siscon.ini) inexistente ou danificado"))
        Assert.True(File.Exists(Path.Combine(Pasta, "Siscon.ini")))

        ' Non-default values are saved, then cleared along with the database path, so the second
        ' read can only get them back from the file.
        vag_MSGINT = 3 : vag_BLOQUE = 12
        mdg_ConfiguracoesSalvar()
        vag_MSGINT = 0 : vag_BLOQUE = 0 : vag_PATHDB = ""
        Responder()
        Assert.True(mdg_LerConfiguracaoInicial())
        Assert.Empty(Mensagens)
        Assert.Equal(3S, vag_MSGINT)
        Assert.Equal(12, vag_BLOQUE)
        Assert.Equal(Pasta, vag_PATHDB)
    End Sub

    ''' <summary>A Siscon.ini of an older version, without the last lines, keeps its options; the
    ''' lines it lacks take their defaults.</summary>
    <Fact>
    Public Sub Inicio_SisconIniDeVersaoAnteriorMantemAsOpcoes()
        Preparar()
        vag_MSGINT = 3
        mdg_ConfiguracoesSalvar()
        Dim Ini = Path.Combine(Pasta, "Siscon.ini")
        Dim Linhas = File.ReadAllLines(Ini)
        ' Dropping the last 11 lines stands for a file from an earlier version: vag_BLOQUE is 0
        ' before the read and comes back as 24, its default, while the saved vag_MSGINT of 3 is
        ' kept.
        File.WriteAllLines(Ini, Linhas.Take(Linhas.Length - 11))
        vag_MSGINT = 0 : vag_BLOQUE = 0
        Responder()
        Assert.True(mdg_LerConfiguracaoInicial())
        Assert.Empty(Mensagens)
        Assert.Equal(3S, vag_MSGINT)
        Assert.Equal(24, vag_BLOQUE)
    End Sub

    <Fact>
    Public Sub Inicio_AoFecharOsBancosOUsuarioSaiDoSistema()
        ' How Sair and the main window's close box end, after Application.Exit (which would end
        ' the dialogs of the tests that follow).
        AbrirPrograma()
        ' Closing the databases logs the supervisor out: the last line of login.txt ends with a
        ' False flag.
        Assert.True(mdg_FecharBD())
        Assert.EndsWith("""SUPERVISOR"",""True"",""True"",""False""", File.ReadAllLines(Path.Combine(Pasta, "login.txt")).Last())
        ' The system database is reopened only to read the user's row back and check that LOGUSU
        ' was cleared.
        Assert.True(mdg_AbrirBDSistema())
        tbg_Usuarios.Index = "NOMUSU"
        tbg_Usuarios.Seek("=", "SUPERVISOR")
        Assert.False(tbg_Usuarios.Fields("LOGUSU").Value)
    End Sub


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
        ' The stored CR1USU must equal the value mdg_Cripitografia1 computes over the user's
        ' fields.
        Assert.Equal(mdg_Cripitografia1(mdg_UsuarioSomaCampo()), tbg_Usuarios.Fields("CR1USU").Value)
    End Sub

    <Fact>
    Public Sub Inicio_LoginAbreAJanelaPrincipalComOsMenusDoUsuario()
        AbrirPrograma()
        Assert.True(vag_USULOG)
        Assert.Equal("SUPERVISOR", vag_NOMUSU)
        ' With the licence unregistered, the program runs in demo mode.
        Assert.True(vag_SISDEM)
        Assert.True(Forms.frmMDI_Sistema.Visible)
        Assert.True(Forms.frmMDI_Sistema.mnu_ArqUsu.Enabled)
        Assert.Contains(Mensagens, Function(M) M.Contains("LGPD"))
    End Sub

End Class
