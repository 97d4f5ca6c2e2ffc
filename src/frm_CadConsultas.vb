' Adds or edits one appointment in the AgendaConsultas table for the doctor held in the globals.
' On load the form takes over the pending operation from vag_OPERAC and builds a doctor filter
' that every patient and convênio query reuses. It then opens the recordsets and fills the combos,
' and either clears the fields for an "inclusão" or seeks the record numbered vag_NUMAGE and loads
' it. Saving runs the time, patient and e-mail checks, then VariaveisSalva, Update and Close, and
' clears operacao so that FormClosing does not ask again. Changing the type, convênio or patient
' name runs VerificaPrazoRetorno, which only warns.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports DAO
Friend Class frm_CadConsultas
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Table-type recordset positioned by ProcuraAgenda through Seek; VariaveisRecupera reads and
    ''' VariaveisSalva edits the current row, so in alteração the Seek must come first.
    ''' </summary>
    Private tbm_AgendaConsultas As DAO.Recordset
    ''' <summary>
    ''' Reopened by VerificaPaciente, LocalizaPaciente and ProcuraPaciente with a "top 1" query, so
    ''' it holds at most one patient row at a time.
    ''' </summary>
    Private tbc_Pacientes As DAO.Recordset
    Private tbc_Convenios As DAO.Recordset
    ''' <summary>
    ''' Base queries without a where clause; SelectManPac is rebuilt from SelectGerPac, FiltroMed
    ''' and FiltroManPac on every patient lookup.
    ''' </summary>
    Private SelectGerPac As String
    Private SelectGerCon As String
    Private SelectManPac As String
    Private SelectManCon As String
    ''' <summary>
    ''' Where-fragment limiting rows by doctor, set by AtivarFiltros; it must exist before
    ''' AbrirTabelas builds the queries.
    ''' </summary>
    Private FiltroMed As String
    Private FiltroManPac As String
    ''' <summary>
    ''' Doctor number, also used as the index into vag_SEXMED and vag_SIGMED for the window title
    ''' and messages.
    ''' </summary>
    Private Medico As Short
    ''' <summary>
    ''' Linked patient number; 0 means the appointment is not yet tied to a registered patient,
    ''' which changes how VerificaPaciente and cbo_Tipo behave.
    ''' </summary>
    Private NumPac As Integer
    ''' <summary>
    ''' Holds "inclusão" or "alteração" while an edit is pending and becomes empty after a save or a
    ''' confirmed cancel; FormClosing relies on the empty value to close without asking.
    ''' </summary>
    Public operacao As String
    Private Const Tabela As String = "CadConsultas"

    Private Sub frm_CadConsultas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mdg_CentralizaFormulario(Me, 0)
        ' The global is consumed once: copied here and cleared so a later form does not inherit
        ' it.
        operacao = vag_OPERAC
        vag_OPERAC = ""
        ' Must run before AbrirTabelas, because the queries opened there embed FiltroMed.
        AtivarFiltros()
        If AbrirTabelas() Then
            ConfiguraToolTipText()
            ' The combos are filled before VariaveisLimpa or VariaveisRecupera set SelectedIndex
            ' on them.
            OpcoesTipo()
            OpcoesModo()
            ' Runs after operacao is known, since the convênio list differs between inclusão and
            ' alteração.
            TabelaConvenios()
            If operacao = "inclusão" Then
                ' VariaveisLimpa resets Medico to 0, so the doctor number has to be assigned after
                ' it.
                VariaveisLimpa()
                Medico = vag_MEDNUM
                txt_Data.Value = vag_DATAGE.Date
                ' The time is built by joining the date with the vag_HORAGE text and parsing the
                ' result with CDate.
                txt_Hora.Value = CDate(vag_DATAGE.Date & " " & vag_HORAGE)
            Else
                ' If the Seek or the load fails, the fields keep their defaults and Medico stays
                ' 0, but the title is still set and the form is still marked as opened.
                If ProcuraAgenda(vag_NUMAGE) Then
                    If VariaveisRecupera() Then
                    End If
                End If
            End If
            ' Values 1 and 2 choose the masculine or feminine wording; any other value gets the
            ' neutral form.
            Select Case vag_SEXMED(Medico)
                Case 1
                    Me.Text = "Cadastro de consultas do Médico " & vag_SIGMED(Medico)
                Case 2
                    Me.Text = "Cadastro de consultas da Médica " & vag_SIGMED(Medico)
                Case Else
                    Me.Text = "Cadastro de consultas do(a) Médico(a) " & vag_SIGMED(Medico)
            End Select
            ' Tells the caller through vag_SITFRM whether the recordsets opened.
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
    End Sub

    Private Sub frm_CadConsultas_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Consultas")
        ' Remembers the selected convênio by id, not by position, because rebuilding the list can
        ' shift indexes; an id not found after the rebuild selects item 0.
        Dim id_con As Short
        ' Index 0 is treated throughout the form as no convênio chosen.
        If cbo_Convenios.SelectedIndex > 0 Then
            id_con = GetItemDataCbox(Me.cbo_Convenios, Me.cbo_Convenios.SelectedIndex)
        Else
            id_con = 0
        End If
        TabelaConvenios()
        cbo_Convenios.SelectedIndex = ProcuraConvenio(id_con)
        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEAGE, operacao)
    End Sub

    Private Sub frm_CadConsultas_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        mdg_ObjetosEdicaoDesabilita()
    End Sub

    Private Sub frm_CadConsultas_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim I As Short
        ' Non-empty operacao means unsaved work. MsgBox returns 2 for Cancel, 6 for Yes and 7 for
        ' No.
        If Not operacao = "" Then
            I = MsgBox("Salva Consulta ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "ATENÇÃO")
            Select Case I
                Case 2 'vbCancel
                    ' Clearing vag_JanelasFechadas signals that this window refused to close.
                    vag_JanelasFechadas = False
                    e.Cancel = True
                    Exit Sub
                Case 6 'vbYes
                    ' On success EditarSalvarCadastro clears operacao and calls Me.Close itself,
                    ' which raises this event again and takes the Else branch.
                    If EditarSalvarCadastro() Then
                    Else
                        vag_JanelasFechadas = False
                        e.Cancel = True
                        Exit Sub
                    End If
                Case 7 'vbNo
                    mdg_ObjetosEdicaoDesabilita()
            End Select
        Else
            mdg_ObjetosEdicaoDesabilita()
        End If
    End Sub
    Private Sub cbo_Tipo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_Tipo.SelectedIndexChanged
        ' Index 0 with no linked patient disables the lookup button. Every other case enables it
        ' and, with a convênio and a name present, runs the return-deadline check.
        If (cbo_Tipo.SelectedIndex = 0 And NumPac = 0) Then
            cmd_Pacientes.Enabled = False
        Else
            cmd_Pacientes.Enabled = True
            If cbo_Convenios.SelectedIndex > 0 Then
                If Trim(txt_Paciente.Text) <> "" Then
                    VerificaPrazoRetorno()
                End If
            End If
        End If

    End Sub
    Private Sub txt_Paciente_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Paciente.KeyPress
        ' Forces each typed character to upper case; a character with code 0 is marked handled.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txt_Paciente_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Paciente.Leave
        ' Same guard as the combo handlers: a type past index 0, a chosen convênio and a non-blank
        ' name before the return-deadline check runs.
        If cbo_Tipo.SelectedIndex > 0 Then
            If cbo_Convenios.SelectedIndex > 0 Then
                If Trim(txt_Paciente.Text) <> "" Then
                    VerificaPrazoRetorno()
                End If
            End If
        End If
    End Sub
    Private Sub cmd_Pacientes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Pacientes.Click
        LocalizarPaciente()
    End Sub
    Private Sub cbo_Convenios_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_Convenios.SelectedIndexChanged
        If cbo_Tipo.SelectedIndex > 0 Then
            If cbo_Convenios.SelectedIndex > 0 Then
                If Trim(txt_Paciente.Text) <> "" Then
                    VerificaPrazoRetorno()
                End If
            End If
        End If
    End Sub
    Private Sub txt_Telefone_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Telefone.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' The character is replaced by whatever code mdg_NumeroInteiro returns for it.
        eventArgs.KeyChar = Chr(mdg_NumeroInteiro(KeyAscii))
    End Sub
    Private Sub txt_Email_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Email.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Forces each typed e-mail character to lower case; a code 0 character is swallowed.
        KeyAscii = Asc(LCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
        EditarSalvarCadastro()
    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        EditarCancelarCadastro()
    End Sub

    Public Sub AtivarFiltros()
        ' acertos de filtros fixos
        Select Case vag_MEDNUM
            ' Doctor 0 sees every row. Any other doctor sees only its own rows and rows with
            ' MEDICO = 0; for vag_MEDNUM = 5 the fragment is "(MEDICO = 0 or MEDICO = 5)".
            Case 0
                FiltroMed = "MEDICO > -1 "
            Case Else
                FiltroMed = "(MEDICO = 0 or MEDICO = " & vag_MEDNUM & ")"
        End Select
    End Sub

    ''' <summary>
    ''' On an error, a True from mdg_TrataErro makes Resume retry the failing statement; otherwise
    ''' the function returns False.
    ''' </summary>
    Public Function AbrirTabelas() As Boolean

        On Error GoTo TrataErro
        '
        '   variáveis para seleção
        SelectGerPac = "select top 1 NUMPAC, NOMPAC, TE1PAC, NUMCON, EMAPAC from Pacientes"
        SelectGerCon = "select all NUMCON, SIGCON, PLACON, NOMCON, STATUS from Convenios"
        SelectManPac = SelectGerPac & " where " & FiltroMed
        ' With doctor 5 this gives "... from Convenios where (MEDICO = 0 or MEDICO = 5) order by
        ' SIGCON, PLACON".
        SelectManCon = SelectGerCon & " where " & FiltroMed & " order by SIGCON, PLACON"
        '
        '   abertura padrão das tabelas
        tbm_AgendaConsultas = dbg_Sistema.OpenRecordset("AgendaConsultas", DAO.RecordsetTypeEnum.dbOpenTable, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic)
        ' The first patient recordset is opened append-only; each later lookup replaces it with a
        ' read-only one.
        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac, , DAO.RecordsetOptionEnum.dbAppendOnly)
        tbc_Convenios = dbg_Sistema.OpenRecordset(SelectManCon, , DAO.RecordsetOptionEnum.dbReadOnly)
        AbrirTabelas = True
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        AbrirTabelas = False
    End Function

    Public Sub OpcoesTipo()

        Dim X, Y As Short
        '
        '   opções de tipo
        cbo_Tipo.Items.Clear()
        ' The combo takes entries 1 to UBound-1 of vag_TPCONC, so combo index X shows array entry
        ' X+1. With UBound 4, Y is 2 and the items come from indexes 1, 2 and 3. For the same
        ' reason TIPCON is saved as SelectedIndex + 1 and read back minus 1.
        Y = (UBound(vag_TPCONC) - 2)
        For X = 0 To Y
            cbo_Tipo.Items.Insert(X, vag_TPCONC(X + 1))
        Next
    End Sub

    Public Sub OpcoesModo()

        Dim X, Y As Short
        '
        '   opções de modo
        cbo_Modo.Items.Clear()
        ' Entries 0 to UBound-1 are used, so combo index equals array index and MODCON stores the
        ' index unchanged. With UBound 3 the items are 0, 1 and 2.
        Y = (UBound(vag_MDCONC) - 1)
        For X = 0 To Y
            cbo_Modo.Items.Insert(X, vag_MDCONC(X))
        Next
    End Sub

    Public Sub TabelaConvenios()

        Dim X, Y, Z, W As Short

        On Error GoTo TrataErro
        '
        '   varre tabela para preencher estrutura de combo order
        tbc_Convenios.Requery()
        ' MoveLast before reading RecordCount makes DAO count every row, not just those already
        ' visited; MoveFirst then rewinds before the loop.
        If Not tbc_Convenios.EOF Then tbc_Convenios.MoveLast()
        Y = tbc_Convenios.RecordCount
        cbo_Convenios.Items.Clear()
        If Y > 0 Then
            tbc_Convenios.MoveFirst()
            W = 0
            Z = Y - 1
            For X = 0 To Z
                ' New appointments list only active convênios. Editing also lists inactive ones
                ' with an " (Inativo)" suffix, so a stored convênio that has since become inactive
                ' can still be shown and selected.
                If operacao = "inclusão" Then
                    If tbc_Convenios.Fields("STATUS").Value = True Then
                        If Not IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                            ' The label is SIGCON, plus "-" and PLACON when the plan is non-blank;
                            ' a null plan gives SIGCON alone. Every item carries NUMCON as its
                            ' data.
                            cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")))
                        Else
                            cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value)))
                        End If
                        W = W + 1
                    End If
                Else
                    If tbc_Convenios.Fields("STATUS").Value = True Then
                        If Not IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                            cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")))
                        Else
                            cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value)))
                        End If
                    Else
                        cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & " (Inativo)"))
                    End If
                End If
                ' MoveNext is reached for every row, including skipped inactive ones, so the loop
                ' always runs RecordCount times.
                tbc_Convenios.MoveNext()
            Next X
        End If
        Exit Sub

TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Convênios") Then
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Linear search on item data. It returns the matching index, or 0 when the id is absent, which
    ''' falls on the first item just as a real "no convênio" choice would.
    ''' </summary>
    Public Function ProcuraConvenio(ByVal CON As Short) As Short

        Dim Item As Short
        Dim EX As Boolean
        '
        '   localiza Convenio atual para selecionar
        EX = False
        For Item = 0 To (cbo_Convenios.Items.Count - 1)
            If GetItemDataCbox(cbo_Convenios, Item) = CON Then
                EX = True
                Exit For
            End If
        Next
        '
        '   retorna item do Convenio achado
        ProcuraConvenio = IIf(EX = True, Item, 0)
    End Function

    Public Function ProcuraAgenda(ByRef Num As Integer) As Boolean

        ' Seek needs the NUMAGE index set first and leaves the table positioned on the match,
        ' which VariaveisRecupera then reads.
        tbm_AgendaConsultas.Index = "NUMAGE"
        tbm_AgendaConsultas.Seek("=", Num)
        If Not tbm_AgendaConsultas.NoMatch Then
            ProcuraAgenda = True
            Exit Function
        Else
            ProcuraAgenda = False
            ' A missing number is reported as deleted by another user.
            MsgBox("Consulta excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function
    Public Sub VariaveisLimpa()
        Medico = 0
        NumPac = 0
        ' Index 0 on the combos assumes OpcoesTipo and OpcoesModo have already filled them.
        cbo_Tipo.SelectedIndex = 0
        cbo_Modo.SelectedIndex = 0
        txt_Paciente.Text = ""
        txt_Telefone.Text = ""
        cbo_Convenios.SelectedIndex = ProcuraConvenio(0)
        txt_Email.Text = ""
        txt_observacao.Text = ""
    End Sub
    Public Function VariaveisRecupera() As Boolean

        On Error GoTo TrataErro
        '
        '   retiras as variáveis do registro
        Medico = tbm_AgendaConsultas.Fields("MEDICO").Value
        NumPac = tbm_AgendaConsultas.Fields("NUMPAC").Value
        txt_Data.Value = CDate(tbm_AgendaConsultas.Fields("DATCON").Value)
        ' HORCON holds minutes since midnight. 570 gives XX = 9 and YY = 30, so the time is "9:30"
        ' on the appointment date.
        Dim XX As Short = CShort(Int(tbm_AgendaConsultas.Fields("HORCON").Value / 60))
        Dim YY As Short = tbm_AgendaConsultas.Fields("HORCON").Value - (XX * 60)
        txt_Hora.Value = CDate(txt_Data.Value & " " & XX & ":" & YY)
        ' Inverse of the +1 applied by VariaveisSalva; TIPCON 1 selects combo index 0.
        cbo_Tipo.SelectedIndex = tbm_AgendaConsultas.Fields("TIPCON").Value - 1
        If Not IsDBNull(tbm_AgendaConsultas.Fields("MODCON").Value) Then
            cbo_Modo.SelectedIndex = tbm_AgendaConsultas.Fields("MODCON").Value
        Else
            cbo_Modo.SelectedIndex = 0
        End If
        ' A linked patient found in the registry shows the registry name; otherwise the name
        ' stored in the appointment is used. ProcuraPaciente shows its own message when the
        ' patient is not found.
        If NumPac <> 0 Then
            If ProcuraPaciente(NumPac) Then
                txt_Paciente.Text = Trim(tbc_Pacientes.Fields("NOMPAC").Value)
            Else
                txt_Paciente.Text = Trim(tbm_AgendaConsultas.Fields("NOMPAC").Value)
            End If
        Else
            txt_Paciente.Text = Trim(tbm_AgendaConsultas.Fields("NOMPAC").Value)
        End If
        txt_Telefone.Text = tbm_AgendaConsultas.Fields("TELPAC").Value
        ' A convênio missing from the list selects item 0.
        cbo_Convenios.SelectedIndex = ProcuraConvenio(tbm_AgendaConsultas.Fields("CONNUM").Value)
        If Not IsDBNull(tbm_AgendaConsultas.Fields("EMAPAC").Value) Then
            txt_Email.Text = Trim(tbm_AgendaConsultas.Fields("EMAPAC").Value)
        Else
            txt_Email.Text = ""
        End If
        If Not IsDBNull(tbm_AgendaConsultas.Fields("OBSCON").Value) Then
            txt_observacao.Text = Trim(tbm_AgendaConsultas.Fields("OBSCON").Value)
        Else
            txt_observacao.Text = ""
        End If
        VariaveisRecupera = True
        Exit Function
        '
        '   trata erros
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        VariaveisRecupera = False
        MsgBox("Consulta não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function


    ''' <summary>
    ''' Leaves the row in the AddNew or Edit buffer without saving; the caller must follow with
    ''' Update or CancelUpdate.
    ''' </summary>
    Public Function VariaveisSalva() As Boolean

        On Error GoTo TrataErro
        '
        '   modifica variáveis no registro
        Select Case operacao
            Case "inclusão"
                '
                tbm_AgendaConsultas.AddNew()
                '
            Case "alteração"
                '
                tbm_AgendaConsultas.Edit()
                '
        End Select
        '
        '   passar no registro os dados gerais
        tbm_AgendaConsultas.Fields("MEDICO").Value = Medico
        tbm_AgendaConsultas.Fields("DATCON").Value = txt_Data.Value
        ' Stores the time as minutes since midnight: 9:30 becomes 9 * 60 + 30 = 570.
        tbm_AgendaConsultas.Fields("HORCON").Value = CShort(txt_Hora.Value.Hour * 60) + txt_Hora.Value.Minute
        tbm_AgendaConsultas.Fields("TIPCON").Value = cbo_Tipo.SelectedIndex + 1
        tbm_AgendaConsultas.Fields("MODCON").Value = cbo_Modo.SelectedIndex
        tbm_AgendaConsultas.Fields("NUMPAC").Value = NumPac
        tbm_AgendaConsultas.Fields("NOMPAC").Value = txt_Paciente.Text
        tbm_AgendaConsultas.Fields("TELPAC").Value = txt_Telefone.Text
        ' Stores the NUMCON carried by the selected item.
        tbm_AgendaConsultas.Fields("CONNUM").Value = GetItemDataCbox(cbo_Convenios, cbo_Convenios.SelectedIndex)
        tbm_AgendaConsultas.Fields("EMAPAC").Value = txt_Email.Text
        tbm_AgendaConsultas.Fields("OBSCON").Value = txt_observacao.Text
        VariaveisSalva = True
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        VariaveisSalva = False
        MsgBox("Consulta não foi salva.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function
    Public Function VerificaHorario(ByRef Hor As String) As Boolean

        ' Receives txt_Hora.Value, a Date turned into text under Option Strict Off, and accepts
        ' whatever IsDate can parse.
        If IsDate(Hor) Then
            VerificaHorario = True
        Else
            MsgBox("Horário inválido, digite no formato HH:MM !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaHorario = False
        End If
    End Function
    Public Function VerificaPaciente(ByRef NOM As String) As Boolean

        ' Index 0 with no linked patient is the new-patient path: the name must be at least three
        ' characters and must not already exist among this doctor's patients. "AB" is rejected at
        ' once.
        If cbo_Tipo.SelectedIndex = 0 And NumPac = 0 Then
            ' acertos filtro paciente para anti error 760
            If Len(Trim(NOM)) < 3 Then
                MsgBox("Nome paciente inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                VerificaPaciente = False
                Exit Function
            End If
            ' Single quotes are doubled so the name stays one SQL literal: O'NEIL becomes O''NEIL.
            FiltroManPac = " and trim(NOMPAC) = '" & Replace(Trim(NOM), "'", "''") & "'"
            SelectManPac = SelectGerPac & " where " & FiltroMed & FiltroManPac
            tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac, , DAO.RecordsetOptionEnum.dbReadOnly)
            '
            '   verifica se já tem paciente registrado ou não
            If tbc_Pacientes.RecordCount > 0 Then
                ' An existing match blocks the save; the user must switch the type so the patient
                ' is handled as a registered one.
                MsgBox("Paciente já cadastrado !" & vbCr & "Configure o tipo de consulta" & vbCr & "para Nova ou Retorno.", MsgBoxStyle.Exclamation, "ATENÇÃO")
                VerificaPaciente = False
            Else
                VerificaPaciente = True
            End If
        Else
            FiltroManPac = " and NOMPAC = '" & Replace(Trim(NOM), "'", "''") & "'"
            ' The registered-patient path adds the vag_FilPacExcObtCan fragment to the doctor
            ' filter before matching the name exactly.
            SelectManPac = SelectGerPac & " where " & FiltroMed & vag_FilPacExcObtCan & FiltroManPac
            tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac, , DAO.RecordsetOptionEnum.dbReadOnly)
            '
            '   verifica se já tem paciente registrado ou não
            If tbc_Pacientes.RecordCount > 0 Then
                VerificaPaciente = True
                ' Only an unlinked appointment takes over the found patient's number, name, phone,
                ' convênio and e-mail; an already linked one keeps its values.
                If NumPac = 0 Then
                    NumPac = tbc_Pacientes.Fields("NUMPAC").Value
                    txt_Paciente.Text = tbc_Pacientes.Fields("NOMPAC").Value
                    txt_Telefone.Text = IIf(IsDBNull(tbc_Pacientes.Fields("TE1PAC").Value), "", tbc_Pacientes.Fields("TE1PAC").Value)
                    cbo_Convenios.SelectedIndex = ProcuraConvenio(tbc_Pacientes.Fields("NUMCON").Value)
                    txt_Email.Text = IIf(IsDBNull(tbc_Pacientes.Fields("EMAPAC").Value), "", tbc_Pacientes.Fields("EMAPAC").Value)
                End If
            Else
                ' When the filtered query finds nothing, mdg_LocalizaBDNome decides the message. A
                ' zero count means the name is unknown. Otherwise the patient is reported as
                ' excluded, deceased or cancelled, which blocks a new appointment but still lets
                ' an existing one be saved.
                If mdg_LocalizaBDNome("Pacientes", NOM).RecordCount = 0 Then
                    MsgBox("Paciente inexistente !" & vbCr & "Digite parcialmente o nome paciente e clique" & vbCr & "na Lupa ao lado para localizá-lo ou configure o" & vbCr & "tipo de consulta para 1a Vez.", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    VerificaPaciente = False
                Else
                    If operacao = "inclusão" Then
                        MsgBox("Paciente excluído, óbito ou cancelado !" & vbCr & "Marcação de consulta bloqueada para este paciente," & vbCr & "escolha outro paciente ou modifique o cadastro deste" & vbCr & "paciente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        VerificaPaciente = False
                    Else
                        MsgBox("Paciente excluído, óbito ou cancelado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        VerificaPaciente = True
                    End If
                End If
            End If
        End If
    End Function

    Public Function VerificaPrazoRetorno() As Boolean
        '
        '   atualiza cursor
        Cursor.Current = Cursors.WaitCursor
        '
        '   verifica dados anteriores para localizar paciente em botão
        Dim Prz As Short
        ' Data ends at the OLE Automation zero date when no attendance is found; Hor stays 0
        ' unless TUCPAC is read.
        Dim Data As Date
        Dim Med As Short
        Dim Hor As Short
        Dim MSG, TIP As String
        '
        Dim tbc_Convenios As DAO.Recordset
        '
        '   verifica dados anteriores para localizar paciente em botão
        tbc_Convenios = mdg_LocalizaBDNumero("CONVENIOS", GetItemDataCbox(cbo_Convenios, cbo_Convenios.SelectedIndex))
        If Not tbc_Convenios.RecordCount = 0 Then
            ' RETCON is the return period in days; a null value or a missing convênio gives 0.
            Prz = IIf(IsDBNull(tbc_Convenios.Fields("RETCON").Value), 0, tbc_Convenios.Fields("RETCON").Value)
        Else
            Prz = 0
        End If
        '
        '   localiza paciente, verifica retorno pelo prontuário
        With mdg_LocalizaBDNome("PACIENTES", txt_Paciente.Text)
            If Not .RecordCount = 0 Then
                If .Fields("MUCPAC").Value <> 0 Then
                    If Not IsDBNull(.Fields("DUCPAC").Value) Then
                        Data = .Fields("DUCPAC").Value
                        Med = .Fields("MUCPAC").Value
                        Hor = .Fields("TUCPAC").Value
                    Else
                        Data = Date.FromOADate(0)
                        MSG = "Não há atendimento registrado no prontuário."
                    End If
                Else
                    Data = Date.FromOADate(0)
                    MSG = "Não há atendimento registrado no prontuário."
                End If
            Else
                Data = Date.FromOADate(0)
                MSG = "Não há atendimento registrado no prontuário."
            End If
        End With
        '
        '   atualiza cursor
        Cursor.Current = Cursors.Default
        '
        '   verifica prazo de retorno
        Dim Volta As Date = Date.FromOADate(Data.ToOADate() + Prz)
        If Data > Date.FromOADate(0) Then
            ' When TUCPAC equals 3 the message shows the type instead of the deadline lines.
            If Not Hor = 3 Then
                MSG = "Último atendimento registrado no prontuário: " & Data
                MSG = MSG & vbCr & "Prazo Máxima de Retorno: " & Prz & " dias"
                MSG = MSG & vbCr & "Data Máxima de Retorno: " & Volta
                MSG = MSG & vbCr & "Médico último atendimento: " & vag_SIGMED(Med)
            Else
                MSG = "Último atendimento registrado no prontuário: " & Data
                MSG = MSG & vbCr & "Tipo de Consulta: Retorno: "
                MSG = MSG & vbCr & "Médico último atendimento: " & vag_SIGMED(Med)
            End If
        Else
            MSG = "Não há atendimento registrado no prontuário."
        End If
        '
        '   compara com data atual
        If txt_Data.Value <= Volta And txt_Data.Value > Data Then
            If Not cbo_Tipo.SelectedIndex = 2 Then
                If Not Hor = 3 Then
                    MsgBox("Nesta data a consulta deve ser de retorno !" & vbCr & vbCr & MSG & vbCr & vbCr & "Modifique o tipo e/ou a data da consulta.", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If
            Else
                If Hor = 3 Then
                    MsgBox("Nesta data a consulta não deve ser de retorno !" & vbCr & vbCr & MSG & vbCr & vbCr & "Modifique o tipo e/ou a data da consulta.", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If
            End If
        Else
            ' With no attendance, Data is the zero date, so any later appointment date typed as
            ' index 2 gets this warning.
            If cbo_Tipo.SelectedIndex = 2 And txt_Data.Value > Data Then
                MsgBox("Nesta data a consulta não deve ser de retorno !" & vbCr & vbCr & MSG & vbCr & vbCr & "Modifique o tipo e/ou a data da consulta.", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End If
    End Function
    Public Function EditarSalvarCadastro() As Boolean
        '
        On Error GoTo TrataErro
        '
        EditarSalvarCadastro = False
        '
        '   atualiza cursor
        Cursor.Current = Cursors.WaitCursor
        '
        '   verifica horário da consulta
        If VerificaHorario(txt_Hora.Value) = False Then
            txt_Hora.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        '
        '   verifica nome, tipo e modalidade da consulta para paciente
        If VerificaPaciente(txt_Paciente.Text) = False Then
            txt_Paciente.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        '
        '   verifica o e-mail do paciente
        If Not Trim(txt_Email.Text) = "" Then
            If Not mdg_ValidEMail(txt_Email.Text) Then
                txt_Email.Focus()
                Cursor.Current = Cursors.Default
                Exit Function
            End If
        End If
        '   ####################################
        '   grava definitivo no sistema
        If VariaveisSalva() Then
            tbm_AgendaConsultas.Update()
            EditarSalvarCadastro = True
        Else
            tbm_AgendaConsultas.CancelUpdate()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        '
        operacao = ""
        Cursor.Current = Cursors.Default
        Me.Close()
        Exit Function
        '   ####################################
        '   trata erros
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        ' On an error not retried, any pending edit is discarded and the form stays open.
        If tbm_AgendaConsultas.EditMode <> DAO.EditModeEnum.dbEditNone Then
            tbm_AgendaConsultas.CancelUpdate()
        End If
        EditarSalvarCadastro = False
        Cursor.Current = Cursors.Default
        Exit Function
    End Function

    Public Sub EditarCancelarCadastro()
        '
        If Not operacao = "" Then
            '
            '   cancela a inclusão/edição do registro
            If MsgBox("Abandona " & operacao & " do cadastro da Consulta ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                operacao = ""
                Me.Close()
            Else
                txt_Data.Focus()
            End If
        Else
        End If

    End Sub

    Public Sub LocalizarPaciente()
        '
        ' busca códigos dos pacientes
        ReDim vag_ORDPES(2, 3)
        ReDim vag_CAMPES(2)
        '
        vag_TABPES = "Pacientes"
        vag_FILPES = FiltroMed
        vag_TXTPES = Trim(txt_Paciente.Text)
        vag_ORDPES(0, 1) = "Código do Paciente"
        vag_ORDPES(0, 2) = "NUMPAC"
        vag_ORDPES(0, 3) = "CN"
        vag_ORDPES(1, 1) = "Nome do Paciente"
        vag_ORDPES(1, 2) = "NOMPAC"
        vag_ORDPES(1, 3) = "A"
        vag_ORDPES(2, 1) = "Sobrenome do Paciente"
        vag_ORDPES(2, 2) = "NOMPAC"
        vag_ORDPES(2, 3) = "S"
        vag_CAMPES(0) = "NUMPAC"
        vag_CAMPES(1) = "NOMPAC"
        vag_CAMPES(2) = "DTNPAC"
        vag_MULPES = False
        ' Preset to -1 so a negative value after the dialog means nothing was chosen.
        vag_RETPES(0) = -1
        mdg_LerFormulario(frm_Localizar, 1, 9)
        '
        If vag_RETPES(0) < 0 Then Exit Sub
        LocalizaPaciente(vag_RETPES(0))
    End Sub
    ''' <summary>
    ''' Reloads the patient by number under the doctor filter and fills the form from it. If the row
    ''' is gone, the link is cleared and the user is told the patient was deleted.
    ''' </summary>
    Public Sub LocalizaPaciente(ByRef Num)

        FiltroManPac = " and NUMPAC = " & Trim(Num)
        SelectManPac = SelectGerPac & " where " & FiltroMed & FiltroManPac
        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac, , DAO.RecordsetOptionEnum.dbReadOnly)
        If tbc_Pacientes.RecordCount > 0 Then
            NumPac = tbc_Pacientes.Fields("NUMPAC").Value
            txt_Paciente.Text = tbc_Pacientes.Fields("NOMPAC").Value
            txt_Telefone.Text = IIf(IsDBNull(tbc_Pacientes.Fields("TE1PAC").Value), "", tbc_Pacientes.Fields("TE1PAC").Value)
            cbo_Convenios.SelectedIndex = ProcuraConvenio(tbc_Pacientes.Fields("NUMCON").Value)
            txt_Email.Text = IIf(IsDBNull(tbc_Pacientes.Fields("EMAPAC").Value), "", tbc_Pacientes.Fields("EMAPAC").Value)
        Else
            NumPac = 0
            MsgBox("Paciente excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    ''' <summary>
    ''' Same query as LocalizaPaciente without filling the form; it leaves tbc_Pacientes on the
    ''' found row, which VariaveisRecupera then reads.
    ''' </summary>
    Public Function ProcuraPaciente(ByRef Num) As Boolean

        FiltroManPac = " and NUMPAC = " & Trim(Num)
        SelectManPac = SelectGerPac & " where " & FiltroMed & FiltroManPac
        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac, , DAO.RecordsetOptionEnum.dbReadOnly)
        If tbc_Pacientes.RecordCount > 0 Then
            ProcuraPaciente = True
        Else
            ProcuraPaciente = False
            MsgBox("Paciente excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function

    ''' <summary>
    ''' The tooltip texts describe the expected input for each field and button.
    ''' </summary>
    Public Sub ConfiguraToolTipText()
        '
        ToolTip1.SetToolTip(cmd_Pacientes, "Localiza Paciente cadastrado, para agilizar consulta digite parte do nome ao lado")
        ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(txt_Data, "Digite a data da consulta (dia/mês/ano)")
        ToolTip1.SetToolTip(txt_Hora, "Digite a hora da consulta (hora:minuto)")
        ToolTip1.SetToolTip(cbo_Tipo, "Escolha o tipo de consulta")
        ToolTip1.SetToolTip(cbo_Modo, "Escolha o modo da consulta")
        ToolTip1.SetToolTip(txt_Paciente, "Digite o nome do Paciente")
        ToolTip1.SetToolTip(txt_Telefone, "Digite o DDD + telefone do Paciente (só números)(opcional)")
        ToolTip1.SetToolTip(cbo_Convenios, "Escolha o convênio/plano do Paciente")
        ToolTip1.SetToolTip(txt_Email, "Digite o e-mail do Paciente (opcional)")
        ToolTip1.SetToolTip(txt_observacao, "Digite observação ou anotação da consulta (opcional)")
    End Sub

End Class
