' Shows the waiting list kept in the AgendaEspera table for the doctor or professional picked in
' cbo_MEDICO, and lets the user include, modify, delete and locate entries, register the entry's
' patient, open that patient's record or chart, or book a consultation from an entry. A refresh
' runs AtivarFiltros to reopen the read-only recordset with a doctor filter, MontaAgenda and
' LeLista to copy each record into the Age array, PreencheAgenda to copy Age into grd_Consultas,
' and AtivaControles to enable buttons for the selected row. Pos is the grid row that every action
' reads; columns 6 and 7 carry the NUMPAC and NUMESP keys back to the database code. Edits and
' deletes first position the editable table recordset through LocalizaEspera. Child forms get
' their input through global vag_ variables that are set before mdg_LerFormulario opens them.
Imports VB = Microsoft.VisualBasic


Friend Class frm_AgendaEspera
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Table-type recordset opened with optimistic locking; it is the only AgendaEspera recordset
    ''' that gets Seek, Edit, Update and Delete.
    ''' </summary>
    Private tbm_AgendaEspera As DAO.Recordset
    ''' <summary>
    ''' Read-only AgendaEspera recordset that is reopened with a new SQL each time; after
    ''' LocalizaRegistro it holds a single entry, so the next refresh must rebuild it through
    ''' AtivarFiltros.
    ''' </summary>
    Private tbc_AgendaEspera As DAO.Recordset
    Private tbc_Pacientes As DAO.Recordset
    Private tbc_Convenios As DAO.Recordset
    ''' <summary>
    ''' SelectGerLis is the base SELECT set once in AbrirTabelas; SelectManLis is the base plus the
    ''' WHERE clause last used.
    ''' </summary>
    Private SelectGerLis, SelectManLis As String
    ''' <summary>
    ''' Doctor filter last built by AtivarFiltros; the locate form reuses it so that it searches the
    ''' same set of entries.
    ''' </summary>
    Private FiltroMed As String
    ''' <summary>
    ''' Row and column indexes are 1-based, and row 0 and column 0 are unused; columns 1 to 8 hold
    ''' date, type text, patient, phone, insurance, notes, NUMPAC and NUMESP, and four blank rows
    ''' follow the data.
    ''' </summary>
    Private Age(,) As String
    ''' <summary>
    ''' Zero-based index of the grid row that the buttons and the edit methods act on.
    ''' </summary>
    Private Pos As Short
    Public operacao As String
    '
    Const Tabela As String = "AgendaEspera"
    '
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()
        ' The form opens as an MDI child of the main window, which is shown so that the child has
        ' a visible parent.
        Me.MdiParent = frmMDI_Sistema
        frmMDI_Sistema.Show()
    End Sub
    ''' <summary>
    ''' The doctor combo is filled before the tables are opened; Items.Add does not change
    ''' SelectedIndex, so the grid is first loaded on activation. vag_SITFRM tells the caller
    ''' whether the form could open its tables.
    ''' </summary>
    Private Sub frm_AgendaEspera_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '
        Call mdg_CentralizaFormulario(Me, 0)
        '
        'Mostra a agenda dos médicos.
        '
        Pos = 0
        Call TabelaMedicos()
        '
        If AbrirTabelas() Then
            ConfiguraToolTipText()
            operacao = ""
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
        '
    End Sub
    ''' <summary>
    ''' On the first activation, setting SelectedIndex to 0 raises SelectedIndexChanged, which loads
    ''' the grid; on later activations the grid is refreshed directly, so changes made in a child
    ''' form appear when this form regains focus.
    ''' </summary>
    Private Sub frm_AgendaEspera_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        '
        'Mostra a agenda dos médicos.
        '
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Agenda de Esperas")
        Call mdg_ObjetosEdicaoDesabilita()
        '
        'Mostra a agenda dos médicos.
        '
        If cbo_MEDICO.SelectedIndex < 0 Then
            cbo_MEDICO.SelectedIndex = 0
        Else
            Call AtualizaAgenda()
        End If
        '

    End Sub
    Private Sub frm_AgendaEspera_Deactivate(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Deactivate
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub
    Private Sub frm_AgendaEspera_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub
    Private Sub grd_Consultas_Click(sender As Object, e As EventArgs) Handles grd_Consultas.Click
        ' A click moves Pos to the clicked row, so the buttons follow the row the user picked.
        Pos = grd_Consultas.SelectedRows(0).Index
        Call AtivaControles()

    End Sub
    ''' <summary>
    ''' A blank Tipo column marks one of the padding rows, so a double-click there starts an
    ''' inclusion; on a real entry it starts a modification.
    ''' </summary>
    Private Sub grd_Consultas_DoubleClick(sender As Object, e As EventArgs) Handles grd_Consultas.DoubleClick
        Pos = grd_Consultas.SelectedRows(0).Index
        '
        Dim txt As String = Trim(grd_Consultas.Item(1, Pos).Value)
        If txt = "" Then
            Call cmd_Incluir_Click(cmd_Incluir, New System.EventArgs())
        ElseIf txt <> "" Then
            Call cmd_Modificar_Click(cmd_Modificar, New System.EventArgs())
        End If
    End Sub
    Private Sub grd_Consultas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles grd_Consultas.KeyPress
        Dim txt As String
        ' When Pos is not the last row, the row one above the current selection is taken; on the
        ' last row the current selection is taken. That row is then reselected.
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Enter Then
            If Pos < grd_Consultas.RowCount - 1 Then
                Pos = grd_Consultas.SelectedRows(0).Index - 1
            Else
                Pos = grd_Consultas.SelectedRows(0).Index
            End If
            grd_Consultas.Item(0, Pos).Selected = True
            ' Drops the last three characters of the Tipo text before testing it; a padding cell
            ' of five spaces becomes two spaces, which trim to "", so Enter on a blank row starts
            ' an inclusion.
            txt = Trim(Mid(grd_Consultas.Item(1, Pos).Value, 1, Len(grd_Consultas.Item(1, Pos).Value) - 3))
            If txt = "" Then
                Call cmd_Incluir_Click(cmd_Incluir, New System.EventArgs())
                grd_Consultas.Item(0, Pos).Selected = True
            ElseIf txt <> "" Then
                grd_Consultas.Item(0, Pos).Selected = True
                Call cmd_Modificar_Click(cmd_Modificar, New System.EventArgs())
            End If
        End If
    End Sub
    Private Sub grd_Consultas_KeyUp(sender As Object, e As KeyEventArgs) Handles grd_Consultas.KeyUp
        '
        'Modifica os dados do item selecionado.
        '
        Dim KeyCode As Integer = e.KeyValue
        ' KeyValue 45 is Insert and 46 is Delete. In "45 And (cmd_Incluir.Enabled = True)" a True
        ' value is -1, giving 45, and False is 0, giving 0, so the case matches only while the
        ' button is enabled. Any other key, such as an arrow, just moves Pos and updates the
        ' buttons.
        Select Case KeyCode
            Case 45 And (cmd_Incluir.Enabled = True)
                Call EditarIncluirCadastro()
            Case 46 And (cmd_Excluir.Enabled = True)
                Call EditarExcluirCadastro()
            Case Else
                Pos = grd_Consultas.SelectedRows(0).Index
                Call AtivaControles()
        End Select
    End Sub
    '
    Private Sub cbo_Medico_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_MEDICO.SelectedIndexChanged
        '
        'Mostra a agenda dos médicos.
        '
        Call AtualizaAgenda()
        '
    End Sub
    Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click
        '
        'Inclui uma nova espera.
        '
        Call EditarIncluirCadastro()
        '
    End Sub
    Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click

        'Modifica os dados do item selecionado.
        '
        Call EditarModificarCadastro()
        '
    End Sub
    Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
        '
        'Localiza uma determinada espera.
        '
        Call EditarLocalizarCadastro()
        '
    End Sub
    Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
        '
        'Exclui a espera selecionada.
        '
        Call EditarExcluirCadastro()
        '
    End Sub
    ''' <summary>
    ''' Creates a Pacientes record from the selected waiting entry and writes the new patient number
    ''' back into that entry. The caller must have patient access of at least 2, and LocalizaEspera
    ''' must find the entry so that tbm_AgendaEspera is on it.
    ''' </summary>
    Private Sub cmd_Cadastrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cadastrar.Click
        Dim NumPac As Integer
        '
        'Cadastra o paciente da espera.
        '
        If vag_ACEPAC < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        '
        Cursor.Current = Cursors.WaitCursor
        '
        If Not LocalizaEspera() Then
            Exit Sub
        End If
        '
        On Error GoTo CancelaInc_AgendaEspera
        ' The new number is one more than the highest NUMPAC; with 152 as the highest, the new
        ' patient gets 153.
        NumPac = ProximoNumeroPaciente()
        ' Only the name, phone and insurance come from the entry; the rest are set to blank
        ' strings, zero, -1 or DBNull so that the new record has every field assigned.
        With tbc_Pacientes
            .AddNew()
            .Fields("NUMPAC").Value = NumPac
            .Fields("DTCPAC").Value = Today
            ' The patient is linked to the doctor number stored as item data of the selected combo
            ' entry.
            .Fields("MEDICO").Value = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
            .Fields("NOMPAC").Value = tbm_AgendaEspera.Fields("NOMPAC").Value
            .Fields("TE1PAC").Value = tbm_AgendaEspera.Fields("TELPAC").Value
            .Fields("NUMCON").Value = tbm_AgendaEspera.Fields("CONNUM").Value
            .Fields("ECIPAC").Value = (0)
            .Fields("SEXPAC").Value = (0)
            .Fields("CORPAC").Value = (0)
            .Fields("DTNPAC").Value = System.DBNull.Value
            .Fields("PROPAC").Value = ""
            .Fields("PAIPAC").Value = ""
            .Fields("NACPAC").Value = ""
            .Fields("ENDPAC").Value = ""
            .Fields("BAIPAC").Value = ""
            .Fields("CIDPAC").Value = ""
            .Fields("ESTPAC").Value = ""
            .Fields("CEPPAC").Value = ""
            .Fields("TE2PAC").Value = ""
            .Fields("FAXPAC").Value = ""
            .Fields("EMAPAC").Value = ""
            .Fields("NUMIND").Value = System.DBNull.Value
            .Fields("RGCPAC").Value = ""
            .Fields("DVCPAC").Value = System.DBNull.Value
            .Fields("OBSPAC").Value = ""
            .Fields("DUCPAC").Value = System.DBNull.Value
            .Fields("TUCPAC").Value = (-1)
            .Fields("MUCPAC").Value = (-1)
            .Fields("DTRPAC").Value = System.DBNull.Value
            .Fields("CRIPTO").Value = (0)
            .Update(DAO.UpdateCriteriaEnum.dbUpdateRegular, 0)
        End With
        '
        On Error GoTo CancelaAlt_AgendaEspera
        With tbm_AgendaEspera
            .Edit()
            .Fields("NUMPAC").Value = NumPac
            .Update(DAO.UpdateCriteriaEnum.dbUpdateRegular, 0)
        End With
        '
        Call AtualizaAgenda()
        Call AtivaControles()
        Cursor.Current = Cursors.Default
        Exit Sub
        '
