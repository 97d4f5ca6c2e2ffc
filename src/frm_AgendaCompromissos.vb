' Shows one day's appointments for a chosen doctor or professional in a grid, and lets the user
' add, change, delete, mark pending or OK, print them, and open the patient's record or chart.
' AtualizaAgenda is the central refresh: AtivarFiltros builds and opens the filtered query,
' PreencheAgenda copies its rows into the grid with names and phones looked up in the patients
' table, and AtivaControles enables the buttons and menus for the selected row. The shared field
' Pos holds the selected grid row, and every action that reads a row uses it. Edits go through a
' separate table recordset positioned by LocalizaCompromisso. Adding and changing open
' frm_CadCompromissos through global variables, and the grid is rebuilt when this form is
' activated again.
Imports System.Drawing.Imaging

Friend Class frm_AgendaCompromissos
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Table-type recordset on AgendaCompromissos, opened with optimistic locking;
    ''' LocalizaCompromisso positions it by NUMAGE so Edit, Update and Delete act on the selected
    ''' appointment.
    ''' </summary>
    Dim tbm_AgendaCompromissos As DAO.Recordset
    ''' <summary>
    ''' Read-only result of the current doctor and date query; AtivarFiltros closes and reopens it
    ''' on every refresh, and PreencheAgenda reads it.
    ''' </summary>
    Dim tbc_AgendaCompromissos As DAO.Recordset
    ''' <summary>
    ''' Read-only patients recordset, positioned by LocalizaPaciente so PreencheAgenda can read
    ''' NOMPAC and TE1PAC from the current record.
    ''' </summary>
    Dim tbc_Pacientes As DAO.Recordset
    ''' <summary>
    ''' Full SQL text built by AtivarFiltros from FiltroMed and FiltroDat.
    ''' </summary>
    Dim SelectAge As String

    Dim FiltroMed, FiltroDat As String
    Dim Age() As String

    ''' <summary>
    ''' Index of the selected grid row, shared by all handlers; AtivaControles clamps it to the last
    ''' row, and grid reads at columns 6 and 7 use it as the row.
    ''' </summary>
    Dim Pos As Short
    ''' <summary>
    ''' Last date that was loaded; cal_DataAgenda_DateChanged compares against it so the same date
    ''' does not trigger a second refresh.
    ''' </summary>
    Dim Dta As Date

    Public operacao As String
    Const Tabela As String = "AgendaCompromissos"

    ''' <summary>
    ''' Fills the doctor list before the tables are opened, and sets vag_SITFRM to report whether
    ''' the recordsets could be opened. Dta is set to today before the calendar is set to today, so
    ''' the date-change handler sees no difference and does not refresh here; the first refresh
    ''' comes from the Activated handler.
    ''' </summary>
    Private Sub frm_AgendaCompromissos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FuncoesDiversas.mdg_CentralizaFormulario(Me, 0)
        Pos = 0
        TabelaMedicos()     'Carrega tabela de médicos, obtendo o nome e a chave com eles

        If AbrirTabelas() Then
            ConfiguraToolTipText()

            Dta = Today
            cal_DataAgenda.SetDate(Today)
            operacao = ""
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on each activation, including the return from the appointment or patient forms. Setting
    ''' SelectedIndex to 0 the first time raises SelectedIndexChanged, which refreshes. Later
    ''' activations refresh directly, so changes made in other forms appear in the grid.
    ''' </summary>
    Private Sub frm_AgendaCompromissos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Agenda de Compromissos")
        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()

        cal_DataAgenda.Enabled = True

        If cbo_MEDICO.SelectedIndex < 0 Then
            cbo_MEDICO.SelectedIndex = 0
        Else
            AtualizaAgenda()
        End If
    End Sub

    ''' <summary>
    ''' Disables the calendar while the form is inactive; cal_DataAgenda_DateChanged ignores date
    ''' changes while the calendar is disabled.
    ''' </summary>
    Private Sub frm_AgendaCompromissos_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()

        cal_DataAgenda.Enabled = False
    End Sub

    Private Sub frm_AgendaCompromissos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
    End Sub

    ''' <summary>
    ''' Closes and releases the three recordsets. Each one is tested for Nothing first because
    ''' AbrirTabelas may have failed before opening all of them.
    ''' </summary>
    Private Sub frm_AgendaCompromissos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not tbc_AgendaCompromissos Is Nothing Then tbc_AgendaCompromissos.Close()
        If Not tbm_AgendaCompromissos Is Nothing Then tbm_AgendaCompromissos.Close()
        If Not tbc_Pacientes Is Nothing Then tbc_Pacientes.Close()
        tbc_AgendaCompromissos = Nothing
        tbm_AgendaCompromissos = Nothing
        tbc_Pacientes = Nothing
    End Sub

    ''' <summary>
    ''' A click only records the row and updates the buttons; it does not open anything.
    ''' </summary>
    Private Sub grd_Recado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd_Compromisso.Click
        Pos = grd_Compromisso.SelectedRows(0).Index     'Obtem a posição selecionada

        AtivaControles()
    End Sub

    ''' <summary>
    ''' A blank Tipo column marks one of the empty rows PreencheAgenda adds after the appointments,
    ''' so double-clicking such a row adds an appointment and double-clicking a filled row modifies
    ''' that one.
    ''' </summary>
    Private Sub grd_Recado_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd_Compromisso.DoubleClick
        Dim Quantos As Short
        Dim OpcaoEscolhida As String

        Pos = grd_Compromisso.SelectedRows(0).Index     'Obtem a posição selecionada

        OpcaoEscolhida = Trim(CStr(grd_Compromisso.Item(1, Pos).Value))

        ' CShort(True) is -1 and CShort(False) is 0, so If Quantos works as a Boolean test; this
        ' pattern is used throughout the form.
        Quantos = CShort(OpcaoEscolhida = "")
        If Quantos Then
            'Inclui um novo compromisso
            cmd_Incluir_Click(cmd_Incluir, New System.EventArgs())
        End If

        Quantos = CShort(OpcaoEscolhida <> "")
        If Quantos Then
            'O compromisso deve existir para ser modificado
            cmd_Modificar_Click(cmd_Modificar, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' On Enter, when Pos is not the last row, the row used is the one above the currently selected
    ''' row; on the last row, the selected row itself is used. That row is reselected, and it is
    ''' then treated like a double-click: blank Tipo means add, otherwise modify.
    ''' </summary>
    Private Sub grd_Recado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grd_Compromisso.KeyPress
        Dim Quantos As Short
        Dim OpcaoEscolhida As String

        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Return Then
            If Pos < (grd_Compromisso.RowCount - 1) Then
                Pos = grd_Compromisso.SelectedRows(0).Index - 1    'Obtem a posição anterior do Recado
            Else
                Pos = grd_Compromisso.SelectedRows(0).Index     'Obtem a posição selecionada
            End If
            grd_Compromisso.Item(0, Pos).Selected = True

            OpcaoEscolhida = Trim(CStr(grd_Compromisso.Item(1, Pos).Value))

            Quantos = CShort(OpcaoEscolhida = "")
            If Quantos Then
                'Inclui um novo compromisso
                cmd_Incluir_Click(cmd_Incluir, New System.EventArgs())
            End If

            Quantos = CShort(OpcaoEscolhida <> "")
            If Quantos Then
                'O compromisso deve existir para ser modificado
                cmd_Modificar_Click(cmd_Modificar, New System.EventArgs())
            End If
        End If
    End Sub

    ''' <summary>
    ''' The left and right arrow keys move the calendar one day back or forward, which reloads the
    ''' grid through the date-change handler. Any other key updates Pos and the buttons from the
    ''' newly selected row.
    ''' </summary>
    Private Sub grd_Recado_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd_Compromisso.KeyUp
        Dim Cod As Integer = e.KeyValue

        Select Case Cod
            Case System.Windows.Forms.Keys.Left
                'Edita compromisso anterior
                EditarAnteriorCadastro()
            Case System.Windows.Forms.Keys.Right
                'Edita próximo compromisso
                EditarProximoCadastro()
            Case System.Windows.Forms.Keys.Insert And cmd_Incluir.Enabled
                'Inclui um novo compromisso se este botão estiver visível e habilitado
                EditarIncluirCadastro()
            Case System.Windows.Forms.Keys.Delete And cmd_Excluir.Enabled
                'Exclui compromisso se este botão estiver visível e habilitado
                EditarExcluirCadastro()
            Case Else
                Pos = grd_Compromisso.SelectedRows(0).Index    'Obtem a posição selecionada

                AtivaControles()
        End Select
    End Sub

    Private Sub cbo_Medico_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_MEDICO.SelectedIndexChanged
        AtualizaAgenda()
    End Sub

    ''' <summary>
    ''' Acts only while the calendar is enabled, and refreshes only when the new start date differs
    ''' from Dta. Dta is then updated, so repeated events for the same date cost nothing.
    ''' </summary>
    Private Sub cal_DataAgenda_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles cal_DataAgenda.DateChanged
        Dim Quantos As Short = CShort(cal_DataAgenda.Enabled)

        If Quantos Then
            Quantos = CShort(cal_DataAgenda.SelectionStart <> Dta)
            If Quantos Then
                AtualizaAgenda()
            End If
            Dta = cal_DataAgenda.SelectionStart
        End If
    End Sub

    Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click
        EditarAnteriorCadastro()
    End Sub

    ''' <summary>
    ''' Setting the date raises DateChanged, which performs the refresh when the date actually
    ''' changes.
    ''' </summary>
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

    ''' <summary>
    ''' Passes the selected doctor, the patient number from column 6 and the patient name from
    ''' column 2 to frm_Pacientes through globals. The button is enabled only on rows that have a
    ''' time, so these cells are filled.
    ''' </summary>
    Private Sub cmd_Cadastro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cadastro.Click
        vag_MEDNUM = CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
        vag_NUMPAC = CInt(grd_Compromisso.Item(6, Pos).Value)   'Número do Paciente
        vag_NOMPAC = Trim(CStr(grd_Compromisso.Item(2, Pos).Value))

        FuncoesDiversas.mdg_LerFormulario(frm_Pacientes, 0, vag_ACEPAC)
    End Sub

    ''' <summary>
    ''' Same global hand-off as the patient record button, but opens the chart form and selects its
    ''' first tab after it is shown.
    ''' </summary>
    Private Sub cmd_Prontuario_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Prontuario.Click
        vag_MEDNUM = CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
        vag_NUMPAC = CInt(grd_Compromisso.Item(6, Pos).Value)   'Número do Paciente
        vag_NOMPAC = Trim(CStr(grd_Compromisso.Item(2, Pos).Value))

        FuncoesDiversas.mdg_LerFormulario(frm_Prontuarios1, 0, vag_ACEPRH)
        frm_Prontuarios1.SSTab1.SelectedIndex = 0   'Ficha de Identificação
    End Sub

    ''' <summary>
    ''' Requires vag_ACEAGC of 2 or more. The table record is located again by NUMAGE before
    ''' writing, so a deleted appointment triggers a full refresh instead of an edit. STATUS 0 is
    ''' written to the table, and the grid cell is updated in place with vag_STACOM(0) rather than
    ''' by reloading.
    ''' </summary>
    Private Sub cmd_StatusPendente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_StatusPendente.Click
        On Error GoTo Trata_Erro
        Dim Quantos As Short

        Quantos = CShort(vag_ACEAGC < 2)    'Sem acesso para Médicos e Auxiliares
        If Quantos Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If LocalizaCompromisso() Then
                tbm_AgendaCompromissos.Edit()
                tbm_AgendaCompromissos.Fields("STATUS").Value = 0
                tbm_AgendaCompromissos.Update()
                grd_Compromisso.Item(4, Pos).Value = vag_STACOM(0)
                AtivaControles()
            Else
                AtualizaAgenda()
            End If
        End If
        grd_Compromisso.Focus()

        Exit Sub
