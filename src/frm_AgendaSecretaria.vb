#Region "Imports"
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
#End Region
''' <summary>
''' Shows and edits the secretary's messages and appointments in the AgendaSecretaria table, one
''' calendar day at a time. Two DAO recordsets divide the work. A read-only query filtered on the
''' selected date fills the grid, and a table-type recordset positioned by Seek on the NUMAGE index
''' receives each postponement, status change and deletion. Pos is the grid row that buttons, keys
''' and menu items act on; most actions find that row's record with LocalizaRecado first, then
''' refresh through AtualizaAgenda. Inclusion and modification go to frm_CadAgSecretaria through
''' shared globals, and every change requires vag_ACEAGS of at least 2.
''' </summary>
Friend Class frm_AgendaSecretaria

    ''' <summary>
    ''' Table-type recordset used only for Seek on the NUMAGE index and for Edit/Update/Delete of
    ''' single records; opened once in AbrirTabelas and closed in FormClosed.
    ''' </summary>
    Private tbm_AgendaSecretaria As DAO.Recordset
    ''' <summary>
    ''' Read-only query recordset holding the selected day's rows; AtivarFiltros closes and reopens
    ''' it on every refresh, and PreencheAgenda reads it into the grid.
    ''' </summary>
    Private tbc_AgendaSecretaria As DAO.Recordset
    Private SelectAge As String
    Private FiltroMed As String
    Private FiltroDat As String
    Private Age() As String
    ''' <summary>
    ''' Index of the grid row the current action applies to; set by clicks, keys and searches, and
    ''' clamped to the last row by AtivaControles before use.
    ''' </summary>
    Private Pos As Short
    ''' <summary>
    ''' Date whose agenda was last loaded, so DateChanged reloads only when the selection really
    ''' moves to another day.
    ''' </summary>
    Private Dta As Date
    Public operacao As String

    Private Const Tabela As String = "AgendaSecretaria"

    Private Sub frm_AgendaSecretaria_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Centres the form before anything else is loaded.
        Call mdg_CentralizaFormulario(Me, 0)

        Pos = 0
        ' vag_SITFRM reports to the caller whether the table opened; on failure the date, tooltips
        ' and operation are left unset.
        If AbrirTabelas() Then
            Call ConfiguraToolTipText()
            Dta = Today
            cal_DataAgenda.SetDate(Today)
            operacao = ""
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If

    End Sub

    Private Sub frm_AgendaSecretaria_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Agenda da Secretária")
        ' Shared edit objects are disabled first; AtualizaAgenda then enables only those that fit
        ' the selected row through AtivaControles.
        Call mdg_ObjetosEdicaoDesabilita()
        cal_DataAgenda.Enabled = True
        Call Me.AtualizaAgenda()
    End Sub

    Private Sub frm_AgendaSecretaria_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        Call mdg_ObjetosEdicaoDesabilita()
        ' A disabled calendar makes DateChanged return early, so date changes made while another
        ' form is active do not reload this grid.
        cal_DataAgenda.Enabled = False
    End Sub

    Private Sub frm_AgendaSecretaria_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub

    Private Sub frm_AgendaSecretaria_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Each recordset is closed only if it was opened, since AbrirTabelas or AtivarFiltros may
        ' have failed or never run.
        If Not tbc_AgendaSecretaria Is Nothing Then tbc_AgendaSecretaria.Close()
        tbc_AgendaSecretaria = Nothing
        If Not tbm_AgendaSecretaria Is Nothing Then tbm_AgendaSecretaria.Close()
        tbm_AgendaSecretaria = Nothing
    End Sub
    Private Sub grd_Recado_Click(sender As Object, e As EventArgs) Handles grd_Recado.Click
        Pos = grd_Recado.SelectedRows(0).Index
        Call AtivaControles()
    End Sub

    Private Sub grd_Recado_DoubleClick(sender As Object, e As EventArgs) Handles grd_Recado.DoubleClick
        Pos = grd_Recado.SelectedRows(0).Index
        ' Column 2 holds the message text; a blank text means one of the empty rows at the end, so
        ' a double click there adds a new entry instead of editing.
        Select Case Trim(CStr(grd_Recado.Item(2, Pos).Value))
            Case ""
                cmd_Incluir_Click(cmd_Incluir, New System.EventArgs())
            Case Is <> ""
                cmd_Modificar_Click(cmd_Modificar, New System.EventArgs())
        End Select
    End Sub

    Private Sub grd_Recado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles grd_Recado.KeyPress
        ' Only the Enter key is handled; any other key returns at once.
        If VB.Asc(e.KeyChar) <> System.Windows.Forms.Keys.Return Then Exit Sub
        ' Enter has already advanced the grid selection, so the row above it is used; on the last
        ' row the selection is taken as is.
        If Pos < grd_Recado.RowCount - 1 Then
            Pos = grd_Recado.SelectedRows(0).Index - 1
        Else
            Pos = grd_Recado.SelectedRows(0).Index
        End If
        grd_Recado(0, Pos).Selected = True
        Select Case Trim(CStr(grd_Recado.Item(2, Pos).Value))
            Case ""
                cmd_Incluir_Click(cmd_Incluir, New System.EventArgs())
            Case Is <> ""
                cmd_Modificar_Click(cmd_Modificar, New System.EventArgs())
        End Select
    End Sub

    Private Sub grd_Recado_KeyUp(sender As Object, e As KeyEventArgs) Handles grd_Recado.KeyUp
        Select Case e.KeyValue
            Case System.Windows.Forms.Keys.Left
                Call EditarAnteriorCadastro()
            Case System.Windows.Forms.Keys.Right
                Call EditarProximoCadastro()
            ' These cases compare the key code with the key combined with the button's Enabled
            ' state, not just the key.
            Case System.Windows.Forms.Keys.Insert And cmd_Incluir.Enabled
                Call EditarIncluirCadastro()
            Case System.Windows.Forms.Keys.Delete And cmd_Excluir.Enabled
                Call EditarExcluirCadastro()
            ' Any other key, such as the up and down arrows, just follows the new selection and
            ' updates which actions are enabled.
            Case Else
                Pos = grd_Recado.SelectedRows(0).Index
                Call AtivaControles()
        End Select
    End Sub

    Private Sub cal_DataAgenda_DateChanged(sender As Object, e As DateRangeEventArgs) Handles cal_DataAgenda.DateChanged
        If cal_DataAgenda.Enabled = False Then Exit Sub
        ' A reload happens only when the day really changes; Dta is stored afterwards so the next
        ' event compares against the day just shown.
        If cal_DataAgenda.SelectionStart <> Dta Then
            Call Me.AtualizaAgenda()
        End If
        Dta = cal_DataAgenda.SelectionStart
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
        Call Me.EditarIncluirCadastro()
    End Sub

    Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click
        Call Me.EditarModificarCadastro()
    End Sub

    Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
        Call Me.EditarLocalizarCadastro()
    End Sub

    Private Sub cmd_Adiar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Adiar.Click
        On Error GoTo TrataErro
        ' Access level below 2 blocks all changes to the agenda.
        If vag_ACEAGS < 2 Then
            MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
        Else
            If Me.LocalizaRecado = True Then
                With tbm_AgendaSecretaria
                    .Edit()
                    ' Postponing moves the date forward one day, then keeps stepping while it
                    ' lands on Saturday or Sunday. A Friday item goes to Saturday, then Sunday,
                    ' then Monday. Only weekend days are skipped.
                    Dim proxDia = DateAdd(DateInterval.Day, 1, tbm_AgendaSecretaria.Fields("DATAGE").Value)
                    While Weekday(proxDia, FirstDayOfWeek.Sunday) = vbSunday Or Weekday(proxDia, FirstDayOfWeek.Sunday) = vbSaturday
                        proxDia = DateAdd(DateInterval.Day, 1, proxDia)
                    End While
                    tbm_AgendaSecretaria.Fields("DATAGE").Value = proxDia
                    ' The record leaves the displayed day, so the grid is always reloaded after
                    ' this block rather than patched.
                    .Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                End With
            End If
            Call Me.AtualizaAgenda()
        End If
        Exit Sub
TrataErro:
        ' When mdg_TrataErro returns True the failing statement is retried; otherwise the handler
        ' falls out of the sub.
        If mdg_TrataErro(Err.Number, Err.Description, "AgSecretaria") Then Resume
    End Sub

    Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
        Call Me.EditarExcluirCadastro()
    End Sub

    Private Sub cmd_StatusPendente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_StatusPendente.Click
        On Error GoTo TrataErro
        If vag_ACEAGS < 2 Then
            MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
        Else
            If Me.LocalizaRecado Then
                With tbm_AgendaSecretaria
                    .Edit()
                    ' STATUS 0 is stored for pending; the grid cell is then patched with the
                    ' matching vag_STAREC text, so no full reload is needed.
                    .Fields("STATUS").Value = 0
                    .Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                End With
                grd_Recado.Item(3, Pos).Value = vag_STAREC(0)
                Call Me.AtivaControles()
            Else
                ' If the record was not found a message has been shown already, and the reload
                ' removes the stale row.
                Call Me.AtualizaAgenda()
            End If
        End If
        grd_Recado.Focus()
        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "AgSecretaria") Then Resume
    End Sub

    Private Sub cmd_StatusOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_StatusOK.Click
        On Error GoTo TrataErro
        If vag_ACEAGS < 2 Then
            MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
        Else
            If Me.LocalizaRecado Then
                With tbm_AgendaSecretaria
                    .Edit()
                    ' STATUS 1 is stored for resolved, mirrored in column 3 through vag_STAREC(1).
                    .Fields("STATUS").Value = 1
                    .Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                End With
                grd_Recado.Item(3, Pos).Value = vag_STAREC(1)
                Call Me.AtivaControles()
            Else
                Call Me.AtualizaAgenda()
            End If
        End If
        grd_Recado.Focus()
        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "AgSecretaria") Then Resume
    End Sub

    Private Sub cmd_Atualiza_Click(sender As Object, e As EventArgs) Handles cmd_Atualiza.Click
        Call Me.AtualizaAgenda()
    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        Me.Close()
    End Sub

    Function AbrirTabelas() As Boolean
        On Error GoTo TrataErro
        ' Opened as a table-type recordset because Seek and the Index property used by
        ' LocalizaRegistro and LocalizaRecado work only on that kind.
        tbm_AgendaSecretaria = dbg_Sistema.OpenRecordset(Tabela, DAO.RecordsetTypeEnum.dbOpenTable, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic)
        AbrirTabelas = True
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        ' Reached only when mdg_TrataErro declines the retry; the Load handler then marks the form
        ' as not usable.
        Return False
    End Function

    Sub AtivarFiltros()
        ' The filter compares the text form of DATAGE with the text of the selected date, so both
        ' must format the same way for rows to match.
        FiltroDat = "str(DATAGE) = '" & CStr(cal_DataAgenda.SelectionRange.Start) & "'"
        ' Rows come ordered by date, then hour, then number, which is the order they appear in the
        ' grid.
        SelectAge = "select * from AgendaSecretaria where " & FiltroDat & " order by DATAGE, HORAGE, NUMAGE asc"
        ' The previous query recordset is closed before being replaced, so only one is open at a
        ' time.
        If Not tbc_AgendaSecretaria Is Nothing Then tbc_AgendaSecretaria.Close()
        tbc_AgendaSecretaria = dbg_Sistema.OpenRecordset(SelectAge, , DAO.RecordsetOptionEnum.dbReadOnly)
    End Sub

    Private Sub AtivaControles()
        ' Pos is clamped to the last row after a refill with fewer rows; with RowCount 5 and Pos 7
        ' it becomes 4.
        Pos = IIf(Pos >= grd_Recado.RowCount, grd_Recado.RowCount - 1, Pos)
        ' An empty sender column marks a blank row, where only inclusion makes sense; a filled row
        ' enables every record action.
        Select Case (CStr(Trim(grd_Recado.Item(0, Pos).Value)))
            Case ""
                cmd_Incluir.Enabled = True
                cmd_Modificar.Enabled = False
                cmd_Adiar.Enabled = False
                cmd_Excluir.Enabled = False
                cmd_StatusPendente.Enabled = False
                cmd_StatusOK.Enabled = False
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
                ' An empty status text enables only the OK button, and any other status text
                ' enables only the Pending button, so one of the two is always offered.
                If Trim(grd_Recado.Item(3, Pos).Value) = "" Then
                    cmd_StatusPendente.Enabled = False
                    cmd_StatusOK.Enabled = True
                Else
                    cmd_StatusPendente.Enabled = True
                    cmd_StatusOK.Enabled = False
                End If
                ' The origin label shows column 5 and column 6 joined by a dash.
                lbl_DATORI.Text = Trim(CStr(grd_Recado.Item(5, Pos).Value))
                lbl_DATORI.Text = lbl_DATORI.Text & " - " & Trim(CStr(grd_Recado.Item(6, Pos).Value))
                frmMDI_Sistema.mnu_EdiInc.Enabled = False
                frmMDI_Sistema.mnu_EdiMod.Enabled = True
                frmMDI_Sistema.mnu_EdiExc.Enabled = True
                frmMDI_Sistema.ToolStripButtonNovo.Enabled = True
                frmMDI_Sistema.ToolStripButtonModifica.Enabled = True
                frmMDI_Sistema.ToolStripButtonExclui.Enabled = True
        End Select
        ' Navigation, search and print items stay enabled whatever kind of row is selected.
        frmMDI_Sistema.mnu_EdiAnt.Enabled = True
        frmMDI_Sistema.mnu_EdiPro.Enabled = True
        frmMDI_Sistema.mnu_EdiLoc.Enabled = True
        frmMDI_Sistema.ToolStripButtonImprime.Enabled = True
        frmMDI_Sistema.ToolStripButtonAnterior.Enabled = True
        frmMDI_Sistema.ToolStripButtonLocaliza.Enabled = True
        frmMDI_Sistema.ToolStripButtonProximo.Enabled = True
    End Sub

    Private Sub AtualizaAgenda()
        ' Steps must run in this order: the query must be reopened before the grid is filled, and
        ' the grid filled before AtivaControles reads the Pos row.
        Cursor.Current = Cursors.WaitCursor
        Call Me.AtivarFiltros()
        Call PreencheAgenda()
        Call AtivaControles()
        grd_Recado.Item(0, Pos).Selected = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PreencheAgenda()
        On Error GoTo TrataErro

        Dim j As Integer
        Dim qtdReg As Integer
        Dim k As Integer
        Dim TempHora As Short

        ' DAO fills RecordCount only as far as records have been visited, so moving to the last
        ' record first gives the full count used to size the grid.
        If Not tbc_AgendaSecretaria.EOF Then tbc_AgendaSecretaria.MoveLast()
        qtdReg = tbc_AgendaSecretaria.RecordCount
        k = 0
        grd_Recado.Columns(3).Frozen = True
        grd_Recado.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.[True]
        ' The grid is hidden while rows and columns are rebuilt and shown again at the end.
        grd_Recado.Visible = False
        grd_Recado.ColumnCount = 7
        ' Three blank rows follow the records, so a day with 4 records gets 7 rows, and an empty
        ' day still offers rows for inclusion.
        grd_Recado.RowCount = qtdReg + 1 + 2
        grd_Recado.Columns(0).HeaderText = "De"
        grd_Recado.Columns(0).Width = 86
        grd_Recado.Columns(1).HeaderText = "Para"
        grd_Recado.Columns(1).Width = 86
        grd_Recado.Columns(2).HeaderText = "Recado/Compromisso"
        grd_Recado.Columns(2).Width = 358
        grd_Recado.Columns(3).HeaderText = "Sts"
        grd_Recado.Columns(3).Width = 48
        grd_Recado.Columns(4).HeaderText = "No.Age"
        grd_Recado.Columns(4).Width = 60
        grd_Recado.Columns(5).HeaderText = "Data Origem"
        grd_Recado.Columns(5).Width = 140
        grd_Recado.Columns(6).HeaderText = "Hora"
        grd_Recado.Columns(6).Width = 50

        If qtdReg <> 0 Then
            tbc_AgendaSecretaria.MoveFirst()
            While Not tbc_AgendaSecretaria.EOF
                k = k + 1
                ' Selecting each row as it is filled leaves the last record selected when the loop
                ' ends.
                grd_Recado.Item(0, k - 1).Selected = True
                grd_Recado.Item(0, k - 1).Value = Trim(tbc_AgendaSecretaria.Fields("DEEAGE").Value)
                grd_Recado.Item(1, k - 1).Value = Trim(tbc_AgendaSecretaria.Fields("PARAGE").Value)
                grd_Recado.Item(2, k - 1).Value = Trim(tbc_AgendaSecretaria.Fields("TXTAGE").Value)
                grd_Recado.Item(3, k - 1).Value = vag_STAREC(tbc_AgendaSecretaria.Fields("STATUS").Value)
                grd_Recado.Item(4, k - 1).Value = tbc_AgendaSecretaria.Fields("NUMAGE").Value
                grd_Recado.Item(5, k - 1).Value = tbc_AgendaSecretaria.Fields("DATORI").Value
                ' HORAGE is held as a number and shown as time text through
                ' mdg_ConverteMinutosHorario.
                TempHora = tbc_AgendaSecretaria.Fields("HORAGE").Value
                grd_Recado.Item(6, k - 1).Value = mdg_ConverteMinutosHorario(TempHora)
                tbc_AgendaSecretaria.MoveNext()
            End While
        End If
        ' Rows after the last record are cleared to empty strings, so old values from a previous
        ' day do not remain. With 4 records, rows 5 to 7 are cleared.
        For j = k + 1 To qtdReg + 3
            grd_Recado.Item(0, j - 1).Value = ""
            grd_Recado.Item(1, j - 1).Value = ""
            grd_Recado.Item(2, j - 1).Value = ""
            grd_Recado.Item(3, j - 1).Value = ""
            grd_Recado.Item(4, j - 1).Value = ""
            grd_Recado.Item(5, j - 1).Value = ""
            grd_Recado.Item(6, j - 1).Value = ""
        Next j

        Me.Text = "Agenda Recados/Compromissos da Secretária de " & Format(cal_DataAgenda.SelectionRange.Start, "dddd, dd/MM/yyyy")
        ' The cursor is reset before the holiday message, so the box does not show under a wait
        ' cursor.
        If mdg_VerificaFeriado(cal_DataAgenda.SelectionRange.Start) Then
            Cursor.Current = Cursors.Default
            Me.Text = Me.Text & " [Feriado]"
            MsgBox("Este dia é um feriado !", vbExclamation, "ATENÇÃO")
        End If

        grd_Recado.Visible = True
        grd_Recado.Focus()
        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub

    ''' <summary>
    ''' Scans column 4 for the row whose number equals Num and selects it; blank rows hold empty
    ''' strings, which IsNumeric skips. If nothing matches, Pos and the selection stay as they were.
    ''' </summary>
    Private Sub PosicionaRecado(ByRef Num As Object)
        Dim j As Object
        Dim Linha As Short
        For j = 1 To grd_Recado.RowCount Step 1
            If IsNumeric(grd_Recado.Item(4, j - 1).Value) Then
                If CInt(grd_Recado.Item(4, j - 1).Value) = Num Then
                    Linha = j - 1
                    Pos = Linha
                    grd_Recado.Item(0, Linha).Selected = True
                    Call AtivaControles()
                    Exit For
                End If
            End If
        Next j
    End Sub

    Sub EditarAnteriorCadastro()
        ' Steps back one calendar day, weekends included, then reloads.
        cal_DataAgenda.SetDate(DateAdd(DateInterval.Day, -1, cal_DataAgenda.SelectionRange.Start))
        Call AtualizaAgenda()
    End Sub

    Sub EditarProximoCadastro()
        cal_DataAgenda.SetDate(DateAdd(DateInterval.Day, 1, cal_DataAgenda.SelectionRange.Start))
        Call AtualizaAgenda()
    End Sub

    Sub EditarIncluirCadastro()

        If vag_ACEAGS < 2 Then
            MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
            Exit Sub
        End If

        ' The operation, and the date new entries will get, are passed to frm_CadAgSecretaria
        ' through these globals.
        vag_OPERAC = "inclusão"
        vag_DATAGE = cal_DataAgenda.SelectionRange.Start
        Call mdg_LerFormulario(frm_CadAgSecretaria, 0, vag_ACEAGS)
        ' Points Pos at the first of the three trailing blank rows, counted against the grid as
        ' filled before the form was opened.
        Pos = grd_Recado.RowCount - 3

    End Sub

    Sub EditarExcluirCadastro()
        On Error GoTo TrataErro

        If vag_ACEAGS < 2 Then
            MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
        ElseIf MsgBox("Confirma exclusão do Recado/Compromisso ?", VB.vbYesNo + VB.vbQuestion + VB.vbDefaultButton2, "ATENÇÃO") = VB.vbYes Then
            ' Delete acts on the record positioned by LocalizaRecado's Seek; the grid is reloaded
            ' whether or not it was found.
            If LocalizaRecado() Then tbm_AgendaSecretaria.Delete()
            Call AtualizaAgenda()
        End If

        grd_Recado.Focus()
        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub

    Sub EditarModificarCadastro()

        If vag_ACEAGS < 2 Then
            MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
            Exit Sub
        End If

        If LocalizaRecado() Then
            vag_OPERAC = "alteração"
            ' The record number from column 4 tells frm_CadAgSecretaria which entry to load.
            vag_NUMAGE = grd_Recado.Item(4, Pos).Value
            Call mdg_LerFormulario(frm_CadAgSecretaria, 0, vag_ACEAGS)
        Else
            Call AtualizaAgenda()
        End If


    End Sub

    Sub EditarLocalizarCadastro()

        ' Each search option uses columns 1 to 3 of vag_ORDPES: caption, field name and a type
        ' code; column 0 is not filled here.
        vag_ORDPES = New Object(5, 3) {}
        vag_CAMPES = New Object(5) {}

        vag_TABPES = Tabela
        vag_FILPES = FiltroMed

        vag_ORDPES(0, 1) = "Número do Recado"
        vag_ORDPES(0, 2) = "NUMAGE"
        vag_ORDPES(0, 3) = "CN"

        vag_ORDPES(1, 1) = "Texto do recado"
        vag_ORDPES(1, 2) = "TXTAGE"
        vag_ORDPES(1, 3) = "S"

        vag_ORDPES(2, 1) = "Remetente"
        vag_ORDPES(2, 2) = "DEEAGE"
        vag_ORDPES(2, 3) = "A"

        vag_ORDPES(3, 1) = "Destinatário"
        vag_ORDPES(3, 2) = "PARAGE"
        vag_ORDPES(3, 3) = "A"

        vag_ORDPES(4, 1) = "Data do Recado"
        vag_ORDPES(4, 2) = "DATAGE"
        vag_ORDPES(4, 3) = "D"

        vag_ORDPES(5, 1) = "Hora do Recado"
        vag_ORDPES(5, 2) = "HORAGE"
        vag_ORDPES(5, 3) = "H"

        vag_CAMPES(0) = "NUMAGE"
        vag_CAMPES(1) = "TXTAGE"
        vag_CAMPES(2) = "DEEAGE"
        vag_CAMPES(3) = "PARAGE"
        vag_CAMPES(4) = "DATAGE"
        vag_CAMPES(5) = "HORAGE"

        vag_MULPES = False
        ' -1 means nothing was chosen; a value of 0 or more is read as the NUMAGE picked in
        ' frm_Localizar.
        vag_RETPES(0) = -1
        Call mdg_LerFormulario(frm_Localizar, 1, 9)
        If vag_RETPES(0) >= 0 Then
            ' LocalizaRegistro moves the calendar to the found record's day and reloads it; only
            ' then can PosicionaRecado find the row in the grid.
            Call Me.LocalizaRegistro(vag_RETPES(0))
            Call Me.PosicionaRecado(vag_RETPES(0))
        End If

    End Sub

    Sub EditarImprimirCadastro()
        ' Printing uses a separate access level, vag_ACIAGS, and needs only level 1.
        If vag_ACIAGS < 1 Then
            MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
            Exit Sub
        End If
        Call mdg_ImprimirAgenda(0, 0, 0, 0, 0, 0, 0, 1, cal_DataAgenda.SelectionRange.Start, 1)
    End Sub


    Function LocalizaRegistro(ByRef Num As Object) As Boolean
        ' The NUMAGE index must be active before Seek; on success the record's date becomes the
        ' selected day.
        tbm_AgendaSecretaria.Index = "NUMAGE"
        tbm_AgendaSecretaria.Seek("=", Num)
        If Not tbm_AgendaSecretaria.NoMatch Then
            LocalizaRegistro = True
            cal_DataAgenda.SetDate(tbm_AgendaSecretaria.Fields("DATAGE").Value)
            Call AtualizaAgenda()
        Else
            LocalizaRegistro = False
            MsgBox("Recado/Compromisso excluído por outro usuário !", vbExclamation, "ATENÇÃO")
        End If
    End Function

    Function LocalizaRecado() As Boolean
        ' The NUMAGE index is set again only when the previous Seek found a match.
        If Not tbm_AgendaSecretaria.NoMatch Then
            tbm_AgendaSecretaria.Index = "NUMAGE"
        End If
        ' The number in column 4 of the Pos row is looked up. On a match the table recordset is
        ' left on that record, which is what the Edit, Update and Delete calls after it work on.
        tbm_AgendaSecretaria.Seek("=", CInt(grd_Recado.Item(4, Pos).Value))
        If Not tbm_AgendaSecretaria.NoMatch Then
            LocalizaRecado = True
        Else
            LocalizaRecado = False
            MsgBox("Recado/Compromisso excluído por outro usuário !", vbExclamation, "ATENÇÃO")
        End If
    End Function

    Sub ConfiguraToolTipText()
        ' Sets the tooltip text for the grid, the calendar and each button.
        Me.ToolTip1.SetToolTip(Me.grd_Recado, "Escolha o recado/compromisso a ser alterado ou clique na linha branca para incluir um novo recado/compromisso")
        Me.ToolTip1.SetToolTip(Me.cal_DataAgenda, "Escolha o mês, ano e dia para agendar os recados/compromissos")
        Me.ToolTip1.SetToolTip(Me.cmd_Anterior, "Move para o dia anterior")
        Me.ToolTip1.SetToolTip(Me.cmd_Hoje, "Move para o dia de hoje")
        Me.ToolTip1.SetToolTip(Me.cmd_Proximo, "Move para o próximo dia")
        Me.ToolTip1.SetToolTip(Me.fra_DataOrigem, "Mostra data/hora de origem do recado/compromisso")
        Me.ToolTip1.SetToolTip(Me.lbl_DATORI, "Mostra data/hora de origem do recado/compromisso")
        Me.ToolTip1.SetToolTip(Me.cmd_Incluir, "Inclui um novo recado")
        Me.ToolTip1.SetToolTip(Me.cmd_Modificar, "Modifica os dados do recado/compromisso selecionado")
        Me.ToolTip1.SetToolTip(Me.cmd_Adiar, "Adia recado/compromisso para o próximo dia útil (2a à 6a feira)")
        Me.ToolTip1.SetToolTip(Me.cmd_Localizar, "Localiza um determinado recado/compromisso selecionado")
        Me.ToolTip1.SetToolTip(Me.cmd_Excluir, "Exclui o recado/compromisso selecionado")
        Me.ToolTip1.SetToolTip(Me.cmd_StatusPendente, "Atribui status do recado/compromisso como pendente")
        Me.ToolTip1.SetToolTip(Me.cmd_StatusOK, "Atribui status do recado/compromisso como resolvido (OK)")
        Me.ToolTip1.SetToolTip(Me.cmd_Atualiza, "Força atualização da agenda")
        Me.ToolTip1.SetToolTip(Me.cmd_Fechar, "Fecha agenda")
    End Sub

End Class
