' Runs the patient-record form's life cycle and routes its buttons. Load resets the edit flags
' (operacao, ophistoricos, opimagens, where an empty string means no edit is open) and leaves only
' the first tab enabled. Activated reads the shared patient number vag_NUMPAC and then locates
' that patient or, if an edit is open, returns to the pending tab. FormClosing offers to save
' pending history and image edits. Most buttons delegate to the Editar* routines or call
' PacienteCorrente before opening another form through mdg_LerFormulario, so that form sees the
' current patient.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frm_Prontuarios1
    Inherits System.Windows.Forms.Form
    ' =====================================================================
    '      Funcionalidade deste formulário / programa
    ' Prontuário de Clínica Médica - RaltaZa - frm_Prontuarios1
    ' Cadastro de Prontuário
    ' =====================================================================
    Private Sub frm_Prontuarios1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Centraliza formulário na tela
        Call FuncoesDiversas.mdg_CentralizaFormulario(Me, 0)
        ' The name box starts empty; Activated compares it with vag_NOMPAC to decide whether the
        ' patient must be located again.
        txt_NOMPAC.Text = ""
        ' Load runs before the first Activated, so these set-up calls are complete before
        ' Activated sets cbo_MEDPAC.SelectedIndex from ProcuraMedico.
        Call OpcoesEstadoCivil()
        Call OpcoesSexo()
        Call OpcoesCor()
        Call OpcoesTipoConsulta()
        Call OpcoesModoConsulta()
        Call TabelaMedicos()
        Call VariaveisLimpaPaciente()
        Call ConfiguraToolTipText()
        ' Activated and FormClosing test these three flags against "" to tell whether a record, a
        ' history or an image edit is still open.
        operacao = ""
        ophistoricos = ""
        opcondutas = ""
        opimagens = ""
        ' Tabs 1 to 5 start disabled, which leaves only tab 0 usable when the form opens.
        SSTab1.TabPages.Item(1).Enabled = False
        SSTab1.TabPages.Item(2).Enabled = False
        SSTab1.TabPages.Item(3).Enabled = False
        SSTab1.TabPages.Item(4).Enabled = False
        SSTab1.TabPages.Item(5).Enabled = False
        ' With EXIPAC False, the test in Activated is true even if both names are empty. For
        ' example, vag_NOMPAC = "" and txt_NOMPAC = "" still make the patient load on the first
        ' activation.
        EXIPAC = False
        Tabela = "Paciente"
        ' NumPac 0 never equals a nonzero vag_NUMPAC, so Activated treats a fresh form as holding
        ' another patient.
        NumPac = 0
    End Sub
    ''' <summary>
    ''' Runs on every activation, not only the first. It loads the requested patient unless an edit
    ''' is open. Afterwards it always refreshes the current-patient values, the editing objects and
    ''' the command buttons.
    ''' </summary>
    Private Sub frm_Prontuarios1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Prontuário")
        ' A zero vag_NUMPAC means no patient was requested, so the form falls back to tab 0.
        If vag_NUMPAC <> 0 Then
            Dim Habilita As String
            ' While an edit is open, the requested patient is never loaded. The user only gets a
            ' warning if it is a different patient, and the tab of each pending sub-edit is
            ' reselected and re-enabled for editing.
            If operacao <> "" Then
                If vag_NUMPAC <> NumPac Then
                    MsgBox("Prontuário do(a) paciente " & Trim(vag_NOMPAC) & " não recuperado, pois no momento o prontuário do(a) paciente " & Trim(txt_NOMPAC.Text) & " esta sendo editado. Salve o prontuário do(a) paciente  que esta sendo editado no momento e tente novamente.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                End If
                If ophistoricos <> "" Then
                    Tabela = "Historicos"
                    SSTab1.SelectTab(1)
                    Habilita = True
                    Call HabilitaObjetosdeDadosHistorico(Habilita)
                End If
                ' When both history and image edits are pending, this block runs second, so tab 3
                ' ends selected and Tabela ends as "Imagens".
                If opimagens <> "" Then
                    Tabela = "Imagens"
                    SSTab1.SelectTab(3)
                    Habilita = True
                    Call HabilitaObjetosdeDadosImagem(Habilita)
                End If
            Else
                ' The patient is reloaded only when the name differs or no patient was marked as
                ' existing. Re-activating on the same patient with EXIPAC True skips this block.
                If Trim(vag_NOMPAC) <> Trim(txt_NOMPAC.Text) Or EXIPAC = False Then
                    cbo_MEDPAC.SelectedIndex = ProcuraMedico(vag_MEDNUM)
                    Call LocalizaPaciente(vag_NUMPAC)
                    ' Only when TCTD is False and DTCPAC is later than vag_DTLGPD does the form
                    ' stay on tab 0. Otherwise it opens the history tab with the history objects
                    ' disabled (Habilita False).
                    If tbc_Pacientes.Fields("TCTD").Value = False And tbc_Pacientes.Fields("DTCPAC").Value > vag_DTLGPD Then
                        SSTab1.SelectTab(0)
                    Else
                        SSTab1.SelectedIndex = 1
                        SSTab1.SelectTab(1)
                        txt_DATHIS.Focus()
                        Tabela = "Historicos"
                        Habilita = False
                        Call HabilitaObjetosdeDadosHistorico(Habilita)
                    End If
                End If
            End If
            ' Runs for every nonzero vag_NUMPAC, except for another patient while an edit is open.
            If operacao = "" Or vag_NUMPAC = NumPac Then
                Call LocalizaCondutas(vag_NUMPAC)
            End If
        Else
            SSTab1.SelectTab(0)
        End If
        ' These run after every branch above, so the buttons match the final Tabela and operacao,
        ' and vag_ACEPRH is passed to decide what may be edited.
        Call PacienteCorrente()
        Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRH, operacao)
        Call HabilitaObjetosComandos()
        ' FormClosing sets this back to False.
        vag_PROOP1 = True
    End Sub
    ''' <summary>
    ''' Editing objects are disabled whenever another window takes focus; the next Activated enables
    ''' them again through mdg_ObjetosEdicaoHabilita.
    ''' </summary>
    Private Sub frm_Prontuarios1_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub
    ''' <summary>
    ''' Prompts once for each pending sub-edit, history first and then image. Cancel, or a save that
    ''' returns False, keeps the form open and sets vag_JanelasFechadas to False. Yes and No both go
    ''' on to the next prompt.
    ''' </summary>
    Private Sub frm_Prontuarios1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ophistoricos <> "" Or opimagens <> "" Then
            If ophistoricos <> "" Then
                Select Case MsgBox("Salva " & operacao & " do cadastro de Histórico ?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "ATENÇÃO")
                    Case MsgBoxResult.Cancel
                        vag_JanelasFechadas = False
                        e.Cancel = True
                        Exit Sub
                    Case MsgBoxResult.Yes
                        ' EditarSalvarCadastro serves both the history save and the image save.
                        ' The matching tab (1 here, 3 below) is selected before each call.
                        SSTab1.SelectedIndex = 1
                        If EditarSalvarCadastro() Then
                            ' If an image edit is also pending, disabling waits until the image
                            ' prompt has been answered.
                            If opimagens = "" Then
                                Call mdg_ObjetosEdicaoDesabilita()
                            End If
                        Else
                            vag_JanelasFechadas = False
                            e.Cancel = True
                            Exit Sub
                        End If
                    Case MsgBoxResult.No
                        If opimagens = "" Then
                            Call mdg_ObjetosEdicaoDesabilita()
                        End If
                End Select
            End If
            If opimagens <> "" Then
                Select Case MsgBox("Salva " & operacao & " do cadastro de Imagem ?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "ATENÇÃO")
                    Case MsgBoxResult.Cancel
                        vag_JanelasFechadas = False
                        e.Cancel = True
                        Exit Sub
                    Case MsgBoxResult.Yes
                        SSTab1.SelectedIndex = 3
                        If EditarSalvarCadastro() Then
                            Call mdg_ObjetosEdicaoDesabilita()
                        Else
                            vag_JanelasFechadas = False
                            e.Cancel = True
                            Exit Sub
                        End If
                    Case MsgBoxResult.No
                        Call mdg_ObjetosEdicaoDesabilita()
                End Select
            End If
        Else
            Call mdg_ObjetosEdicaoDesabilita()
        End If
        ' vag_NUMPAC is cleared only when the close goes ahead. A cancelled close keeps the
        ' requested patient for the next activation.
        If e.Cancel = False Then
            vag_NUMPAC = 0
        End If
        ' This is reset on every closing attempt, even a cancelled one. Activated sets it True
        ' again.
        vag_PROOP1 = False
    End Sub
    Private Sub frm_Prontuarios1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyCode 121 is Keys.F10, the value tested below.
        Dim KeyAscii As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' F10 opens the anamnesis search, like cmd_Anamneses, but only on the history tab while a
        ' history edit is open.
        If SSTab1.SelectedIndex = 1 Then
            If ophistoricos <> "" Then
                If KeyAscii = 121 Then
                    Call LocalizarAnamnese()
                End If
            End If
        End If
    End Sub
    Private Sub cmd_Paciente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Paciente.Click
        Call LocalizarPaciente()
    End Sub
    ''' <summary>
    ''' These controls are declared WithEvents so that the Handles clauses in this file can attach
    ''' to them.
    ''' </summary>
    Public WithEvents cmd_Orientacao As System.Windows.Forms.Button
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
    ''' <summary>
    ''' The four navigation buttons move between records through the matching Editar* routines.
    ''' </summary>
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
    ''' <summary>
    ''' The maintenance buttons do no work of their own; each calls the matching Editar* routine.
    ''' </summary>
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
    ''' <summary>
    ''' The tooltip is rebuilt on each mouse move so that its text names whatever operacao holds at
    ''' that moment.
    ''' </summary>
    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = mdg_PixelsToTwips(eventArgs.X)
        Dim Y As Single = mdg_PixelsToTwips(eventArgs.Y)
        ToolTip1.SetToolTip(Me.cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
    End Sub
    ''' <summary>
    ''' The "PR1" marker is stored in vag_FORCOR before frm_Fotografia is opened.
    ''' </summary>
    Private Sub cmd_Imagem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Imagem.Click
        vag_FORCOR = "PR1"
        Call mdg_LerFormulario(frm_Fotografia, 1, 9)
    End Sub
    Private Sub cmd_Anamneses_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anamneses.Click
        Call LocalizarAnamnese()
    End Sub
    Private Sub cmd_Prontuario_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Prontuario.Click
        ' frm_Prontuarios2 is opened first so that its tab control exists when its first tab is
        ' selected.
        Call mdg_LerFormulario(frm_Prontuarios2, 0, vag_ACIRTA)
        frm_Prontuarios2.SSTab1.SelectedIndex = 0
    End Sub
    Private Sub cmd_Receita_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Receita.Click
        ' Each print button refreshes the current-patient values before opening its form. Each
        ' passes a different vag_ACI* value to mdg_LerFormulario.
        Call PacienteCorrente()
        Call mdg_LerFormulario(frm_ImpReceita, 0, vag_ACIRTA)
    End Sub
    Private Sub cmd_SolExames_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_SolExames.Click
        Call PacienteCorrente()
        Call mdg_LerFormulario(frm_ImpSolExame, 0, vag_ACIEXA)
    End Sub
    Private Sub cmd_Orientacao_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Orientacao.Click
        Call PacienteCorrente()
        Call mdg_LerFormulario(frm_ImpOrientacao, 0, vag_ACIORI)
    End Sub
    Private Sub cmd_Dieta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Dieta.Click
        Call PacienteCorrente()
        Call mdg_LerFormulario(frm_ImpDieta, 0, vag_ACIDIE)
    End Sub
    Private Sub cmd_Laudo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Laudo.Click
        Call PacienteCorrente()
        Call mdg_LerFormulario(frm_ImpLaudo, 0, vag_ACILAU)
    End Sub
    ''' <summary>
    ''' Copies the selected consultation and three procedure rows (indexes 0 to 2) into shared vag_
    ''' arrays before the receipt form opens. For each row, type index 0 sets both number and value
    ''' to 0. Index 1 sets the number to 0 but keeps the typed value. Index 2 or higher also reads
    ''' the procedure number from the item data of that row's combo.
    ''' </summary>
    Private Sub cmd_Recibo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Recibo.Click
        Call PacienteCorrente()
        vag_NUMCON = GetItemDataCbox(cbo_CONHIS, cbo_CONHIS.SelectedIndex)
        vag_TIPPRO(0) = Me.cbo_TIPPRO0.SelectedIndex
        If vag_TIPPRO(0) > 0 Then
            If vag_TIPPRO(0) > 1 Then
                vag_NUMPRO(0) = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
            Else
                vag_NUMPRO(0) = 0
            End If
            ' Numeric text is formatted with two decimals and grouping. For example, 1234.5
            ' becomes 1,234.50 under a culture that groups with commas. Non-numeric text gives 0.
            If IsNumeric(Me.txt_VALPRO0.Text) Then
                vag_VALPRO(0) = VB.Format(CDec(Me.txt_VALPRO0.Text), "###,###,##0.00")
            Else
                vag_VALPRO(0) = CDec(0)
            End If
        Else
            vag_NUMPRO(0) = 0
            vag_VALPRO(0) = CDec(0)
        End If
        vag_TIPPRO(1) = Me.cbo_TIPPRO1.SelectedIndex
        If vag_TIPPRO(1) > 0 Then
            If vag_TIPPRO(1) > 1 Then
                vag_NUMPRO(1) = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
            Else
                vag_NUMPRO(1) = 0
            End If
            If IsNumeric(Me.txt_VALPRO1.Text) Then
                vag_VALPRO(1) = VB.Format(CDec(Me.txt_VALPRO1.Text), "###,###,##0.00")
            Else
                vag_VALPRO(1) = CDec(0)
            End If
        Else
            vag_NUMPRO(1) = 0
            vag_VALPRO(1) = CDec(0)
        End If
        vag_TIPPRO(2) = Me.cbo_TIPPRO2.SelectedIndex
        If vag_TIPPRO(2) > 0 Then
            If vag_TIPPRO(2) > 1 Then
                vag_NUMPRO(2) = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
            Else
                vag_NUMPRO(2) = 0
            End If
            If IsNumeric(Me.txt_VALPRO2.Text) Then
                vag_VALPRO(2) = VB.Format(CDec(Me.txt_VALPRO2.Text), "###,###,##0.00")
            Else
                vag_VALPRO(2) = CDec(0)
            End If
        Else
            vag_NUMPRO(2) = 0
            vag_VALPRO(2) = CDec(0)
        End If
        ' Day numbers are read for all three rows, whatever procedure type each row has.
        vag_NUMDIA(0) = GetItemDataCbox(cbo_NUMDIA0, cbo_NUMDIA0.SelectedIndex)
        vag_NUMDIA(1) = GetItemDataCbox(cbo_NUMDIA1, cbo_NUMDIA1.SelectedIndex)
        vag_NUMDIA(2) = GetItemDataCbox(cbo_NUMDIA2, cbo_NUMDIA2.SelectedIndex)
        Call mdg_LerFormulario(frm_Recibos, 0, vag_ACIREC)
    End Sub
    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        Call EditarFecharCadastro()
    End Sub
    ''' <summary>
    ''' The photo file name is "F", then NumPac padded to six digits, then ".fot". For example,
    ''' NumPac 42 gives F000042.fot. With vag_SISNOR it is looked for in vag_PATHFO, otherwise in
    ''' TEMP\FOTOS under the program folder.
    ''' </summary>
    Private Sub img_FOTPAC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_FOTPAC.Click
        If vag_SISNOR Then
            NomFot = vag_PATHFO & "\F" & VB.Format(NumPac, "000000") & ".fot"
        Else
            NomFot = My.Application.Info.DirectoryPath & "\TEMP\FOTOS\F" & VB.Format(NumPac, "000000") & ".fot"
        End If
        ' Dir returns an empty string when the file is absent, so the viewer opens only for an
        ' existing photo.
        If Dir(NomFot) <> "" Then
            vag_IMAGEM = NomFot
            Call mdg_LerFormulario(frm_VisualizaImagens, 1, 9)
        End If
    End Sub
    ''' <summary>
    ''' Clicks are ignored when no picture is shown. With no edit open, the file is named from
    ''' NUMIMG of the current tbm_Imagens record, for example 7 gives I000007.ima. During an edit,
    ''' IMAGEM.PR1 in the program folder is shown instead.
    ''' </summary>
    Private Sub img_IMAGEM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_IMAGEM.Click
        If Not IsNothing(img_IMAGEM.Image) Then
            If operacao = "" Then
                If vag_SISNOR Then
                    NomImg = vag_PATHIM & "\I" & VB.Format(tbm_Imagens.Fields("NUMIMG").Value, "000000") & ".ima"
                Else
                    NomImg = My.Application.Info.DirectoryPath & "\TEMP\IMAGENS\I" & VB.Format(tbm_Imagens.Fields("NUMIMG").Value, "000000") & ".ima"
                End If
            Else
                NomImg = My.Application.Info.DirectoryPath & "\IMAGEM.PR1"
            End If
            If Dir(NomImg) <> "" Then
                vag_IMAGEM = NomImg
                Call mdg_LerFormulario(frm_VisualizaImagens, 1, 9)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs when the PictureBox finishes an asynchronous load, showing lbl_Imagem only when no
    ''' picture resulted.
    ''' </summary>
    Private Sub img_IMAGEM_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles img_IMAGEM.LoadCompleted
        If IsNothing(img_IMAGEM.Image) Then
            lbl_Imagem.Visible = True
        Else
            lbl_Imagem.Visible = False
        End If
    End Sub
End Class