CancelaInc_AgendaEspera:
        ' A failure while adding the patient cancels only that insert; the waiting entry is not
        ' touched yet.
        Call mdg_TrataErro(Err.Number, Err.Description, "Pacientes")
        tbc_Pacientes.CancelUpdate()
        Cursor.Current = Cursors.Default
        Exit Sub
        '
CancelaAlt_AgendaEspera:
        Call mdg_TrataErro(Err.Number, Err.Description, Tabela)
        tbc_Pacientes.CancelUpdate()
        tbm_AgendaEspera.CancelUpdate()
        Cursor.Current = Cursors.Default
        Exit Sub
        '
    End Sub
    ''' <summary>
    ''' Column 6 holds NUMPAC, and 0 means the entry has no patient record yet. Otherwise the
    ''' patient number, doctor and trimmed name are passed through globals, and frm_Pacientes opens
    ''' with the user's patient access level.
    ''' </summary>
    Private Sub cmd_Cadastro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cadastro.Click
        '
        'Abre o cadastro do paciente.
        '
        vag_NUMPAC = CInt(grd_Consultas.Item(6, Pos).Value)
        If vag_NUMPAC <> 0 Then
            vag_MEDNUM = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
            vag_NOMPAC = Trim(grd_Consultas.Item(2, Pos).Value)
            If vag_NUMPAC <> 0 Then
                vag_OPERAC = "alteração"
            Else
                vag_OPERAC = "inclusão"
            End If
            '
            Call mdg_LerFormulario(frm_Pacientes, 0, vag_ACEPAC)
            '
        Else
            MsgBox("Paciente não cadastrado, prontuário inexistente !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Turns the grid's type text back into its number, 1 to 7, by matching it against vag_TPCONR;
    ''' if nothing matches, vag_TIPCON keeps its previous value. The chart then opens on its first
    ''' tab.
    ''' </summary>
    Private Sub cmd_Prontuario_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Prontuario.Click
        '
        'Abre o prontuario do paciente.
        '
        vag_NUMPAC = CInt(grd_Consultas.Item(6, Pos).Value)
        If vag_NUMPAC <> 0 Then
            vag_MEDNUM = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
            vag_NOMPAC = Trim(grd_Consultas.Item(2, Pos).Value)
            Select Case grd_Consultas.Item(1, Pos).Value
                Case vag_TPCONR(1)
                    vag_TIPCON = 1
                Case vag_TPCONR(2)
                    vag_TIPCON = 2
                Case vag_TPCONR(3)
                    vag_TIPCON = 3
                Case vag_TPCONR(4)
                    vag_TIPCON = 4
                Case vag_TPCONR(5)
                    vag_TIPCON = 5
                Case vag_TPCONR(6)
                    vag_TIPCON = 6
                Case vag_TPCONR(7)
                    vag_TIPCON = 7
            End Select
            '
            Call mdg_LerFormulario(frm_Prontuarios1, 0, vag_ACEPRH)
            frm_Prontuarios1.SSTab1.SelectedIndex = 0
            '
        Else
            MsgBox("Paciente não cadastrado, prontuário inexistente !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        '
    End Sub
    ''' <summary>
    ''' Opens frm_CadConsultas for an inclusion with the entry's date and a fixed 12:00 hour. It
    ''' then loads this single entry through LocalizaRegistro and copies its fields into the child
    ''' form's controls.
    ''' </summary>
    Private Sub cmd_Agendar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Agendar.Click
        If vag_ACEAGE < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If LocalizaEspera() Then
            vag_OPERAC = "inclusão"
            vag_MEDNUM = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
            vag_DATAGE = CDate(grd_Consultas.Item(0, Pos).Value)
            vag_HORAGE = "12:00"
            Call mdg_LerFormulario(frm_CadConsultas, 0, vag_ACEAGE)
            Call LocalizaRegistro(grd_Consultas.Item(7, Pos).Value)
            '
            With frm_CadConsultas
                .txt_Data.Value = CDate(tbc_AgendaEspera.Fields("DATESP").Value)
                ' TIPCON runs from 1 to 7 while the combo index starts at 0, so type 3 selects
                ' index 2.
                .cbo_Tipo.SelectedIndex = tbc_AgendaEspera.Fields("TIPCON").Value - 1
                If tbc_AgendaEspera.Fields("NUMPAC").Value = 0 Then
                    .txt_Paciente.Text = tbc_AgendaEspera.Fields("NOMPAC").Value
                Else
                    .txt_Paciente.Text = tbc_AgendaEspera.Fields("NOMPAC").Value
                End If
                .txt_Telefone.Text = tbc_AgendaEspera.Fields("TELPAC").Value
                .cbo_Convenios.SelectedIndex = .ProcuraConvenio(CShort(tbc_AgendaEspera.Fields("CONNUM").Value))
            End With
        Else
            ' The entry is gone from the table, so the list is reloaded to drop it.
            Call AtualizaAgenda()
            Exit Sub
        End If
    End Sub
    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        '
        Me.Close()
        '
    End Sub
    ''' <summary>
    ''' A user linked to a doctor (vag_MEDUSU nonzero) sees only that doctor. Other users see every
    ''' doctor not flagged in vag_CANMED. The global arrays are 1-based, hence P + 1, and each item
    ''' keeps the doctor number as item data for GetItemDataCbox.
    ''' </summary>
    Public Sub TabelaMedicos()
        '
        'Monta a combo Médicos para ser escolhido.
        '
        cbo_MEDICO.Items.Clear()
        If vag_MEDUSU <> 0 Then
            cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            Dim P, TotItens As Short
            TotItens = 0
            For P = 0 To vag_QTDMED - 1
                If (vag_CANMED(P + 1) = False) Then
                    cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(P + 1), vag_SIGMED(P + 1)))
                    TotItens += 1
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Opens the four recordsets the form uses. If any open fails, the error is shown and the
    ''' function returns False, because the assignment of True is skipped.
    ''' </summary>
    Public Function AbrirTabelas() As Boolean
        '
        'Abre as tabelas.
        '
        On Error GoTo Error_Handler
        '
        SelectGerLis = ("select * from AgendaEspera")
        SelectManLis = SelectGerLis
        ' This unfiltered recordset is replaced by the first AtivarFiltros call.
        tbc_AgendaEspera = dbg_Sistema.OpenRecordset(SelectManLis, Options:=DAO.RecordsetOptionEnum.dbReadOnly)
        ' Opened as a table-type recordset because LocalizaEspera relies on Index and Seek.
        tbm_AgendaEspera = dbg_Sistema.OpenRecordset(Tabela, Type:=DAO.RecordsetTypeEnum.dbOpenTable, Options:=DAO.RecordsetOptionEnum.dbSeeChanges, LockEdit:=DAO.LockTypeEnum.dbOptimistic)
        tbc_Pacientes = dbg_Sistema.OpenRecordset("Pacientes")
        tbc_Convenios = dbg_Sistema.OpenRecordset("Convenios", Options:=DAO.RecordsetOptionEnum.dbReadOnly)
        '
        AbrirTabelas = True
        '
