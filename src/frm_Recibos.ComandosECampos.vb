' Runs the receipt form: loading and closing it, record navigation and edit buttons, and the field
' events that keep dependent controls in step. The navigation and edit buttons only hand off to
' the Editar* routines. The string operacao is empty while browsing, and it decides whether
' closing asks to save and whether a doctor change re-checks the patient. Each of the three
' procedure slots (suffixes 0, 1, 2) has a type combo, an item combo and a value box. Picking a
' type fills or clears the item list, picking an item prices it, and every value edit re-sums the
' three slots into txt_VALTOT.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Web.Script.Serialization
Imports System.Net.Http.Headers
Partial Friend Class frm_Recibos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the form in a fixed order: center it, load the doctor list, then open the tables.
    ''' Option lists, the first record and the browse-mode control state are set only when
    ''' AbrirTabelas returns True. vag_SITFRM reports to the rest of the program whether the form
    ''' came up usable.
    ''' </summary>
    Private Sub frm_Recibos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call mdg_CentralizaFormulario(Me, 0)

        ' The patient name is blanked before any list is filled. If
        ' cbo_MEDPAC_SelectedIndexChanged fires during loading, its blank-name test then skips the
        ' patient check.
        txt_NOMPAC.Text = ""

        'Carrega dados nas tabelas
        Call TabelaMedicos()

        'Abre tabelas
        If AbrirTabelas() = True Then

            Call OpcoesTipoTerceiro()

            Call OpcoesTipoProcedimento()

            Call OpcoesVias()

            Call ConfiguraToolTipText()

            'Recupera primeiro cadastro, caso exista
            If tbm_Recibos.RecordCount > 0 Then
                ' With no receipts yet, the fields are cleared instead of loaded, so the form
                ' starts on an empty record rather than failing on an empty recordset.
                Call VariaveisRecupera()
            Else
                Call VariaveisLimpa()
            End If

            'Habilita/desabilita objetos da tela
            Call HabilitaObjetosdeDados(False)
            ' Data fields start read-only. Command buttons are enabled to match that browse state.
            Call HabilitaObjetosComandos()

            'Inicializa variável de operação
            operacao = ""

            ' Empty operacao means no insert or edit is pending. The closing prompt and the
            ' doctor-change check both test for this.
            vag_SITFRM = True

        Else
            vag_SITFRM = False
        End If
    End Sub
    ''' <summary>
    ''' Runs on every activation, not only the first. The help keyword is pointed at this screen and
    ''' vag_NUMREC and vag_VALREC are reset to 0. The shared edit controls are then re-enabled for
    ''' this form's table, vag_ACIREC and current operacao.
    ''' </summary>
    Private Sub frm_Recibos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Recibos")
        vag_NUMREC = 0
        vag_VALREC = 0
        'Habilita objetos de edição
        Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACIREC, operacao)

    End Sub
    Private Sub frm_Recibos_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        'Desabilita objetos de edição
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub
    ''' <summary>
    ''' A pending operation must be saved or dropped before the form closes. The button value
    ''' vbOKCancel + vbAbortRetryIgnore is 1 + 2 = 3, the Yes/No/Cancel set, which is why the cases
    ''' test vbYes, vbNo and vbCancel. Cancel, including closing the dialog box itself, keeps the
    ''' form open and clears vag_JanelasFechadas.
    ''' </summary>
    Private Sub frm_Recibos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Verifica se há operação pendente
        If operacao <> "" Then
            'Pergunta se cadastro será salvo
            Select Case MsgBox("Salva " + operacao + " do cadastro de Recibo ?", vbOKCancel + vbAbortRetryIgnore + vbQuestion, "ATENÇÃO")
                Case vbCancel
                    vag_JanelasFechadas = False
                    e.Cancel = True
                Case vbYes
                    ' A failed save also cancels the close, so the user stays on the form with the
                    ' unsaved data instead of losing it.
                    If EditarSalvarCadastro() = True Then
                        Call mdg_ObjetosEdicaoDesabilita()
                    Else
                        vag_JanelasFechadas = False
                        e.Cancel = True
                    End If
                ' No closes without saving; only the shared edit controls are released.
                Case vbNo
                    Call mdg_ObjetosEdicaoDesabilita()
            End Select
        Else
            'Desabilita objetos de edição
            Call mdg_ObjetosEdicaoDesabilita()
        End If

    End Sub
    Private Sub cmd_Paciente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Paciente.Click
        Call LocalizarPaciente()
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
    ''' <summary>
    ''' The tooltip text is rebuilt on each mouse move over the button. Because it includes
    ''' operacao, it names whichever operation is pending at that moment.
    ''' </summary>
    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = mdg_PixelsToTwips(eventArgs.X)
        Dim Y As Single = mdg_PixelsToTwips(eventArgs.Y)
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
    End Sub
    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        Call EditarFecharCadastro()
    End Sub
    ''' <summary>
    ''' A doctor change first reapplies the filters. While an operation is pending and a name has
    ''' been typed, the patient is re-checked against the new doctor. The agreement, procedure and
    ''' diagnosis lists are then refreshed for that doctor.
    ''' </summary>
    Private Sub cbo_MEDPAC_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_MEDPAC.SelectedIndexChanged
        Call AtivarFiltros()
        'Verifica se paciente existe e posiciona recordset
        If Len(Trim(txt_NOMPAC.Text)) <> 0 Then
            If operacao <> "" Then
                Call VerificaPaciente(txt_NOMPAC.Text)
            End If
        End If
        Call AtualizaConvenios()
        Call AtualizaProcedimentos()
        Call AtualizaDiagnosticos()
    End Sub
    ''' <summary>
    ''' Forces each typed character to upper case before it reaches the box, so names are stored in
    ''' one case. A character that converts to code 0 is swallowed.
    ''' </summary>
    Private Sub txt_NOMPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The agreement is looked up first, so the procedure refresh that follows runs against the
    ''' newly selected agreement.
    ''' </summary>
    Private Sub cbo_CONREC_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_CONREC.SelectedIndexChanged
        'Seta variáveis com dados da tabela de valores do convênio
        LocalizaConvenio(GetItemDataCbox(cbo_CONREC, cbo_CONREC.SelectedIndex))
        AtualizaProcedimentos()
    End Sub

    ''' <summary>
    ''' Index 0 means no third party: both fields are emptied and locked, so no stale name or
    ''' document number remains on the record.
    ''' </summary>
    Private Sub cbo_SNTERC_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_SNTERC.SelectedIndexChanged
        If cbo_SNTERC.SelectedIndex = 0 Then
            txt_NOMTER.Text = ""
            txt_CPFTER.Text = ""
            txt_NOMTER.Enabled = False
            txt_CPFTER.Enabled = False
        Else
            ' Enabled copies the combo's own state, so these fields become editable only when the
            ' combo itself is, as during an insert or edit.
            txt_NOMTER.Enabled = cbo_SNTERC.Enabled
            txt_CPFTER.Enabled = cbo_SNTERC.Enabled

            ' Index 1 uses an 11-digit mask and any other index a 14-digit mask. MaxLength matches
            ' the digit count of each mask.
            If cbo_SNTERC.SelectedIndex = 1 Then
                txt_CPFTER.MaxLength = 11
                txt_CPFTER.Mask = "###,###,###-##"
            Else
                txt_CPFTER.MaxLength = 14
                txt_CPFTER.Mask = "##,###,###/####-##"

            End If

        End If
    End Sub

    ''' <summary>
    ''' Sets up slot 0 from its procedure type. Index 0 (none) empties and locks the item list and
    ''' zeroes the value. Index 1 takes the agreement value VALCON with no item list. Indexes 2 to 4
    ''' fill the item list for slot 0 and unlock it.
    ''' </summary>
    Private Sub cbo_TIPPRO0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_TIPPRO0.SelectedIndexChanged
        Select Case cbo_TIPPRO0.SelectedIndex
            Case 0
                cbo_NUMPRO0.Items.Clear()
                cbo_NUMPRO0.Enabled = False
                txt_VALPRO0.Text = "0"
                txt_VALPRO0.Enabled = False
            Case 1
                cbo_NUMPRO0.Items.Clear()
                cbo_NUMPRO0.Enabled = False
                ' For example, a VALCON of 1500 shows as 1,500.00 under a culture that uses comma
                ' grouping and a dot decimal.
                txt_VALPRO0.Text = Format(VALCON, "###,###,##0.00")
                txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled

            Case 2
                ' Exames
                Call TabelaExames(0)
                cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                ' Selecting item 0 raises cbo_NUMPRO0_SelectedIndexChanged when the index actually
                ' changes. That handler writes 0.00, so the value stays zero until a real item is
                ' chosen.
                cbo_NUMPRO0.SelectedIndex = 0
                txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
            Case 3
                'Tratamentos clínicos
                Call TabelaTratClinicos(0)
                cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                cbo_NUMPRO0.SelectedIndex = 0
                txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
            Case 4
                'Tratamentos cirúrgicos
                Call TabelaTratCirurgicos(0)
                cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                cbo_NUMPRO0.SelectedIndex = 0
                txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
        End Select
    End Sub
    ''' <summary>
    ''' Same type logic as slot 0, applied to slot 1 and passing 1 to the table loaders.
    ''' </summary>
    Private Sub cbo_TIPPRO1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_TIPPRO1.SelectedIndexChanged
        Select Case cbo_TIPPRO1.SelectedIndex
            Case 0
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Enabled = False
                txt_VALPRO1.Text = "0"
                txt_VALPRO1.Enabled = False
            Case 1
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Enabled = False
                txt_VALPRO1.Text = Format(VALCON, "###,###,##0.00")
                txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled

            Case 2
                ' Exames
                Call TabelaExames(1)
                cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                cbo_NUMPRO1.SelectedIndex = 0
                txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
            Case 3
                'Tratamentos clínicos
                Call TabelaTratClinicos(1)
                cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                cbo_NUMPRO1.SelectedIndex = 0
                txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
            Case 4
                'Tratamentos cirúrgicos
                Call TabelaTratCirurgicos(1)
                cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                cbo_NUMPRO1.SelectedIndex = 0
                txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
        End Select
    End Sub


    ''' <summary>
    ''' Same type logic as slot 0, applied to slot 2 and passing 2 to the table loaders.
    ''' </summary>
    Private Sub cbo_TIPPRO2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_TIPPRO2.SelectedIndexChanged
        Select Case cbo_TIPPRO2.SelectedIndex
            Case 0
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Enabled = False
                txt_VALPRO2.Text = "0"
                txt_VALPRO2.Enabled = False
            Case 1
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Enabled = False
                txt_VALPRO2.Text = Format(VALCON, "###,###,##0.00")
                txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled

            Case 2
                ' Exames
                Call TabelaExames(2)
                cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                cbo_NUMPRO2.SelectedIndex = 0
                txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
            Case 3
                'Tratamentos clínicos
                Call TabelaTratClinicos(2)
                cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                cbo_NUMPRO2.SelectedIndex = 0
                txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
            Case 4
                'Tratamentos cirúrgicos
                Call TabelaTratCirurgicos(2)
                cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                cbo_NUMPRO2.SelectedIndex = 0
                txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
        End Select
    End Sub
    ''' <summary>
    ''' Prices slot 0 from its type and chosen item. Item index 0 is treated as no choice and gives
    ''' 0.00, as does a failed lookup. For the three item types, the price is VALCHS times QTDCHS as
    ''' they stand after a successful lookup.
    ''' </summary>
    Private Sub cbo_NUMPRO0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_NUMPRO0.SelectedIndexChanged
        Select Case cbo_TIPPRO0.SelectedIndex
            Case 0
                'Não
                txt_VALPRO0.Text = Format(0, "###,###,##0.00")
            Case 1
                'Convenio
                txt_VALPRO0.Text = Format(CDec(VALCON), "###,###,##0.00")
            Case 2
                'Exame
                If cbo_NUMPRO0.SelectedIndex <> 0 Then
                    ' The lookup gets the numeric data attached to the selected entry, not its
                    ' position in the list.
                    If LocalizaExame(GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)) = True Then
                        Dim vl_Resultado As Double
                        ' For example, VALCHS 0.5 and QTDCHS 150 give 75.
                        vl_Resultado = VALCHS * QTDCHS
                        ' Math.Round to 2 places uses round-half-to-even by default, so 12.125
                        ' becomes 12.12, not 12.13.
                        vl_Resultado = System.Math.Round(vl_Resultado, 2)
                        ' The pattern groups thousands and always shows two decimals, using the
                        ' current culture's separators; 1234.5 becomes 1,234.50 with comma
                        ' grouping.
                        txt_VALPRO0.Text = Format(vl_Resultado, "###,###,##0.00")
                    Else
                        txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                    End If

                Else
                    txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                End If
            Case 3
                'Tratamentos clínicos
                If cbo_NUMPRO0.SelectedIndex <> 0 Then
                    If LocalizaTratClinico(GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)) = True Then
                        Dim vl_Resultado As Double
                        vl_Resultado = VALCHS * QTDCHS
                        vl_Resultado = System.Math.Round(vl_Resultado, 2)
                        txt_VALPRO0.Text = Format(vl_Resultado, "###,###,##0.00")
                    Else
                        txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                    End If

                Else
                    txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                End If
            Case 4
                'Tratamentos cirúrgicos
                If cbo_NUMPRO0.SelectedIndex <> 0 Then
                    If LocalizaTratCirurgico(GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)) = True Then
                        Dim vl_Resultado As Double
                        vl_Resultado = VALCHS * QTDCHS
                        vl_Resultado = System.Math.Round(vl_Resultado, 2)
                        txt_VALPRO0.Text = Format(vl_Resultado, "###,###,##0.00")
                    Else
                        txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                    End If

                Else
                    txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same pricing as slot 0, reading slot 1's type and item combos.
    ''' </summary>
    Private Sub cbo_NUMPRO1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_NUMPRO1.SelectedIndexChanged
        Select Case cbo_TIPPRO1.SelectedIndex
            Case 0
                'Não
                txt_VALPRO1.Text = Format(0, "###,###,##0.00")
            Case 1
                'Convenio
                txt_VALPRO1.Text = Format(CDec(VALCON), "###,###,##0.00")
            Case 2
                'Exame
                If cbo_NUMPRO1.SelectedIndex <> 0 Then
                    If LocalizaExame(GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)) = True Then
                        Dim vl_Resultado As Double
                        vl_Resultado = VALCHS * QTDCHS
                        vl_Resultado = System.Math.Round(vl_Resultado, 2)
                        txt_VALPRO1.Text = Format(vl_Resultado, "###,###,##0.00")
                    Else
                        txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                    End If

                Else
                    txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                End If
            Case 3
                'Tratamentos clínicos
                If cbo_NUMPRO1.SelectedIndex <> 0 Then
                    If LocalizaTratClinico(GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)) = True Then
                        Dim vl_Resultado As Double
                        vl_Resultado = VALCHS * QTDCHS
                        vl_Resultado = System.Math.Round(vl_Resultado, 2)
                        txt_VALPRO1.Text = Format(vl_Resultado, "###,###,##0.00")
                    Else
                        txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                    End If

                Else
                    txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                End If
            Case 4
                'Tratamentos cirúrgicos
                If cbo_NUMPRO1.SelectedIndex <> 0 Then
                    If LocalizaTratCirurgico(GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)) = True Then
                        Dim vl_Resultado As Double
                        vl_Resultado = VALCHS * QTDCHS
                        vl_Resultado = System.Math.Round(vl_Resultado, 2)
                        txt_VALPRO1.Text = Format(vl_Resultado, "###,###,##0.00")
                    Else
                        txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                    End If

                Else
                    txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same pricing as slot 0, reading slot 2's type and item combos.
    ''' </summary>
    Private Sub cbo_NUMPRO2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_NUMPRO2.SelectedIndexChanged
        Select Case cbo_TIPPRO2.SelectedIndex
            Case 0
                'Não
                txt_VALPRO2.Text = Format(0, "###,###,##0.00")
            Case 1
                'Convenio
                txt_VALPRO2.Text = Format(CDec(VALCON), "###,###,##0.00")
            Case 2
                'Exame
                If cbo_NUMPRO2.SelectedIndex <> 0 Then
                    If LocalizaExame(GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)) = True Then
                        Dim vl_Resultado As Double
                        vl_Resultado = VALCHS * QTDCHS
                        vl_Resultado = System.Math.Round(vl_Resultado, 2)
                        txt_VALPRO2.Text = Format(vl_Resultado, "###,###,##0.00")
                    Else
                        txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                    End If

                Else
                    txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                End If
            Case 3
                'Tratamentos clínicos
                If cbo_NUMPRO2.SelectedIndex <> 0 Then
                    If LocalizaTratClinico(GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)) = True Then
                        Dim vl_Resultado As Double
                        vl_Resultado = VALCHS * QTDCHS
                        vl_Resultado = System.Math.Round(vl_Resultado, 2)
                        txt_VALPRO2.Text = Format(vl_Resultado, "###,###,##0.00")
                    Else
                        txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                    End If

                Else
                    txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                End If
            Case 4
                'Tratamentos cirúrgicos
                If cbo_NUMPRO2.SelectedIndex <> 0 Then
                    If LocalizaTratCirurgico(GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)) = True Then
                        Dim vl_Resultado As Double
                        vl_Resultado = VALCHS * QTDCHS
                        vl_Resultado = System.Math.Round(vl_Resultado, 2)
                        txt_VALPRO2.Text = Format(vl_Resultado, "###,###,##0.00")
                    Else
                        txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                    End If

                Else
                    txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' mdg_NumeroPositivo returns 0 for a key it rejects. Writing 0 back and setting Handled drops
    ''' that key, so only the keys it passes reach the value box.
    ''' </summary>
    Private Sub txt_VALPRO0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_VALPRO0.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_NumeroPositivo(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txt_VALPRO1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_VALPRO1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_NumeroPositivo(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txt_VALPRO2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_VALPRO2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_NumeroPositivo(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' An empty box is accepted and counts as zero in the total. Non-numeric text raises a warning
    ''' and returns focus without re-summing. Every accepted change, including programmatic ones
    ''' from the pricing handlers, refreshes txt_VALTOT.
    ''' </summary>
    Private Sub txt_VALPRO0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VALPRO0.TextChanged
        If Trim(txt_VALPRO0.Text) <> "" And Not IsNumeric(txt_VALPRO0.Text) Then
            Call MsgBox("Valor inválido, favor corrigir!", MsgBoxStyle.Exclamation, "ATENÇÃO")
            txt_VALPRO0.Focus()
        Else
            Call SomaValores()
        End If
    End Sub
    Private Sub txt_VALPRO1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VALPRO1.TextChanged
        If Trim(txt_VALPRO1.Text) <> "" And Not IsNumeric(txt_VALPRO1.Text) Then
            Call MsgBox("Valor inválido, favor corrigir!", MsgBoxStyle.Exclamation, "ATENÇÃO")
            txt_VALPRO1.Focus()
        Else
            Call SomaValores()
        End If
    End Sub
    Private Sub txt_VALPRO2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VALPRO2.TextChanged
        If Trim(txt_VALPRO2.Text) <> "" And Not IsNumeric(txt_VALPRO2.Text) Then
            Call MsgBox("Valor inválido, favor corrigir!", MsgBoxStyle.Exclamation, "ATENÇÃO")
            txt_VALPRO2.Focus()
        Else
            Call SomaValores()
        End If
    End Sub
    ''' <summary>
    ''' On leaving, an empty box becomes 0 and the text is reformatted to two decimals, for example
    ''' 12.5 becomes 12.50. Rewriting Text raises TextChanged, so the total is recalculated with the
    ''' formatted value.
    ''' </summary>
    Private Sub txt_VALPRO0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VALPRO0.Leave

        If txt_VALPRO0.Text = "" Then txt_VALPRO0.Text = 0
        txt_VALPRO0.Text = Format(CSng(txt_VALPRO0.Text), "###,###,##0.00")

    End Sub
    Private Sub txt_VALPRO1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VALPRO1.Leave
        ' Same empty-to-zero and two-decimal formatting as slot 0.
        If txt_VALPRO1.Text = "" Then txt_VALPRO1.Text = 0
        txt_VALPRO1.Text = Format(CSng(txt_VALPRO1.Text), "###,###,##0.00")
    End Sub
    Private Sub txt_VALPRO2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VALPRO2.Leave
        ' Same empty-to-zero and two-decimal formatting as slot 0.
        If txt_VALPRO2.Text = "" Then txt_VALPRO2.Text = 0
        txt_VALPRO2.Text = Format(CSng(txt_VALPRO2.Text), "###,###,##0.00")
    End Sub
    ''' <summary>
    ''' Adds the three slot values, skipping any box whose text is not numeric, so blanks count as
    ''' zero. For example, 100.00, 50.50 and an empty box give 150.50. Each text is read through
    ''' CSng before being added to the Decimal total.
    ''' </summary>
    Private Sub SomaValores()
        Dim vl_Total As Decimal

        vl_Total = 0

        If IsNumeric(txt_VALPRO0.Text) Then
            vl_Total = vl_Total + CSng(txt_VALPRO0.Text)
        End If

        If IsNumeric(txt_VALPRO1.Text) Then
            vl_Total = vl_Total + CSng(txt_VALPRO1.Text)
        End If

        If IsNumeric(txt_VALPRO2.Text) Then
            vl_Total = vl_Total + CSng(txt_VALPRO2.Text)
        End If

        ' Uses the same two-decimal, thousands-grouped pattern as the slot values, so the total
        ' lines up with them.
        txt_VALTOT.Text = Format(vl_Total, "###,###,##0.00")

    End Sub
    ''' <summary>
    ''' Checking one box unchecks its partner, so at most one of the pair is on, though both may be
    ''' off. The partner's own handler does nothing when it is unchecked, so the two events do not
    ''' loop.
    ''' </summary>
    Private Sub chk_AutRecConsultorio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AutRecConsultorio.CheckedChanged
        If chk_AutRecConsultorio.Checked Then
            chk_AutRecMedico.Checked = False
        End If
    End Sub
    Private Sub chk_AutRecMedico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AutRecMedico.CheckedChanged
        If chk_AutRecMedico.Checked Then
            chk_AutRecConsultorio.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Same mutual exclusion for the second pair of boxes.
    ''' </summary>
    Private Sub chk_SimRecSim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_SimRecSim.CheckedChanged
        If chk_SimRecSim.Checked Then
            chk_SimRecNao.Checked = False
        End If
    End Sub
    Private Sub chk_SimRecNao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_SimRecNao.CheckedChanged
        If chk_SimRecNao.Checked Then
            chk_SimRecSim.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' QtdVia takes the numeric data attached to the chosen entry, not the entry's position in the
    ''' list.
    ''' </summary>
    Private Sub Cbo_Vias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cbo_Vias.SelectedIndexChanged
        QtdVia = GetItemDataCbox(Cbo_Vias, Cbo_Vias.SelectedIndex)

    End Sub
End Class
