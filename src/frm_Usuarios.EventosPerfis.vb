Imports System.Math
Imports System.Drawing.Imaging
Partial Class frm_Usuarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that chk_TCTD_CheckedChanged can handle it. Each change of its
    ''' checked state runs ConfigurarTCTD, including changes made from code by VariaveisLimpa and
    ''' VariaveisRecupera.
    ''' </summary>
    Public WithEvents chk_TCTD As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Runs once when the form opens. If AbrirTabelas succeeds, the option lists are filled, the
    ''' last user in name order is shown (or the screen is cleared when there are none), the data
    ''' controls are locked and browse mode is set. vag_SITFRM reports the outcome to the rest of
    ''' the program.
    ''' </summary>
    Private Sub frm_Usuarios_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        mdg_CentralizaFormulario(Me, 0)

        'COLOCA O NOME DOS CAMPOS DAS TABELAS NO VETOR DE CAMPOS
        If AbrirTabelas() = True Then

            ' These lists are filled before any record is shown, because VariaveisRecupera and
            ' VariaveisLimpa select their items by index.
            Call OpcoesGrupoUsuario()

            Call OpcoesAviso()

            Call TabelaMedicos()

            Call TabelaAcessos()

            Call ConfiguraToolTipText()

            With tbm_usuarios

                ' Browsing starts in name order. LocalizaRegistro checks for the NOMUSU index and
                ' restores it after seeking by code, so the navigation buttons keep walking by
                ' name.
                .Index = "NOMUSU"

                If .RecordCount > 0 Then

                    .MoveLast(0)

                    'MOSTRA VALORES DAS VARIÁVEIS
                    Call VariaveisRecupera()

                Else

                    'LIMPAR TELA
                    Call VariaveisLimpa()

                End If

            End With

            ' Data controls stay locked until Incluir or Modificar unlocks them.
            Call HabilitaObjetosdeDados(False)

            'HABILITAR BOTOES DE COMANDOS
            Call HabilitaObjetosComandos()

            SSTab1.SelectedIndex = 0

            'VARIÁVEL USADA PARA VERIFICAR A OPERAÇÃO DO VB
            operacao = ""

            ' True tells the caller that the tables opened and the form is usable.
            vag_SITFRM = True

        Else

            ' False is set when the tables could not be opened, and nothing else is loaded.
            vag_SITFRM = False

        End If

    End Sub

    ''' <summary>
    ''' Each activation points the MDI help at this screen and re-applies the MDI editing objects
    ''' for this table, the user's rights and the pending operacao. Deactivate disables them again,
    ''' so only the active form drives them.
    ''' </summary>
    Private Sub frm_Usuarios_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Usuários")
        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEUSU, operacao)

    End Sub

    Private Sub frm_Usuarios_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

        mdg_ObjetosEdicaoDesabilita()

    End Sub

    ''' <summary>
    ''' Closing with an inclusion or alteration pending asks whether to save it. In browse mode the
    ''' form just releases the MDI editing objects and closes.
    ''' </summary>
    Private Sub frm_Usuarios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'SALVAR OS DADOS SE FORAM MODIFICADOS
        'SE FECHAR FECHA TABELAS
        If operacao <> "" Then

            ' The style 1 + 2 + 32 = 35 equals 3 + 32, which is Yes/No/Cancel with a question
            ' icon. That is why the cases test vbYes, vbNo and vbCancel.
            Select Case MsgBox("Salva " & operacao & " do cadastro do Usuário ?", CType(vbOKCancel + vbAbortRetryIgnore + vbQuestion, MsgBoxStyle), "ATENÇÃO")

                ' Cancel keeps the form open with the edit still pending. vag_JanelasFechadas is
                ' cleared to record that this window stayed open.
                Case vbCancel

                    vag_JanelasFechadas = False

                    e.Cancel = True

                Case vbYes

                    ' EditarSalvarCadastro returns False when the name or password check fails or
                    ' VariaveisSalva fails. The close is then cancelled so the entry can be
                    ' corrected.
                    If EditarSalvarCadastro() = True Then

                        'DESABILITA OBJETOS DE EDICAO DO MDIFORM AO FECHAR O VB
                        mdg_ObjetosEdicaoDesabilita()

                    Else

                        vag_JanelasFechadas = False

                        e.Cancel = True

                    End If

                ' No closes without calling Update, so the pending AddNew or Edit is not written
                ' by this handler.
                Case vbNo

                    'DESABILITA OBJETOS DE EDICAO DO MDIFORM AO FECHAR O FORM
                    mdg_ObjetosEdicaoDesabilita()

            End Select

        Else

            'DESABILITA OBJETOS DE EDICAO DO MDIFORM AO FECHAR O FORM
            mdg_ObjetosEdicaoDesabilita()

        End If

    End Sub

    ''' <summary>
    ''' The group controls which name control is visible and whether the warning option shows. Only
    ''' during an inclusion does it also apply a default rights profile; during an alteration the
    ''' stored rights are left as they are.
    ''' </summary>
    Private Sub cbo_GRPUSU_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_GRPUSU.SelectedIndexChanged

        ' Group index 1 takes its name from the physician list instead of the free-text name box,
        ' as EditarSalvarCadastro expects.
        If cbo_GRPUSU.SelectedIndex = 1 Then
            cbo_NOMMED.Visible = True
            txt_NOMUSU.Visible = False
        Else
            cbo_NOMMED.Visible = False
            txt_NOMUSU.Visible = True
        End If

        ' The warning option is offered to groups 1 and 2 only.
        If cbo_GRPUSU.SelectedIndex = 1 Or cbo_GRPUSU.SelectedIndex = 2 Then
            lbl_Aviso.Visible = True
            cbo_RECAVI.Visible = True
        Else
            lbl_Aviso.Visible = False
            cbo_RECAVI.Visible = False
        End If

        If operacao = "inclusão" Then

            Select Case cbo_GRPUSU.SelectedIndex

                Case 0  'NENHUM

                    Call PerfilNenhum()

                    cbo_MEDUSU.SelectedIndex = 0

                Case 1  'MÉDICO

                    Call PerfilMedico()

                    ' cbo_MEDUSU has one more leading item than cbo_NOMMED, the item that every
                    ' other group selects with index 0. For example, physician 3 in cbo_NOMMED
                    ' selects item 4 in cbo_MEDUSU.
                    cbo_MEDUSU.SelectedIndex = cbo_NOMMED.SelectedIndex + 1

                Case 2  'SECRETARIA

                    Call PerfilSecretaria()

                    cbo_MEDUSU.SelectedIndex = 0

                Case 3  'ADMINISTRADOR

                    Call PerfilAdministrador()

                    cbo_MEDUSU.SelectedIndex = 0

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Choosing another physician during an inclusion re-applies the physician profile and keeps
    ''' cbo_MEDUSU in step, using the same +1 offset as the group handler.
    ''' </summary>
    Private Sub cbo_NOMMED_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_NOMMED.SelectedIndexChanged

        If operacao = "inclusão" Then

            Select Case cbo_GRPUSU.SelectedIndex

                Case 1  'MÉDICO

                    Call PerfilMedico()

                    cbo_MEDUSU.SelectedIndex = cbo_NOMMED.SelectedIndex + 1

            End Select

        End If

    End Sub

    Private Sub chk_TCTD_CheckedChanged(sender As Object, e As EventArgs) Handles chk_TCTD.CheckedChanged
        'OBJETIVO:  Configurar os acessos do grupo TCTD

        Call ConfigurarTCTD()

    End Sub

    ''' <summary>
    ''' With chk_TCTD checked, three cadastro combos and eight print boxes are enabled. With it
    ''' unchecked, they are first reset to index 0 and unchecked, then disabled, so an unchecked
    ''' TCTD never leaves those rights set.
    ''' </summary>
    Private Sub ConfigurarTCTD()
        'OBJETIVO:  Configurar os acessos do grupo TCTD

        If chk_TCTD.Checked = True Then

            cbo_ACEPRH.Enabled = True
            cbo_ACEPRC.Enabled = True
            cbo_ACEPRI.Enabled = True

            chk_ACIPRO.Enabled = True
            chk_ACIEXA.Enabled = True
            chk_ACIRTA.Enabled = True
            chk_ACIDIE.Enabled = True
            chk_ACIORI.Enabled = True
            chk_ACILAU.Enabled = True
            chk_ACIREL.Enabled = True
            chk_ACILIS.Enabled = True

        Else

            cbo_ACEPRH.SelectedIndex = 0
            cbo_ACEPRC.SelectedIndex = 0
            cbo_ACEPRI.SelectedIndex = 0

            ' False converts to 0, which is CheckState.Unchecked.
            chk_ACIPRO.CheckState = False
            chk_ACIEXA.CheckState = False
            chk_ACIRTA.CheckState = False
            chk_ACIDIE.CheckState = False
            chk_ACIORI.CheckState = False
            chk_ACILAU.CheckState = False
            chk_ACIREL.CheckState = False
            chk_ACILIS.CheckState = False

            cbo_ACEPRH.Enabled = False
            cbo_ACEPRC.Enabled = False
            cbo_ACEPRI.Enabled = False

            chk_ACIPRO.Enabled = False
            chk_ACIEXA.Enabled = False
            chk_ACIRTA.Enabled = False
            chk_ACIDIE.Enabled = False
            chk_ACIORI.Enabled = False
            chk_ACILAU.Enabled = False
            chk_ACIREL.Enabled = False
            chk_ACILIS.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Button 0 drops cadastros and backup to index 0. Button 1 sets cadastros to index 1 and
    ''' leaves backup unchanged. Button 2 sets cadastros to 2 and backup to 1.
    ''' </summary>
    Private Sub cmd_Acesso_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Acesso_0.Click

        Call ConfiguraAcessoCadastros(Num:=0)
        Call ConfiguraAcessoBackup(Num:=0)

    End Sub

    Private Sub cmd_Acesso_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Acesso_1.Click

        Call ConfiguraAcessoCadastros(Num:=1)

    End Sub

    Private Sub cmd_Acesso_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Acesso_2.Click

        Call ConfiguraAcessoCadastros(Num:=2)
        Call ConfiguraAcessoBackup(Num:=1)

    End Sub

    Private Sub cmd_Acesso_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Acesso_3.Click

        ' Buttons 3, 4 and 5 set every table combo to index 0, 1 and 2 respectively.
        Call ConfiguraAcessoTabelas(Num:=0)

    End Sub

    Private Sub cmd_Acesso_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Acesso_4.Click

        Call ConfiguraAcessoTabelas(Num:=1)

    End Sub

    Private Sub cmd_Acesso_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Acesso_5.Click

        Call ConfiguraAcessoTabelas(Num:=2)

    End Sub

    Private Sub cmd_Acesso_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Acesso_6.Click

        ' Button 6 unchecks every print box and button 7 checks them all.
        Call ConfiguraAcessoImpressoes(Num:=0)

    End Sub

    Private Sub cmd_Acesso_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Acesso_7.Click

        Call ConfiguraAcessoImpressoes(Num:=1)

    End Sub

    Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click

        Call EditarAnteriorCadastro()

    End Sub

    Private Sub cmd_Primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Primeiro.Click

        Call EditarPrimeiroCadastro()

    End Sub

    Private Sub cmd_Proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Proximo.Click

        Call EditarProximoCadastro()

    End Sub

    Private Sub cmd_Ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ultimo.Click

        Call EditarUltimoCadastro()

    End Sub

    Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click

        Call EditarIncluirCadastro()

    End Sub

    Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click

        Call EditarExcluirCadastro()

    End Sub

    Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click

        Call EditarModificarCadastro()

    End Sub

    Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click

        Call EditarLocalizarCadastro()

    End Sub

    Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click

        Call EditarSalvarCadastro()

    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click

        Call EditarCancelarCadastro()

    End Sub

    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove

        Dim KeyButton As Short = eventArgs.Button \ &H100000
        Dim KeyShift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim x As Single = mdg_PixelsToTwips(CShort(eventArgs.X))
        Dim y As Single = mdg_PixelsToTwips(CShort(eventArgs.Y))

        ' The tooltip is refreshed on each mouse move, so it names the operation pending at that
        ' moment, for example "Cancela alteração do cadastro atual".
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")

    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click

        Call EditarFecharCadastro()

    End Sub

    ''' <summary>
    ''' Filters keys typed into the name box before they reach it.
    ''' </summary>
    Private Sub txt_NOMUSU_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMUSU.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 39 Then
            'SE ESTIVER TENTANDO DIGITAR UM APOSTROFO
            Call mdg_MensagemApostrofo()
            ' An apostrophe (code 39) becomes 0, and Handled = True below drops it.
            KeyAscii = 0
        Else
            ' Every other key is upper-cased, for example "a" (97) becomes "A" (65).
            KeyAscii = Asc(UCase(Chr(KeyAscii)))
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub

    ''' <summary>
    ''' Puts the screen into the state of a blank new user: code 0, first item in every list,
    ''' password date set to today, TCTD off and every right at index 0 or unchecked. Used when the
    ''' table is empty and at the start of an inclusion.
    ''' </summary>
    Public Sub VariaveisLimpa()

        NUMUSU = 0
        cbo_GRPUSU.SelectedIndex = 0
        cbo_NOMMED.SelectedIndex = 0
        txt_NOMUSU.Text = ""
        txt_SENUSU.Text = ""
        DATSEN = Today
        cbo_RECAVI.SelectedIndex = 0
        cbo_MEDUSU.SelectedIndex = 0

        ' Setting this to False fires ConfigurarTCTD if it was checked, which resets and disables
        ' the TCTD group.
        chk_TCTD.Checked = False

        ' The name box was cleared just above, so ConfiguraAcessoCadastros also resets cbo_ACEUSU.
        ' It skips cbo_ACEUSU only while the name reads SUPERVISOR.
        Call ConfiguraAcessoCadastros(Num:=0)
        Call ConfiguraAcessoBackup(Num:=0)
        Call ConfiguraAcessoTabelas(Num:=0)
        Call ConfiguraAcessoImpressoes(Num:=0)

    End Sub

    Public Sub PerfilNenhum()

        Call ConfiguraAcessoCadastros(Num:=0)

        ' Same result as ConfiguraAcessoBackup(0): copy and restore at index 0.
        cbo_ACECOP.SelectedIndex = 0
        cbo_ACEREC.SelectedIndex = 0

        Call ConfiguraAcessoTabelas(Num:=0)
        Call ConfiguraAcessoImpressoes(Num:=0)

    End Sub

    ''' <summary>
    ''' Cadastros and tables at index 2, copy 1 and restore 0, and every print box checked.
    ''' </summary>
    Public Sub PerfilMedico()

        Call ConfiguraAcessoCadastros(Num:=2)

        cbo_ACECOP.SelectedIndex = 1
        cbo_ACEREC.SelectedIndex = 0

        Call ConfiguraAcessoTabelas(Num:=2)
        Call ConfiguraAcessoImpressoes(Num:=1)

    End Sub

    ''' <summary>
    ''' Starts from the physician profile and then lowers some rights. The overrides must come after
    ''' the bulk calls, or ConfiguraAcessoCadastros and ConfiguraAcessoImpressoes would overwrite
    ''' them.
    ''' </summary>
    Public Sub PerfilSecretaria()

        Call ConfiguraAcessoCadastros(Num:=2)

        ' PRH, PRC, PRI and the user-management right drop to index 0.
        cbo_ACEPRH.SelectedIndex = 0
        cbo_ACEPRC.SelectedIndex = 0
        cbo_ACEPRI.SelectedIndex = 0
        cbo_ACEUSU.SelectedIndex = 0

        cbo_ACECOP.SelectedIndex = 1
        cbo_ACEREC.SelectedIndex = 0

        Call ConfiguraAcessoTabelas(Num:=2)
        Call ConfiguraAcessoImpressoes(Num:=1)


        ' Eight print boxes are unchecked. AGE, AGC, AGR, AGL, AGS, AGT, ATE, REC and LIS stay
        ' checked from ConfiguraAcessoImpressoes(1).
        chk_ACIPRO.CheckState = False
        chk_ACIEXA.CheckState = False
        chk_ACIRTA.CheckState = False
        chk_ACIDIE.CheckState = False
        chk_ACIORI.CheckState = False
        chk_ACILAU.CheckState = False
        chk_ACIREL.CheckState = False
        chk_ACIMOV.CheckState = False

    End Sub

    ''' <summary>
    ''' Highest level everywhere: cadastros and tables at 2, copy and restore at 1, and all print
    ''' boxes checked.
    ''' </summary>
    Public Sub PerfilAdministrador()

        Call ConfiguraAcessoCadastros(Num:=2)
        Call ConfiguraAcessoBackup(Num:=1)
        Call ConfiguraAcessoTabelas(Num:=2)
        Call ConfiguraAcessoImpressoes(Num:=1)

    End Sub

    ''' <summary>
    ''' Num is a combo index and is applied to thirteen cadastro combos.
    ''' </summary>
    Public Sub ConfiguraAcessoCadastros(ByRef Num As Short)

        cbo_ACEPAC.SelectedIndex = Num
        cbo_ACEPRH.SelectedIndex = Num
        cbo_ACEPRC.SelectedIndex = Num
        cbo_ACEPRI.SelectedIndex = Num
        cbo_ACEAGE.SelectedIndex = Num
        cbo_ACEAGC.SelectedIndex = Num
        cbo_ACEAGR.SelectedIndex = Num
        cbo_ACEAGL.SelectedIndex = Num
        cbo_ACEAGS.SelectedIndex = Num
        cbo_ACEAGT.SelectedIndex = Num
        cbo_ACEIMG.SelectedIndex = Num
        cbo_ACELIC.SelectedIndex = Num
        cbo_ACEMED.SelectedIndex = Num

        ' When the name box reads SUPERVISOR, the user-management combo is left as it is, so
        ' neither the access buttons nor the profiles change it for that user.
        If txt_NOMUSU.Text <> "SUPERVISOR" Then

            cbo_ACEUSU.SelectedIndex = Num

        End If


    End Sub

    ''' <summary>
    ''' Num is the index for both the copy and restore combos.
    ''' </summary>
    Public Sub ConfiguraAcessoBackup(ByRef Num As Short)

        cbo_ACECOP.SelectedIndex = Num
        cbo_ACEREC.SelectedIndex = Num

    End Sub

    Public Sub ConfiguraAcessoTabelas(ByRef Num As Short)

        'FORMA PRÁTICA DE COLOCAR O MESMO ACESSO NAS TABELAS 
        cbo_ACECON.SelectedIndex = Num
        ' Thirteen table combos receive the same index. ACEIMG is set by ConfiguraAcessoCadastros,
        ' not here.
        cbo_ACEIND.SelectedIndex = Num
        cbo_ACEESP.SelectedIndex = Num
        cbo_ACEDIA.SelectedIndex = Num
        cbo_ACECLI.SelectedIndex = Num
        cbo_ACECIR.SelectedIndex = Num
        cbo_ACEEXA.SelectedIndex = Num
        cbo_ACEREM.SelectedIndex = Num
        cbo_ACEDIE.SelectedIndex = Num
        cbo_ACEORI.SelectedIndex = Num
        cbo_ACELAU.SelectedIndex = Num
        cbo_ACEANA.SelectedIndex = Num
        cbo_ACEANO.SelectedIndex = Num

    End Sub

    Public Sub ConfiguraAcessoImpressoes(ByRef Num As Short)

        ' Num is used as a CheckState: 0 unchecks and 1 checks all seventeen print boxes.
        chk_ACIPRO.CheckState = Num
        chk_ACIAGE.CheckState = Num
        chk_ACIAGC.CheckState = Num
        chk_ACIAGR.CheckState = Num
        chk_ACIAGL.CheckState = Num
        chk_ACIAGS.CheckState = Num
        chk_ACIAGT.CheckState = Num
        chk_ACIEXA.CheckState = Num
        chk_ACIRTA.CheckState = Num
        chk_ACIDIE.CheckState = Num
        chk_ACIORI.CheckState = Num
        chk_ACILAU.CheckState = Num
        chk_ACIREL.CheckState = Num
        chk_ACIATE.CheckState = Num
        chk_ACIREC.CheckState = Num
        chk_ACIMOV.CheckState = Num
        chk_ACILIS.CheckState = Num

    End Sub

    ''' <summary>
    ''' Copies the current tbm_usuarios row into the controls and returns True. Setting cbo_GRPUSU
    ''' fires its handler, which only toggles visibility here because profiles are applied only
    ''' during an inclusion.
    ''' </summary>
    Public Function VariaveisRecupera() As Boolean

        On Error GoTo Trata_Erro

        'OBJETIVO: RECUPERAR OS VALORES DAS TABELAS

        NUMUSU = tbm_usuarios.Fields("NUMUSU").Value

        ' The stored group is the combo index itself, 0 to 3, matching the Case labels of the
        ' group handler.
        cbo_GRPUSU.SelectedIndex = tbm_usuarios.Fields("GRPUSU").Value

        If cbo_GRPUSU.SelectedIndex = 1 Then

            ' A physician's stored name is matched against the trimmed list items. An unmatched
            ' name selects item 0, the same as a match on the first item.
            cbo_NOMMED.SelectedIndex = ProcuraMedicoNome(tbm_usuarios.Fields("NOMUSU").Value)

            cbo_NOMMED.Visible = True

            txt_NOMUSU.Text = ""

        Else

            cbo_NOMMED.SelectedIndex = 0
            cbo_NOMMED.Visible = False
            txt_NOMUSU.Text = tbm_usuarios.Fields("NOMUSU").Value

        End If

        txt_SENUSU.Text = tbm_usuarios.Fields("SENUSU").Value

        ' A user with no stored password date gets today.
        If IsDBNull(tbm_usuarios.Fields("DTSSEN").Value) = True Then

            DATSEN = Today

        Else

            DATSEN = CDate(tbm_usuarios.Fields("DTSSEN").Value)

        End If


        ' True selects item 0 and False selects item 1.
        cbo_RECAVI.SelectedIndex = IIf(tbm_usuarios.Fields("RECAVI").Value = True, 0, 1)

        ' The stored number is compared with each item's data. No match selects item 0.
        cbo_MEDUSU.SelectedIndex = ProcuraMedicoNumero(tbm_usuarios.Fields("MEDUSU").Value)

        'CARREGA CAMPOS CADASTRAIS
        If tbm_usuarios.Fields("TCTD").Value = False Then

            ' chk_TCTD is set before the access fields below, because its handler may reset PRH,
            ' PRC, PRI and some print boxes. Loading the fields afterwards keeps the stored
            ' values.
            chk_TCTD.CheckState = CheckState.Unchecked

        Else

            chk_TCTD.CheckState = CheckState.Checked

        End If

        cbo_ACEPAC.SelectedIndex = tbm_usuarios.Fields("ACEPAC").Value
        cbo_ACEPRH.SelectedIndex = tbm_usuarios.Fields("ACEPRH").Value
        cbo_ACEPRC.SelectedIndex = tbm_usuarios.Fields("ACEPRC").Value
        cbo_ACEPRI.SelectedIndex = tbm_usuarios.Fields("ACEPRI").Value
        cbo_ACEAGE.SelectedIndex = tbm_usuarios.Fields("ACEAGE").Value
        cbo_ACEAGC.SelectedIndex = tbm_usuarios.Fields("ACEAGC").Value
        cbo_ACEAGR.SelectedIndex = tbm_usuarios.Fields("ACEAGR").Value
        cbo_ACEAGL.SelectedIndex = tbm_usuarios.Fields("ACEAGL").Value
        cbo_ACEAGS.SelectedIndex = tbm_usuarios.Fields("ACEAGS").Value
        cbo_ACEAGT.SelectedIndex = tbm_usuarios.Fields("ACEAGT").Value
        cbo_ACELIC.SelectedIndex = tbm_usuarios.Fields("ACELIC").Value
        cbo_ACEMED.SelectedIndex = tbm_usuarios.Fields("ACEMED").Value
        cbo_ACEUSU.SelectedIndex = tbm_usuarios.Fields("ACEUSU").Value


        'CARREGA BACKUP
        If IsDBNull(tbm_usuarios.Fields("ACECOP").Value) = True Then
            ' A null ACECOP selects index 1 and a null ACEREC index 0, the same pair PerfilMedico
            ' and PerfilSecretaria set.
            cbo_ACECOP.SelectedIndex = 1
        Else
            cbo_ACECOP.SelectedIndex = tbm_usuarios.Fields("ACECOP").Value
        End If

        If IsDBNull(tbm_usuarios.Fields("ACEREC").Value) = True Then
            cbo_ACEREC.SelectedIndex = 0
        Else
            cbo_ACEREC.SelectedIndex = tbm_usuarios.Fields("ACEREC").Value
        End If


        'CARREGA TABELAS
        cbo_ACECON.SelectedIndex = tbm_usuarios.Fields("ACECON").Value
        cbo_ACEIND.SelectedIndex = tbm_usuarios.Fields("ACEIND").Value
        cbo_ACEESP.SelectedIndex = tbm_usuarios.Fields("ACEESP").Value
        cbo_ACEDIA.SelectedIndex = tbm_usuarios.Fields("ACEDIA").Value
        cbo_ACECLI.SelectedIndex = tbm_usuarios.Fields("ACECLI").Value
        cbo_ACECIR.SelectedIndex = tbm_usuarios.Fields("ACECIR").Value
        cbo_ACEEXA.SelectedIndex = tbm_usuarios.Fields("ACEEXA").Value
        cbo_ACEREM.SelectedIndex = tbm_usuarios.Fields("ACEREM").Value
        cbo_ACEDIE.SelectedIndex = tbm_usuarios.Fields("ACEDIE").Value
        cbo_ACEORI.SelectedIndex = tbm_usuarios.Fields("ACEORI").Value
        cbo_ACELAU.SelectedIndex = tbm_usuarios.Fields("ACELAU").Value
        cbo_ACEANA.SelectedIndex = tbm_usuarios.Fields("ACEANA").Value
        cbo_ACEANO.SelectedIndex = tbm_usuarios.Fields("ACEANO").Value
        cbo_ACEIMG.SelectedIndex = tbm_usuarios.Fields("ACEIMG").Value

        'CARREGA IMPRESSÕES
        chk_ACIPRO.CheckState = tbm_usuarios.Fields("ACIPRO").Value
        ' Each stored value is assigned straight to CheckState, as ConfiguraAcessoImpressoes does
        ' with 0 and 1.
        chk_ACIAGE.CheckState = tbm_usuarios.Fields("ACIAGE").Value
        chk_ACIAGC.CheckState = tbm_usuarios.Fields("ACIAGC").Value
        chk_ACIAGR.CheckState = tbm_usuarios.Fields("ACIAGR").Value
        chk_ACIAGL.CheckState = tbm_usuarios.Fields("ACIAGL").Value
        chk_ACIAGS.CheckState = tbm_usuarios.Fields("ACIAGS").Value
        chk_ACIAGT.CheckState = tbm_usuarios.Fields("ACIAGT").Value
        chk_ACIEXA.CheckState = tbm_usuarios.Fields("ACIEXA").Value
        chk_ACIRTA.CheckState = tbm_usuarios.Fields("ACIRTA").Value
        chk_ACIDIE.CheckState = tbm_usuarios.Fields("ACIDIE").Value
        chk_ACIORI.CheckState = tbm_usuarios.Fields("ACIORI").Value
        chk_ACILAU.CheckState = tbm_usuarios.Fields("ACILAU").Value
        chk_ACIREL.CheckState = tbm_usuarios.Fields("ACIREL").Value
        chk_ACIATE.CheckState = tbm_usuarios.Fields("ACIATE").Value
        chk_ACIREC.CheckState = tbm_usuarios.Fields("ACIREC").Value
        chk_ACIMOV.CheckState = tbm_usuarios.Fields("ACIMOV").Value
        chk_ACILIS.CheckState = tbm_usuarios.Fields("ACILIS").Value

        Return True

' Any failure while loading, such as a stored index outside a list, comes here.
Trata_Erro:

        ' When mdg_TrataErro returns True, the failing statement is retried. Otherwise the user is
        ' warned and False is returned. The callers in this class do not check the result.
        If mdg_TrataErro(Err.Number, Err.Description, Me.Tabela) Then
            Resume
        End If

        Call MsgBox("Usuário não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")

        Return False

    End Function

End Class