Error_Handler_Exit:
        '
        On Error Resume Next
        Exit Function
        '
Error_Handler:
        '
        Call mdg_TrataErro(Err.Number, Err.Description, Tabela)
        Resume Error_Handler_Exit
        '
    End Function
    ''' <summary>
    ''' A doctor number of 0 keeps every entry, while any other number keeps that doctor's entries
    ''' plus those with MEDICO 0. For doctor 5 the query is "select * from AgendaEspera where
    ''' (MEDICO = 0 or MEDICO = 5) order by DATESP, NUMESP asc", which sets the grid order.
    ''' </summary>
    Public Sub AtivarFiltros()
        '
        'Mostra a agenda dos médicos.
        '
        Dim Med As Short
        Med = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
        If Med = 0 Then
            FiltroMed = "MEDICO > -1 "
        Else
            FiltroMed = "(MEDICO = 0 or MEDICO = " & CStr(Med) & ")"
        End If
        '
        SelectManLis = SelectGerLis & " where " & FiltroMed & " order by DATESP, NUMESP asc"
        tbc_AgendaEspera = dbg_Sistema.OpenRecordset(SelectManLis, Options:=DAO.RecordsetOptionEnum.dbReadOnly)
        '
    End Sub
    ''' <summary>
    ''' A blank type, from a padding row, enables only inclusion. A type equal to any of
    ''' vag_TPCONR(1) to vag_TPCONR(7) enables every action. Type text that matches none of them
    ''' leaves the buttons as they were. Locate, print and toolbar navigation are always enabled,
    ''' and the menu's previous and next items are always disabled.
    ''' </summary>
    Private Sub AtivaControles()
        '
        'Inicializa botões na tela.
        '
        Dim TipoEsp As String
        '
        TipoEsp = Trim(grd_Consultas.Item(1, Pos).Value)
        If TipoEsp = "" Then
            cmd_Incluir.Enabled = True
            cmd_Modificar.Enabled = False
            cmd_Excluir.Enabled = False
            cmd_Agendar.Enabled = False
            cmd_Cadastrar.Enabled = False
            cmd_Cadastro.Enabled = False
            cmd_Prontuario.Enabled = False
            '
            frmMDI_Sistema.mnu_EdiInc.Enabled = True
            frmMDI_Sistema.mnu_EdiMod.Enabled = False
            frmMDI_Sistema.mnu_EdiExc.Enabled = False
            '
            frmMDI_Sistema.ToolStripButtonNovo.Enabled = True
            frmMDI_Sistema.ToolStripButtonModifica.Enabled = False
            frmMDI_Sistema.ToolStripButtonExclui.Enabled = False
        ElseIf Not (TipoEsp <> vag_TPCONR(1) And TipoEsp <> vag_TPCONR(2) And TipoEsp <> vag_TPCONR(3) And TipoEsp <> vag_TPCONR(4) And TipoEsp <> vag_TPCONR(5) And TipoEsp <> vag_TPCONR(6)) Or TipoEsp = vag_TPCONR(7) Then
            cmd_Incluir.Enabled = True
            cmd_Modificar.Enabled = True
            cmd_Excluir.Enabled = True
            cmd_Agendar.Enabled = True
            ' NUMPAC 0 means the waiting patient is not registered yet, so only Cadastrar applies.
            If CInt(Trim(grd_Consultas.Item(6, Pos).Value)) = 0 Then
                cmd_Cadastrar.Enabled = True
                cmd_Cadastro.Enabled = False
                cmd_Prontuario.Enabled = False
            Else
                cmd_Cadastrar.Enabled = False
                cmd_Cadastro.Enabled = True
                cmd_Prontuario.Enabled = True
            End If
            '
            frmMDI_Sistema.mnu_EdiInc.Enabled = True
            frmMDI_Sistema.mnu_EdiMod.Enabled = True
            frmMDI_Sistema.mnu_EdiExc.Enabled = True
            '
            frmMDI_Sistema.ToolStripButtonNovo.Enabled = True
            frmMDI_Sistema.ToolStripButtonModifica.Enabled = True
            frmMDI_Sistema.ToolStripButtonExclui.Enabled = True
        End If
        cmd_Localizar.Enabled = True
        '
        frmMDI_Sistema.mnu_EdiLoc.Enabled = True
        frmMDI_Sistema.mnu_EdiAnt.Enabled = False
        frmMDI_Sistema.mnu_EdiPro.Enabled = False
        '
        frmMDI_Sistema.ToolStripButtonImprime.Enabled = True
        frmMDI_Sistema.ToolStripButtonAnterior.Enabled = True
        frmMDI_Sistema.ToolStripButtonLocaliza.Enabled = True
        frmMDI_Sistema.ToolStripButtonProximo.Enabled = True
        '
    End Sub
    '
    Private Sub AtualizaAgenda()
        '
        'Mostra a agenda do médico.
        '
        Cursor.Current = Cursors.WaitCursor
        ' The order matters: the filter reopens the recordset, the array is built from it, the
        ' grid is filled from the array, and only then can the buttons and the selection read grid
        ' cells. Pos is kept, so the same row index is selected again after the reload.
        Call AtivarFiltros()
        Call MontaAgenda()
        Call PreencheAgenda()
        Call AtivaControles()
        grd_Consultas.Item(0, Pos).Selected = True
        Cursor.Current = Cursors.Default
        '
    End Sub
    ''' <summary>
    ''' DAO reports in RecordCount only the records reached so far, so MoveLast is called before the
    ''' count is read and MoveFirst before the copy. With 3 records Age becomes Age(7, 8): rows 1 to
    ''' 3 hold data and rows 4 to 7 are blank.
    ''' </summary>
    Private Sub MontaAgenda()
        '
        Dim I As Short
        Dim FimAge, TotReg As Object
        '
        If Not tbc_AgendaEspera.EOF Then tbc_AgendaEspera.MoveLast()
        TotReg = tbc_AgendaEspera.RecordCount
        ReDim Age(TotReg + 4, 8)
        ' With no matching records only the four blank rows are built.
        If (TotReg > 0) Then
            tbc_AgendaEspera.MoveFirst()
            For I = 1 To TotReg
                Call LeLista(I)
            Next I
        End If
        'Para retirar da grade, onde não tem nada.
        FimAge = TotReg + 1
        ' Padding cells are spaces, with "0" in the NUMPAC and NUMESP columns, so the type test
        ' sees them as blank and the numeric checks still convert them.
        For I = FimAge To (FimAge + 3)
            Age(I, 1) = New String(" ", 8)
            Age(I, 2) = New String(" ", 5)
            Age(I, 3) = New String(" ", 40)
            Age(I, 4) = New String(" ", 20)
            Age(I, 5) = New String(" ", 20)
            Age(I, 6) = New String(" ", 20)
            Age(I, 7) = New String("0", 1)
            Age(I, 8) = New String("0", 1)
        Next I
    End Sub
    ''' <summary>
    ''' Fills array row CON from the current record and then moves to the next one, so the caller
    ''' calls it exactly once per record, in order. For type 1 without a patient number the name
    ''' typed into the entry is shown; types 2 to 7 always look the patient up by NUMPAC.
    ''' </summary>
    Private Sub LeLista(ByRef CON As Short)
        '
        'Preenche a matriz da lista de espera.
        '
        On Error GoTo Error_Handler
        Age(CON, 1) = tbc_AgendaEspera.Fields("DATESP").Value
        Age(CON, 2) = vag_TPCONR(tbc_AgendaEspera.Fields("TIPCON").Value)
        Select Case tbc_AgendaEspera.Fields("TIPCON").Value
            Case 1
                If tbc_AgendaEspera.Fields("NUMPAC").Value = 0 Then
                    Age(CON, 3) = tbc_AgendaEspera.Fields("NOMPAC").Value
                Else
                    Age(CON, 3) = LocalizaPaciente(tbc_AgendaEspera.Fields("NUMPAC"))
                End If
                Age(CON, 4) = tbc_AgendaEspera.Fields("TELPAC").Value
                Age(CON, 5) = LocalizaConvenio(tbc_AgendaEspera.Fields("CONNUM"))
                Age(CON, 6) = tbc_AgendaEspera.Fields("OBSESP").Value
                Age(CON, 7) = tbc_AgendaEspera.Fields("NUMPAC").Value
                Age(CON, 8) = tbc_AgendaEspera.Fields("NUMESP").Value
            Case 2, 3, 4, 5, 6, 7
                Age(CON, 3) = LocalizaPaciente(tbc_AgendaEspera.Fields("NUMPAC"))
                Age(CON, 4) = tbc_AgendaEspera.Fields("TELPAC").Value
                Age(CON, 5) = LocalizaConvenio(tbc_AgendaEspera.Fields("CONNUM"))
                Age(CON, 6) = tbc_AgendaEspera.Fields("OBSESP").Value
                Age(CON, 7) = tbc_AgendaEspera.Fields("NUMPAC").Value
                Age(CON, 8) = tbc_AgendaEspera.Fields("NUMESP").Value
        End Select
        tbc_AgendaEspera.MoveNext()
        '
Error_Handler_Exit:
        On Error Resume Next
        Exit Sub
        '
Error_Handler:
        Call mdg_TrataErro(Err.Number, Err.Description, Tabela)
        Resume Error_Handler_Exit
    End Sub
    ''' <summary>
    ''' Seeks the patient by the NUMPAC index and returns the trimmed name, or "Inexistente" when no
    ''' record matches; after an error the message is shown and no name is assigned.
    ''' </summary>
    Private Function LocalizaPaciente(ByRef Num As Object) As String
        '
        'Localiza paciente.
        '
        On Error GoTo Error_Handler
        '
        With tbc_Pacientes
            .Index = "NUMPAC"
            .Seek("=", Num)
            If Not .NoMatch Then
                LocalizaPaciente = Trim(.Fields("NOMPAC").Value)
            Else
                LocalizaPaciente = "Inexistente"
            End If
        End With
        '
Error_Handler_Exit:
        On Error Resume Next
        Exit Function
        '
Error_Handler:
        Call mdg_TrataErro(Err.Number, Err.Description, "Pacientes")
        Resume Error_Handler_Exit
        '
    End Function
    ''' <summary>
    ''' Seeks the insurance by NUMCON. An active one returns its short name, an inactive one the
    ''' name plus " (Inativo)", so "ABC" shows as "ABC (Inativo)", and a missing one "Inexistente".
    ''' </summary>
    Private Function LocalizaConvenio(ByRef Num As Object) As String
        '
        'Localiza convenio.
        '
        On Error GoTo Error_Handler
        '
        With tbc_Convenios
            .Index = "NUMCON"
            .Seek("=", Num)
            If Not .NoMatch Then
                If .Fields("STATUS").Value = True Then
                    LocalizaConvenio = Trim(.Fields("SIGCON").Value)
                Else
                    LocalizaConvenio = Trim(.Fields("SIGCON").Value) & " (Inativo)"
                End If
            Else
                LocalizaConvenio = "Inexistente"
            End If
        End With
        '
Error_Handler_Exit:
        On Error Resume Next
        Exit Function
        '
Error_Handler:
        Call mdg_TrataErro(Err.Number, Err.Description, "Convênios")
        Resume Error_Handler_Exit
        '
    End Function
    '
    Private Sub PreencheAgenda()
        '
        'Preenche a lista de espera.
        '
        Dim P As Short
        Dim TotAgenda As Object
        ' UBound(Age) is the record count plus 4, and array rows 1 to that bound become grid rows
        ' 0 to bound - 1; with 3 records the grid gets 7 rows.
        TotAgenda = UBound(Age)
        '
        grd_Consultas.Columns(5).Frozen = True
        ' The grid is hidden while rows and columns are set up and shown again after the loop.
        grd_Consultas.Visible = False
        grd_Consultas.ColumnCount = 9
        grd_Consultas.RowCount = TotAgenda
        '
        grd_Consultas.Columns(0).HeaderText = "Data"
        grd_Consultas.Columns(0).Width = 76
        grd_Consultas.Columns(1).HeaderText = "Tipo"
        grd_Consultas.Columns(1).Width = 62
        grd_Consultas.Columns(2).HeaderText = "Paciente"
        grd_Consultas.Columns(2).Width = 220
        grd_Consultas.Columns(3).HeaderText = "Telefone"
        grd_Consultas.Columns(3).Width = 140
        grd_Consultas.Columns(4).HeaderText = "Convênio/Plano"
        grd_Consultas.Columns(4).Width = 115
        grd_Consultas.Columns(5).HeaderText = "Observação"
        grd_Consultas.Columns(5).Width = 300
        ' The narrow NumPac and NumEsp columns hold the keys that the button handlers read back
        ' through Pos.
        grd_Consultas.Columns(6).HeaderText = "NumPac"
        grd_Consultas.Columns(6).Width = 30
        grd_Consultas.Columns(7).HeaderText = "NumEsp"
        grd_Consultas.Columns(7).Width = 30
        '
        For P = 1 To TotAgenda
            grd_Consultas.Item(0, P - 1).Value = Age(P, 1)
            grd_Consultas.Item(1, P - 1).Value = Age(P, 2)
            grd_Consultas.Item(2, P - 1).Value = Age(P, 3)
            grd_Consultas.Item(3, P - 1).Value = Age(P, 4)
            grd_Consultas.Item(4, P - 1).Value = Age(P, 5)
            grd_Consultas.Item(5, P - 1).Value = Age(P, 6)
            grd_Consultas.Item(6, P - 1).Value = Age(P, 7)
            grd_Consultas.Item(7, P - 1).Value = Age(P, 8)
        Next P
        '
        Select Case vag_SEXMED(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
            Case 1
                Text = "Lista de Espera do Médico ou Profissional " & Trim(GetItemStringCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
            Case 2
                Text = "Lista de Espera da Médica ou Profissional " & Trim(GetItemStringCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
            Case Else
                Text = "Lista de Espera do(a) Médico(a) ou Profissional " & Trim(GetItemStringCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
        End Select
        grd_Consultas.Visible = True
        grd_Consultas.Focus()
        '
    End Sub
    Private Sub PosicionaEspera(ByRef Num As Object)
        '
        'Posiciona a grade na espera localizada.
        '
        Dim Item As Object
        Dim P As Short
        ' Padding rows hold "0" in column 7. The loop stops at the first row whose NUMESP matches,
        ' which becomes the row the buttons act on.
        For Item = 0 To grd_Consultas.RowCount - 1
            ' The IsNumeric check means CInt only ever sees cells that can be converted.
            If IsNumeric(grd_Consultas.Item(7, Item).Value) = True Then
                If CInt(grd_Consultas.Item(7, Item).Value) = Num Then
                    P = Item
                    grd_Consultas.Item(0, P).Selected = True
                    Pos = P
                    Call AtivaControles()
                    Exit For
                End If
            End If
        Next Item
        '
    End Sub
    ''' <summary>
    ''' The Insert key, the Incluir button, a double-click and Enter on a blank row all lead here.
    ''' It needs agenda access of at least 2, and frm_CadEspera reads the doctor from vag_MEDNUM.
    ''' The grid picks up the new entry when this form is activated again.
    ''' </summary>
    Public Sub EditarIncluirCadastro()
        '
        If vag_ACEAGE < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        '
        vag_OPERAC = "inclusão"
        vag_MEDNUM = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
        '
        Call mdg_LerFormulario(frm_CadEspera, 0, vag_ACEAGE)
        '
    End Sub
    ''' <summary>
    ''' The confirmation defaults to No. The delete acts on the tbm_AgendaEspera record positioned
    ''' by LocalizaEspera, and the list is reloaded once the user confirms, whether or not the entry
    ''' was still there.
    ''' </summary>
    Public Sub EditarExcluirCadastro()
        '
        'Exclui a espera do médico ou profissional selecionado.
        '
        On Error GoTo Error_Handler
        '
        If vag_ACEAGE < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        '
        If MsgBox("Confirma exclusão da Espera ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
            If LocalizaEspera() Then
                tbm_AgendaEspera.Delete()
            End If
            Call AtualizaAgenda()
        End If
        grd_Consultas.Focus()
        '
Error_Handler_Exit:
        On Error Resume Next
        Exit Sub
        '
Error_Handler:
        Call mdg_TrataErro(Err.Number, Err.Description, Tabela)
        Resume Error_Handler_Exit
        '
    End Sub
    ''' <summary>
    ''' Passes the selected entry's NUMESP to frm_CadEspera through vag_NUMAGE, and does so only
    ''' after confirming that the entry still exists.
    ''' </summary>
    Public Sub EditarModificarCadastro()
        '
        'Modifica a espera selecionada.
        '
        If vag_ACEAGE < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        '
        If LocalizaEspera() Then
            vag_OPERAC = "alteração"
            vag_MEDNUM = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
            vag_NUMAGE = grd_Consultas.Item(7, Pos).Value
            'Abre a espera selecionada.
            Call mdg_LerFormulario(frm_CadEspera, 0, vag_ACEAGE)
        Else
            Call AtualizaAgenda()
            Exit Sub
        End If
        '
    End Sub
    ''' <summary>
    ''' Printing needs agenda print access of at least 1, a lower bar than editing, and prints for
    ''' the selected doctor.
    ''' </summary>
    Public Sub EditarImprimirCadastro()
        '
        'Imprime a espera do médico selecionado.
        '
        If vag_ACIAGL < 1 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        '
        Call mdg_ImprimirAgenda(0, 0, 0, 0, 1, 0, 0, 0, Now, GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
        '
    End Sub
    ''' <summary>
    ''' Sets up the shared search form through globals: the table, the current doctor filter, three
    ''' sort choices given as label, field and code, and three display columns. The chosen NUMESP
    ''' comes back in vag_RETPES(0).
    ''' </summary>
    Public Sub EditarLocalizarCadastro()
        '
        'Localiza espera.
        '
        ReDim vag_ORDPES(2, 3)
        ReDim vag_CAMPES(2)
        vag_TABPES = Tabela
        vag_FILPES = FiltroMed
        'Campos para ordenar
        vag_ORDPES(0, 1) = "Número da Agenda"
        vag_ORDPES(0, 2) = "NUMESP"
        vag_ORDPES(0, 3) = "CN"
        vag_ORDPES(1, 1) = "Nome do Paciente"
        vag_ORDPES(1, 2) = "NOMPAC"
        vag_ORDPES(1, 3) = "A"
        vag_ORDPES(2, 1) = "Sobrenome do Paciente"
        vag_ORDPES(2, 2) = "NOMPAC"
        vag_ORDPES(2, 3) = "S"
        'Campos para exibição da tabela para pesquisa/localização.
        vag_CAMPES(0) = "DATESP"
        vag_CAMPES(1) = "NOMPAC"
        vag_CAMPES(2) = "NUMESP"
        vag_MULPES = False
        ' -1 is the value for no choice, so closing the search form without a pick leaves the grid
        ' as it is.
        vag_RETPES(0) = -1
        Call mdg_LerFormulario(frm_Localizar, 1, 9)
        If vag_RETPES(0) >= 0 Then
            ' LocalizaRegistro leaves tbc_AgendaEspera holding only the chosen entry;
            ' PosicionaEspera then selects its row in the grid, which was filled earlier.
            LocalizaRegistro(vag_RETPES(0))
            PosicionaEspera(vag_RETPES(0))
        End If
        '
    End Sub
    '
    Public Function ProximoNumeroPaciente() As Integer
        '
        'Pega o último numero do paciente e soma 1.
        '
        With tbc_Pacientes
            ' With the NUMPAC index active, MoveLast lands on the highest patient number; an empty
            ' table starts numbering at 1.
            .Index = "NUMPAC"
            If .RecordCount > 0 Then
                .MoveLast()
                ProximoNumeroPaciente = .Fields("NUMPAC").Value + 1
            Else
                ProximoNumeroPaciente = 1
            End If
        End With
        '
    End Function
    ''' <summary>
    ''' Reopens tbc_AgendaEspera on a single entry; for Num 37 the query is "select * from
    ''' AgendaEspera where NUMESP = 37". A count of zero means the row is gone, and the user is told
    ''' that another user deleted it.
    ''' </summary>
    Public Function LocalizaRegistro(ByRef Num As Object) As Boolean
        '
        'Abre somente o registro editado, para trabalhar com ele.
        '
        SelectManLis = SelectGerLis & " where NUMESP = " & Trim(Num)
        tbc_AgendaEspera = dbg_Sistema.OpenRecordset(SelectManLis, Options:=DAO.RecordsetOptionEnum.dbReadOnly)
        If tbc_AgendaEspera.RecordCount > 0 Then
            LocalizaRegistro = True
        Else
            MsgBox("Espera excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            LocalizaRegistro = False
        End If
        '
    End Function
    ''' <summary>
    ''' Seeks tbm_AgendaEspera to the NUMESP in grid column 7 of row Pos; on a match the recordset
    ''' stays on that entry, and the caller's Edit or Delete acts on it. The index is assigned only
    ''' while NoMatch is False.
    ''' </summary>
    Public Function LocalizaEspera() As Boolean
        '
        'Localiza Espera.
        '
        With tbm_AgendaEspera
            If Not .NoMatch Then
                .Index = "NUMESP"
            End If
            .Seek("=", CInt(grd_Consultas.Item(7, Pos).Value))
            If Not .NoMatch Then
                LocalizaEspera = True
            Else
                MsgBox("Espera excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                LocalizaEspera = False
            End If
        End With
        '
    End Function
    ''' <summary>
    ''' Sets the hover help text for the combo, the grid and each button.
    ''' </summary>
    Public Sub ConfiguraToolTipText()
        '
        'ToolTips
        '
        ToolTip1.SetToolTip(cbo_MEDICO, "Escolha o Médico ou Profissional para agendar espera")
        ToolTip1.SetToolTip(grd_Consultas, "Escolha a espera para modificar ou clique em uma em braco para incluir")
        ToolTip1.SetToolTip(cmd_Incluir, "Inclui uma nova espera para o médico ou Profissional selecionado")
        ToolTip1.SetToolTip(cmd_Modificar, "Modifica os dados da espera selecionada")
        ToolTip1.SetToolTip(cmd_Excluir, "Exclui a espera selecionada")
        ToolTip1.SetToolTip(cmd_Localizar, "Localiza uma determinada espera")
        ToolTip1.SetToolTip(cmd_Cadastrar, "Cadastra o Paciente da espera selecionada")
        ToolTip1.SetToolTip(cmd_Cadastro, "Acessa o cadastro do Paciente da espera selecionada")
        ToolTip1.SetToolTip(cmd_Prontuario, "Acessa o prontuário do Paciente da espera selecionads")
        ToolTip1.SetToolTip(cmd_Agendar, "Agenda consulta")
        ToolTip1.SetToolTip(cmd_Fechar, "Fecha lista")
        '
    End Sub
    '
End Class
