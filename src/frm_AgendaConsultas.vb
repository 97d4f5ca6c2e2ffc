''' <summary>
''' Day agenda of appointments (AgendaConsultas) for one doctor. The grid merges the doctor's free
''' time slots for the weekday with the booked appointments, in time order, like the printed
''' agenda. Bookings are added and changed in frm_CadConsultas, which reads vag_OPERAC, vag_MEDNUM,
''' vag_DATAGE, vag_HORAGE and vag_NUMAGE; the grid reloads on the next Activated.
''' </summary>
Friend Class frm_AgendaConsultas
    Inherits System.Windows.Forms.Form

    Dim tbm_AgendaConsultas As DAO.Recordset
    Dim tbc_AgendaConsultas As DAO.Recordset
    Dim tbc_Convenios As DAO.Recordset

    Dim FiltroMed As String

    Dim Pos As Short
    Dim Dta As Date

    Public operacao As String
    Const Tabela As String = "AgendaConsultas"

    ' Grid columns. Columns 7 to 11 are hidden and carry what the buttons need.
    Const ColHora As Short = 0
    Const ColTipo As Short = 1
    Const ColPaciente As Short = 3
    Const ColStatus As Short = 6
    Const ColObs As Short = 7
    Const ColNumPac As Short = 8
    Const ColNumAge As Short = 9
    Const ColTipCon As Short = 10
    Const ColModCon As Short = 11

    Private Sub frm_AgendaConsultas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FuncoesDiversas.mdg_CentralizaFormulario(Me, 0)
        Pos = 0
        TabelaMedicos()     'Carrega tabela de médicos, obtendo o nome e a chave com eles

        If AbrirTabelas() Then
            ConfiguraToolTipText()

            ' Dta is set first, so a DateChanged raised by SetDate does not load the grid before a
            ' doctor is chosen.
            Dta = Today
            cal_DataAgenda.SetDate(Today)
            operacao = ""
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
    End Sub

    Private Sub frm_AgendaConsultas_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Agenda de Consultas")
        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()

        cal_DataAgenda.Enabled = True

        ' On the first activation, choosing item 0 raises SelectedIndexChanged, which loads the
        ' grid. Later activations reload directly to pick up bookings saved in frm_CadConsultas.
        If cbo_MEDICO.SelectedIndex < 0 Then
            ' With no doctor registered there is no agenda to show.
            If cbo_MEDICO.Items.Count > 0 Then cbo_MEDICO.SelectedIndex = 0
        Else
            AtualizaAgenda()
        End If
    End Sub

    Private Sub frm_AgendaConsultas_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()

        ' A disabled calendar makes cal_DataAgenda_DateChanged skip reloads while another form
        ' is active.
        cal_DataAgenda.Enabled = False
    End Sub

    Private Sub frm_AgendaConsultas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
    End Sub

    Private Sub grd_Consulta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd_Consulta.Click
        If grd_Consulta.SelectedRows.Count = 0 Then Exit Sub
        Pos = grd_Consulta.SelectedRows(0).Index     'Obtem a posição selecionada

        AtivaControles()
    End Sub

    Private Sub grd_Consulta_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd_Consulta.DoubleClick
        If grd_Consulta.SelectedRows.Count = 0 Then Exit Sub
        Pos = grd_Consulta.SelectedRows(0).Index     'Obtem a posição selecionada

        EscolheOpcao()
    End Sub

    Private Sub grd_Consulta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grd_Consulta.KeyPress
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Return Then
            ' Enter has already moved the selection one row down, except on the last row, so step
            ' back to the row where Enter was pressed.
            If Pos < (grd_Consulta.RowCount - 1) Then
                Pos = grd_Consulta.SelectedRows(0).Index - 1
            Else
                Pos = grd_Consulta.SelectedRows(0).Index
            End If
            grd_Consulta.Item(ColHora, Pos).Selected = True

            EscolheOpcao()
        End If
    End Sub

    Private Sub grd_Consulta_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd_Consulta.KeyUp
        Dim Cod As Integer = e.KeyValue

        Select Case Cod
            Case System.Windows.Forms.Keys.Left
                'Agenda do dia anterior
                EditarAnteriorCadastro()
            Case System.Windows.Forms.Keys.Right
                'Agenda do próximo dia
                EditarProximoCadastro()
            ' Keys.Insert And True keeps 45, Keys.Insert And False gives 0, so the key only
            ' matches while the button is enabled.
            Case System.Windows.Forms.Keys.Insert And cmd_Incluir.Enabled
                EditarIncluirCadastro()
            Case System.Windows.Forms.Keys.Delete And cmd_Excluir.Enabled
                EditarExcluirCadastro()
            Case Else
                If grd_Consulta.SelectedRows.Count = 0 Then Exit Sub
                Pos = grd_Consulta.SelectedRows(0).Index

                AtivaControles()
        End Select
    End Sub

    Private Sub cbo_Medico_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_MEDICO.SelectedIndexChanged
        AtualizaAgenda()
    End Sub

    Private Sub cal_DataAgenda_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles cal_DataAgenda.DateChanged
        ' While the form is inactive the calendar is disabled and date changes are ignored.
        If cal_DataAgenda.Enabled Then
            ' Dta holds the last date loaded, so the grid is reloaded only when the date really
            ' changes.
            If cal_DataAgenda.SelectionStart <> Dta Then
                AtualizaAgenda()
            End If
            Dta = cal_DataAgenda.SelectionStart
        End If
    End Sub

    Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click
        EditarAnteriorCadastro()
    End Sub

    Private Sub cmd_Hoje_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Hoje.Click
        cal_DataAgenda.SetDate(Today)
    End Sub

    Private Sub cmd_Proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Proximo.Click
        EditarProximoCadastro()
    End Sub

    Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click
        EditarIncluirCadastro()
    End Sub

    Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click
        EditarModificarCadastro()
    End Sub

    Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
        EditarExcluirCadastro()
    End Sub

    Private Sub cmd_Bloquear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Bloquear.Click
        BloqueiaHorario()
    End Sub

    Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
        EditarLocalizarCadastro()
    End Sub

    Private Sub cmd_Cadastro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cadastro.Click
        vag_MEDNUM = CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
        ' The patient buttons are enabled only on bookings of a registered patient.
        vag_NUMPAC = CInt(grd_Consulta.Item(ColNumPac, Pos).Value)   'Número do Paciente
        vag_NOMPAC = Trim(CStr(grd_Consulta.Item(ColPaciente, Pos).Value))

        FuncoesDiversas.mdg_LerFormulario(frm_Pacientes, 0, vag_ACEPAC)
    End Sub

    Private Sub cmd_Prontuario_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Prontuario.Click
        vag_MEDNUM = CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
        vag_NUMPAC = CInt(grd_Consulta.Item(ColNumPac, Pos).Value)   'Número do Paciente
        vag_NOMPAC = Trim(CStr(grd_Consulta.Item(ColPaciente, Pos).Value))
        ' The record's new visit starts with the type and mode of this booking.
        vag_TIPCON = CStr(grd_Consulta.Item(ColTipCon, Pos).Value)
        vag_MODCON = CInt(grd_Consulta.Item(ColModCon, Pos).Value)

        FuncoesDiversas.mdg_LerFormulario(frm_Prontuarios1, 0, vag_ACEPRH)
        frm_Prontuarios1.SSTab1.SelectedIndex = 0   'Ficha de Identificação
    End Sub

    Private Sub cmd_StatusPendente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_StatusPendente.Click
        AtribuiStatus(0)
    End Sub

    Private Sub cmd_StatusOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_StatusOK.Click
        AtribuiStatus(1)
    End Sub

    Private Sub cmd_StatusNR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_StatusNR.Click
        AtribuiStatus(2)
    End Sub

    Private Sub cmd_StatusPS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_StatusPS.Click
        AtribuiStatus(3)
    End Sub

    Private Sub cmd_StatusCC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_StatusCC.Click
        AtribuiStatus(4)
    End Sub

    Private Sub cmd_Atualiza_Click(sender As Object, e As EventArgs) Handles cmd_Atualiza.Click
        AtualizaAgenda()
    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Double click or Enter on a row: a free slot or blank row starts a booking, a booked row is
    ''' opened for change. A blocked slot is only removed with Excluir.
    ''' </summary>
    Private Sub EscolheOpcao()
        If Trim(CStr(grd_Consulta.Item(ColNumAge, Pos).Value)) = "" Then
            EditarIncluirCadastro()
        Else
            If CStr(grd_Consulta.Item(ColTipCon, Pos).Value) <> "8" Then
                EditarModificarCadastro()
            End If
        End If
    End Sub

    Sub TabelaMedicos()
        cbo_MEDICO.Items.Clear()

        ' vag_MEDUSU 0 lists every doctor not marked in vag_CANMED. Otherwise only the logged-in
        ' doctor is offered.
        If vag_MEDUSU = 0 Then
            Dim Med As Short

            For Med = 1 To vag_QTDMED
                If Not vag_CANMED(Med) Then
                    cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(Med), vag_SIGMED(Med)))
                End If
            Next
        Else    'Apresenta somente o médico do login
            cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        End If
    End Sub

    Function AbrirTabelas() As Boolean
        On Error GoTo Trata_Erro

        ' Opened as a table so LocalizaConsulta can Seek, and then Edit or Delete the found
        ' record.
        tbm_AgendaConsultas = dbg_Sistema.OpenRecordset(Tabela, DAO.RecordsetTypeEnum.dbOpenTable, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic)
        ' Plans are only looked up by NUMCON to fill the plan column.
        tbc_Convenios = dbg_Sistema.OpenRecordset("Convenios", , DAO.RecordsetOptionEnum.dbReadOnly)
        tbc_Convenios.Index = "NUMCON"

        AbrirTabelas = True
        Exit Function

