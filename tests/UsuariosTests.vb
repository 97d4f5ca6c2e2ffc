''' <summary>
''' Users (frm_Usuarios, frm_Acesso, frm_AlteraSenha), doctors (frm_Medicos) and the licence
''' (frm_Licenca), driven from the main window's menus.
''' </summary>
<Collection("Programa")>
Public Class UsuariosTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit disposes the class after each test, so this puts back the default login (SUPERVISOR
    ''' with an empty password) and drops the administrator rights, keeping a switched user or taken
    ''' rights from leaking into the next test of the collection.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Usuario = "SUPERVISOR" : Senha = "" : vag_USUADM = False
    End Sub

    ' Runs Acao once the modal dialog Janela shows.
    Private WithEvents Vigia As New Timer With {.Interval = 50}
    ''' <summary>
    ''' The pending dialog and its action, shared between Quando and the tick handler; only one pair
    ''' is held, so a second Quando before the first dialog shows replaces it.
    ''' </summary>
    Private Janela As Form, Acao As Action

    ''' <summary>
    ''' Must be called before the click that opens the modal dialog, because that click does not
    ''' return until the dialog closes; the timer's ticks, pumped by the dialog's own message loop,
    ''' then run the action from inside it.
    ''' </summary>
    Private Sub Quando(Dialogo As Form, Fazer As Action)
        Janela = Dialogo : Acao = Fazer : Vigia.Start()
    End Sub

    Private Sub Vigia_Tick(sender As Object, e As EventArgs) Handles Vigia.Tick
        ' Ticks that come before the dialog is visible do nothing, so the action waits however
        ' long the dialog takes to show.
        If Janela Is Nothing OrElse Not Janela.Visible Then Return
        ' Stopping and clearing before the action runs means that a tick fired while the action
        ' pumps messages, for example through a message box, cannot start the action a second
        ' time.
        Vigia.Stop() : Janela = Nothing : Acao()
    End Sub

    ''' <summary>Localizar: picks the listed record holding Texto and shows it.</summary>
    Private Sub Localizar(Botao As Button, Texto As String)
        Quando(Forms.frm_Localizar, Sub()
                                        With Forms.frm_Localizar
                                            ' Picks the first listed item whose text contains
                                            ' Texto, so a fragment shared by several records picks
                                            ' the earliest one in the list.
                                            .lst_Procura.SelectedIndex = .lst_Procura.Items.Cast(Of Object).ToList().FindIndex(Function(I) I.ToString().Contains(Texto))
                                            .cmd_Exibir.PerformClick()
                                        End With
                                    End Sub)
        ' Clicked last, because the search window is modal and the handler set up above fills it
        ' in.
        Botao.PerformClick()
    End Sub

    ''' <summary>Arquivos/Usuários/Trocar Usuário, answered with Nome and SenhaUsuario.</summary>
    Private Sub TrocarUsuario(Nome As String, SenhaUsuario As String)
        ' The login opened by the menu is answered from these two shared values.
        Usuario = Nome : Senha = SenhaUsuario
        Logar = True
        Responder()
        Forms.frmMDI_Sistema.mnu_ArqUsuUsu.PerformClick()
    End Sub

    ''' <summary>
    ''' Grupo is the index in the group box; the optional Acesso button is clicked after that choice
    ''' and before saving, so its rights override the group's (group 0 with the first access button
    ''' is read back with ACEUSU 1).
    ''' </summary>
    Private Sub IncluirUsuario(Nome As String, Grupo As Integer, SenhaUsuario As String, Optional Acesso As Button = Nothing)
        With Forms.frm_Usuarios
            .cmd_Incluir.PerformClick()
            .cbo_GRPUSU.SelectedIndex = Grupo
            .txt_NOMUSU.Text = Nome
            .txt_SENUSU.Text = SenhaUsuario
            If Acesso IsNot Nothing Then Acesso.PerformClick()
            .cmd_Salvar.PerformClick()
        End With
    End Sub

    ''' <summary>Seeks the user and checks the row's tamper code, as the login does.</summary>
    Private Function LerUsuario(Nome As String) As DAO.Recordset
        ' Looks the row up through the name index; the table is left on that row, so callers can
        ' read more of its fields straight from tbg_Usuarios.
        tbg_Usuarios.Index = "NOMUSU"
        tbg_Usuarios.Seek("=", Nome)
        Assert.False(tbg_Usuarios.NoMatch, Nome)
        ' Both tamper codes must match codes computed again from the row's field sum, so any save
        ' path that changes a field without rewriting the codes fails here.
        Assert.Equal(mdg_Cripitografia1(mdg_UsuarioSomaCampo()), tbg_Usuarios.Fields("CR1USU").Value)
        Assert.Equal(mdg_Cripitografia2(mdg_UsuarioSomaCampo()), tbg_Usuarios.Fields("CR2USU").Value)
        Return tbg_Usuarios
    End Function

    <Fact>
    Public Sub Login_SenhaCertaEntraComOsAcessosDoUsuarioErradaNao()
        Iniciar()
        Forms.frm_Acesso.Show()
        Forms.frm_Acesso.txt_NOMUSU.Text = "SUPERVISOR"
        Forms.frm_Acesso.txt_SENUSU.Text = "errada"
        Responder()
        ' A wrong password leaves the user logged out and the login window open.
        Forms.frm_Acesso.cmd_Entrar.PerformClick()
        Assert.Contains("ATENÇÃO: Senha errada !", Mensagens)
        Assert.False(vag_USULOG)
        Assert.True(Forms.frm_Acesso.Visible)

        ' An empty password is right for SUPERVISOR and gives the full rights checked below.
        Forms.frm_Acesso.txt_SENUSU.Text = ""
        Forms.frm_Acesso.cmd_Entrar.PerformClick()
        Assert.True(vag_USULOG)
        Assert.Equal("SUPERVISOR", vag_NOMUSU)
        Assert.Equal(2, vag_ACEUSU)
        Assert.Equal(1, vag_ACECOP)
        Assert.True(LerUsuario("SUPERVISOR").Fields("LOGUSU").Value)
        ' The audit file's last line must end with the user's name and three True flags, each
        ' quoted.
        Assert.EndsWith("""SUPERVISOR"",""True"",""True"",""True""", File.ReadAllLines(Path.Combine(Pasta, "login.txt")).Last())
    End Sub

    ''' <summary>A user whose copy and receipt rights are empty, as in a database of an older version,
    ''' is read at the login with neither right.</summary>
    <Fact>
    Public Sub Login_DireitosDeCopiaERecibosVaziosLidosComoNenhum()
        Iniciar()
        ' Both rights are set to Null, and the database is then closed and reopened so the login
        ' reads the changed row again.
        dbg_Sistema.Execute("update Usuarios set ACECOP = null, ACEREC = null where NOMUSU = 'SUPERVISOR'")
        dbg_Sistema.Close()
        Assert.True(mdg_AbrirBDSistema())
        ' Both rights are set to 1 first, so the zeros asserted below show that the read wrote
        ' them and did not just leave them as they were.
        vag_ACECOP = 1 : vag_ACEREC = 1
        mdg_LerUsuario("SUPERVISOR")
        Assert.Equal(0, vag_ACECOP)
        Assert.Equal(0, vag_ACEREC)
    End Sub

    <Fact>
    Public Sub Usuarios_DoisUsuariosComAcessosDiferentesValemNosMenusAposTrocarUsuario()
        AbrirPrograma()
        Forms.frmMDI_Sistema.mnu_ArqUsuMan.PerformClick()
        IncluirUsuario("MARIA", 2, "senha1")
        IncluirUsuario("JOAO", 0, "senha2", Forms.frm_Usuarios.cmd_Acesso_1)
        Assert.Equal(0, LerUsuario("MARIA").Fields("ACEUSU").Value)
        ' The same row is still current, so the patient rights are read from it without a second
        ' lookup.
        Assert.Equal(2, tbg_Usuarios.Fields("ACEPAC").Value)
        Assert.Equal(1, LerUsuario("JOAO").Fields("ACEUSU").Value)
        Forms.frm_Usuarios.Close()

        TrocarUsuario("MARIA", "senha1")
        Assert.Equal("MARIA", vag_NOMUSU)
        Assert.Equal("MARIA", Forms.frmMDI_Sistema.stb_Sistema.Items(2).Text)
        ' Switching user clears the logged flag of the user who was logged in before.
        Assert.False(LerUsuario("SUPERVISOR").Fields("LOGUSU").Value)
        Responder()
        Forms.frmMDI_Sistema.mnu_ArqUsuMan.PerformClick()
        ' Group 2 gives ACEUSU 0, which refuses the users window outright.
        Assert.Contains("ATENÇÃO: Operação não autorizada !", Mensagens)
        Assert.False(Forms.frm_Usuarios.Visible)

        ' Consulta only: the window opens, its changes are refused.
        TrocarUsuario("JOAO", "senha2")
        Forms.frmMDI_Sistema.mnu_ArqUsuMan.PerformClick()
        Assert.True(Forms.frm_Usuarios.Visible)
        Responder()
        Forms.frm_Usuarios.cmd_Incluir.PerformClick()
        Assert.Contains("ATENÇÃO: Operação não autorizada !", Mensagens)
        ' The refused include never starts, so the form's operation stays empty.
        Assert.Equal("", Forms.frm_Usuarios.operacao)
        Forms.frm_Usuarios.Close()
    End Sub

    <Fact>
    Public Sub Usuarios_ModificaLocalizaExcluiECancela()
        AbrirPrograma()
        Forms.frmMDI_Sistema.mnu_ArqUsuMan.PerformClick()
        Dim F = Forms.frm_Usuarios
        IncluirUsuario("MARIA", 2, "senha1")
        F.cmd_Modificar.PerformClick()
        F.txt_SENUSU.Text = "senha9"
        F.cmd_Salvar.PerformClick()
        ' The new password is stored as typed.
        Assert.Equal("senha9", LerUsuario("MARIA").Fields("SENUSU").Value)

        F.cmd_Ultimo.PerformClick()
        Assert.Equal("SUPERVISOR", F.txt_NOMUSU.Text)
        Responder()
        F.cmd_Excluir.PerformClick()
        ' The browse ends on SUPERVISOR, which the form refuses to delete.
        Assert.Contains("ATENÇÃO: Você não pode excluir este Usuário !", Mensagens)
        Localizar(F.cmd_Localizar, "MARIA")
        Assert.Equal("MARIA", F.txt_NOMUSU.Text)
        Responder("Yes")
        F.cmd_Excluir.PerformClick()
        tbg_Usuarios.Seek("=", "MARIA")
        Assert.True(tbg_Usuarios.NoMatch)
        ' After a confirmed delete, the form shows the remaining user.
        Assert.Equal("SUPERVISOR", F.txt_NOMUSU.Text)

        ' An abandoned inclusion adds nothing and returns to browsing.
        F.cmd_Incluir.PerformClick()
        F.txt_NOMUSU.Text = "JOSE"
        Responder("Yes")
        F.cmd_Cancelar.PerformClick()
        ' Cancelling with Yes discards the typed name and returns the form to browsing with one
        ' user in the table.
        Assert.Equal("", F.operacao)
        Assert.True(F.cmd_Incluir.Enabled)
        Assert.Equal(1, tbg_Usuarios.RecordCount)
        F.Close()
    End Sub

    <Fact>
    Public Sub Usuarios_SalvarRecusaNomeRepetidoESenhaCurtaSemPerderAInclusao()
        AbrirPrograma()
        Forms.frmMDI_Sistema.mnu_ArqUsuMan.PerformClick()
        Dim F = Forms.frm_Usuarios
        Responder()
        ' A name that already exists is refused.
        IncluirUsuario("SUPERVISOR", 2, "senha1")
        Assert.Contains("ATENÇÃO: Usuário já cadastrado com este nome !", Mensagens)
        Responder()
        F.txt_NOMUSU.Text = "MARIA"
        F.txt_SENUSU.Text = "abc"
        ' Three characters is below the five-character minimum.
        F.cmd_Salvar.PerformClick()
        Assert.Contains("ATENÇÃO: Senha inválido (mínimo 5 dígitos) !", Mensagens)
        ' Both refusals keep the inclusion open, so fixed fields can be saved again without
        ' clicking Incluir; nothing has been written yet.
        Assert.Equal("inclusão", F.operacao)
        Assert.Equal(1, tbg_Usuarios.RecordCount)
        Responder("Yes")
        F.cmd_Cancelar.PerformClick()
        F.Close()
    End Sub

    <Fact>
    Public Sub AlterarSenha_ConfirmacaoDiferenteRecusadaENovaSenhaValeNoLoginSeguinte()
        AbrirPrograma()
        Forms.frmMDI_Sistema.mnu_ArqUsuMan.PerformClick()
        IncluirUsuario("MARIA", 2, "senha1")
        Forms.frm_Usuarios.Close()
        TrocarUsuario("MARIA", "senha1")

        Quando(Forms.frm_AlteraSenha, Sub()
                                          With Forms.frm_AlteraSenha
                                              .txt_SenhaAtual.Text = "senha1"
                                              .txt_NovaSenha1.Text = "nova12"
                                              .txt_NovaSenha2.Text = "nova13"
                                              ' The first click has a mismatched confirmation and
                                              ' is refused, but the dialog stays open, so the
                                              ' second click with matching passwords runs in the
                                              ' same dialog.
                                              .cmd_Alterar.PerformClick()
                                              .txt_NovaSenha2.Text = "nova12"
                                              .cmd_Alterar.PerformClick()
                                          End With
                                      End Sub)
        Responder()
        Forms.frmMDI_Sistema.mnu_ArqUsuSen.PerformClick()
        Assert.Contains("ATENÇÃO: Novas senhas não conferem, re-digite-as !", Mensagens)
        Assert.Equal("nova12", LerUsuario("MARIA").Fields("SENUSU").Value)

        ' Going through SUPERVISOR and back proves the new password is the one the login now
        ' accepts.
        TrocarUsuario("SUPERVISOR", "")
        TrocarUsuario("MARIA", "nova12")
        Assert.Equal("MARIA", vag_NOMUSU)
    End Sub

    <Fact>
    Public Sub AlterarSenha_VencidaLevaATrocaNaEntradaSeguinte()
        AbrirPrograma()
        Forms.frmMDI_Sistema.mnu_ArqUsuMan.PerformClick()
        IncluirUsuario("MARIA", 2, "senha1")
        LerUsuario("MARIA").Edit()
        ' The password date is set 200 days back, past the expiry limit that the next start
        ' checks.
        tbg_Usuarios.Fields("DTSSEN").Value = Today.AddDays(-200)
        tbg_Usuarios.Update()
        ' The program is closed so the next start reads the same databases again.
        Fechar()

        ' The next start, on the same databases, as MARIA.
        Usuario = "MARIA" : Senha = "senha1"
        ' Registered before the start, because the change-password dialog opens in the middle of
        ' the startup.
        Quando(Forms.frm_AlteraSenha, Sub()
                                          With Forms.frm_AlteraSenha
                                              .txt_SenhaAtual.Text = "senha1"
                                              .txt_NovaSenha1.Text = "nova12"
                                              .txt_NovaSenha2.Text = "nova12"
                                              .cmd_Alterar.PerformClick()
                                          End With
                                      End Sub)
        Responder()
        Logar = True
        Forms.frmMDI_Sistema.Show()
        Assert.Contains("ATENÇÃO: Seu prazo para trocar sua senha expirou, troque sua senha !", Mensagens)
        Assert.False(vag_SENTRO)
        Assert.Equal("nova12", LerUsuario("MARIA").Fields("SENUSU").Value)
        ' Changing the password sets its date to today, which restarts the expiry count.
        Assert.Equal(Today, tbg_Usuarios.Fields("DTSSEN").Value)
    End Sub

    <Fact>
    Public Sub AlterarSenha_SoAvisoDos160Aos179Dias()
        Iniciar()
        Responder()
        ' At 159 days no warning is shown.
        Assert.True(mdg_VerificaTrocaSenha(Today.AddDays(-159)))
        Assert.Empty(Mensagens)
        ' At 179 days the warning reports 1 day left, so the password expires at 180 days (180 −
        ' 179 = 1).
        Assert.True(mdg_VerificaTrocaSenha(Today.AddDays(-179)))
        Assert.Contains("ATENÇÃO: Favor trocar sua senha, seu prazo vencerá em 1 dias !", Mensagens)
    End Sub

    ''' <summary>Include and delete are the administrator's (who has no login): the test takes
    ''' the program's own administrator rights.</summary>
    <Fact>
    Public Sub Medicos_IncluiModificaLocalizaEExcluiDentroDoLimiteDaLicenca()
        AbrirPrograma()
        mdg_LerUsuarioAdm()
        vag_USUADM = True
        Forms.frmMDI_Sistema.mnu_ArqMed.PerformClick()
        Dim F = Forms.frm_Medicos
        Responder()
        ' While the existing doctor is in the table, an include is refused as over the licence.
        F.cmd_Incluir.PerformClick()
        Assert.Contains("ATENÇÃO: Número de Médicos ou Profissionais licenciados excedido !", Mensagens)
        Responder("Yes")
        F.cmd_Excluir.PerformClick()
        ' Requery makes the table's record count reflect the delete.
        tbg_Medicos.Requery()
        Assert.Equal(0, tbg_Medicos.RecordCount)

        F.cmd_Incluir.PerformClick()
        F.txt_NUMMED.Text = "2"
        F.txt_SIGMED.Text = "DRCARLOS"
        F.txt_NOMMED.Text = "CARLOS DA SILVA"
        F.cmd_Salvar.PerformClick()
        Assert.Equal("", F.operacao)
        ' Saving refreshes the in-memory list of doctor codes with the new doctor.
        Assert.Equal("DRCARLOS", vag_SIGMED(1))
        F.cmd_Modificar.PerformClick()
        F.txt_EMAMED.Text = "carlos@exemplo.com.br"
        F.cmd_Salvar.PerformClick()
        ' The table is queried again so the saved e-mail is read from the database, not from a
        ' stale buffer.
        tbg_Medicos.Requery()
        Assert.Equal("carlos@exemplo.com.br", tbg_Medicos.Fields("EMAMED").Value)
        Localizar(F.cmd_Localizar, "DRCARLOS")
        Assert.Equal("CARLOS DA SILVA", F.txt_NOMMED.Text)
        F.Close()

        ' The other windows' doctor boxes.
        Forms.frmMDI_Sistema.mnu_ArqUsuMan.PerformClick()
        ' The users window's doctor box is filled from the doctor list after the new doctor was
        ' added.
        Assert.Contains("DRCARLOS", Forms.frm_Usuarios.cbo_MEDUSU.Items.Cast(Of Object).Select(Function(I) I.ToString()))
        Forms.frm_Usuarios.Close()
    End Sub

    <Fact>
    Public Sub Licenca_DadosDoLicenciadoSalvosComAChaveIntactaEAlteracaoDaChaveDenunciada()
        AbrirPrograma()
        Forms.frmMDI_Sistema.mnu_ArqLic.PerformClick()
        Dim F = Forms.frm_Licenca
        F.cmd_Modificar.PerformClick()
        ' The registration key cannot be edited, even in modify mode.
        Assert.False(F.txt_REGLIC.Enabled)
        F.txt_ENDLIC.Text = "DAS FLORES"
        F.txt_CIDLIC.Text = "CURITIBA"
        Responder()
        F.cmd_Salvar.PerformClick()
        Assert.Empty(Mensagens)
        Assert.Equal("CURITIBA", vag_CIDLIC)
        Assert.Equal("000000", vag_REGLIC)
        F.Close()
        ' Saving through the form keeps the licence row's check valid, so the check passes with no
        ' message.
        Assert.True(mdg_VerificaTabelaLicenca())
        Assert.Empty(Mensagens)

        Dim Licenca = dbg_Registro.OpenRecordset("Licenca")
        Licenca.Edit()
        ' Writing straight to the table, bypassing the form, changes the row without updating its
        ' check.
        Licenca.Fields("QTMLIC").Value = 9
        Licenca.Update()
        dbg_Registro.Close()
        Assert.True(mdg_AbrirBDRegistro())
        mdg_VerificaTabelaLicenca()
        ' After the registry database is reopened, the check reports that the licence table was
        ' changed without authorization.
        Assert.Contains("RaltaZa 2021 - ATENÇÃO!: Tabela de Licença alterada sem autorização, Cuidado!", Mensagens)
    End Sub

End Class