' When mdg_TrataErro returns nonzero, Resume retries the statement that failed; otherwise the
' method simply ends.
Trata_Erro:
        Quantos = mdg_TrataErro(Err.Number, Err.Description, "AgCompromisso")
        If Quantos Then Resume
    End Sub

    ''' <summary>
    ''' Mirror of the pending handler: writes STATUS 1 and shows vag_STACOM(1). AtivaControles then
    ''' swaps which of the two status buttons is enabled.
    ''' </summary>
    Private Sub cmd_StatusOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_StatusOK.Click
        On Error GoTo Trata_Erro
        Dim Quantos As Short

        Quantos = CShort(vag_ACEAGC < 2)    'Sem acesso para Médicos e Auxiliares
        If Quantos Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If LocalizaCompromisso() Then
                tbm_AgendaCompromissos.Edit()
                tbm_AgendaCompromissos.Fields("STATUS").Value = 1
                tbm_AgendaCompromissos.Update()
                grd_Compromisso.Item(4, Pos).Value = vag_STACOM(1)
                AtivaControles()
            Else
                AtualizaAgenda()
            End If
        End If
        grd_Compromisso.Focus()

        Exit Sub
Trata_Erro:
        Quantos = mdg_TrataErro(Err.Number, Err.Description, "AgCompromisso")
        If Quantos Then Resume
    End Sub

    Private Sub cmd_Atualiza_Click(sender As Object, e As EventArgs) Handles cmd_Atualiza.Click
        AtualizaAgenda()
    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' When vag_MEDUSU is 0, lists every doctor numbered 1 to vag_QTDMED whose vag_CANMED flag is
    ''' false, each item carrying vag_NUMMED as data and vag_SIGMED as text. Otherwise only the
    ''' logged-in doctor is listed. The item data is what the filters, the print and the globals
    ''' read.
    ''' </summary>
    Sub TabelaMedicos()
        cbo_MEDICO.Items.Clear()

        If vag_MEDUSU = 0 Then
            Dim Med As Short
            Dim cbo_Contador As Short = 0

            For Med = 1 To vag_QTDMED
                If Not vag_CANMED(Med) Then
                    cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(Med), vag_SIGMED(Med)))
                    cbo_Contador = cbo_Contador + 1
                End If
            Next
        Else    'Apresenta somente o médico do login
            cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when both recordsets open; when mdg_TrataErro declines a retry, it returns
    ''' False and Load marks the form as not usable.
    ''' </summary>
    Function AbrirTabelas() As Boolean
        On Error GoTo Trata_Erro

        tbm_AgendaCompromissos = dbg_Sistema.OpenRecordset(Tabela, DAO.RecordsetTypeEnum.dbOpenTable, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic)
        tbc_Pacientes = dbg_Sistema.OpenRecordset("Pacientes",, DAO.RecordsetOptionEnum.dbReadOnly)

        AbrirTabelas = True
        Exit Function