Trata_Erro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        AbrirTabelas = False
    End Function

    Sub AtivarFiltros()
        Dim vm_MEDNUM As Short = CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
        Dim qdf_AgendaConsultas As DAO.QueryDef

        ' Appointments belong to a single doctor, as in the printed agenda. The same filter is
        ' handed to the search window.
        FiltroMed = "MEDICO = " & CStr(vm_MEDNUM)

        ' The day is taken as the range from its midnight to the next, so a stored time of day
        ' does not hide a booking.
        qdf_AgendaConsultas = dbg_Sistema.CreateQueryDef("", "select * from AgendaConsultas where MEDICO = [pMedico] and DATCON >= [pInicio] and DATCON < [pFim] order by HORCON asc")
        qdf_AgendaConsultas.Parameters("pMedico").Value = vm_MEDNUM
        qdf_AgendaConsultas.Parameters("pInicio").Value = cal_DataAgenda.SelectionRange.Start.Date
        qdf_AgendaConsultas.Parameters("pFim").Value = DateAdd(DateInterval.Day, 1, cal_DataAgenda.SelectionRange.Start.Date)
        ' This read-only result only fills the grid; all changes go through tbm_AgendaConsultas.
        tbc_AgendaConsultas = qdf_AgendaConsultas.OpenRecordset(, DAO.RecordsetOptionEnum.dbReadOnly)
    End Sub

    Private Sub AtivaControles()
        Dim Livre As Boolean
        Dim Bloqueado As Boolean

        If grd_Consulta.RowCount = 0 Then Exit Sub
        ' A refresh can leave fewer rows than before, so clamp Pos to the last row.
        Pos = CShort(IIf(Pos >= grd_Consulta.RowCount, grd_Consulta.RowCount - 1, Pos))

        ' A row without NUMAGE is a free slot (with a time) or a blank row (without one).
        Livre = (Trim(CStr(grd_Consulta.Item(ColNumAge, Pos).Value)) = "")
        Bloqueado = (Not Livre) And (CStr(grd_Consulta.Item(ColTipCon, Pos).Value) = "8")

        cmd_Incluir.Enabled = True
        cmd_Modificar.Enabled = Not Livre And Not Bloqueado
        cmd_Excluir.Enabled = Not Livre
        ' Only a free slot of the doctor's hours can be blocked.
        cmd_Bloquear.Enabled = Livre And Trim(CStr(grd_Consulta.Item(ColHora, Pos).Value)) <> ""

        If Livre Or Bloqueado Then
            cmd_Cadastro.Enabled = False
            cmd_Prontuario.Enabled = False
            cmd_StatusPendente.Enabled = False
            cmd_StatusOK.Enabled = False
            cmd_StatusNR.Enabled = False
            cmd_StatusPS.Enabled = False
            cmd_StatusCC.Enabled = False
            txt_Observacao.Text = ""
            lbl_NUMPAC.Text = ""
        Else
            ' NUMPAC 0 is a first-visit patient not yet registered.
            cmd_Cadastro.Enabled = (CInt(grd_Consulta.Item(ColNumPac, Pos).Value) <> 0)
            cmd_Prontuario.Enabled = cmd_Cadastro.Enabled

            ' The button of the status already set stays disabled.
            Dim Sts As String = Trim(CStr(grd_Consulta.Item(ColStatus, Pos).Value))
            cmd_StatusPendente.Enabled = (Sts <> vag_STACON(0))
            cmd_StatusOK.Enabled = (Sts <> vag_STACON(1))
            cmd_StatusNR.Enabled = (Sts <> vag_STACON(2))
            cmd_StatusPS.Enabled = (Sts <> vag_STACON(3))
            cmd_StatusCC.Enabled = (Sts <> vag_STACON(4))

            txt_Observacao.Text = Trim(CStr(grd_Consulta.Item(ColObs, Pos).Value))
            lbl_NUMPAC.Text = Trim(CStr(grd_Consulta.Item(ColNumPac, Pos).Value))
        End If

        frmMDI_Sistema.mnu_EdiInc.Enabled = cmd_Incluir.Enabled
        frmMDI_Sistema.mnu_EdiMod.Enabled = cmd_Modificar.Enabled
        frmMDI_Sistema.mnu_EdiExc.Enabled = cmd_Excluir.Enabled
        frmMDI_Sistema.ToolStripButtonNovo.Enabled = cmd_Incluir.Enabled
        frmMDI_Sistema.ToolStripButtonModifica.Enabled = cmd_Modificar.Enabled
        frmMDI_Sistema.ToolStripButtonExclui.Enabled = cmd_Excluir.Enabled

        frmMDI_Sistema.mnu_EdiAnt.Enabled = True
        frmMDI_Sistema.mnu_EdiPro.Enabled = True
        frmMDI_Sistema.mnu_EdiLoc.Enabled = True
        frmMDI_Sistema.ToolStripButtonImprime.Enabled = True
        frmMDI_Sistema.ToolStripButtonAnterior.Enabled = True
        frmMDI_Sistema.ToolStripButtonProximo.Enabled = True
        frmMDI_Sistema.ToolStripButtonLocaliza.Enabled = True
    End Sub

    Private Sub AtualizaAgenda()
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        AtivarFiltros() 'avalia os filtros médico e data
        PreencheAgenda() 'lista horários e consultas do dia
        AtivaControles() 'ativa os botões conforme a linha selecionada

        If Pos < grd_Consulta.RowCount Then grd_Consulta.Item(ColHora, Pos).Selected = True

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the grid for the selected doctor and day. When the doctor works on that weekday
    ''' (vag_UTIMED), the free slots from vag_ICOMED to vag_TCOMED every vag_INTMED minutes are
    ''' listed between the bookings; a slot taken by a booking is not repeated. Three blank rows
    ''' follow for bookings off the slots.
    ''' </summary>
    Private Sub PreencheAgenda()
        On Error GoTo Trata_Erro

        Dim Med As Short = CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
        Dim DiaSem As Short = Weekday(cal_DataAgenda.SelectionRange.Start, FirstDayOfWeek.Sunday)
        Dim Vagas As Boolean
        Dim HorAge, HorCon As Short
        Dim Cont As Short

        grd_Consulta.Visible = False
        grd_Consulta.Rows.Clear()
        grd_Consulta.ColumnCount = 12
        grd_Consulta.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.False

        grd_Consulta.Columns(0).HeaderText = "Hora"
        grd_Consulta.Columns(0).Width = 40
        grd_Consulta.Columns(1).HeaderText = "Tipo"
        grd_Consulta.Columns(1).Width = 64
        grd_Consulta.Columns(2).HeaderText = "M"
        grd_Consulta.Columns(2).Width = 20
        grd_Consulta.Columns(3).HeaderText = "Paciente"
        grd_Consulta.Columns(3).Width = 214
        grd_Consulta.Columns(4).HeaderText = "Telefone"
        grd_Consulta.Columns(4).Width = 100
        grd_Consulta.Columns(5).HeaderText = "Convênio"
        grd_Consulta.Columns(5).Width = 96
        grd_Consulta.Columns(6).HeaderText = "Sts"
        grd_Consulta.Columns(6).Width = 28
        grd_Consulta.Columns(7).HeaderText = "Observação"
        grd_Consulta.Columns(8).HeaderText = "NumPac"
        grd_Consulta.Columns(9).HeaderText = "NumAge"
        grd_Consulta.Columns(10).HeaderText = "TipCon"
        grd_Consulta.Columns(11).HeaderText = "ModCon"
        For Cont = ColObs To ColModCon
            grd_Consulta.Columns(Cont).Visible = False
        Next

        ' A zero interval would never advance, so such a doctor gets no free slots.
        Vagas = vag_UTIMED(Med, DiaSem) And vag_INTMED(Med) > 0
        HorAge = vag_ICOMED(Med, DiaSem)

        If tbc_AgendaConsultas.RecordCount <> 0 Then
            tbc_AgendaConsultas.MoveFirst()
            Do While Not tbc_AgendaConsultas.EOF
                HorCon = CShort(tbc_AgendaConsultas.Fields("HORCON").Value)

                ' The bookings come by ascending HORCON, so the free slots before each one are
                ' listed first. For example, start 480, interval 20 and a booking at 520 list
                ' 480 and 500, and 520 itself is skipped.
                If Vagas Then
                    Do While HorAge < HorCon And HorAge <= vag_TCOMED(Med, DiaSem)
                        IncluiLinhaVaga(HorAge)
                        HorAge = HorAge + vag_INTMED(Med)
                    Loop
                    If HorAge = HorCon Then
                        HorAge = HorAge + vag_INTMED(Med)
                    End If
                End If

                IncluiLinhaConsulta()

                tbc_AgendaConsultas.MoveNext()
            Loop
        End If

        ' Free slots after the last booking, up to the end of the doctor's hours.
        If Vagas Then
            Do While HorAge <= vag_TCOMED(Med, DiaSem)
                IncluiLinhaVaga(HorAge)
                HorAge = HorAge + vag_INTMED(Med)
            Loop
        End If

        For Cont = 1 To 3
            grd_Consulta.Rows.Add("", "", "", "", "", "", "", "", "", "", "", "")
        Next

        ' vag_SEXMED is indexed by doctor number: 1 gives the masculine title, 2 the feminine, and
        ' anything else the neutral form.
        Select Case vag_SEXMED(Med)
            Case 1
                Me.Text = "Agenda de Consultas do Médico ou Profissional " & Trim(vag_SIGMED(Med)) & " de " & Format(cal_DataAgenda.SelectionRange.Start, "dddd, dd/MM/yyyy")
            Case 2
                Me.Text = "Agenda de Consultas da Médica ou Profissional " & Trim(vag_SIGMED(Med)) & " de " & Format(cal_DataAgenda.SelectionRange.Start, "dddd, dd/MM/yyyy")
            Case Else
                Me.Text = "Agenda de Consultas do(a) Médico(a) ou Profissional " & Trim(vag_SIGMED(Med)) & " de " & Format(cal_DataAgenda.SelectionRange.Start, "dddd, dd/MM/yyyy")
        End Select

        If mdg_VerificaFeriado(cal_DataAgenda.SelectionRange.Start) Then
            ' AtualizaAgenda set the wait cursor, so it is reset before the message box.
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Me.Text = Me.Text & " [Feriado]"
            MsgBox("Este dia é um feriado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        grd_Consulta.Visible = True
        grd_Consulta.Focus()

        Exit Sub
Trata_Erro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        grd_Consulta.Visible = True
    End Sub

    Private Sub IncluiLinhaVaga(ByVal HorAge As Short)
        grd_Consulta.Rows.Add(mdg_ConverteMinutosHorario(HorAge), "", "", "", "", "", "", "", "", "", "", "")
    End Sub

    Private Sub IncluiLinhaConsulta()
        Dim TipCon, ModCon, StaCon As Short
        Dim Convenio As String

        With tbc_AgendaConsultas
            TipCon = CShort(.Fields("TIPCON").Value)
            ModCon = CShort(IIf(IsDBNull(.Fields("MODCON").Value), 0, .Fields("MODCON").Value))
            StaCon = CShort(IIf(IsDBNull(.Fields("STATUS").Value), 0, .Fields("STATUS").Value))

            ' A blocked slot (type 8) shows only its time and type.
            If TipCon = 8 Then
                grd_Consulta.Rows.Add(mdg_ConverteMinutosHorario(.Fields("HORCON").Value), vag_TPCONR(TipCon), "", "", "", "", "", "", "0", .Fields("NUMAGE").Value, TipCon, ModCon)
                Exit Sub
            End If

            ' CONNUM -1 marks "none or other". Any other key missing from Convenios is shown as
            ' "Inexistente".
            tbc_Convenios.Seek("=", .Fields("CONNUM").Value)
            If Not tbc_Convenios.NoMatch Then
                ' The label is SIGCON, plus "-" and PLACON when there is one, as in
                ' frm_CadConsultas.
                Convenio = Trim(tbc_Convenios.Fields("SIGCON").Value)
                If Not IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                    If Trim(tbc_Convenios.Fields("PLACON").Value) <> "" Then Convenio = Convenio & "-" & Trim(tbc_Convenios.Fields("PLACON").Value)
                End If
            ElseIf .Fields("CONNUM").Value = -1 Then
                Convenio = "<Nenhum ou outro>"
            Else
                Convenio = "Inexistente"
            End If

            grd_Consulta.Rows.Add(mdg_ConverteMinutosHorario(.Fields("HORCON").Value),
                                  vag_TPCONR(TipCon),
                                  Mid(vag_MDCONC(ModCon), 1, 1),
                                  Trim(.Fields("NOMPAC").Value),
                                  IIf(IsDBNull(.Fields("TELPAC").Value), "", .Fields("TELPAC").Value),
                                  Convenio,
                                  vag_STACON(StaCon),
                                  IIf(IsDBNull(.Fields("OBSCON").Value), "", .Fields("OBSCON").Value),
                                  .Fields("NUMPAC").Value,
                                  .Fields("NUMAGE").Value,
                                  TipCon,
                                  ModCon)
        End With
    End Sub

    Public Sub EditarAnteriorCadastro()
        ' SetDate raises DateChanged, which reloads the grid for the new day.
        cal_DataAgenda.SetDate(DateAdd(DateInterval.Day, -1, cal_DataAgenda.SelectionRange.Start))
    End Sub

    Public Sub EditarProximoCadastro()
        cal_DataAgenda.SetDate(DateAdd(DateInterval.Day, 1, cal_DataAgenda.SelectionRange.Start))
    End Sub

    Public Sub EditarIncluirCadastro()
        ' Inclusion, modification, deletion and status changes all require vag_ACEAGE of at
        ' least 2.
        If vag_ACEAGE < 2 Then    'Sem acesso para Médicos e Auxiliares
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            vag_OPERAC = "inclusão"
            vag_MEDNUM = CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
            vag_DATAGE = cal_DataAgenda.SelectionRange.Start
            ' A free slot books its own time; a blank or booked row starts at the current time.
            If grd_Consulta.RowCount > 0 AndAlso Trim(CStr(grd_Consulta.Item(ColNumAge, Pos).Value)) = "" AndAlso Trim(CStr(grd_Consulta.Item(ColHora, Pos).Value)) <> "" Then
                vag_HORAGE = Trim(CStr(grd_Consulta.Item(ColHora, Pos).Value))
            Else
                vag_HORAGE = Format(TimeOfDay, "HH:mm")
            End If
            FuncoesDiversas.mdg_LerFormulario(frm_CadConsultas, 0, vag_ACEAGE)
        End If
    End Sub

    Public Sub EditarExcluirCadastro()
        On Error GoTo Trata_Erro

        If vag_ACEAGE < 2 Then    'Sem acesso para Médicos e Auxiliares
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        ElseIf Trim(CStr(grd_Consulta.Item(ColNumAge, Pos).Value)) <> "" Then
            If MsgBox("Confirma exclusão da Consulta ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                ' When the record is already gone, nothing is deleted, but the grid is still
                ' reloaded below.
                If LocalizaConsulta() Then
                    tbm_AgendaConsultas.Delete()
                End If

                AtualizaAgenda()
            End If
        End If
        grd_Consulta.Focus()

        Exit Sub
Trata_Erro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub

    Public Sub EditarModificarCadastro()
        If vag_ACEAGE < 2 Then    'Sem acesso para Médicos e Auxiliares
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        ElseIf Trim(CStr(grd_Consulta.Item(ColNumAge, Pos).Value)) <> "" And CStr(grd_Consulta.Item(ColTipCon, Pos).Value) <> "8" Then
            If LocalizaConsulta() Then
                vag_OPERAC = "alteração"
                ' frm_CadConsultas finds the booking by vag_NUMAGE.
                vag_NUMAGE = CInt(grd_Consulta.Item(ColNumAge, Pos).Value)  'Número da agenda
                vag_MEDNUM = CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
                FuncoesDiversas.mdg_LerFormulario(frm_CadConsultas, 0, vag_ACEAGE)
            Else
                AtualizaAgenda()
            End If
        End If
    End Sub

    Public Sub EditarLocalizarCadastro()

        ' Only indexes 1 to 3 of the second dimension are filled: the label, the field name and
        ' the type code.
        vag_ORDPES = New Object(4, 3) {}
        vag_CAMPES = New Object(3) {}
        vag_TABPES = Tabela
        ' The search keeps the doctor but not the date, so a found booking can be on another
        ' day.
        vag_FILPES = FiltroMed

        vag_ORDPES(0, 1) = "Número da Consulta" : vag_ORDPES(0, 2) = "NUMAGE" : vag_ORDPES(0, 3) = "CN"
        vag_ORDPES(1, 1) = "Nome do Paciente" : vag_ORDPES(1, 2) = "NOMPAC" : vag_ORDPES(1, 3) = "A"
        vag_ORDPES(2, 1) = "Sobrenome do Paciente" : vag_ORDPES(2, 2) = "NOMPAC" : vag_ORDPES(2, 3) = "S"
        vag_ORDPES(3, 1) = "Data da Consulta" : vag_ORDPES(3, 2) = "DATCON" : vag_ORDPES(3, 3) = "D"
        vag_ORDPES(4, 1) = "Hora da Consulta" : vag_ORDPES(4, 2) = "HORCON" : vag_ORDPES(4, 3) = "H"

        vag_CAMPES(0) = "NUMAGE"
        vag_CAMPES(1) = "NOMPAC"
        vag_CAMPES(2) = "DATCON"
        vag_CAMPES(3) = "HORCON"

        vag_MULPES = False
        vag_RETPES(0) = -1

        FuncoesDiversas.mdg_LerFormulario(frm_Localizar, 1, 9)

        ' vag_RETPES(0) stays -1 when nothing was chosen. Otherwise it holds a NUMAGE.
        If vag_RETPES(0) >= 0 Then
            If LocalizaRegistro(vag_RETPES(0)) Then
                PosicionaConsulta(vag_RETPES(0))
            End If
        End If
    End Sub

    Public Sub EditarImprimirCadastro()
        ' Printing uses its own level, vag_ACIAGE, and needs only 1.
        If vag_ACIAGE < 1 Then     'Com acesso para Médicos e Auxiliares
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            ' The printout lists the free slots too, as the screen does.
            mdg_ImprimirAgenda(1, 0, 1, 0, 0, 0, 0, 0, cal_DataAgenda.SelectionRange.Start, CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)))
        End If
    End Sub

    ''' <summary>
    ''' Sets STATUS of the selected booking to one of the vag_STACON codes. PS (3) and OK (1) also
    ''' record when they were set, in HPSAGC and HOKAGC.
    ''' </summary>
    Private Sub AtribuiStatus(ByVal Sts As Short)
        On Error GoTo Trata_Erro

        If vag_ACEAGE < 2 Then    'Sem acesso para Médicos e Auxiliares
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If LocalizaConsulta() Then
                tbm_AgendaConsultas.Edit()
                tbm_AgendaConsultas.Fields("STATUS").Value = Sts
                If Sts = 3 Then tbm_AgendaConsultas.Fields("HPSAGC").Value = Now
                If Sts = 1 Then tbm_AgendaConsultas.Fields("HOKAGC").Value = Now
                tbm_AgendaConsultas.Update()
                ' The grid cell is updated in place, so no reload is needed.
                grd_Consulta.Item(ColStatus, Pos).Value = vag_STACON(Sts)
                AtivaControles()
            Else
                AtualizaAgenda()
            End If
        End If
        grd_Consulta.Focus()

        Exit Sub
