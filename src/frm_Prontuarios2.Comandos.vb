' Runs the patient record form: it resets the form state on load, sends each button click to an
' Editar*, Localizar* or print routine, and opens image viewers. The strings operacao,
' ophistoricos, opcondutas and opimagens hold the pending edit state, and empty means nothing
' pending. Activated reloads conducts for the current patient, enables the editing objects and
' sets vag_PROOP2. Deactivate and FormClosing disable the editing objects. Closing first offers to
' save a pending history or image edit. The print buttons call PacienteCorrente and fill vag_
' globals before opening their forms.
Imports VB = Microsoft.VisualBasic
Partial Public Class frm_Prontuarios2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach to these controls' events.
    ''' </summary>
    Public WithEvents cmd_Recibo As System.Windows.Forms.Button
    Public WithEvents fra_Manutencao As System.Windows.Forms.GroupBox
    Public WithEvents cmd_Incluir As System.Windows.Forms.Button
    Public WithEvents cmd_Modificar As System.Windows.Forms.Button
    Public WithEvents cmd_Excluir As System.Windows.Forms.Button
    Public WithEvents cmd_Localizar As System.Windows.Forms.Button
    Public WithEvents cmd_Salvar As System.Windows.Forms.Button
    Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
    Public WithEvents fra_Movimentacao As System.Windows.Forms.GroupBox
    Public WithEvents cmd_Anterior As System.Windows.Forms.Button
    Public WithEvents cmd_Primeiro As System.Windows.Forms.Button
    Public WithEvents cmd_Proximo As System.Windows.Forms.Button
    Public WithEvents cmd_Ultimo As System.Windows.Forms.Button
    Public WithEvents cmd_Fechar As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cbo_Modo As System.Windows.Forms.ComboBox
    Public WithEvents lbl_Modo As System.Windows.Forms.Label

    Private Sub frm_Prontuarios2_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        FuncoesDiversas.mdg_CentralizaFormulario(Me, 0)

        Me.txt_NOMPAC.Text = "" 'retira o texto do cabeçalho do formulário

        OpcoesEstadoCivil()                  'carrega as opções de Estado Civil
        OpcoesSexo() 'carrega as opções de sexo
        OpcoesCor() 'carrega as Cor
        OpcoesTipoConsulta() 'carrega as opções do Modo 
        OpcoesModoConsulta() 'carrega as opções do Modo 
        TabelaMedicos()
        VariaveisLimpaPaciente()             'limpa variaveis globais paciente
        ConfiguraToolTipText()

        operacao = "" 'nao esta em estado de Inclusao, Modificacao ou Exclusao
        ' FormClosing looks only at ophistoricos and opimagens to decide whether to ask about
        ' saving, so both must start empty.
        ophistoricos = ""
        opcondutas = ""
        opimagens = ""
        ' TabPages is zero-based, so tabs 1 to 5 are disabled here and the first page keeps its
        ' current state.
        Me.SSTab1.TabPages(1).Enabled = False
        Me.SSTab1.TabPages(2).Enabled = False
        Me.SSTab1.TabPages(3).Enabled = False
        Me.SSTab1.TabPages(4).Enabled = False
        Me.SSTab1.TabPages(5).Enabled = False

        EXIPAC = False

        Tabela = "Paciente"
        ' Zero means no patient is loaded, and Activated then skips loading conducts.
        NumPac = 0

    End Sub
    Private Sub frm_Prontuarios2_Activated(eventSender As Object, eventArgs As EventArgs) Handles Me.Activated

        ' The help keyword is set on the MDI parent, not on this form, and is set again on each
        ' activation.
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Prontuário")

        ' With a patient loaded, the conduct list is reloaded on every activation, not only the
        ' first.
        If NumPac <> 0 Then
            LocalizaCondutas(NumPac)
        End If

        'Habilita o formulário ao paciente baseado no seu nível de acesso
        FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRH, operacao)

        'Habilita os Comandos ao Profissional
        HabilitaObjetosComandos()
        ' Deactivate does not clear this flag; only the end of FormClosing sets it back to False.
        vag_PROOP2 = True

    End Sub
    Private Sub frm_Prontuarios2_Deactivate(eventSender As Object, eventArgs As EventArgs) Handles Me.Deactivate

        'Desabilita o formulário de Prontuários
        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()

    End Sub
    Private Sub frm_Prontuarios2_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only pending history or image edits cause a prompt; a pending conduct edit (opcondutas)
        ' does not.
        If ophistoricos <> "" Or opimagens <> "" Then
            If ophistoricos <> "" Then
                Dim Resp As Short
                ' The style adds up to YesNoCancel plus Question: OkCancel (1) + AbortRetryIgnore
                ' (2) = 3, which is YesNoCancel. That is why the cases below test Yes, No and
                ' Cancel.
                Resp = MsgBox("Salva " & operacao & " do cadastro de Histórico ?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "ATENÇÃO")
                Select Case Resp
                    ' Cancel sets e.Cancel, so the form stays open with the edit still pending.
                    Case MsgBoxResult.Cancel
                        vag_JanelasFechadas = False
                        e.Cancel = True
                        Exit Sub
                    Case MsgBoxResult.Yes
                        ' The history tab (index 1) is selected before saving, so the save runs
                        ' with that tab current.
                        SSTab1.SelectedIndex = 1
                        If EditarSalvarCadastro() Then
                            ' Editing objects are disabled here only when no image edit follows,
                            ' because the image prompt below disables them itself.
                            If opimagens = "" Then
                                FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
                            End If
                        Else
                            ' A save that returns False also cancels the close, so the user can
                            ' correct the data.
                            vag_JanelasFechadas = False
                            e.Cancel = True
                            Exit Sub
                        End If
                    Case MsgBoxResult.No
                        If opimagens = "" Then
                            FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
                        End If
                End Select
            End If

            ' This is reached after a history save or a No answer, or directly when only an image
            ' edit is pending.
            If opimagens <> "" Then
                Dim Resp As Short
                Resp = MsgBox("Salva " & operacao & " do cadastro de Imagem ?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "ATENÇÃO")
                Select Case Resp
                    Case MsgBoxResult.Cancel
                        vag_JanelasFechadas = False
                        e.Cancel = True
                        Exit Sub
                    Case MsgBoxResult.Yes
                        ' The image tab is index 3; it is selected before the save, as with
                        ' history above.
                        SSTab1.SelectedIndex = 3
                        If EditarSalvarCadastro() Then
                            FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
                        Else
                            vag_JanelasFechadas = False
                            e.Cancel = True
                            Exit Sub
                        End If
                    Case MsgBoxResult.No
                        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
                End Select
            End If
        Else
            ' When nothing is pending, the form just disables the editing objects and closes.
            FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
        End If

        ' This is skipped when a Cancel or a failed save left the sub early, so the flag stays
        ' True while the form remains open.
        vag_PROOP2 = False

    End Sub
    Private Sub frm_Prontuarios2_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles Me.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division moves the modifier bits down. Shift+F10 has KeyData &H10000 + &H79,
        ' which gives 1; Control gives 2 and Alt gives 4.
        Dim ShiftConstant As Short = eventArgs.KeyData \ &H10000

        ' F10 starts the anamnesis search only on the history tab and only while a history edit is
        ' pending.
        If SSTab1.SelectedIndex = 1 Then
            If ophistoricos <> "" Then
                If KeyCode = System.Windows.Forms.Keys.F10 Then
                    LocalizarAnamnese()
                End If
            End If
        End If

    End Sub
    Private Sub cmd_Paciente_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Paciente.Click

        'LOCALIZA PACIENTE
        LocalizarPaciente()

    End Sub
    ''' <summary>
    ''' Each navigation and editing button calls one Editar* routine, and the handler itself adds no
    ''' checks.
    ''' </summary>
    Private Sub cmd_Anterior_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Anterior.Click

        EditarAnteriorCadastro()

    End Sub
    Private Sub cmd_Primeiro_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Primeiro.Click

        EditarPrimeiroCadastro()

    End Sub
    Private Sub cmd_Proximo_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Proximo.Click

        EditarProximoCadastro()

    End Sub
    Private Sub cmd_Ultimo_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Ultimo.Click

        EditarUltimoCadastro()

    End Sub
    Private Sub cmd_Incluir_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Incluir.Click

        EditarIncluirCadastro()

    End Sub
    Private Sub cmd_Excluir_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Excluir.Click

        EditarExcluirCadastro()

    End Sub
    Private Sub cmd_Modificar_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Modificar.Click

        EditarModificarCadastro()

    End Sub
    Private Sub cmd_Localizar_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Localizar.Click

        EditarLocalizarCadastro()

    End Sub
    Private Sub cmd_Salvar_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Salvar.Click

        EditarSalvarCadastro()

    End Sub
    Private Sub cmd_Cancelar_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Cancelar.Click

        EditarCancelarCadastro()

    End Sub
    Private Sub cmd_Cancelar_MouseMove(eventSender As Object, eventArgs As MouseEventArgs) Handles cmd_Cancelar.MouseMove

        ' Dividing by &H100000 maps MouseButtons to small numbers: Left gives 1 and Right gives 2.
        ' The modifier keys and the twip coordinates are worked out the same way.
        Dim Button As Short = eventArgs.Button \ &H100000

        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = FuncoesDiversas.mdg_PixelsToTwips(eventArgs.X)
        Dim Y As Single = FuncoesDiversas.mdg_PixelsToTwips(eventArgs.Y)
        ' The tooltip is reset on every mouse move, so its text names the current operacao.
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")

    End Sub
    Private Sub cmd_Imagem_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Imagem.Click

        'COMANDO DE ABERTURA DE IMAGENS
        vag_FORCOR = "PR2"
        FuncoesDiversas.mdg_LerFormulario(frm_Fotografia, 1, 9)

    End Sub
    Private Sub cmd_Anamneses_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Anamneses.Click

        'Localiza as anamneses
        LocalizarAnamnese()

    End Sub
    Private Sub cmd_Receita_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Receita.Click

        'Carrega o Paciente
        PacienteCorrente()
        FuncoesDiversas.mdg_LerFormulario(frm_ImpReceita, 0, vag_ACIRTA)

    End Sub
    Private Sub cmd_SolExames_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_SolExames.Click

        'Carrega o Paciente 
        PacienteCorrente()
        FuncoesDiversas.mdg_LerFormulario(frm_ImpSolExame, 0, vag_ACIEXA)

    End Sub
    Private Sub cmd_Orientacao_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Orientacao.Click

        PacienteCorrente()
        FuncoesDiversas.mdg_LerFormulario(frm_ImpOrientacao, 0, vag_ACIORI)

    End Sub
    Private Sub cmd_Dieta_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Dieta.Click

        'Localiza Paciente Corrente
        PacienteCorrente()
        FuncoesDiversas.mdg_LerFormulario(frm_ImpDieta, 0, vag_ACIDIE)

    End Sub
    Private Sub cmd_Laudo_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Laudo.Click

        'Localiza Paciente Corrente 
        PacienteCorrente()
        FuncoesDiversas.mdg_LerFormulario(frm_ImpLaudo, 0, vag_ACILAU)

    End Sub
    Private Sub cmd_Recibo_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Recibo.Click

        PacienteCorrente()

        'Carrega as Variaveis Globais para impressao do Recibo
        vag_NUMCON = FuncoesDiversas.GetItemDataCbox(cbo_CONHIS, cbo_CONHIS.SelectedIndex)

        ' All three procedure rows follow the same rule. Index 0 zeroes both number and value.
        ' Index 1 keeps the value but sets the number to 0. Index 2 or more reads the number from
        ' the item data of the matching cbo_NUMPRO box.
        vag_TIPPRO(0) = cbo_TIPPRO0.SelectedIndex
        If vag_TIPPRO(0) > 0 Then
            If (vag_TIPPRO(0) > 1) Then
                vag_NUMPRO(0) = FuncoesDiversas.GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
            Else
                vag_NUMPRO(0) = 0
            End If
            ' Empty or non-numeric text in the value box gives 0. The format turns 1234.5
            ' into "1,234.50", with separators from the current culture.
            If IsNumeric(txt_VALPRO0.Text) Then
                vag_VALPRO(0) = VB.Format(CDec(txt_VALPRO0.Text), "###,###,##0.00")
            Else
                vag_VALPRO(0) = 0
            End If
        Else
            vag_NUMPRO(0) = 0
            vag_VALPRO(0) = 0
        End If

        vag_TIPPRO(1) = cbo_TIPPRO1.SelectedIndex
        If vag_TIPPRO(1) > 0 Then
            If (vag_TIPPRO(1) > 1) Then
                vag_NUMPRO(1) = FuncoesDiversas.GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
            Else
                vag_NUMPRO(1) = 0
            End If
            If IsNumeric(txt_VALPRO1.Text) Then
                vag_VALPRO(1) = VB.Format(CDec(txt_VALPRO1.Text), "###,###,##0.00")
            Else
                vag_VALPRO(1) = 0
            End If
        Else
            vag_NUMPRO(1) = 0
            vag_VALPRO(1) = 0
        End If

        vag_TIPPRO(2) = cbo_TIPPRO2.SelectedIndex
        If vag_TIPPRO(2) > 0 Then
            If (vag_TIPPRO(2) > 1) Then
                vag_NUMPRO(2) = FuncoesDiversas.GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
            Else
                vag_NUMPRO(2) = 0
            End If
            If IsNumeric(txt_VALPRO2.Text) Then
                vag_VALPRO(2) = VB.Format(CDec(txt_VALPRO2.Text), "###,###,##0.00")
            Else
                vag_VALPRO(2) = 0
            End If
        Else
            vag_NUMPRO(2) = 0
            vag_VALPRO(2) = 0
        End If

        ' The day numbers are read for all three rows whatever procedure type is chosen.
        vag_NUMDIA(0) = FuncoesDiversas.GetItemDataCbox(cbo_NUMDIA0, cbo_NUMDIA0.SelectedIndex)
        vag_NUMDIA(1) = FuncoesDiversas.GetItemDataCbox(cbo_NUMDIA1, cbo_NUMDIA1.SelectedIndex)
        vag_NUMDIA(2) = FuncoesDiversas.GetItemDataCbox(cbo_NUMDIA2, cbo_NUMDIA2.SelectedIndex)

        ' The receipt form opens only after every vag_ value above has been filled.
        FuncoesDiversas.mdg_LerFormulario(frm_Recibos, 0, vag_ACIREC)

    End Sub
    Private Sub cmd_Fechar_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Fechar.Click

        'Fecha o formulário
        EditarFecharCadastro()

    End Sub
    Private Sub img_FOTPAC_Click(eventSender As Object, eventArgs As EventArgs) Handles img_FOTPAC.Click

        ' With vag_SISNOR True the photo comes from vag_PATHFO, otherwise from TEMP\FOTOS under
        ' the application folder. NumPac 42 gives the file name F000042.fot.
        If vag_SISNOR = True Then
            NomFot = vag_PATHFO & "\F" & VB.Format(NumPac, "000000") & ".fot"
        Else
            NomFot = My.Application.Info.DirectoryPath & "\TEMP\FOTOS\F" & VB.Format(NumPac, "000000") & ".fot"
        End If

        ' Dir returns an empty string for a missing file, so the click does nothing when the
        ' patient has no photo.
        If Dir(NomFot) <> "" Then
            vag_IMAGEM = NomFot
            FuncoesDiversas.mdg_LerFormulario(frm_VisualizaImagens, 1, 9)
        End If

    End Sub
    Private Sub img_IMAGEM_Click(eventSender As Object, eventArgs As EventArgs) Handles img_IMAGEM.Click

        ' Outside an edit (operacao empty), the file of the current tbm_Imagens record is shown;
        ' NUMIMG 7 gives I000007.ima. During an edit, the working file IMAGEM.PR2 in the
        ' application folder is shown instead.
        If Not IsNothing(Me.img_IMAGEM.Image) Then
            'Determina a Imagem a ser Mostrada
            If operacao = "" Then
                'Localiza a imagem real do paciente
                If vag_SISNOR = True Then
                    NomImg = vag_PATHIM & "\I" & VB.Format(tbm_Imagens.Fields("NUMIMG").Value, "000000") & ".ima"
                Else
                    NomImg = My.Application.Info.DirectoryPath & "\TEMP\IMAGENS\I" & VB.Format(tbm_Imagens.Fields("NUMIMG").Value, "000000") & ".ima"
                End If
            Else
                'Localiza a imagem temporario 
                NomImg = My.Application.Info.DirectoryPath & "\IMAGEM.PR2"
            End If
            'Mostra a Imagem
            If Dir(NomImg) <> "" Then
                ' The viewer gets the path through the vag_IMAGEM global, so it is set before the
                ' form opens.
                vag_IMAGEM = NomImg
                FuncoesDiversas.mdg_LerFormulario(frm_VisualizaImagens, 1, 9)
            End If
        End If

    End Sub
    Private Sub img_IMAGEM_LoadCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles img_IMAGEM.LoadCompleted

        ' LoadCompleted fires after an asynchronous load. The placeholder label is shown only when
        ' no image came out of the load.
        If Not IsNothing(Me.img_IMAGEM.Image) Then
            Me.lbl_Imagem.Visible = False
        Else
            Me.lbl_Imagem.Visible = True
        End If

    End Sub

End Class