Trata_Erro:
        Dim Quantos As Short = mdg_TrataErro(Err.Number, Err.Description, Tabela)
        If Quantos Then Resume
        AbrirTabelas = False
    End Function

    ''' <summary>
    ''' With doctor number 0, FiltroMed admits every MEDICO value above -1. For a specific doctor,
    ''' for example 7, it admits MEDICO = 0 or MEDICO = 7, so appointments stored with doctor 0
    ''' appear under every doctor.
    ''' </summary>
    Sub AtivarFiltros()
        Dim vm_MEDNUM As Short = CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
        Dim Quantos As Short = CShort(vm_MEDNUM = 0)
        If Quantos Then
            FiltroMed = "MEDICO > -1 "
        Else
            FiltroMed = "(MEDICO = 0 or MEDICO = " & CStr(vm_MEDNUM) & ")"
        End If

        ' The date is matched as text: the string form of DATCOM must equal the selected date
        ' concatenated into the SQL as a string, so both sides depend on the same date formatting.
        FiltroDat = "str(DATCOM) = '" & cal_DataAgenda.SelectionRange.Start & "'"

        SelectAge = "select * from AgendaCompromissos where " & FiltroMed & " and " & FiltroDat & " order by HORCOM asc"
        If Not tbc_AgendaCompromissos Is Nothing Then tbc_AgendaCompromissos.Close()
        ' Rows are ordered by HORCOM ascending, so the grid lists the day in time order.
        tbc_AgendaCompromissos = dbg_Sistema.OpenRecordset(SelectAge,, DAO.RecordsetOptionEnum.dbReadOnly)
    End Sub

    ''' <summary>
    ''' A blank Hora cell means a filler row: only Incluir is enabled. On a filled row every edit
    ''' action is enabled, and the status pair is chosen from column 4. Previous, next and print
    ''' stay enabled in both cases.
    ''' </summary>
    Private Sub AtivaControles()
        Dim Quantos As Short
        ' Clamps Pos to the last row. For example, if Pos was 9 and the new grid has 5 rows, Pos
        ' becomes 4.
        Pos = CShort(IIf(Pos >= grd_Compromisso.RowCount, grd_Compromisso.RowCount - 1, Pos))

        Quantos = CShort(Trim(CStr(grd_Compromisso.Item(0, Pos).Value)) = "") 'Horário
        If Quantos Then 'Não existe compromisso
            cmd_Incluir.Enabled = True
            cmd_Modificar.Enabled = False
            cmd_Excluir.Enabled = False

            cmd_Cadastro.Enabled = False
            cmd_Prontuario.Enabled = False

            cmd_StatusPendente.Enabled = False
            cmd_StatusOK.Enabled = False

            frmMDI_Sistema.mnu_EdiInc.Enabled = True
            frmMDI_Sistema.mnu_EdiMod.Enabled = False
            frmMDI_Sistema.mnu_EdiExc.Enabled = False
            frmMDI_Sistema.ToolStripButtonNovo.Enabled = True
            frmMDI_Sistema.ToolStripButtonModifica.Enabled = False
            frmMDI_Sistema.ToolStripButtonExclui.Enabled = False

            lbl_NUMPAC.Text = ""
        Else
            Quantos = CShort(Trim(CStr(grd_Compromisso.Item(0, Pos).Value)) <> "") 'Horário
            If Quantos Then
                cmd_Incluir.Enabled = True
                cmd_Modificar.Enabled = True
                cmd_Excluir.Enabled = True

                cmd_Cadastro.Enabled = True
                cmd_Prontuario.Enabled = True

                ' A blank status text enables only the OK button; any other text enables only the
                ' pending button.
                If Trim(CStr(grd_Compromisso.Item(4, Pos).Value)) = "" Then 'Status
                    cmd_StatusPendente.Enabled = False
                    cmd_StatusOK.Enabled = True
                Else
                    cmd_StatusPendente.Enabled = True
                    cmd_StatusOK.Enabled = False
                End If

                ' The Detalhe cell can hold Nothing when DETCOM was null, so it is tested before
                ' the text box is filled.
                If IsNothing(grd_Compromisso.Item(5, Pos).Value) Then 'Detalhe
                    txt_Detalhes.Text = ""
                Else
                    txt_Detalhes.Text = Trim(CStr(grd_Compromisso.Item(5, Pos).Value))
                End If
                lbl_NUMPAC.Text = Trim(CStr(grd_Compromisso.Item(6, Pos).Value))    'Número do Paciente

                frmMDI_Sistema.mnu_EdiInc.Enabled = True
                frmMDI_Sistema.mnu_EdiMod.Enabled = True
                frmMDI_Sistema.mnu_EdiExc.Enabled = True

                frmMDI_Sistema.ToolStripButtonNovo.Enabled = True
                frmMDI_Sistema.ToolStripButtonModifica.Enabled = True
                frmMDI_Sistema.ToolStripButtonExclui.Enabled = True
            End If
        End If

        frmMDI_Sistema.mnu_EdiAnt.Enabled = True
        frmMDI_Sistema.mnu_EdiPro.Enabled = True
        frmMDI_Sistema.ToolStripButtonImprime.Enabled = True
        frmMDI_Sistema.ToolStripButtonAnterior.Enabled = True
        frmMDI_Sistema.ToolStripButtonProximo.Enabled = True
    End Sub

    ''' <summary>
    ''' The three calls must run in this order: the query must be open before the grid is filled,
    ''' and the grid must be filled before AtivaControles reads row Pos. Selecting row Pos
    ''' afterwards keeps the user's place, or the row chosen by EditarIncluirCadastro.
    ''' </summary>
    Private Sub AtualizaAgenda()
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        AtivarFiltros() 'avalia os filtros médico e datas
        PreencheAgenda() 'lista o conteúdo dos filtros
        AtivaControles() 'ativa as regiões visíveis e invisíveis de informação

        grd_Compromisso.Item(0, Pos).Selected = True

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Seeks the patient by number on the NUMPAC index. On a match, tbc_Pacientes is left on that
    ''' patient so the caller can read its fields.
    ''' </summary>
    Private Function LocalizaPaciente(ByRef Num As Object) As Boolean
        On Error GoTo Trata_Erro
        Dim Quantos As Short

        tbc_Pacientes.Index = "NUMPAC"
        tbc_Pacientes.Seek("=", Num)
        If Not tbc_Pacientes.NoMatch Then
            LocalizaPaciente = True
        Else
            LocalizaPaciente = False
        End If
        Exit Function

Trata_Erro:
        Quantos = mdg_TrataErro(Err.Number, Err.Description, "Pacientes")
        If Quantos Then Resume
    End Function

    ''' <summary>
    ''' Rebuilds the grid from scratch. The local Pos declared here holds the lookup result and the
    ''' loop counter, and it does not change the form's Pos field.
    ''' </summary>
    Private Sub PreencheAgenda()
        On Error GoTo Trata_Erro

        Dim Quantos, Cont As Integer
        Dim Pos, HorCom As Short
        Cont = 0

        ' MoveLast before reading RecordCount makes the count cover every row of the query; when
        ' the query is empty it stays at 0.
        If Not tbc_AgendaCompromissos.EOF Then tbc_AgendaCompromissos.MoveLast()
        Quantos = tbc_AgendaCompromissos.RecordCount
        Cont = 0

        grd_Compromisso.Columns(4).Frozen = True
        grd_Compromisso.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.False

        grd_Compromisso.Visible = False

        grd_Compromisso.ColumnCount = 8
        ' Three blank rows follow the appointments. For example, 2 appointments give 5 rows:
        ' indices 0 and 1 are filled and indices 2 to 4 are cleared by the loop below.
        grd_Compromisso.RowCount = Quantos + 1 + 2

        grd_Compromisso.Columns(0).HeaderText = "Hora"
        grd_Compromisso.Columns(0).Width = 40

        grd_Compromisso.Columns(1).HeaderText = "Tipo"
        grd_Compromisso.Columns(1).Width = 55

        grd_Compromisso.Columns(2).HeaderText = "Paciente"
        grd_Compromisso.Columns(2).Width = 264

        ' A grid of 11 rows or fewer, which means at most 8 appointments, gets a wider phone
        ' column; a longer grid gets a narrower one.
        If grd_Compromisso.RowCount <= 11 Then
            grd_Compromisso.Columns(3).HeaderText = "Telefone"
            grd_Compromisso.Columns(3).Width = 138

            grd_Compromisso.Columns(4).HeaderText = "Sts"
            grd_Compromisso.Columns(4).Width = 28
        Else
            grd_Compromisso.Columns(3).HeaderText = "Telefone"
            grd_Compromisso.Columns(3).Width = 120

            grd_Compromisso.Columns(4).HeaderText = "Sts"
            grd_Compromisso.Columns(4).Width = 28
        End If

        grd_Compromisso.Columns(5).HeaderText = "Detalhe"
        grd_Compromisso.Columns(5).Width = 50

        grd_Compromisso.Columns(6).HeaderText = "NumPac"
        grd_Compromisso.Columns(6).Width = 50

        grd_Compromisso.Columns(7).HeaderText = "NumAge"
        grd_Compromisso.Columns(7).Width = 50

        If Quantos Then
            tbc_AgendaCompromissos.MoveFirst()
            While Not tbc_AgendaCompromissos.EOF
                Cont = Cont + 1
                ' Each row is selected as it is filled; AtualizaAgenda later reselects row Pos.
                grd_Compromisso.Item(0, Cont - 1).Selected = True

                HorCom = CShort(tbc_AgendaCompromissos.Fields("HORCOM").Value)
                grd_Compromisso.Item(0, Cont - 1).Value = mdg_ConverteMinutosHorario(HorCom)   'Horário
                grd_Compromisso.Item(1, Cont - 1).Value = vag_TPCOMP(CInt(tbc_AgendaCompromissos.Fields("TIPCOM").Value))

                Dim vl_NUMPAC As Object = tbc_AgendaCompromissos.Fields("NUMPAC")
                ' An appointment whose patient number is not in the patients table shows
                ' "Inexistente" with no phone, but it keeps its NUMPAC in column 6.
                Pos = LocalizaPaciente(vl_NUMPAC)
                If Pos Then
                    grd_Compromisso.Item(2, Cont - 1).Value = tbc_Pacientes.Fields("NOMPAC").Value
                    grd_Compromisso.Item(3, Cont - 1).Value = tbc_Pacientes.Fields("TE1PAC").Value
                Else
                    grd_Compromisso.Item(2, Cont - 1).Value = "Inexistente"     'Paciente
                    grd_Compromisso.Item(3, Cont - 1).Value = ""    'Telefone
                End If

                grd_Compromisso.Item(4, Cont - 1).Value = vag_STACOM(CInt(tbc_AgendaCompromissos.Fields("STATUS").Value))
                grd_Compromisso.Item(5, Cont - 1).Value = tbc_AgendaCompromissos.Fields("DETCOM").Value
                grd_Compromisso.Item(6, Cont - 1).Value = tbc_AgendaCompromissos.Fields("NUMPAC").Value 'Número do Paciente
                grd_Compromisso.Item(7, Cont - 1).Value = tbc_AgendaCompromissos.Fields("NUMAGE").Value

                tbc_AgendaCompromissos.MoveNext()
            End While
        End If
        ' Clears every row after the last appointment. For example, with Cont 2 and Quantos 2, Pos
        ' runs from 3 to 5 and clears indices 2 to 4, which also blanks cells left over from an
        ' earlier, longer grid.
        For Pos = Cont + 1 To Quantos + 3
            grd_Compromisso.Item(0, Pos - 1).Value = ""
            grd_Compromisso.Item(1, Pos - 1).Value = ""
            grd_Compromisso.Item(2, Pos - 1).Value = ""
            grd_Compromisso.Item(3, Pos - 1).Value = ""
            grd_Compromisso.Item(4, Pos - 1).Value = ""
            grd_Compromisso.Item(5, Pos - 1).Value = ""
            grd_Compromisso.Item(6, Pos - 1).Value = "" 'Número do Paciente
            grd_Compromisso.Item(7, Pos - 1).Value = ""
        Next

        ' The title wording depends on vag_SEXMED of the selected doctor: 1 and 2 choose the two
        ' gendered forms, and any other value chooses the neutral form.
        Select Case vag_SEXMED(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
            Case 1
                Me.Text = "Agenda de Compromissos do Médico ou Profissional " & Trim(GetItemStringCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)) & " de " & Format(cal_DataAgenda.SelectionRange.Start, "dddd, dd/MM/yyyy")
            Case 2
                Me.Text = "Agenda de Compromissos da Médica ou Profissional " & Trim(GetItemStringCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)) & " de " & Format(cal_DataAgenda.SelectionRange.Start, "dddd, dd/MM/yyyy")
            Case Else
                Me.Text = "Agenda de Compromissos do(a) Médico(a) ou Profissional " & Trim(GetItemStringCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)) & " de " & Format(cal_DataAgenda.SelectionRange.Start, "dddd, dd/MM/yyyy")
        End Select

        ' On a holiday the cursor is restored before the message box, and " [Feriado]" is added to
        ' the title. The grid is shown again only after this step.
        Quantos = mdg_VerificaFeriado(cal_DataAgenda.SelectionRange.Start)
        If Quantos Then
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Me.Text = Me.Text & " [Feriado]"
            MsgBox("Este dia é um feriado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        grd_Compromisso.Visible = True
        grd_Compromisso.Focus()

        Exit Sub
Trata_Erro:
        Quantos = mdg_TrataErro(Err.Number, Err.Description, Tabela)
        If Quantos Then Resume
    End Sub
    ''' <summary>
    ''' Moves the calendar one day back; DateChanged then reloads the grid for that day.
    ''' </summary>
    Public Sub EditarAnteriorCadastro()
        cal_DataAgenda.SetDate(DateAdd(DateInterval.Day, -1, cal_DataAgenda.SelectionRange.Start))
    End Sub

    Public Sub EditarProximoCadastro()
        cal_DataAgenda.SetDate(DateAdd(DateInterval.Day, 1, cal_DataAgenda.SelectionRange.Start))
    End Sub

    ''' <summary>
    ''' Passes the operation name, the selected doctor and the selected date through globals to the
    ''' appointment form. Pos is set to RowCount - 3, the first blank row; with 2 appointments this
    ''' gives 5 - 3 = 2. The refresh on reactivation then selects that row.
    ''' </summary>
    Public Sub EditarIncluirCadastro()
        Dim Quantos As Short = CShort(vag_ACEAGC < 2)    'Sem acesso para Médicos e Auxiliares
        If Quantos Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            vag_OPERAC = "inclusão"
            vag_MEDNUM = CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
            vag_DATAGE = cal_DataAgenda.SelectionRange.Start
            FuncoesDiversas.mdg_LerFormulario(frm_CadCompromissos, 0, vag_ACEAGC)
            Pos = grd_Compromisso.RowCount - 3
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation with No as the default button. The grid is rebuilt whether or not the
    ''' record was still found, so a row another user already removed disappears as well.
    ''' </summary>
    Public Sub EditarExcluirCadastro()
        On Error GoTo Trata_Erro
        Dim Quantos As Short

        Quantos = CShort(vag_ACEAGC < 2)    'Sem acesso para Médicos e Auxiliares
        If Quantos Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If MsgBox("Confirma exclusão do Compromisso ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                If LocalizaCompromisso() Then
                    tbm_AgendaCompromissos.Delete()
                End If

                AtualizaAgenda()
            End If
        End If
        grd_Compromisso.Focus()

        Exit Sub
Trata_Erro:
        Quantos = mdg_TrataErro(Err.Number, Err.Description, Tabela)
        If Quantos Then Resume
    End Sub

    ''' <summary>
    ''' Before the edit form opens, the record is checked in the table by NUMAGE, and the number
    ''' from column 7 is passed through vag_NUMAGE. If the record no longer exists, the grid is
    ''' reloaded instead.
    ''' </summary>
    Public Sub EditarModificarCadastro()
        Dim Quantos As Short

        Quantos = CShort(vag_ACEAGC < 2)    'Sem acesso para Médicos e Auxiliares
        If Quantos Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If LocalizaCompromisso() Then
                vag_OPERAC = "alteração"
                vag_NUMAGE = CInt(grd_Compromisso.Item(7, Pos).Value)  'Número da agenda
                FuncoesDiversas.mdg_LerFormulario(frm_CadCompromissos, 0, vag_ACEAGC)
            Else
                AtualizaAgenda()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses a different access level from the edit actions: vag_ACIAGC of 1 or more is enough. It
    ''' prints the selected date for the selected doctor through mdg_ImprimirAgenda.
    ''' </summary>
    Public Sub EditarImprimirCadastro()
        Dim Quantos As Short

        Quantos = CShort(vag_ACIAGC < 1)     'Com acesso para Médicos e Auxiliares
        If Quantos Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            mdg_ImprimirAgenda(0, 0, 0, 0, 0, 1, 0, 0, cal_DataAgenda.SelectionRange.Start, CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)))
        End If
    End Sub

    ''' <summary>
    ''' Seeks the NUMAGE from column 7 of row Pos in the table recordset. On success,
    ''' tbm_AgendaCompromissos is left on that record for the caller's Edit or Delete. On failure,
    ''' it shows the deleted-by-another-user message and returns False, and every caller then
    ''' refreshes the grid.
    ''' </summary>
    Function LocalizaCompromisso() As Boolean
        If Not tbm_AgendaCompromissos.NoMatch Then
            tbm_AgendaCompromissos.Index = "NUMAGE"
        End If

        tbm_AgendaCompromissos.Seek("=", CInt(grd_Compromisso.Item(7, Pos).Value))    'Número do Compromisso

        If Not tbm_AgendaCompromissos.NoMatch Then
            LocalizaCompromisso = True
        Else
            MsgBox("Compromisso excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            LocalizaCompromisso = False
        End If
    End Function
    ''' <summary>
    ''' Tooltip texts only; called once from Load after the tables open successfully.
    ''' </summary>
    Public Sub ConfiguraToolTipText()
        ToolTip1.SetToolTip(grd_Compromisso, "Escolha o compromisso a ser alterado ou clique na linha branca para incluir um novo compromisso")
        ToolTip1.SetToolTip(cbo_MEDICO, "Escolha o Médico ou Profissional para agendar os compromissos")
        ToolTip1.SetToolTip(cal_DataAgenda, "Escolha o mês, ano e dia para agendar os compromissos")

        ToolTip1.SetToolTip(cmd_Anterior, "Move para o dia anterior")
        ToolTip1.SetToolTip(cmd_Hoje, "Move para o dia de hoje")
        ToolTip1.SetToolTip(cmd_Proximo, "Move para o próximo dia")

        ToolTip1.SetToolTip(fra_NumeroPaciente, "Mostra número do Paciente")
        ToolTip1.SetToolTip(lbl_NUMPAC, "Mostra número do Paciente")

        ToolTip1.SetToolTip(cmd_Incluir, "Inclui um novo compromisso")
        ToolTip1.SetToolTip(cmd_Modificar, "Modifica os dados do compromisso selecionado")
        ToolTip1.SetToolTip(cmd_Excluir, "Exclui o compromisso selecionado")

        ToolTip1.SetToolTip(cmd_Cadastro, "Acessa o cadastro do Paciente selecionado")
        ToolTip1.SetToolTip(cmd_Prontuario, "Acessa o prontuário do Paciente selecionado")

        ToolTip1.SetToolTip(cmd_StatusPendente, "Atribui status do compromisso como pendente")
        ToolTip1.SetToolTip(cmd_StatusOK, "Atribui status do compromisso como resolvido (OK)")

        ToolTip1.SetToolTip(cmd_Fechar, "Fecha agenda")
        ToolTip1.SetToolTip(cmd_Atualiza, "Força atualização da agenda")

        ToolTip1.SetToolTip(txt_Detalhes, "Verifique os detalhes do compromisso")
    End Sub

End Class
