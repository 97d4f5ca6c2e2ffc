''' <summary>
''' Shows one day's messages for a chosen doctor or professional in a grid, and lets the user add,
''' edit, postpone, delete, search for and mark messages as pending or resolved. Every refresh goes
''' through AtualizaAgenda. It calls AtivarFiltros to rebuild the read-only query from the selected
''' doctor and calendar date, then PreencheAgenda to copy the rows into grd_Recado, then
''' AtivaControles to enable the buttons and MDI menu entries for the selected row. Edits use a
''' second, table-type recordset that LocalizaRecado positions with Seek on the NUMAGE index, using
''' the NUMAGE value in grid column 3 of the row at Pos. Pos is the shared current row index, and
''' most handlers read or reset it before acting.
''' </summary>
Friend Class frm_AgendaRecados
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Table-type recordset opened in AbrirTabelas; it is the only one used for Seek, Edit, Update
	''' and Delete.
	''' </summary>
	Dim tbm_AgendaRecados As DAO.Recordset ' tabela de manutenção
	''' <summary>
	''' Read-only query result rebuilt by AtivarFiltros on every refresh; PreencheAgenda fills the
	''' grid from it.
	''' </summary>
	Dim tbc_AgendaRecados As DAO.Recordset ' tabela de consultas
	Dim SelectAge, FiltroMed, FiltroDat As String
	Dim Age() As String
	''' <summary>
	''' Index of the current grid row, shared by the grid handlers, AtivaControles and the edit
	''' routines.
	''' </summary>
	Dim Pos As Short
	''' <summary>
	''' Last calendar date the DateChanged handler acted on, so a repeated event for the same date
	''' does not reload the grid.
	''' </summary>
	Dim Dta As Date
	Public operacao As String

    Private Const Tabela As String = "AgendaRecados"

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' The form becomes an MDI child of the main system window, which is shown here so the
		' child has a visible parent.
		Me.MdiParent = RaltaZa.frmMDI_Sistema
		RaltaZa.frmMDI_Sistema.Show
		
	End Sub

    ''' <summary>
    ''' vag_SITFRM reports whether the form could open its table: True after a successful
    ''' AbrirTabelas, False otherwise.
    ''' </summary>
    Private Sub frm_AgendaRecados_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        mdg_CentralizaFormulario(Me, 0)
        Pos = 0
        ' The doctor list must be filled before the first refresh, because the filters and window
        ' title read the selected combo item.
        TabelaMedicos()
        If AbrirTabelas() Then
            ConfiguraToolTipText()
            Dta = Today
            cal_DataAgenda.SetDate(Today)
            operacao = ""
            vag_SITFRM = True
        Else
            vag_SITFRM = False
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' When no doctor is selected yet, setting index 0 fires SelectedIndexChanged, and that handler
    ''' does the first load; otherwise the agenda is reloaded directly so changes made in other
    ''' forms show up.
    ''' </summary>
    Private Sub frm_AgendaRecados_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Agenda de Recados")
        mdg_ObjetosEdicaoDesabilita()
        cal_DataAgenda.Enabled = True
        If cbo_MEDICO.SelectedIndex < 0 Then
            cbo_MEDICO.SelectedIndex = 0
        Else
            AtualizaAgenda()
        End If

        grd_Recado(0, Pos).Selected = True
    End Sub

    Private Sub frm_AgendaRecados_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        ' The calendar is disabled while the form is inactive, so DateChanged ignores date changes
        ' during that time.
        mdg_ObjetosEdicaoDesabilita()
        cal_DataAgenda.Enabled = False
    End Sub

    Private Sub frm_AgendaRecados_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mdg_ObjetosEdicaoDesabilita()
    End Sub

    Private Sub frm_AgendaRecados_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both recordsets are closed and released when the form closes; each is checked first
        ' because either may never have been opened.
        If tbc_AgendaRecados IsNot Nothing Then tbc_AgendaRecados.Close()
        tbc_AgendaRecados = Nothing
        If tbm_AgendaRecados IsNot Nothing Then tbm_AgendaRecados.Close()
        tbm_AgendaRecados = Nothing
    End Sub

    Private Sub grd_Recado_Click(sender As Object, e As System.EventArgs) Handles grd_Recado.Click
        Pos = grd_Recado.SelectedRows(0).Index
        Call AtivaControles()
    End Sub

    Private Sub grd_Recado_DoubleClick(sender As Object, e As System.EventArgs) Handles grd_Recado.DoubleClick
        Dim tecla As String
        Pos = grd_Recado.SelectedRows(0).Index
        ' Column 1 holds the message text; an empty text marks one of the blank rows after the
        ' data, so double-clicking it starts an insert instead of an edit.
        tecla = Trim(grd_Recado(1, Pos).Value)
        If tecla = "" Then
            cmd_Incluir_Click(cmd_Incluir, New System.EventArgs())
        ElseIf tecla <> "" Then
            cmd_Modificar_Click(cmd_Modificar, New System.EventArgs())
        End If

    End Sub

    Private Sub grd_Recado_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles grd_Recado.KeyPress
        Dim tecla As String
        ' Enter (character code 13) opens the selected row the same way a double-click does:
        ' insert on a blank row, modify on a filled one.
        If Asc(e.KeyChar) = 13 Then
            If Pos < grd_Recado.RowCount - 1 Then
                Pos = grd_Recado.SelectedRows(0).Index - 1
            Else
                Pos = grd_Recado.SelectedRows(0).Index
            End If

            grd_Recado(0, Pos).Selected = True
            tecla = Trim(grd_Recado(1, Pos).Value)
            If tecla = "" Then
                cmd_Incluir_Click(cmd_Incluir, New System.EventArgs())
            ElseIf tecla <> "" Then
                cmd_Modificar_Click(cmd_Modificar, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub grd_Recado_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grd_Recado.KeyUp
        ' Left and Right change the day; any other key only updates Pos from the grid selection
        ' and refreshes the enabled controls.
        Select Case e.KeyValue
            Case System.Windows.Forms.Keys.Left
                Call EditarAnteriorCadastro()
            Case System.Windows.Forms.Keys.Right
                Call EditarProximoCadastro()
            Case System.Windows.Forms.Keys.Insert And cmd_Incluir.Enabled
                Call EditarIncluirCadastro()
            Case System.Windows.Forms.Keys.Delete And cmd_Excluir.Enabled
                Call EditarExcluirCadastro()
            Case Else
                Pos = grd_Recado.SelectedRows(0).Index
                Call AtivaControles()
        End Select
    End Sub

    Private Sub cbo_Medico_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_MEDICO.SelectedIndexChanged
        Call AtualizaAgenda()

    End Sub

    ''' <summary>
    ''' Only acts while the calendar is enabled and only reloads when the selected date differs from
    ''' Dta, then records the new date.
    ''' </summary>
    Private Sub cal_DataAgenda_DateChanged(sender As Object, e As System.Windows.Forms.DateRangeEventArgs) Handles cal_DataAgenda.DateChanged
        If cal_DataAgenda.Enabled Then
            If cal_DataAgenda.SelectionStart <> Dta Then
                Call AtualizaAgenda()
            End If
            Dta = cal_DataAgenda.SelectionStart
        End If

    End Sub

    Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click
        Call EditarAnteriorCadastro()
    End Sub

    Private Sub cmd_Hoje_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Hoje.Click
        cal_DataAgenda.SetDate(Today)
    End Sub

    Private Sub cmd_Proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Proximo.Click
        Call EditarProximoCadastro()
    End Sub

    Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click
        Call EditarIncluirCadastro()
    End Sub

    Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click
        Call EditarModificarCadastro()
    End Sub

    Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
        Call EditarLocalizarCadastro()
    End Sub

    Private Sub cmd_Adiar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Adiar.Click
        Dim data_rec As Date
        ' Any error goes to mdg_TrataErro; when it returns True, Resume runs the failing statement
        ' again.
        On Error GoTo TrataErro

        ' vag_ACEAGR below 2 blocks every change to messages, here and in the other edit handlers.
        If vag_ACEAGR < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If LocalizaRecado() = True Then
            tbm_AgendaRecados.Edit()
            ' Moves the message one day forward and then keeps adding days past Saturday and
            ' Sunday. For example, a Friday message goes to Saturday, then Sunday, then lands on
            ' Monday.
            data_rec = DateAdd(DateInterval.Day, 1, tbm_AgendaRecados.Fields("DATREC").Value)
            Do While Weekday(data_rec) = vbSunday Or Weekday(data_rec) = vbSaturday
                data_rec = DateAdd(DateInterval.Day, 1, data_rec)
            Loop
            tbm_AgendaRecados.Fields("DATREC").Value = data_rec
            ' Commits the edited DATREC; the later reload drops the message from the current day's
            ' grid because its date no longer matches the filter.
            tbm_AgendaRecados.Update(1, False)
        End If
        Call AtualizaAgenda()
        Exit Sub

TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "AgRecado") Then
            Resume
        End If
    End Sub

    Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
        Call EditarExcluirCadastro()
    End Sub

    Private Sub cmd_StatusPendente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_StatusPendente.Click
        On Error GoTo TrataErro

        If vag_ACEAGR < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If LocalizaRecado() = True Then
            tbm_AgendaRecados.Edit()
            ' STATUS 0 is pending. Only the grid cell and buttons are updated, with no full
            ' reload; if the record is not found, the whole day is reloaded instead.
            tbm_AgendaRecados.Fields("STATUS").Value = 0
            tbm_AgendaRecados.Update(1, False)
            grd_Recado(2, Pos).Value = vag_STAREC(0)
            Call AtivaControles()
        Else
            Call AtualizaAgenda()
        End If
        grd_Recado.Focus()
        Exit Sub

TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "AgRecado") Then
            Resume
        End If
    End Sub

    Private Sub cmd_StatusOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_StatusOK.Click
        On Error GoTo TrataErro

        If vag_ACEAGR < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If LocalizaRecado() = True Then
            tbm_AgendaRecados.Edit()
            ' STATUS 1 is resolved; the grid cell gets the matching vag_STAREC text so
            ' AtivaControles switches which status button is enabled.
            tbm_AgendaRecados.Fields("STATUS").Value = 1
            tbm_AgendaRecados.Update(1, False)
            grd_Recado(2, Pos).Value = vag_STAREC(1)
            Call AtivaControles()
        Else
            Call AtualizaAgenda()
        End If
        grd_Recado.Focus()
        Exit Sub

TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "AgRecado") Then
            Resume
        End If
    End Sub

    Private Sub cmd_Atualiza_Click(sender As Object, e As EventArgs) Handles cmd_Atualiza.Click
        Call AtualizaAgenda()
    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        Me.Close()
    End Sub

    Public Sub TabelaMedicos()
        Dim qtdmed, I As Short

        cbo_MEDICO.Items.Clear()
        If vag_MEDUSU Then
            cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            qtdmed = 0
            For I = 0 To vag_QTDMED - 1
                If vag_CANMED(I + 1) = False Then
                    cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(I + 1), vag_SIGMED(I + 1)))
                    qtdmed = qtdmed + 1
                End If
            Next I
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the table opened; on error it returns the default False unless
    ''' mdg_TrataErro asks for a retry.
    ''' </summary>
    Public Function AbrirTabelas() As Boolean
        On Error GoTo TrataErro

        tbm_AgendaRecados = dbg_Sistema.OpenRecordset(Tabela, DAO.RecordsetTypeEnum.dbOpenTable, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic)

        Return True

TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Function

    Public Sub AtivarFiltros()

        Dim num_per As Short

        ' The item data of the selected combo entry is the doctor number, and 0 selects every
        ' doctor.
        num_per = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)

        If num_per = 0 Then
            FiltroMed = "MEDICO > -1 "
        Else
            ' A specific doctor sees his own messages plus those filed under doctor 0. For
            ' example, number 7 gives "(MEDICO = 0 or MEDICO = 7)".
            FiltroMed = "(MEDICO = 0 or MEDICO = " & num_per & ")"
        End If

        ' The date is matched by comparing the text form of DATREC with the text form of the
        ' calendar's selected date.
        FiltroDat = "str(DATREC) = '" & cal_DataAgenda.SelectionRange.Start & "'"

        SelectAge = "select * from AgendaRecados where " & FiltroMed & " and " & FiltroDat & " order by DATORI, HORREC, NUMAGE asc"
        ' The previous query result is closed before it is replaced, so only one is open at a
        ' time.
        If tbc_AgendaRecados IsNot Nothing Then tbc_AgendaRecados.Close()
        tbc_AgendaRecados = dbg_Sistema.OpenRecordset(SelectAge, , DAO.RecordsetOptionEnum.dbReadOnly)

    End Sub

    Private Sub AtivaControles()

        ' Pos is clamped to the last row, because a reload can leave fewer rows than before.
        If Pos >= grd_Recado.RowCount Then Pos = grd_Recado.RowCount - 1
        ' Column 0 holds the sender; empty means a blank row, where only insert is offered on the
        ' form and in the MDI menu and toolbar.
        Select Case Trim(grd_Recado(0, Pos).Value)
            Case ""
                cmd_Incluir.Enabled = True
                cmd_Modificar.Enabled = False
                cmd_Adiar.Enabled = False
                cmd_Excluir.Enabled = False
                cmd_StatusPendente.Enabled = False
                cmd_StatusOK.Enabled = False
                'Recado
                frmMDI_Sistema.mnu_EdiInc.Enabled = True
                frmMDI_Sistema.mnu_EdiMod.Enabled = False
                frmMDI_Sistema.mnu_EdiExc.Enabled = False
                frmMDI_Sistema.ToolStripButtonNovo.Enabled = True
                frmMDI_Sistema.ToolStripButtonModifica.Enabled = False
                frmMDI_Sistema.ToolStripButtonExclui.Enabled = False
                lbl_DATORI.Text = ""
            Case Is <> ""
                cmd_Incluir.Enabled = True
                cmd_Modificar.Enabled = True
                cmd_Adiar.Enabled = True
                cmd_Excluir.Enabled = True
                ' An empty status cell offers only "OK"; any other status text offers only
                ' "Pending", so one status button is enabled at a time.
                If Trim(grd_Recado(2, Pos).Value) = "" Then
                    cmd_StatusPendente.Enabled = False
                    cmd_StatusOK.Enabled = True
                Else
                    cmd_StatusPendente.Enabled = True
                    cmd_StatusOK.Enabled = False
                End If
                ' The origin label combines column 4 (origin date) and column 5 (time) as "date -
                ' time".
                lbl_DATORI.Text = Trim(grd_Recado(4, Pos).Value)
                lbl_DATORI.Text = lbl_DATORI.Text & " - " & Trim(grd_Recado(5, Pos).Value)
                'Recado
                frmMDI_Sistema.mnu_EdiInc.Enabled = True
                frmMDI_Sistema.mnu_EdiMod.Enabled = True
                frmMDI_Sistema.mnu_EdiExc.Enabled = True
                frmMDI_Sistema.ToolStripButtonNovo.Enabled = True
                frmMDI_Sistema.ToolStripButtonModifica.Enabled = True
                frmMDI_Sistema.ToolStripButtonExclui.Enabled = True
        End Select
        'Recado
        frmMDI_Sistema.mnu_EdiAnt.Enabled = True
        frmMDI_Sistema.mnu_EdiPro.Enabled = True
        frmMDI_Sistema.mnu_EdiLoc.Enabled = True
        frmMDI_Sistema.ToolStripButtonImprime.Enabled = True
        frmMDI_Sistema.ToolStripButtonAnterior.Enabled = True
        frmMDI_Sistema.ToolStripButtonLocaliza.Enabled = True
        frmMDI_Sistema.ToolStripButtonProximo.Enabled = True

    End Sub

    ''' <summary>
    ''' Refresh order matters: the query must be rebuilt before the grid is filled, and the grid
    ''' must be filled before AtivaControles reads the row at Pos.
    ''' </summary>
    Private Sub AtualizaAgenda()
        Cursor.Current = Cursors.WaitCursor
        AtivarFiltros()
        PreencheAgenda()
        AtivaControles()
        grd_Recado(0, Pos).Selected = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PreencheAgenda()

        Dim num_reg As Integer
        Dim contador, contador2 As Integer
        Dim idx As Integer
        Dim hora_rec As Short
        On Error GoTo TrataErro

        ' Moving to the last record before reading RecordCount makes DAO count the whole result;
        ' the count then sizes the grid.
        If Not tbc_AgendaRecados.EOF Then tbc_AgendaRecados.MoveLast()
        num_reg = tbc_AgendaRecados.RecordCount
        contador = 0

        grd_Recado.Columns(2).Frozen = True
        grd_Recado.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.[True]

        ' The grid is hidden while its rows are rewritten and shown again at the end.
        grd_Recado.Visible = False

        grd_Recado.ColumnCount = 6

        ' Makes three rows more than there are records. With 2 records the grid gets 5 rows: rows
        ' 0 and 1 hold data and rows 2 to 4 stay blank for new entries.
        grd_Recado.RowCount = num_reg + 1 + 2

        grd_Recado.Columns(0).HeaderText = "De"
        grd_Recado.Columns(0).Width = 86

        grd_Recado.Columns(1).HeaderText = "Recado"
        grd_Recado.Columns(1).Width = 448

        grd_Recado.Columns(2).HeaderText = "Sts"
        grd_Recado.Columns(2).Width = 48

        grd_Recado.Columns(3).HeaderText = "No.Age"
        grd_Recado.Columns(3).Width = 60

        grd_Recado.Columns(4).HeaderText = "Data Origem"
        grd_Recado.Columns(4).Width = 140

        grd_Recado.Columns(5).HeaderText = "Hora"
        grd_Recado.Columns(5).Width = 50

        If num_reg Then
            tbc_AgendaRecados.MoveFirst()
            Do While Not tbc_AgendaRecados.EOF

                contador = contador + 1
                ' Selecting each row as it is filled leaves the grid's selection on the last data
                ' row when the loop ends.
                grd_Recado(0, contador - 1).Selected = True

                grd_Recado(0, contador - 1).Value = Trim(tbc_AgendaRecados.Fields("DEEREC").Value)

                grd_Recado(1, contador - 1).Value = Trim(tbc_AgendaRecados.Fields("TXTREC").Value)

                ' The numeric STATUS is used as an index into vag_STAREC, so the grid shows the
                ' matching text and not the number.
                grd_Recado(2, contador - 1).Value = vag_STAREC(tbc_AgendaRecados.Fields("STATUS").Value)

                grd_Recado(3, contador - 1).Value = tbc_AgendaRecados.Fields("NUMAGE").Value

                grd_Recado(4, contador - 1).Value = tbc_AgendaRecados.Fields("DATORI").Value

                ' HORREC is read into a Short and passed to mdg_ConverteMinutosHorario to get the
                ' displayed time.
                hora_rec = tbc_AgendaRecados.Fields("HORREC").Value
                grd_Recado(5, contador - 1).Value = mdg_ConverteMinutosHorario(hora_rec)

                tbc_AgendaRecados.MoveNext()

            Loop

        End If
        contador2 = contador + 1
        ' Clears every row after the data up to row num_reg + 3. With 2 records, contador2 is 3
        ' and rows 2, 3 and 4 are blanked, so no text from an earlier, longer day is left behind.
        For idx = contador2 To num_reg + 3
            grd_Recado(0, idx - 1).Value = ""
            grd_Recado(1, idx - 1).Value = ""
            grd_Recado(2, idx - 1).Value = ""
            grd_Recado(3, idx - 1).Value = ""
            grd_Recado(4, idx - 1).Value = ""
            grd_Recado(5, idx - 1).Value = ""
        Next

        ' The window title follows the vag_SEXMED value of the selected doctor number: 1 and 2
        ' pick the two gendered wordings, and any other value uses the neutral one.
        Select Case vag_SEXMED(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
            Case 1
                Me.Text = "Agenda de Recados do Médico ou Profissional " & Trim(GetItemStringCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)) & " de " & Format(cal_DataAgenda.SelectionRange.Start, "dddd, dd/MM/yyyy")
            Case 2
                Me.Text = "Agenda de Recados da Médica ou Profissional " & Trim(GetItemStringCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)) & " de " & Format(cal_DataAgenda.SelectionRange.Start, "dddd, dd/MM/yyyy")
            Case Else
                Me.Text = "Agenda de Recados do(a) Médico(a) ou Profissional " & Trim(GetItemStringCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)) & " de " & Format(cal_DataAgenda.SelectionRange.Start, "dddd, dd/MM/yyyy")
        End Select
        ' A "[Feriado]" tag is added to the title when mdg_VerificaFeriado reports the selected
        ' date.
        If mdg_VerificaFeriado(cal_DataAgenda.SelectionRange.Start) Then
            Me.Text = Me.Text & " [Feriado]"
        End If

        grd_Recado.Visible = True
        grd_Recado.Focus()
        Exit Sub

TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub

    Private Sub PosicionaRecado(ByRef Num As Object)
        Dim idx As Object
        Dim I As Short
        ' Searches column 3 for the message number; blank rows are skipped by the IsNumeric test,
        ' and the first match becomes Pos and is selected.
        For idx = 1 To grd_Recado.RowCount
            If IsNumeric(grd_Recado(3, idx - 1).Value) Then
                If CInt(grd_Recado(3, idx - 1).Value) = Num Then
                    I = idx - 1
                    Pos = I
                    grd_Recado(0, Pos).Selected = True
                    Call AtivaControles()
                    Exit For
                End If
            End If
        Next
    End Sub

    Public Sub EditarAnteriorCadastro()

        cal_DataAgenda.SetDate(DateAdd(DateInterval.Day, -1, cal_DataAgenda.SelectionRange.Start))
        Call AtualizaAgenda()

    End Sub

    Public Sub EditarProximoCadastro()

        cal_DataAgenda.SetDate(DateAdd(DateInterval.Day, 1, cal_DataAgenda.SelectionRange.Start))
        Call AtualizaAgenda()

    End Sub

    Public Sub EditarIncluirCadastro()

        If vag_ACEAGR < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        vag_OPERAC = "inclusão"

        ' The new message's doctor, date and current time (as HH:mm) reach frm_CadRecados through
        ' these shared vag_ variables.
        vag_MEDNUM = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)

        vag_DATAGE = cal_DataAgenda.SelectionRange.Start

        vag_HORAGE = Format(TimeOfDay, "HH:mm")

        Call mdg_LerFormulario(frm_CadRecados, 0, vag_ACEAGR)
        ' RowCount minus 3 is the first blank row after the data, so the selection lands on the
        ' insert row.
        Pos = grd_Recado.RowCount - 3

    End Sub

    Public Sub EditarExcluirCadastro()

        Dim result As Short
        On Error GoTo TrataErro

        If vag_ACEAGR < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        ' The default button is the second one (No), so pressing Enter does not delete.
        result = MsgBox("Confirma exclusão do Recado ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO")
        If result = MsgBoxResult.Yes Then
            ' The record is re-found by its NUMAGE before deleting; the day is reloaded whether or
            ' not it was found.
            If LocalizaRecado() Then
                tbm_AgendaRecados.Delete()
            End If
            Call AtualizaAgenda()
        End If
        grd_Recado.Focus()
        Exit Sub

TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub

    Public Sub EditarModificarCadastro()

        If vag_ACEAGR < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If LocalizaRecado() Then
            vag_OPERAC = "alteração"
            ' The message number in column 3 tells frm_CadRecados which record to edit.
            vag_NUMAGE = grd_Recado(3, Pos).Value
            Call mdg_LerFormulario(frm_CadRecados, 0, vag_ACEAGR)
        Else
            Call AtualizaAgenda()
        End If
        grd_Recado(0, Pos).Selected = True

    End Sub

    Public Sub EditarLocalizarCadastro()

        ' Each search row keeps a label, a field name and a type code in columns 1 to 3; column 0
        ' is not set here.
        vag_ORDPES = New Object(4, 3) {} '    5 tipos de pesquisas com 3 ordenamentos
        vag_CAMPES = New Object(4) {} '       nome dos campos pesquisados
        vag_TABPES = Tabela '              tabela onde será efetuada a pesquisa
        ' The search gets the current doctor filter, so it only finds messages the agenda can
        ' show.
        vag_FILPES = FiltroMed '         filtro especial para a pesquisa

        vag_ORDPES(0, 1) = "Número do Recado" : vag_ORDPES(0, 2) = "NUMAGE" : vag_ORDPES(0, 3) = "CN"
        vag_ORDPES(1, 1) = "Texto do recado" : vag_ORDPES(1, 2) = "TXTREC" : vag_ORDPES(1, 3) = "M"
        vag_ORDPES(2, 1) = "Remetente" : vag_ORDPES(2, 2) = "DEEREC" : vag_ORDPES(2, 3) = "A"
        vag_ORDPES(3, 1) = "Data do Recado" : vag_ORDPES(3, 2) = "DATREC" : vag_ORDPES(3, 3) = "D"
        vag_ORDPES(4, 1) = "Hora do Recado" : vag_ORDPES(4, 2) = "HORREC" : vag_ORDPES(4, 3) = "H"

        vag_CAMPES(0) = "NUMAGE"
        vag_CAMPES(1) = "TXTREC"
        vag_CAMPES(2) = "DEEREC"
        vag_CAMPES(3) = "DATREC"
        vag_CAMPES(4) = "HORREC"

        vag_MULPES = False '                indica se haverá pesquisa múltipla
        ' The search form leaves -1 here when nothing is chosen; a value of 0 or more is the
        ' NUMAGE to jump to.
        vag_RETPES(0) = -1 '                código de retorno da pesquisa

        Call mdg_LerFormulario(frm_Localizar, 1, 9)

        If vag_RETPES(0) >= 0 Then
            ' LocalizaRegistro moves the calendar to the found message's date and reloads, then
            ' PosicionaRecado selects its row in the new grid.
            Call LocalizaRegistro(vag_RETPES(0))
            Call PosicionaRecado(vag_RETPES(0))
        End If

    End Sub

    Public Sub EditarImprimirCadastro()

        ' Printing uses a separate permission level, vag_ACIAGR, and needs at least 1.
        If vag_ACIAGR < 1 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        Call mdg_ImprimirAgenda(0, 0, 0, 0, 0, 0, 1, 0, cal_DataAgenda.SelectionRange.Start, GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))

    End Sub

    Public Function LocalizaRegistro(ByRef Num As Object) As Boolean
        tbm_AgendaRecados.Index = "NUMAGE"
        tbm_AgendaRecados.Seek("=", Num)
        ' NoMatch is compared with 0, so a successful Seek (NoMatch False) makes this test true.
        If tbm_AgendaRecados.NoMatch = 0 Then
            LocalizaRegistro = True
            cal_DataAgenda.SetDate(tbm_AgendaRecados.Fields("DATREC").Value)
            Call AtualizaAgenda()
        Else
            LocalizaRegistro = False
            MsgBox("Recado excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function

    Public Function LocalizaRecado() As Boolean
        ' The table recordset must use the NUMAGE index for Seek to find the message by the number
        ' in column 3 of the row at Pos.
        If tbm_AgendaRecados.NoMatch = 0 Then
            tbm_AgendaRecados.Index = "NUMAGE"
        End If
        tbm_AgendaRecados.Seek("=", CInt(grd_Recado(3, Pos).Value))
        ' When no match is found the record no longer exists, and the user is told it was deleted
        ' by another user.
        If tbm_AgendaRecados.NoMatch = 0 Then
            LocalizaRecado = True
        Else
            LocalizaRecado = False
            MsgBox("Recado excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function

    Public Sub ConfiguraToolTipText()
        ' Tooltips are set once after the table opens successfully in the Load handler.
        ToolTip1.SetToolTip(Me.grd_Recado, "Escolha o recado a ser alterado ou clique na linha branca para incluir um novo recado")
        ToolTip1.SetToolTip(Me.cbo_MEDICO, "Escolha o Médico ou Profissional para agendar os recados")
        ToolTip1.SetToolTip(Me.cal_DataAgenda, "Escolha o mês, ano e dia para agendar os recados")
        ToolTip1.SetToolTip(Me.cmd_Anterior, "Move para o dia anterior")
        ToolTip1.SetToolTip(Me.cmd_Hoje, "Move para o dia de hoje")
        ToolTip1.SetToolTip(Me.cmd_Proximo, "Move para o próximo dia")
        ToolTip1.SetToolTip(Me.fra_DataOrigem, "Mostra data/hora de origem do recado/compromisso")
        ToolTip1.SetToolTip(Me.lbl_DATORI, "Mostra data/hora de origem do recado/compromisso")
        ToolTip1.SetToolTip(Me.cmd_Incluir, "Inclui um novo recado")
        ToolTip1.SetToolTip(Me.cmd_Modificar, "Modifica os dados do recado selecionado")
        ToolTip1.SetToolTip(Me.cmd_Adiar, "Adia recado para o próximo dia útil (2a à 6a feira)")
        ToolTip1.SetToolTip(Me.cmd_Localizar, "Localiza em determinado recado")
        ToolTip1.SetToolTip(Me.cmd_Excluir, "Exclui o recado selecionado")
        ToolTip1.SetToolTip(Me.cmd_StatusPendente, "Atribui status do recado como pendente")
        ToolTip1.SetToolTip(Me.cmd_StatusOK, "Atribui status do recado como resolvido (OK)")
        ToolTip1.SetToolTip(Me.cmd_Atualiza, "Força atualização da agenda")
        ToolTip1.SetToolTip(Me.cmd_Fechar, "Fecha agenda")
    End Sub

End Class
