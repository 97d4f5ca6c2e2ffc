' Handles the field-level events of the patient record form: switching tabs, choosing the
' agreement, the consultation type and up to three procedure rows, and typing values. Tab changes
' first check the tab being left, where the patient must be named and verified, then check the
' access level of the target tab. After that they set the shared Tabela and operacao and enable
' that tab's controls. The three procedure rows (suffixes 0, 1 and 2) follow one chain: the type
' combo fills the item combo, the item combo computes the value and stores its table code, and the
' value box's TextChanged recalculates the total through SomaValores. Consultation type index 2
' forces every row value to zero.
Imports Microsoft.Office.Interop
Partial Public Class frm_Prontuarios2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in two stages. The first stage checks the tab being left and can revert the selection
    ''' and stop. The second stage sets up the tab now selected, reverting it when the user's access
    ''' level is below 1.
    ''' </summary>
    Private Sub SSTab1_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles SSTab1.SelectedIndexChanged

        ' Anterior keeps the tab shown before this change (the first tab before any change); it is
        ' updated at the end of this handler.
        Static Anterior As Short = 0
        Dim codOrigem As Int16

        codOrigem = CShort(SSTab1.SelectedIndex)
        ' Only tab 0 has checks on leaving; any other tab can be left without checks.
        Select Case Anterior

            Case 0
                'Apos Alterar abas, verifica se é novo paciente
                If Trim(txt_NOMPAC.Text) = "" Then
                    SSTab1.SelectedIndex = Anterior
                    Exit Sub
                End If
                ' A patient is checked only when no operation is pending; while operacao holds a
                ' value, tabs can be changed without checking the name.
                If operacao = "" Then
                    ' OrElse means NOMPAC is read only when EXIPAC is True. A patient is rechecked
                    ' when none is loaded, or when the typed name differs from the loaded record
                    ' after trimming. The move is cancelled if VerificaPaciente returns False.
                    If Not EXIPAC OrElse Trim(txt_NOMPAC.Text) <> Trim(tbc_Pacientes.Fields("NOMPAC").Value) Then
                        If VerificaPaciente(txt_NOMPAC.Text) = False Then
                            SSTab1.SelectedIndex = Anterior
                            Exit Sub
                        End If
                    End If
                End If
        End Select

        ' An unauthorised tab reverts the selection but does not exit. Both final calls still run,
        ' and Anterior then takes the reverted index, because it reads SelectedIndex again.
        Select Case SSTab1.SelectedIndex

            Case 0

                ' While a history, conduct or image operation is pending, the patient name, its
                ' lookup button and the doctor combo stay locked, so the patient cannot be changed
                ' in the middle of an edit.
                If ophistoricos <> "" Or opcondutas <> "" Or opimagens <> "" Then
                    txt_NOMPAC.Enabled = False
                    cmd_Paciente.Enabled = False
                    cbo_MEDPAC.Enabled = False
                Else
                    txt_NOMPAC.Enabled = True
                    cmd_Paciente.Enabled = True
                    cbo_MEDPAC.Enabled = True
                End If

                'Habilita objetos do paciente
                Tabela = "Paciente"
                ' Within this handler only tabs 1 to 3 assign operacao, so tab 0 passes on
                ' whatever value the last of those tabs stored.
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPAC, operacao)

                'Habilita botões de ação e seus menus
                HabilitaObjetosComandos()

            Case 1

                ' Tab 1 and the history list tab 4 both require vag_ACEPRH of 1 or more. For
                ' example, 0 reverts to the previous tab and shows the warning.
                If vag_ACEPRH < 1 Then
                    SSTab1.SelectedIndex = Anterior
                    MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Else

                    Tabela = "Historicos"
                    ' Copying the tab's own pending operation into the shared operacao lets
                    ' mdg_ObjetosEdicaoHabilita and HabilitaObjetosComandos see this tab's state
                    ' instead of the previous tab's.
                    operacao = ophistoricos

                    'Habilita objetos do histórico
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRH, operacao)

                    'Habilita objetos de dados do histórico
                    If ophistoricos <> "" Then
                        HabilitaObjetosdeDadosHistorico(True)
                    Else
                        HabilitaObjetosdeDadosHistorico(False)
                    End If

                    'Habilita botões de ação e seus menus
                    HabilitaObjetosComandos()

                End If

            Case 2

                ' Tab 2 and the conduct list tab 5 share the vag_ACEPRC access level.
                If vag_ACEPRC < 1 Then
                    SSTab1.SelectedIndex = Anterior
                    MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Else

                    Tabela = "Condutas"
                    operacao = opcondutas

                    'Habilita objetos da conduta
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRC, operacao)

                    'Habilita objetos de dados de conduta
                    If opcondutas <> "" Then
                        HabilitaObjetosdeDadosConduta(True)
                    Else
                        HabilitaObjetosdeDadosConduta(False)
                    End If

                    'Habilita botões de ação e seus menus
                    HabilitaObjetosComandos()

                End If

            Case 3

                ' The image tab has its own access level, vag_ACEPRI.
                If vag_ACEPRI < 1 Then
                    SSTab1.SelectedIndex = Anterior
                    MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Else

                    Tabela = "Imagens"
                    operacao = opimagens

                    'Habilita objetos dos dados da imagem
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRI, operacao)

                    'Habilita objetos de dados da imagem
                    If opimagens <> "" Then
                        HabilitaObjetosdeDadosImagem(True)
                    Else
                        HabilitaObjetosdeDadosImagem(False)
                    End If

                    Tabela = "Imagens"

                    'Habilita botões de ação e seus menus
                    HabilitaObjetosComandos()

                End If

            Case Is = 4

                If vag_ACEPRH < 1 Then
                    SSTab1.SelectedIndex = Anterior
                    MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Else

                    ' The history list text is rebuilt from ListaHistoricos every time this tab is
                    ' entered, so it reflects the records at that moment. It is cleared when
                    ' tbm_Historicos has no records.
                    Tabela = "ListaHistoricos"
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRH, operacao)

                    'Entra na aba Lista de Históricos
                    If tbm_Historicos.RecordCount = 0 Then txt_ListaHistoricos.Text = "" Else txt_ListaHistoricos.Text = ListaHistoricos()

                    'Foca na aba
                    txt_ListaHistoricos.Focus()

                End If

            Case 5

                If vag_ACEPRC < 1 Then
                    SSTab1.SelectedIndex = Anterior
                    MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Else

                    ' Same pattern as the history list, using tbm_Condutas and ListaCondutas.
                    Tabela = "ListaCondutas"
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRC, operacao)

                    'Entra na aba Lista de Condutas
                    If tbm_Condutas.RecordCount = 0 Then txt_ListaCondutas.Text = "" Else txt_ListaCondutas.Text = ListaCondutas()

                    'Foca na aba
                    txt_ListaCondutas.Focus()

                    'Habilita botões de ação e seus menus
                    HabilitaObjetosComandos()

                End If

        End Select

        'Habilita botões de ação relativos a paciente cancelado
        HabilitaObitoCanceladoExcluido()

        'Muda valor da aba anterior
        Anterior = CShort(SSTab1.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Changing the doctor reapplies the filters first. Then, if a name is already typed, the
    ''' patient is looked up again under the new filter.
    ''' </summary>
    Private Sub cbo_MEDPAC_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cbo_MEDPAC.SelectedIndexChanged

        'Ativa filtros e desabilita/habilita botões de ação das abas caso a combo tenha sido alterada e não escolhido paciente
        AtivarFiltros()

        'Se já tem nome de paciente, chama localiza paciente
        If Len(Trim(txt_NOMPAC.Text)) Then
            ' Len returns the trimmed length, and any non-zero value counts as True.
            ' VerificaPaciente's result is ignored here, unlike in the tab handler.
            VerificaPaciente(txt_NOMPAC.Text)
        End If

    End Sub

    ''' <summary>
    ''' Converts each typed character to upper case before the text box receives it. For example,
    ''' "a" (97) becomes "A" (65).
    ''' </summary>
    Private Sub txt_NOMPAC_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txt_NOMPAC.KeyPress

        Dim Tecla As Short = Asc(eventArgs.KeyChar)

        Tecla = Asc(UCase(Chr(Tecla)))

        eventArgs.KeyChar = Chr(Tecla)

        ' Tecla is 0 only for a NUL character, which is then swallowed.
        If Tecla = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Type index 2 zeroes all three procedure values. For any other type, the procedures are
    ''' recomputed only when the three values sum to zero, so values already entered are kept. For
    ''' example, "0", "0" and "" give 0 and trigger a recompute, while "50", "0" and "0" do not.
    ''' </summary>
    Private Sub cbo_TIPCON_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cbo_TIPCON.SelectedIndexChanged

        If cbo_TIPCON.SelectedIndex = 2 Then
            txt_VALPRO0.Text = 0
            txt_VALPRO1.Text = 0
            txt_VALPRO2.Text = 0
        Else
            If CSng(Val(txt_VALPRO0.Text)) + CSng(Val(txt_VALPRO1.Text)) + CSng(Val(txt_VALPRO2.Text)) = 0 Then
                AtualizaProcedimentos()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The agreement is looked up by the item data of the selected entry before
    ''' AtualizaProcedimentos runs, so the procedures are refreshed after that lookup.
    ''' </summary>
    Private Sub cbo_CONHIS_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cbo_CONHIS.SelectedIndexChanged

        LocalizaConvenioHistorico(GetItemDataCbox(cbo_CONHIS, cbo_CONHIS.SelectedIndex))
        AtualizaProcedimentos()
        ' The TISS button stays off for the first two entries. For later entries it is on only
        ' while no history operation is pending.
        If cbo_CONHIS.SelectedIndex < 2 Then
            cmd_TISS.Enabled = False
        Else
            If ophistoricos = "" Then cmd_TISS.Enabled = True Else cmd_TISS.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Type index 0 clears row 0, 1 uses the consultation value VALCON, 2 to 4 load exams, clinical
    ''' treatments or surgical treatments into the item combo, and 5 clears row 0 and also resets
    ''' and locks rows 1 and 2.
    ''' </summary>
    Private Sub cbo_TIPPRO0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_TIPPRO0.SelectedIndexChanged

        Select Case cbo_TIPPRO0.SelectedIndex

            Case Is = 0

                cbo_NUMPRO0.Items.Clear()
                cbo_NUMPRO0.Enabled = False
                txt_VALPRO0.Text = "0"
                txt_VALPRO0.Enabled = False

            Case 1

                cbo_NUMPRO0.Items.Clear()
                cbo_NUMPRO0.Enabled = False
                ' Shows VALCON with two decimals and grouped thousands in the current culture, for
                ' example 1500 as 1,500.00. Consultation type 2 then overrides it to 0.
                txt_VALPRO0.Text = Format(VALCON, "###,###,##0.00")
                If cbo_TIPCON.SelectedIndex = 2 Then
                    txt_VALPRO0.Text = 0
                End If
                ' The value is editable only when the type combo itself is enabled, so a read-only
                ' row stays read-only.
                txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled


            Case Is = 2

                ' Selecting item 0 raises cbo_NUMPRO0's change handler whenever the index actually
                ' changes, and that handler writes the row's value.
                TabelaExames(0)
                cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                cbo_NUMPRO0.SelectedIndex = 0
                txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled

            Case Is = 3

                TabelaTratClinicos(0)
                cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                cbo_NUMPRO0.SelectedIndex = 0
                txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled

            Case Is = 4

                TabelaTratCirurgicos(0)
                cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                cbo_NUMPRO0.SelectedIndex = 0
                txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled

            Case Is = 5

                cbo_NUMPRO0.Items.Clear()
                cbo_NUMPRO0.Enabled = False
                txt_VALPRO0.Text = "0"
                txt_VALPRO0.Enabled = False
                ' Setting rows 1 and 2 to index 0 runs their own handlers, which clear them. The
                ' rows are then disabled, so only row 0 remains in use.
                cbo_TIPPRO1.SelectedIndex = 0
                cbo_TIPPRO1.Enabled = False
                cbo_TIPPRO2.SelectedIndex = 0
                cbo_TIPPRO2.Enabled = False



        End Select

    End Sub

    ''' <summary>
    ''' Same rules as row 0, applied to row 1, except that type index 5 affects only this row.
    ''' </summary>
    Private Sub cbo_TIPPRO1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_TIPPRO1.SelectedIndexChanged

        Select Case cbo_TIPPRO1.SelectedIndex

            Case Is = 0

                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Enabled = False
                txt_VALPRO1.Text = "0"
                txt_VALPRO1.Enabled = False

            Case 1

                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Enabled = False
                txt_VALPRO1.Text = Format(VALCON, "###,###,##0.00")
                If cbo_TIPCON.SelectedIndex = 2 Then
                    txt_VALPRO1.Text = 0
                End If
                txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled

            Case Is = 2

                TabelaExames(1)
                cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                cbo_NUMPRO1.SelectedIndex = 0
                txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled


            Case Is = 3

                TabelaTratClinicos(1)
                cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                cbo_NUMPRO1.SelectedIndex = 0
                txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled

            Case Is = 4

                TabelaTratCirurgicos(1)
                cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                cbo_NUMPRO1.SelectedIndex = 0
                txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled

            Case Is = 5

                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Enabled = False
                txt_VALPRO1.Text = "0"
                txt_VALPRO1.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Same rules as row 0, applied to row 2, except that type index 5 affects only this row.
    ''' </summary>
    Private Sub cbo_TIPPRO2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_TIPPRO2.SelectedIndexChanged

        Select Case cbo_TIPPRO2.SelectedIndex

            Case Is = 0

                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Enabled = False
                txt_VALPRO2.Text = "0"
                txt_VALPRO2.Enabled = False

            Case 1

                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Enabled = False
                txt_VALPRO2.Text = Format(VALCON, "###,###,##0.00")
                If cbo_TIPCON.SelectedIndex = 2 Then
                    txt_VALPRO2.Text = 0
                End If
                txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled

            Case Is = 2

                TabelaExames(2)
                cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                cbo_NUMPRO2.SelectedIndex = 0
                txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled


            Case Is = 3

                TabelaTratClinicos(2)
                cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                cbo_NUMPRO2.SelectedIndex = 0
                txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled

            Case Is = 4

                TabelaTratCirurgicos(2)
                cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                cbo_NUMPRO2.SelectedIndex = 0
                txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled

            Case Is = 5

                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Enabled = False
                txt_VALPRO2.Text = "0"
                txt_VALPRO2.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Computes row 0's value from the selected item. Item 0 of the list counts as no selection and
    ''' gives 0. Otherwise the item data code is looked up, and on success the value is VALCHS times
    ''' QTDCHS rounded to two places, for example 0.35 × 120 = 42.00. A failed lookup gives 0.
    ''' </summary>
    Private Sub cbo_NUMPRO0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_NUMPRO0.SelectedIndexChanged

        Dim Auxiliar As Double
        Dim codigo As Integer

        Select Case cbo_TIPPRO0.SelectedIndex

            Case Is = 0

                txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                ' CODTAB is shared by all rows. This handler sets it only for types 0, 1 and 5;
                ' for types 2 to 4 it keeps whatever value it held when the lookup finished.
                CODTAB = 0

            Case 1

                txt_VALPRO0.Text = Format(CDec(VALCON), "###,###,##0.00")
                CODTAB = 1

            Case Is = 2

                If cbo_NUMPRO0.SelectedIndex <> 0 Then
                    codigo = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
                    If LocalizaExame(codigo) Then
                        Auxiliar = Math.Round(VALCHS * QTDCHS, 2)
                        txt_VALPRO0.Text = Format(Auxiliar, "###,###,##0.00")
                    Else
                        txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                End If

            Case Is = 3

                If cbo_NUMPRO0.SelectedIndex <> 0 Then
                    codigo = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
                    If LocalizaTratClinico(codigo) Then
                        Auxiliar = Math.Round(VALCHS * QTDCHS, 2)
                        txt_VALPRO0.Text = Format(Auxiliar, "###,###,##0.00")
                    Else
                        txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                End If

            Case Is = 4

                If cbo_NUMPRO0.SelectedIndex <> 0 Then
                    codigo = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
                    If LocalizaTratCirurgico(codigo) Then
                        Auxiliar = Math.Round(VALCHS * QTDCHS, 2)
                        txt_VALPRO0.Text = Format(Auxiliar, "###,###,##0.00")
                    Else
                        txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                End If

            Case 5

                txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                CODTAB = 0

        End Select

        ' The shared CODTAB is copied into this row's slot immediately, so a later row's handler
        ' cannot change row 0's table code.
        CodTabela(0) = CODTAB

        ' The zero for consultation type 2 is applied last, after CodTabela has been stored, so
        ' the table code is kept even though the value is cleared.
        If cbo_TIPCON.SelectedIndex = 2 Then
            txt_VALPRO0.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' Same computation as cbo_NUMPRO0, for row 1; the result goes to txt_VALPRO1 and CodTabela(1).
    ''' </summary>
    Private Sub cbo_NUMPRO1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_NUMPRO1.SelectedIndexChanged

        Dim Auxiliar As Double
        Dim codigo As Integer

        Select Case cbo_TIPPRO1.SelectedIndex

            Case Is = 0

                txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                CODTAB = 0

            Case 1

                txt_VALPRO1.Text = Format(CDec(VALCON), "###,###,##0.00")
                CODTAB = 1

            Case Is = 2

                If cbo_NUMPRO1.SelectedIndex <> 0 Then
                    codigo = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
                    If LocalizaExame(codigo) Then
                        Auxiliar = Math.Round(VALCHS * QTDCHS, 2)
                        txt_VALPRO1.Text = Format(Auxiliar, "###,###,##0.00")
                    Else
                        txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                End If

            Case Is = 3

                If cbo_NUMPRO1.SelectedIndex <> 0 Then
                    codigo = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
                    If LocalizaTratClinico(codigo) Then
                        Auxiliar = Math.Round(VALCHS * QTDCHS, 2)
                        txt_VALPRO1.Text = Format(Auxiliar, "###,###,##0.00")
                    Else
                        txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                End If

            Case Is = 4

                If cbo_NUMPRO1.SelectedIndex <> 0 Then
                    codigo = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
                    If LocalizaTratCirurgico(codigo) Then
                        Auxiliar = Math.Round(VALCHS * QTDCHS, 2)
                        txt_VALPRO1.Text = Format(Auxiliar, "###,###,##0.00")
                    Else
                        txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                End If

            Case 5

                txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                CODTAB = 0


        End Select

        CodTabela(1) = CODTAB

        If cbo_TIPCON.SelectedIndex = 2 Then
            txt_VALPRO1.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' Same computation as cbo_NUMPRO0, for row 2; the result goes to txt_VALPRO2 and CodTabela(2).
    ''' </summary>
    Private Sub cbo_NUMPRO2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_NUMPRO2.SelectedIndexChanged

        Dim Auxiliar As Double
        Dim codigo As Integer

        Select Case cbo_TIPPRO2.SelectedIndex

            Case Is = 0

                txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                CODTAB = 0

            Case 1

                txt_VALPRO2.Text = Format(CDec(VALCON), "###,###,##0.00")
                CODTAB = 1

            Case Is = 2

                If cbo_NUMPRO2.SelectedIndex <> 0 Then
                    codigo = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
                    If LocalizaExame(codigo) Then
                        Auxiliar = Math.Round(VALCHS * QTDCHS, 2)
                        txt_VALPRO2.Text = Format(Auxiliar, "###,###,##0.00")
                    Else
                        txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                End If

            Case Is = 3

                If cbo_NUMPRO2.SelectedIndex <> 0 Then
                    codigo = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
                    If LocalizaTratClinico(codigo) Then
                        Auxiliar = Math.Round(VALCHS * QTDCHS, 2)
                        txt_VALPRO2.Text = Format(Auxiliar, "###,###,##0.00")
                    Else
                        txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                End If

            Case Is = 4

                If cbo_NUMPRO2.SelectedIndex <> 0 Then
                    codigo = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
                    If LocalizaTratCirurgico(codigo) Then
                        Auxiliar = Math.Round(VALCHS * QTDCHS, 2)
                        txt_VALPRO2.Text = Format(Auxiliar, "###,###,##0.00")
                    Else
                        txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                End If


            Case 5

                txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                CODTAB = 0


        End Select

        CodTabela(2) = CODTAB

        If cbo_TIPCON.SelectedIndex = 2 Then
            txt_VALPRO2.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' mdg_NumeroPositivo decides whether each key is accepted. A returned 0 means the key is
    ''' rejected and is marked handled. Any other code replaces the typed character.
    ''' </summary>
    Private Sub txt_VALPRO0_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txt_VALPRO0.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        KeyAscii = mdg_NumeroPositivo(KeyAscii)

        eventArgs.KeyChar = Chr(KeyAscii)

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub txt_VALPRO1_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txt_VALPRO1.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        KeyAscii = mdg_NumeroPositivo(KeyAscii)

        eventArgs.KeyChar = Chr(KeyAscii)

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub txt_VALPRO2_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txt_VALPRO2.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        KeyAscii = mdg_NumeroPositivo(KeyAscii)

        eventArgs.KeyChar = Chr(KeyAscii)

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Runs on every change, including changes made in code. Non-blank text that is not numeric,
    ''' such as "12a", warns the user and refocuses the box without calling SomaValores, so the
    ''' total is not recalculated. Blank or numeric text, such as "" or "12,5", updates the total.
    ''' </summary>
    Private Sub txt_VALPRO0_TextChanged(sender As Object, e As EventArgs) Handles txt_VALPRO0.TextChanged

        If Trim(txt_VALPRO0.Text) <> "" And Not IsNumeric(txt_VALPRO0.Text) Then
            MsgBox("Valor inválido, favor corrigir!", MsgBoxStyle.Exclamation, "ATENÇÃO")
            txt_VALPRO0.Focus()
        Else
            SomaValores()
        End If

    End Sub

    ''' <summary>
    ''' Same check as txt_VALPRO0, for row 1.
    ''' </summary>
    Private Sub txt_VALPRO1_TextChanged(sender As Object, e As EventArgs) Handles txt_VALPRO1.TextChanged

        If Trim(txt_VALPRO1.Text) <> "" And Not IsNumeric(txt_VALPRO1.Text) Then
            MsgBox("Valor inválido, favor corrigir!", MsgBoxStyle.Exclamation, "ATENÇÃO")
            txt_VALPRO1.Focus()
        Else
            SomaValores()
        End If

    End Sub

    ''' <summary>
    ''' Same check as txt_VALPRO0, for row 2.
    ''' </summary>
    Private Sub txt_VALPRO2_TextChanged(sender As Object, e As EventArgs) Handles txt_VALPRO2.TextChanged

        If Trim(txt_VALPRO2.Text) <> "" And Not IsNumeric(txt_VALPRO2.Text) Then
            MsgBox("Valor inválido, favor corrigir!", MsgBoxStyle.Exclamation, "ATENÇÃO")
            txt_VALPRO2.Focus()
        Else
            SomaValores()
        End If

    End Sub

    Private Sub txt_VALPRO0_Leave(sender As Object, e As EventArgs) Handles txt_VALPRO0.Leave

        ' Empty text is set to 0 first because CSng on an empty string throws. The value is then
        ' shown with two decimals and grouped thousands in the current culture, for example 1234.5
        ' becomes 1,234.50. Non-numeric text, already warned of by the change handler, is left as
        ' typed.
        If txt_VALPRO0.Text = "" Then txt_VALPRO0.Text = 0

        ' CSng keeps about seven significant digits, so a larger value is rounded before
        ' formatting. For example, 1234567.89 is shown as 1,234,568.00.
        If IsNumeric(txt_VALPRO0.Text) Then txt_VALPRO0.Text = Format(CSng(txt_VALPRO0.Text), "###,###,##0.00")

    End Sub

    ''' <summary>
    ''' Same normalisation on leaving as txt_VALPRO0, for row 1.
    ''' </summary>
    Private Sub txt_VALPRO1_Leave(sender As Object, e As EventArgs) Handles txt_VALPRO1.Leave

        If txt_VALPRO1.Text = "" Then txt_VALPRO1.Text = 0

        If IsNumeric(txt_VALPRO1.Text) Then txt_VALPRO1.Text = Format(CSng(txt_VALPRO1.Text), "###,###,##0.00")

    End Sub

    ''' <summary>
    ''' Same normalisation on leaving as txt_VALPRO0, for row 2.
    ''' </summary>
    Private Sub txt_VALPRO2_Leave(sender As Object, e As EventArgs) Handles txt_VALPRO2.Leave

        If txt_VALPRO2.Text = "" Then txt_VALPRO2.Text = 0

        If IsNumeric(txt_VALPRO2.Text) Then txt_VALPRO2.Text = Format(CSng(txt_VALPRO2.Text), "###,###,##0.00")

    End Sub

End Class
