' Drives the data-entry controls of the frm_Prontuarios1 form: switching tabs, typing the patient
' name, choosing cbo_MEDPAC, cbo_TIPCON and cbo_CONHIS, and filling three parallel procedure slots
' numbered 0, 1 and 2. Each slot chains three controls: its cbo_TIPPRO combo fills and enables the
' cbo_NUMPRO combo, the cbo_NUMPRO handler looks the item up and writes the value box, and the
' txt_VALPRO box validates, totals through SomaValores and reformats on leave. The handlers share
' form-level state such as operacao, Tabela, the per-tab ophistoricos/opcondutas/opimagens,
' VALCON, VALCHS, QTDCHS and CODTAB. Whenever cbo_TIPCON is at index 2, every path that writes a
' slot value forces it to 0.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports AForge.Video
Imports AForge.Video.DirectShow

Partial Public Class frm_Prontuarios1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks whether the tab just left may be left, then sets up the newly selected tab. A denied
    ''' move assigns LastIndex back to SSTab1.SelectedIndex, which raises this handler again for the
    ''' restored tab. LastIndex is then taken from SSTab1.SelectedIndex rather than from index, so
    ''' after a refused move it still records the tab actually shown.
    ''' </summary>
    Private Sub SSTab1_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles SSTab1.SelectedIndexChanged
        ' Static, so it keeps the previous tab between calls. It starts at 0, so the first change
        ' the user makes is always validated as a move away from Paciente.
        Static LastIndex As Short = 0
        Dim index As Short = SSTab1.SelectedIndex

        ' Only a move away from Paciente is validated. For example, going from tab 0 to tab 2 with
        ' a blank name puts the selection back on 0 and stops here.
        If LastIndex = 0 Then 'Paciente
            If Trim(txt_NOMPAC.Text) = "" Then
                SSTab1.SelectedIndex = LastIndex
                Exit Sub
            End If
            ' This check runs only when no operation is pending. The name must pass
            ' VerificaPaciente when no patient is loaded (EXIPAC False) or when the typed name
            ' differs from NOMPAC in the current tbc_Pacientes row. A False result keeps the user
            ' on Paciente.
            If operacao = "" Then 'não está em inclusão/alteração
                If EXIPAC = False OrElse Trim(txt_NOMPAC.Text) <> Trim(tbc_Pacientes.Fields("NOMPAC").Value) Then
                    If VerificaPaciente(txt_NOMPAC.Text) = False Then
                        SSTab1.SelectedIndex = LastIndex
                        Exit Sub
                    End If
                End If
            End If
        End If

        Select Case SSTab1.SelectedIndex
            Case 0 'PACIENTE
                ' While a history, conduta or image operation is pending, the patient name, search
                ' button and cbo_MEDPAC stay locked, so the patient cannot change under an unsaved
                ' record.
                If ophistoricos <> "" Or opcondutas <> "" Or opimagens <> "" Then 'em inclusão/alteração
                    txt_NOMPAC.Enabled = False
                    cmd_Paciente.Enabled = False
                    cbo_MEDPAC.Enabled = False
                Else
                    txt_NOMPAC.Enabled = True
                    cmd_Paciente.Enabled = True
                    cbo_MEDPAC.Enabled = True
                End If

                Tabela = "Paciente"
                Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPAC, operacao)
                HabilitaObjetosComandos()
            Case 1 'HISTORICOS
                ' A value of vag_ACEPRH below 1 refuses the tab. The same level also guards tab 4,
                ' the history list.
                If vag_ACEPRH < 1 Then
                    SSTab1.SelectedIndex = LastIndex
                    MsgBox("Operação não autorizada !", vbOKOnly + vbExclamation, "ATENÇÃO")
                Else
                    Tabela = "Historicos"
                    ' operacao takes this tab's own pending operation, so
                    ' mdg_ObjetosEdicaoHabilita and the command buttons see the mode of the tab
                    ' now shown.
                    operacao = ophistoricos
                    Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRH, operacao)

                    ' The data controls are enabled only while an insert or edit on this tab is
                    ' pending. Otherwise they stay read-only.
                    If ophistoricos <> "" Then 'em inclusão/alteração
                        Call HabilitaObjetosdeDadosHistorico(True)
                    Else
                        Call HabilitaObjetosdeDadosHistorico(False)
                    End If

                    HabilitaObjetosComandos()
                End If
            Case 2 'CONDUTAS
                ' Condutas and its list tab (5) are both guarded by vag_ACEPRC.
                If vag_ACEPRC < 1 Then
                    SSTab1.SelectedIndex = LastIndex
                    MsgBox("Operação não autorizada !", vbOKOnly + vbExclamation, "ATENÇÃO")
                Else
                    Tabela = "Condutas"
                    operacao = opcondutas
                    Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRC, operacao)

                    If opcondutas <> "" Then 'em inclusão/alteração
                        Call HabilitaObjetosdeDadosConduta(True)
                    Else
                        Call HabilitaObjetosdeDadosConduta(False)
                    End If

                    HabilitaObjetosComandos()
                End If
            Case 3 'IMAGENS
                ' Images are guarded by vag_ACEPRI. Below 1 the tab is refused.
                If vag_ACEPRI < 1 Then
                    SSTab1.SelectedIndex = LastIndex
                    MsgBox("Operação não autorizada !", vbOKOnly + vbExclamation, "ATENÇÃO")
                Else
                    Tabela = "Imagens"
                    operacao = opimagens
                    Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRI, operacao)

                    If opimagens <> "" Then 'em inclusão/alteração
                        Call HabilitaObjetosdeDadosImagem(True)
                    Else
                        Call HabilitaObjetosdeDadosImagem(False)
                    End If

                    Tabela = "Imagens"
                    HabilitaObjetosComandos()
                End If
            Case 4 'LISTAHISTORICOS
                If vag_ACEPRH < 1 Then
                    SSTab1.SelectedIndex = LastIndex
                    MsgBox("Operação não autorizada !", vbOKOnly + vbExclamation, "ATENÇÃO")
                Else
                    ' List tabs keep the current operacao instead of loading a tab-specific one.
                    Tabela = "ListaHistoricos"
                    Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRH, operacao)

                    ' An empty recordset clears the text without calling ListaHistoricos.
                    ' Otherwise the box is rebuilt each time the tab is opened.
                    If tbm_Historicos.RecordCount = 0 Then
                        txt_ListaHistoricos.Text = ""
                    Else
                        txt_ListaHistoricos.Text = ListaHistoricos()
                    End If

                    txt_ListaHistoricos.Focus()
                End If
            Case 5 'LISTACONDUTAS
                If vag_ACEPRC < 1 Then
                    SSTab1.SelectedIndex = LastIndex
                    MsgBox("Operação não autorizada !", vbOKOnly + vbExclamation, "ATENÇÃO")
                Else
                    Tabela = "ListaCondutas"
                    Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRC, operacao)

                    ' An empty recordset clears the text. Otherwise ListaCondutas rebuilds it on
                    ' every visit.
                    If tbm_Condutas.RecordCount = 0 Then
                        txt_ListaCondutas.Text = ""
                    Else
                        txt_ListaCondutas.Text = ListaCondutas()
                    End If

                    txt_ListaCondutas.Focus()
                    HabilitaObjetosComandos()
                End If
        End Select

        ' Runs after every tab change, including refused ones, so those states are reapplied to
        ' whatever tab ends up shown.
        HabilitaObitoCanceladoExcluido()
        LastIndex = SSTab1.SelectedIndex

    End Sub

    ''' <summary>
    ''' Filters are applied before the name is re-checked. A blank name skips the check, and the
    ''' result of VerificaPaciente is ignored, so the combo change is never undone.
    ''' </summary>
    Private Sub cbo_MEDPAC_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cbo_MEDPAC.SelectedIndexChanged
        Call AtivarFiltros()
        If Len(Trim(txt_NOMPAC.Text)) <> 0 Then Call VerificaPaciente(txt_NOMPAC.Text)
    End Sub

    Private Sub txt_NOMPAC_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txt_NOMPAC.KeyPress
        ' Converts each typed character to upper case before the box receives it. Only a character
        ' code of 0 is swallowed.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Index 2 zeroes all three slot values. Each assignment raises that box's TextChanged and so
    ''' SomaValores.
    ''' </summary>
    Private Sub cbo_TIPCON_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cbo_TIPCON.SelectedIndexChanged
        If cbo_TIPCON.SelectedIndex = 2 Then
            txt_VALPRO0.Text = 0
            txt_VALPRO1.Text = 0
            txt_VALPRO2.Text = 0
        Else
            ' For any other index, procedures are reloaded only when the three values total 0, so
            ' amounts already present are kept. For example, 0 + 0 + 0 triggers
            ' AtualizaProcedimentos, but 50 + 0 + 0 leaves the boxes alone.
            If CSng(Val(txt_VALPRO0.Text)) + CSng(Val(txt_VALPRO1.Text)) + CSng(Val(txt_VALPRO2.Text)) = 0 Then Call AtualizaProcedimentos()
        End If
    End Sub

    Private Sub cbo_CONHIS_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cbo_CONHIS.SelectedIndexChanged
        ' The selected item's data value identifies the convenio. It is located first, and then
        ' the procedures are refreshed.
        Call LocalizaConvenioHistorico(GetItemDataCbox(cbo_CONHIS, cbo_CONHIS.SelectedIndex))

        Call AtualizaProcedimentos()

        ' cmd_TISS is enabled only for indexes 2 and above with no history operation pending. For
        ' example, index 3 during a history edit leaves it disabled.
        If cbo_CONHIS.SelectedIndex < 2 Then
            cmd_TISS.Enabled = False
        Else
            If ophistoricos = "" Then
                cmd_TISS.Enabled = True
            Else
                cmd_TISS.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets up slot 0 for the chosen type. Enabled states are copied from cbo_TIPPRO0, so while the
    ''' type combo is disabled, its item combo and value box stay disabled too.
    ''' </summary>
    Private Sub cbo_TIPPRO0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_TIPPRO0.SelectedIndexChanged
        Select Case cbo_TIPPRO0.SelectedIndex
            Case 0 'Nao usa
                cbo_NUMPRO0.Items.Clear()
                cbo_NUMPRO0.Enabled = False
                txt_VALPRO0.Text = "0"
                txt_VALPRO0.Enabled = False
            Case 1 'Consulta
                cbo_NUMPRO0.Items.Clear()
                cbo_NUMPRO0.Enabled = False
                ' Consulta uses the VALCON amount directly, with no item list. Index 2 of
                ' cbo_TIPCON overrides it with 0.
                txt_VALPRO0.Text = Format(VALCON, "###,###,##0.00")
                If cbo_TIPCON.SelectedIndex = 2 Then txt_VALPRO0.Text = 0
                txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
            Case 2 'Exames
                ' TabelaExames fills the slot's item list. Selecting entry 0 then raises
                ' cbo_NUMPRO0_SelectedIndexChanged whenever the index changes, and that handler
                ' treats entry 0 as no item and shows 0.00.
                Call TabelaExames(0)
                cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                cbo_NUMPRO0.SelectedIndex = 0
                txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
            Case 3 'Tratamento Clinico
                ' Same sequence as Exames, with the list filled by TabelaTratClinicos.
                Call TabelaTratClinicos(0)
                cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                cbo_NUMPRO0.SelectedIndex = 0
                txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
            Case 4 'Tratamento Cirúrgico
                ' Same sequence as Exames, with the list filled by TabelaTratCirurgicos.
                Call TabelaTratCirurgicos(0)
                cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                cbo_NUMPRO0.SelectedIndex = 0
                txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
            ' Outros empties this slot and also sets slots 1 and 2 to index 0 and disables them.
            ' Their own handlers then clear their lists and set their values to 0.
            Case 5 'Outros
                cbo_NUMPRO0.Items.Clear()
                cbo_NUMPRO0.Enabled = False
                txt_VALPRO0.Text = "0"
                txt_VALPRO0.Enabled = False
                cbo_TIPPRO1.SelectedIndex = 0
                cbo_TIPPRO1.Enabled = False
                cbo_TIPPRO2.SelectedIndex = 0
                cbo_TIPPRO2.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Slot 1 follows the same per-type rules as slot 0. Here Outros only empties this slot and
    ''' leaves the other slots as they are.
    ''' </summary>
    Private Sub cbo_TIPPRO1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_TIPPRO1.SelectedIndexChanged
        Select Case cbo_TIPPRO1.SelectedIndex
            Case 0 'Nao usa
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Enabled = False
                txt_VALPRO1.Text = "0"
                txt_VALPRO1.Enabled = False
            Case 1 'Consulta
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Enabled = False
                txt_VALPRO1.Text = Format(VALCON, "###,###,##0.00")
                If cbo_TIPCON.SelectedIndex = 2 Then txt_VALPRO1.Text = 0
                txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
            Case 2 'Exames
                Call TabelaExames(1)
                cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                cbo_NUMPRO1.SelectedIndex = 0
                txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
            Case 3 'Tratamento Clinico
                Call TabelaTratClinicos(1)
                cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                cbo_NUMPRO1.SelectedIndex = 0
                txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
            Case 4 'Tratamento Cirúrgico
                Call TabelaTratCirurgicos(1)
                cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                cbo_NUMPRO1.SelectedIndex = 0
                txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
            Case 5 'Outros
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Enabled = False
                txt_VALPRO1.Text = "0"
                txt_VALPRO1.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Slot 2 follows the same per-type rules as slot 1, on cbo_NUMPRO2 and txt_VALPRO2.
    ''' </summary>
    Private Sub cbo_TIPPRO2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_TIPPRO2.SelectedIndexChanged
        Select Case cbo_TIPPRO2.SelectedIndex
            Case 0 'Nao usa
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Enabled = False
                txt_VALPRO2.Text = "0"
                txt_VALPRO2.Enabled = False
            Case 1 'Consulta
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Enabled = False
                txt_VALPRO2.Text = Format(VALCON, "###,###,##0.00")
                If cbo_TIPCON.SelectedIndex = 2 Then txt_VALPRO2.Text = 0
                txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
            Case 2 'Exames
                Call TabelaExames(2)
                cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                cbo_NUMPRO2.SelectedIndex = 0
                txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
            Case 3 'Tratamento Clinico
                Call TabelaTratClinicos(2)
                cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                cbo_NUMPRO2.SelectedIndex = 0
                txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
            Case 4 'Tratamento Cirúrgico
                Call TabelaTratCirurgicos(2)
                cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                cbo_NUMPRO2.SelectedIndex = 0
                txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
            Case 5 'Outros
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Enabled = False
                txt_VALPRO2.Text = "0"
                txt_VALPRO2.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Computes slot 0's value from the selected item. For the three list types, entry 0 or a
    ''' failed lookup gives 0.00. A successful Localiza call leaves VALCHS and QTDCHS for the
    ''' product used below.
    ''' </summary>
    Private Sub cbo_NUMPRO0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_NUMPRO0.SelectedIndexChanged
        Dim Valor As Double
        Select Case cbo_TIPPRO0.SelectedIndex
            Case 0 'Nao usa
                txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                ' CODTAB is set here only for types 0, 1 and 5. For types 2 to 4 it keeps whatever
                ' value earlier code left in it, and that value is what CodTabela(0) receives.
                CODTAB = 0
            Case 1 'Consulta
                txt_VALPRO0.Text = Format(CDec(VALCON), "###,###,##0.00")
                CODTAB = 1
            Case 2 'Exames
                If cbo_NUMPRO0.SelectedIndex <> 0 Then
                    If LocalizaExame(GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)) Then
                        ' The value is VALCHS times QTDCHS, rounded to 2 places. Math.Round uses
                        ' round-half-to-even by default. For example, VALCHS 0.42 and QTDCHS 100
                        ' give 42, shown as 42.00.
                        Valor = Math.Round((VALCHS * QTDCHS), 2)
                        txt_VALPRO0.Text = Format(Valor, "###,###,##0.00")
                    Else
                        txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                End If
            Case 3 'Tratamento Clinico
                If cbo_NUMPRO0.SelectedIndex <> 0 Then
                    If LocalizaTratClinico(GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)) Then
                        Valor = Math.Round((VALCHS * QTDCHS), 2)
                        txt_VALPRO0.Text = Format(Valor, "###,###,##0.00")
                    Else
                        txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                End If
            Case 4 'Tratamento Cirúrgico
                If cbo_NUMPRO0.SelectedIndex <> 0 Then
                    If LocalizaTratCirurgico(GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)) Then
                        Valor = Math.Round((VALCHS * QTDCHS), 2)
                        txt_VALPRO0.Text = Format(Valor, "###,###,##0.00")
                    Else
                        txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                End If
            Case 5 'Outros
                txt_VALPRO0.Text = Format(0, "###,###,##0.00")
                CODTAB = 0
        End Select
        ' Records this slot's table code, indexed by slot number, for use elsewhere in the form.
        CodTabela(0) = CODTAB
        ' Applied after the Select so that index 2 of cbo_TIPCON overrides every type. The box
        ' shows 0 rather than 0.00.
        If cbo_TIPCON.SelectedIndex = 2 Then txt_VALPRO0.Text = 0
    End Sub

    ''' <summary>
    ''' Slot 1 version of the item handler, with the same rules. It fills txt_VALPRO1 and
    ''' CodTabela(1).
    ''' </summary>
    Private Sub cbo_NUMPRO1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_NUMPRO1.SelectedIndexChanged
        Dim Valor As Double
        Select Case cbo_TIPPRO1.SelectedIndex
            Case 0 'Nao usa
                txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                CODTAB = 0
            Case 1 'Consulta
                txt_VALPRO1.Text = Format(CDec(VALCON), "###,###,##0.00")
                CODTAB = 1
            Case 2 'Exames
                If cbo_NUMPRO1.SelectedIndex <> 0 Then
                    If LocalizaExame(GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)) Then
                        Valor = Math.Round((VALCHS * QTDCHS), 2)
                        txt_VALPRO1.Text = Format(Valor, "###,###,##0.00")
                    Else
                        txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                End If
            Case 3 'Tratamento Clinico
                If cbo_NUMPRO1.SelectedIndex <> 0 Then
                    If LocalizaTratClinico(GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)) Then
                        Valor = Math.Round((VALCHS * QTDCHS), 2)
                        txt_VALPRO1.Text = Format(Valor, "###,###,##0.00")
                    Else
                        txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                End If
            Case 4 'Tratamento Cirúrgico
                If cbo_NUMPRO1.SelectedIndex <> 0 Then
                    If LocalizaTratCirurgico(GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)) Then
                        Valor = Math.Round((VALCHS * QTDCHS), 2)
                        txt_VALPRO1.Text = Format(Valor, "###,###,##0.00")
                    Else
                        txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                End If
            Case 5 'Outros
                txt_VALPRO1.Text = Format(0, "###,###,##0.00")
                CODTAB = 0
        End Select
        CodTabela(1) = CODTAB
        If cbo_TIPCON.SelectedIndex = 2 Then txt_VALPRO1.Text = 0
    End Sub

    ''' <summary>
    ''' Slot 2 version of the item handler, with the same rules. It fills txt_VALPRO2 and
    ''' CodTabela(2).
    ''' </summary>
    Private Sub cbo_NUMPRO2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_NUMPRO2.SelectedIndexChanged
        Dim Valor As Double
        Select Case cbo_TIPPRO2.SelectedIndex
            Case 0 'Nao usa
                txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                CODTAB = 0
            Case 1 'Consulta
                txt_VALPRO2.Text = Format(CDec(VALCON), "###,###,##0.00")
                CODTAB = 1
            Case 2 'Exames
                If cbo_NUMPRO2.SelectedIndex <> 0 Then
                    If LocalizaExame(GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)) Then
                        Valor = Math.Round((VALCHS * QTDCHS), 2)
                        txt_VALPRO2.Text = Format(Valor, "###,###,##0.00")
                    Else
                        txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                End If
            Case 3 'Tratamento Clinico
                If cbo_NUMPRO2.SelectedIndex <> 0 Then
                    If LocalizaTratClinico(GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)) Then
                        Valor = Math.Round((VALCHS * QTDCHS), 2)
                        txt_VALPRO2.Text = Format(Valor, "###,###,##0.00")
                    Else
                        txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                End If
            Case 4 'Tratamento Cirúrgico
                If cbo_NUMPRO2.SelectedIndex <> 0 Then
                    If LocalizaTratCirurgico(GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)) Then
                        Valor = Math.Round((VALCHS * QTDCHS), 2)
                        txt_VALPRO2.Text = Format(Valor, "###,###,##0.00")
                    Else
                        txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                    End If
                Else
                    txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                End If
            Case 5 'Outros
                txt_VALPRO2.Text = Format(0, "###,###,##0.00")
                CODTAB = 0
        End Select
        CodTabela(2) = CODTAB
        If cbo_TIPCON.SelectedIndex = 2 Then txt_VALPRO2.Text = 0
    End Sub

    Private Sub txt_VALPRO0_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txt_VALPRO0.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' mdg_NumeroPositivo decides which keys are allowed. Its zero result marks the key as
        ' handled, so the box drops it.
        KeyAscii = mdg_NumeroPositivo(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_VALPRO1_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txt_VALPRO1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Same key filter as slot 0.
        KeyAscii = mdg_NumeroPositivo(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_VALPRO2_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txt_VALPRO2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Same key filter as slot 0.
        KeyAscii = mdg_NumeroPositivo(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Fires on every keystroke and on every assignment made by the handlers above. Blank text
    ''' counts as acceptable and is totalled.
    ''' </summary>
    Private Sub txt_VALPRO0_TextChanged(sender As Object, e As EventArgs) Handles txt_VALPRO0.TextChanged
        ' Non-numeric text shows a warning and returns focus without updating the total, so
        ' SomaValores never sees it.
        If Trim(txt_VALPRO0.Text) <> "" And Not IsNumeric(txt_VALPRO0.Text) Then
            MsgBox("Valor inválido, favor corrigir!", vbOKOnly + vbExclamation, "ATENÇÃO")
            txt_VALPRO0.Focus()
        Else
            Call SomaValores()
        End If
    End Sub
    ''' <summary>
    ''' Same check and totalling as slot 0, for txt_VALPRO1.
    ''' </summary>
    Private Sub txt_VALPRO1_TextChanged(sender As Object, e As EventArgs) Handles txt_VALPRO1.TextChanged
        If Trim(txt_VALPRO1.Text) <> "" And Not IsNumeric(txt_VALPRO1.Text) Then
            MsgBox("Valor inválido, favor corrigir!", vbOKOnly + vbExclamation, "ATENÇÃO")
            txt_VALPRO1.Focus()
        Else
            Call SomaValores()
        End If
    End Sub

    ''' <summary>
    ''' Same check and totalling as slot 0, for txt_VALPRO2.
    ''' </summary>
    Private Sub txt_VALPRO2_TextChanged(sender As Object, e As EventArgs) Handles txt_VALPRO2.TextChanged
        If Trim(txt_VALPRO2.Text) <> "" And Not IsNumeric(txt_VALPRO2.Text) Then
            MsgBox("Valor inválido, favor corrigir!", vbOKOnly + vbExclamation, "ATENÇÃO")
            txt_VALPRO2.Focus()
        Else
            Call SomaValores()
        End If
    End Sub

    Private Sub txt_VALPRO0_Leave(sender As Object, e As EventArgs) Handles txt_VALPRO0.Leave
        ' On leaving, an empty box becomes 0 and the value is shown with two decimals. For
        ' example, 1234.5 becomes 1,234.50, with separators depending on the current culture.
        ' Non-numeric text, already warned of by the change handler, is left as typed.
        If txt_VALPRO0.Text = "" Then txt_VALPRO0.Text = 0
        If IsNumeric(txt_VALPRO0.Text) Then txt_VALPRO0.Text = Format(CSng(txt_VALPRO0.Text), "###,###,##0.00")
    End Sub
    Private Sub txt_VALPRO1_Leave(sender As Object, e As EventArgs) Handles txt_VALPRO1.Leave
        ' Follows the same leave rule as slot 0. Each assignment raises TextChanged, so the total
        ' is recalculated again.
        If txt_VALPRO1.Text = "" Then txt_VALPRO1.Text = 0
        If IsNumeric(txt_VALPRO1.Text) Then txt_VALPRO1.Text = Format(CSng(txt_VALPRO1.Text), "###,###,##0.00")
    End Sub
    Private Sub txt_VALPRO2_Leave(sender As Object, e As EventArgs) Handles txt_VALPRO2.Leave
        ' Follows the same leave rule as slot 0. Each rewrite of the text re-runs SomaValores
        ' through TextChanged.
        If txt_VALPRO2.Text = "" Then txt_VALPRO2.Text = 0
        If IsNumeric(txt_VALPRO2.Text) Then txt_VALPRO2.Text = Format(CSng(txt_VALPRO2.Text), "###,###,##0.00")
    End Sub

End Class