Trata_Erro:
        If mdg_TrataErro(Err.Number, Err.Description, "AgConsultas") Then Resume
    End Sub

    ''' <summary>
    ''' Blocks the selected free slot with a type 8 booking, which the printout and the grid show
    ''' without patient data. The block is removed with Excluir.
    ''' </summary>
    Private Sub BloqueiaHorario()
        On Error GoTo Trata_Erro
        Dim Hora As Date

        If vag_ACEAGE < 2 Then    'Sem acesso para Médicos e Auxiliares
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        ElseIf Trim(CStr(grd_Consulta.Item(ColNumAge, Pos).Value)) = "" And Trim(CStr(grd_Consulta.Item(ColHora, Pos).Value)) <> "" Then
            If MsgBox("Confirma bloqueio do horário " & Trim(CStr(grd_Consulta.Item(ColHora, Pos).Value)) & " ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                Hora = CDate(Trim(CStr(grd_Consulta.Item(ColHora, Pos).Value)))
                tbm_AgendaConsultas.AddNew()
                tbm_AgendaConsultas.Fields("MEDICO").Value = CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
                tbm_AgendaConsultas.Fields("DATCON").Value = cal_DataAgenda.SelectionRange.Start.Date
                ' Minutes since midnight, as frm_CadConsultas stores them.
                tbm_AgendaConsultas.Fields("HORCON").Value = CShort(Hora.Hour * 60 + Hora.Minute)
                tbm_AgendaConsultas.Fields("TIPCON").Value = 8
                tbm_AgendaConsultas.Fields("MODCON").Value = 0
                tbm_AgendaConsultas.Fields("NUMPAC").Value = 0
                tbm_AgendaConsultas.Fields("NOMPAC").Value = vag_TPCONC(8)
                tbm_AgendaConsultas.Fields("TELPAC").Value = ""
                tbm_AgendaConsultas.Fields("CONNUM").Value = -1
                tbm_AgendaConsultas.Fields("EMAPAC").Value = ""
                tbm_AgendaConsultas.Fields("OBSCON").Value = ""
                tbm_AgendaConsultas.Fields("STATUS").Value = 0
                tbm_AgendaConsultas.Update()

                AtualizaAgenda()
            End If
        End If
        grd_Consulta.Focus()

        Exit Sub
Trata_Erro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        tbm_AgendaConsultas.CancelUpdate()
    End Sub

    Function LocalizaConsulta() As Boolean
        tbm_AgendaConsultas.Index = "NUMAGE"

        ' Column 9 holds NUMAGE, the key sought here.
        tbm_AgendaConsultas.Seek("=", CInt(grd_Consulta.Item(ColNumAge, Pos).Value))    'Número da Consulta

        ' When the record is gone the user is warned and callers reload the grid instead.
        If Not tbm_AgendaConsultas.NoMatch Then
            LocalizaConsulta = True
        Else
            MsgBox("Consulta excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            LocalizaConsulta = False
        End If
    End Function

    Function LocalizaRegistro(ByVal Num As Integer) As Boolean
        tbm_AgendaConsultas.Index = "NUMAGE"
        tbm_AgendaConsultas.Seek("=", Num)
        If Not tbm_AgendaConsultas.NoMatch Then
            LocalizaRegistro = True
            ' The calendar moves to the booking's day before reloading, so its row is in the
            ' grid.
            cal_DataAgenda.SetDate(tbm_AgendaConsultas.Fields("DATCON").Value)
            Dta = cal_DataAgenda.SelectionStart
            AtualizaAgenda()
        Else
            LocalizaRegistro = False
            MsgBox("Consulta excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function

    Private Sub PosicionaConsulta(ByVal Num As Integer)
        Dim Linha As Short

        For Linha = 0 To CShort(grd_Consulta.RowCount - 1)
            If IsNumeric(grd_Consulta.Item(ColNumAge, Linha).Value) Then
                If CInt(grd_Consulta.Item(ColNumAge, Linha).Value) = Num Then
                    Pos = Linha
                    grd_Consulta.Item(ColHora, Pos).Selected = True
                    grd_Consulta.CurrentCell = grd_Consulta.Item(ColHora, Pos)
                    AtivaControles()
                    Exit For
                End If
            End If
        Next
    End Sub

    Public Sub ConfiguraToolTipText()
        ToolTip1.SetToolTip(grd_Consulta, "Escolha a consulta a ser alterada ou clique num horário vago ou na linha branca para incluir uma nova consulta")
        ToolTip1.SetToolTip(cbo_MEDICO, "Escolha o Médico ou Profissional para agendar as consultas")
        ToolTip1.SetToolTip(cal_DataAgenda, "Escolha o mês, ano e dia para agendar as consultas")

        ToolTip1.SetToolTip(cmd_Anterior, "Move para o dia anterior")
        ToolTip1.SetToolTip(cmd_Hoje, "Move para o dia de hoje")
        ToolTip1.SetToolTip(cmd_Proximo, "Move para o próximo dia")

        ToolTip1.SetToolTip(fra_NumeroPaciente, "Mostra número do Paciente")
        ToolTip1.SetToolTip(lbl_NUMPAC, "Mostra número do Paciente")

        ToolTip1.SetToolTip(cmd_Incluir, "Inclui uma nova consulta")
        ToolTip1.SetToolTip(cmd_Modificar, "Modifica os dados da consulta selecionada")
        ToolTip1.SetToolTip(cmd_Excluir, "Exclui a consulta ou o bloqueio selecionado")
        ToolTip1.SetToolTip(cmd_Bloquear, "Bloqueia o horário vago selecionado")
        ToolTip1.SetToolTip(cmd_Localizar, "Localiza consulta do Médico ou Profissional")

        ToolTip1.SetToolTip(cmd_Cadastro, "Acessa o cadastro do Paciente selecionado")
        ToolTip1.SetToolTip(cmd_Prontuario, "Acessa o prontuário do Paciente selecionado")

        ToolTip1.SetToolTip(cmd_StatusPendente, "Atribui status da consulta como pendente")
        ToolTip1.SetToolTip(cmd_StatusOK, "Atribui status da consulta como atendida (OK), registrando data e hora")
        ToolTip1.SetToolTip(cmd_StatusNR, "Atribui status da consulta como não realizada (NR)")
        ToolTip1.SetToolTip(cmd_StatusPS, "Atribui status da consulta como paciente em atendimento (PS), registrando data e hora")
        ToolTip1.SetToolTip(cmd_StatusCC, "Atribui status da consulta como cancelada (CC)")

        ToolTip1.SetToolTip(cmd_Fechar, "Fecha agenda")
        ToolTip1.SetToolTip(cmd_Atualiza, "Força atualização da agenda")

        ToolTip1.SetToolTip(txt_Observacao, "Verifique a observação da consulta")
    End Sub

End Class
