''' <summary>
''' Edits one waiting-list row in the AgendaEspera table for one doctor, either as a new row or as
''' an existing row found by number. Load copies the operation and doctor number from globals,
''' builds the doctor filter, opens the recordsets and fills the two combos. It then starts AddNew,
''' or seeks the row and starts Edit, and that pending buffer stays open while the form is shown.
''' The patient comes from a typed name that is checked on save, or from the lookup form, whose
''' chosen number is reloaded by LocalizaPaciente. Saving runs VerificaPaciente, then
''' VariaveisSalva, then Update; saving or abandoning clears operacao, so FormClosing no longer asks
''' to save.
''' </summary>
Friend Class frm_CadEspera
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Table-type recordset opened with optimistic locking; it holds the AddNew or Edit buffer from
    ''' Load until EditarSalvarCadastro calls Update or CancelUpdate.
    ''' </summary>
    Private tbm_AgendaEspera As DAO.Recordset
    ''' <summary>
    ''' Reassigned by every patient query, so its current row is whatever the last query found; the
    ''' queries use "top 1", so at most one row is returned.
    ''' </summary>
    Private tbc_Pacientes As DAO.Recordset
    ''' <summary>
    ''' Read-only and filtered by FiltroMed; TabelaConvenios requeries it each time it rebuilds the
    ''' combo.
    ''' </summary>
    Private tbc_Convenios As DAO.Recordset
    ''' <summary>
    ''' Base selects with no where clause; the SelectMan strings are rebuilt for each query by
    ''' appending FiltroMed and, for patients, FiltroManPac.
    ''' </summary>
    Private SelectGerPac As String 'Todos
    Private SelectGerCon As String 'Todos
    Private SelectManPac As String 'Médico
    Private SelectManCon As String 'Médico
    ''' <summary>
    ''' Where-fragment built by AtivarFiltros from NumMed; it is shared by the patient and Convenios
    ''' queries and handed to the lookup form.
    ''' </summary>
    Private FiltroMed As String 'Médico
    Private FiltroManPac As String 'Médico
    Private NumMed As Short
    ''' <summary>
    ''' Zero means the entry is not linked to a patient row; cbo_Tipo and VerificaPaciente use it to
    ''' pick which check applies.
    ''' </summary>
    Private NumPac As Integer
    ''' <summary>
    ''' "inclusão" for a new row, another non-empty value for an edit, and "" once the row is saved
    ''' or abandoned.
    ''' </summary>
    Public operacao As String 'Operação: inclusão ou alteração
    Const Tabela As String = "CadEsperas" 'Nome da tabela
	
	Private Sub frm_CadEspera_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		mdg_CentralizaFormulario(Me, 0)
        '
        'Inicaliza variáveis internas
        '
        operacao = vag_OPERAC
        vag_OPERAC = ""
        NumMed = vag_MEDNUM
        '
        'Ativa Filtro
        '
        AtivarFiltros()
		'
		'Prepara tabelas
		'
		If AbrirTabelas = True Then
			'
			'Prepara tabelas conec/mant para alterações e totais
			'
			ConfiguraToolTipText
			
			OpcoesTipo()
			
			' Runs after operacao is set, since the list differs: new rows list only active
			' Convenios.
			TabelaConvenios()

			If operacao = "inclusão" Then
				'
				'Prepara inclusões e alterações
				'
				VariaveisLimpa()
				NumMed = vag_MEDNUM
				
				' The new row exists only in the buffer until EditarSalvarCadastro updates it.
				tbm_AgendaEspera.AddNew()
				
			Else
				
				' Edit is started only when the seek finds the row and every field loads without
				' error.
				If ProcuraAgenda(vag_NUMAGE) = True Then
                    If VariaveisRecupera() Then
                        tbm_AgendaEspera.Edit()
                    End If
                End If
			End If
			
			' A value of 1 or 2 picks one of the two gendered titles; any other value gets the
			' neutral one.
			Select Case vag_SEXMED(NumMed)
				
				Case 1
                    Me.Text = "Cadastro de espera do Médico " & vag_SIGMED(NumMed)
				Case 2
                    Me.Text = "Cadastro de espera da Médica " & vag_SIGMED(NumMed)
				Case Else
                    Me.Text = "Cadastro de espera do(a) Médico(a) " & vag_SIGMED(NumMed)
			End Select
			
			' Tells the caller whether the recordsets opened.
			vag_SITFRM = True
			
		Else
			vag_SITFRM = False
		End If
		
	End Sub
	
	Private Sub frm_CadEspera_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		'help
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Espera")
		
		Dim CON As Short
		
		' The selection is saved by item data before the rebuild, because Items.Clear drops it.
		' ProcuraConvenio then restores it by number: if number 7 was at index 3 and is now at
		' index 2, index 2 is selected.
		CON = GetItemDataCbox(cbo_Convenios, cbo_Convenios.SelectedIndex)
		'
		'Recarrega lista de Convenios
		'
		TabelaConvenios
		
		cbo_Convenios.SelectedIndex = ProcuraConvenio(CON)
		
		' Edit objects are enabled on activation and disabled again on Deactivate.
		mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEAGE, operacao)
		
	End Sub
	
	Private Sub frm_CadEspera_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		
		mdg_ObjetosEdicaoDesabilita()
		
	End Sub
	
	Private Sub frm_CadEspera_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
		' An empty operacao means nothing is pending, so the form closes without asking.
		Select Case operacao
			
			Case ""
				mdg_ObjetosEdicaoDesabilita()
				
			Case Else
                ' Cancel keeps the form open and sets vag_JanelasFechadas to False, so a caller
                ' closing several windows sees that this one refused. A failed save does the same,
                ' so the user can correct the entry.
                Select Case MsgBox("Salva Espera ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "ATENÇÃO")
                    Case MsgBoxResult.Cancel
                        vag_JanelasFechadas = False 'Tentativa de fechamento outro form foi cencelada
                        eventArgs.Cancel = True

                    Case MsgBoxResult.Yes
                        If EditarSalvarCadastro = True Then
                        Else
                            vag_JanelasFechadas = False 'Apresentou algum erro na edição/inclusão cancela fechamento
                            eventArgs.Cancel = True
                        End If

                    Case MsgBoxResult.No
                        mdg_ObjetosEdicaoDesabilita()
                End Select

        End Select
		
	End Sub

    Private Sub cbo_Tipo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_Tipo.SelectedIndexChanged

        ' The lookup button is off only when type index 0 is chosen and no patient is linked;
        ' every other combination enables it.
        If cbo_Tipo.SelectedIndex = 0 And NumPac = 0 Then
            cmd_Pacientes.Enabled = False
        Else
            cmd_Pacientes.Enabled = True
        End If

    End Sub
    Private Sub txt_Paciente_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Paciente.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Upper-cases each typed character, e.g. "a" (97) becomes "A" (65); a null character is
        ' marked handled.
        KeyAscii = Asc(UCase(Chr(KeyAscii)))

        eventArgs.KeyChar = Chr(KeyAscii)

        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub
    Private Sub cmd_Pacientes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Pacientes.Click

        LocalizarPaciente()

    End Sub

    Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click

        '
        'Salva registro
        '
        EditarSalvarCadastro()

    End Sub
    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click


        EditarCancelarCadastro()

    End Sub
    Sub AtivarFiltros()

        ' With NumMed 0 every row passes. Otherwise, e.g. for NumMed 5, the filter is "(MEDICO = 0
        ' or MEDICO = 5)", so rows shared under MEDICO 0 are included.
        If NumMed = 0 Then
            FiltroMed = "MEDICO > -1 "
        Else
            FiltroMed = "(MEDICO = 0 or MEDICO = " & NumMed & ")"
        End If

    End Sub
    Function AbrirTabelas() As Boolean

        On Error GoTo L0 'Rotina de tratamento de erro

        ' "top 1" makes each patient query return zero or one row, so RecordCount > 0 is used as
        ' an existence test.
        SelectGerPac = "select top 1 NUMPAC, NOMPAC, TE1PAC, NUMCON from Pacientes"
        SelectGerCon = "select all NUMCON, SIGCON, PLACON, NOMCON, STATUS from Convenios"

        SelectManPac = SelectGerPac & " where " & FiltroMed
        SelectManCon = SelectGerCon & " where " & FiltroMed & " order by SIGCON, PLACON"

        ' Opened as a table-type recordset so that ProcuraAgenda can set Index and call Seek.
        tbm_AgendaEspera = dbg_Sistema.OpenRecordset("AgendaEspera", DAO.RecordsetTypeEnum.dbOpenTable, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic)

        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac, , DAO.RecordsetOptionEnum.dbReadOnly)

        tbc_Convenios = dbg_Sistema.OpenRecordset(SelectManCon, , DAO.RecordsetOptionEnum.dbReadOnly)

        Return True

L0:
        ' When mdg_TrataErro returns True, Resume retries the failing statement; otherwise the
        ' function returns False and Load sets vag_SITFRM to False.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) = True Then
            Resume
        End If

        Return False

    End Function
    Sub OpcoesTipo()

        Dim Index As Short 'Variável de loop

        '
        'Limpa combo tipos de consulta
        '
        cbo_Tipo.Items.Clear()

        '
        'Adiciona os tipos ao Combo
        '
        For Index = 0 To UBound(vag_TPCONC) - 2
            cbo_Tipo.Items.Insert(Index, vag_TPCONC(Index + 1))
        Next Index

    End Sub
    Sub TabelaConvenios()

        On Error GoTo L0 'Rotina de tratamento de erro

        Dim NumTab As Short 'Total de Tabs
        Dim NumFil As Short 'Variável de loop
        Dim NumReg As Short 'Variável de loop

        tbc_Convenios.Requery()

        ' DAO counts a dynaset's rows only as they are visited, so MoveLast is needed for
        ' RecordCount to give the full total before MoveFirst rewinds.
        If Not tbc_Convenios.EOF Then tbc_Convenios.MoveLast()
        NumReg = tbc_Convenios.RecordCount

        '
        'Limpa combo convênios
        '
        cbo_Convenios.Items.Clear()

        If NumReg > 0 Then

            tbc_Convenios.MoveFirst()

            NumFil = 0

            For NumTab = 0 To NumReg - 1
                '
                'Escolhe inclusões apenas convênios com status ativo SIM
                '
                If operacao = "inclusão" Then

                    If tbc_Convenios.Fields("STATUS").Value = True Then
                        '
                        'Escolhe inclusão
                        '
                        If IsDBNull(tbc_Convenios.Fields("PLACON").Value) = False Then
                            ' The label is SIGCON, followed by "-" and PLACON when PLACON is
                            ' neither null nor blank; SIGCON "ABC" with PLACON "X" gives "ABC-X".
                            cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")))
                        Else
                            cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value)))
                        End If
                        NumFil = NumFil + 1
                    End If
                    '
                    'Escolhe alteração: adiciona convênios com status ativo SIM ou NÂO
                    '
                Else
                    If tbc_Convenios.Fields("STATUS").Value = True Then
                        If IsDBNull(tbc_Convenios.Fields("PLACON").Value) = False Then
                            cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")))
                        Else
                            cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value)))
                        End If

                    Else
                        cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & " (Inativo)"))
                    End If
                End If

                tbc_Convenios.MoveNext()

            Next NumTab

        End If

        Exit Sub

L0:
        If mdg_TrataErro(Err.Number, Err.Description, "Convênios") = True Then
            Resume
        End If

    End Sub
    Function ProcuraConvenio(ByVal CON As Short) As Short

        Dim Index As Short 'Variável de loop
        Dim Achou As Boolean

        Achou = False
        ' Linear scan by item data. It returns the index of the first match; if there is no match
        ' or the list is empty, the loop ends without setting Achou, and 0 is returned.
        For Index = 0 To cbo_Convenios.Items.Count - 1
            If GetItemDataCbox(cbo_Convenios, Index) = CON Then
                Achou = True
                Exit For
            End If
        Next Index

        ProcuraConvenio = IIf(Achou, Index, 0)

    End Function
    Function ProcuraAgenda(ByRef Num As Integer) As Boolean

        ' Seek works only on a table-type recordset with an active index; on a match the current
        ' record is the entry that VariaveisRecupera then reads.
        tbm_AgendaEspera.Index = "NUMESP"
        tbm_AgendaEspera.Seek("=", Num)

        If Not tbm_AgendaEspera.NoMatch Then
            ProcuraAgenda = True
        Else
            ProcuraAgenda = False
            MsgBox("Espera excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Function
    Sub VariaveisLimpa()

        NumMed = vag_MEDNUM
        NumPac = 0

        ' Defaults for a new row: today's date, the first type, no linked patient, and the first
        ' Convenio.
        txt_Data.Value = Today
        cbo_Tipo.SelectedIndex = 0
        txt_Paciente.Text = ""
        txt_Telefone.Text = ""
        cbo_Convenios.SelectedIndex = 0
        txt_Observacao.Text = ""

    End Sub
    Function VariaveisRecupera() As Boolean

        On Error GoTo L0 'Rotina de tratamento de erro

        NumMed = tbm_AgendaEspera.Fields("MEDICO").Value
        NumPac = tbm_AgendaEspera.Fields("NUMPAC").Value

        txt_Data.Value = tbm_AgendaEspera.Fields("DATESP").Value
        ' TIPCON is stored 1-based and the combo is 0-based, so TIPCON 3 selects index 2.
        cbo_Tipo.SelectedIndex = tbm_AgendaEspera.Fields("TIPCON").Value - 1

        ' The current patient name is preferred while the linked patient is still found; otherwise
        ' the name stored in the entry is used, and ProcuraPaciente has already warned the user.
        If NumPac <> 0 Then
            If ProcuraPaciente(NumPac) = True Then
                'Paciente apareceu na tabela centralizada
                txt_Paciente.Text = Trim(tbc_Pacientes.Fields("NOMPAC").Value)
            Else
                txt_Paciente.Text = Trim(tbm_AgendaEspera.Fields("NOMPAC").Value)
            End If
        Else
            txt_Paciente.Text = Trim(tbm_AgendaEspera.Fields("NOMPAC").Value)
        End If

        txt_Telefone.Text = tbm_AgendaEspera.Fields("TELPAC").Value 'Usar número fornecido na inclusão
        cbo_Convenios.SelectedIndex = ProcuraConvenio(tbm_AgendaEspera.Fields("CONNUM").Value)
        txt_Observacao.Text = tbm_AgendaEspera.Fields("OBSESP").Value

        Return True

L0:
        ' On failure the user is told and False is returned, so Load does not call Edit.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) = True Then
            Resume
        End If

        MsgBox("Espera não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Return False

    End Function
    Function VariaveisSalva() As Boolean

        On Error GoTo L0 'Rotina de tratamento de erro

        ' Writes only into the pending buffer; nothing reaches the table until Update runs in
        ' EditarSalvarCadastro.
        tbm_AgendaEspera.Fields("MEDICO").Value = NumMed
        tbm_AgendaEspera.Fields("DATESP").Value = txt_Data.Value
        tbm_AgendaEspera.Fields("TIPCON").Value = cbo_Tipo.SelectedIndex + 1

        tbm_AgendaEspera.Fields("NUMPAC").Value = NumPac
        tbm_AgendaEspera.Fields("NOMPAC").Value = txt_Paciente.Text
        tbm_AgendaEspera.Fields("TELPAC").Value = txt_Telefone.Text
        tbm_AgendaEspera.Fields("CONNUM").Value = GetItemDataCbox(cbo_Convenios, cbo_Convenios.SelectedIndex)

        tbm_AgendaEspera.Fields("OBSESP").Value = txt_Observacao.Text

        Return True

L0:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) = True Then
            Resume
        End If

        MsgBox("Espera não foi salva.", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Return False

    End Function
    Function VerificaPaciente(ByRef NOM As String) As Boolean

        ' Type index 0 with no linked patient accepts a free-text name. It must have at least 3
        ' non-blank characters, e.g. "Al" is refused. It must also not match an existing patient
        ' under FiltroMed; if it does, the user must pick a type.
        If cbo_Tipo.SelectedIndex = 0 And NumPac = 0 Then
            '
            'Nova inclusão ou paciente que não existe mais
            '
            'Verifica se está digitando um nome verdadeiro, não clicando enter por descuido
            '
            If Len(Trim(NOM)) < 3 Then
                MsgBox("Nome paciente inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Return False
            Else
                '
                'Tenta localizar existe paciente com nome informado
                '
                FiltroManPac = " and NOMPAC = '" & Replace(Trim(NOM), "'", "''") & "'"
                SelectManPac = SelectGerPac & " where " & FiltroMed & FiltroManPac
                tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac, , DAO.RecordsetOptionEnum.dbReadOnly)
                If tbc_Pacientes.RecordCount > 0 Then
                    'Paciente já cadastrado, mudou tipo consulta para consulta padrão
                    'Possivelmente já existe paciente excluído cadastrado com o mesmo nome
                    'Então obrigar o usuário a informar tipo da consulta
                    MsgBox("Paciente já cadastrado, verifique o tipo de consulta !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Return False
                Else
                    Return True
                End If
            End If

        Else
            'Não mudou tipo de consulta, ou mudou, e paciente está na tabela centralizada
            '
            'Localiza se este paciente admite ou não consultas não cadastradas
            '
            FiltroManPac = " and NOMPAC = '" & Replace(Trim(NOM), "'", "''") & "'"
            ' Adds vag_FilPacExcObtCan to the filter. When nothing matches, mdg_LocalizaBDNome
            ' checks whether the name exists at all. If it does not, the entry is refused. If it
            ' exists but the extra filter dropped it, a new row is refused, while an edit gets a
            ' warning and is accepted.
            SelectManPac = SelectGerPac & " where " & FiltroMed & vag_FilPacExcObtCan & FiltroManPac
            tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac, , DAO.RecordsetOptionEnum.dbReadOnly)
            If tbc_Pacientes.RecordCount > 0 Then
                'Paciente Cadastrado
                'Verificação terminada, ok
                VerificaPaciente = True
                ' Links only when no patient was linked before, copying the number, name, phone
                ' (blank when null) and Convenio.
                If NumPac = 0 Then
                    'Não existia paciente anterior ao cadastro da espera
                    NumPac = tbc_Pacientes.Fields("NUMPAC").Value
                    txt_Paciente.Text = tbc_Pacientes.Fields("NOMPAC").Value
                    txt_Telefone.Text = IIf(IsDBNull(tbc_Pacientes.Fields("TE1PAC").Value), "", tbc_Pacientes.Fields("TE1PAC").Value)
                    cbo_Convenios.SelectedIndex = ProcuraConvenio(tbc_Pacientes.Fields("NUMCON").Value)
                End If
            Else
                If mdg_LocalizaBDNome("Pacientes", NOM).RecordCount = 0 Then
                    MsgBox("Paciente inexistente !" & Chr(13) & "Digite parcialmente o nome paciente e clique" & Chr(13) & "na Lupa ao lado para localizá-lo", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Return False
                Else
                    If operacao = "inclusão" Then
                        MsgBox("Paciente excluído, óbito ou cancelado !" & Chr(13) & "Marcação de espera bloqueada para este paciente," & Chr(13) & "escolha outro paciente ou modifique o cadastro deste" & Chr(13) & "paciente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        Return False
                    Else
                        MsgBox("Paciente excluído, óbito ou cancelado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        Return True
                    End If
                End If
            End If
        End If

    End Function
    Function EditarSalvarCadastro() As Boolean

        On Error GoTo L0 'Rotina de tratamento de erro

        EditarSalvarCadastro = False

        Cursor.Current = Cursors.WaitCursor

        ' The extra parentheses pass a copy of the text, so the ByRef parameter cannot write back
        ' into the text box.
        If VerificaPaciente((txt_Paciente.Text)) = False Then
            txt_Paciente.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If

        ' On success the buffer is committed, otherwise it is discarded. Either way operacao is
        ' cleared before Close, so FormClosing does not ask to save again.
        If VariaveisSalva() = True Then
            tbm_AgendaEspera.Update(1)
            EditarSalvarCadastro = True
        Else
            tbm_AgendaEspera.CancelUpdate(1)
        End If
        operacao = ""

        Cursor.Current = Cursors.Default

        Close()

        Exit Function

L0:
        ' Resume retries the failing line. Otherwise the entry stays pending and the form open,
        ' so the user can save again or cancel.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) = True Then
            Resume 'Executa a linha onde ocorreu o erro
        End If

        Cursor.Current = Cursors.Default
        Return False

    End Function
    Sub EditarCancelarCadastro()

        ' With nothing pending this does nothing. Answering No (the default button) returns focus
        ' to the date field.
        If operacao <> "" Then

            If MsgBox("Abandona " & operacao & " do cadastro da Espera ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then

                ' With operacao cleared, FormClosing closes without asking to save.
                operacao = "" 'Desativa quaquer chamada de critica para update, inclusão, exclusão

                Close()

            Else

                txt_Data.Focus()

            End If

        Else

        End If

    End Sub
    Sub LocalizarPaciente()

        '
        'Prepara tela de localização
        '
        ReDim vag_ORDPES(2, 3)
        ReDim vag_CAMPES(2)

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
        ' Preset to -1 so that a value of 0 or more afterwards means a patient was picked.
        vag_RETPES(0) = -1

        mdg_LerFormulario(frm_Localizar, 1, 9)

        If vag_RETPES(0) >= 0 Then
            LocalizaPaciente(vag_RETPES(0))
        End If

    End Sub
    Sub LocalizaPaciente(ByRef Num As Object)


        ' Reloads the chosen number under the doctor filter. If it is found, the patient is linked
        ' and the fields are filled; if not, the patient is unlinked with NumPac 0.
        FiltroManPac = " and NUMPAC = " & Trim(Num)
        SelectManPac = SelectGerPac & " where " & FiltroMed & FiltroManPac
        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac, , DAO.RecordsetOptionEnum.dbReadOnly)
        '
        'Verifica se já estava na tabela associada e se foi apagado ou alycançado deslimite
        '
        If tbc_Pacientes.RecordCount > 0 Then
            'Paciente Cadastrado
            NumPac = tbc_Pacientes.Fields("NUMPAC").Value
            txt_Paciente.Text = tbc_Pacientes.Fields("NOMPAC").Value
            txt_Telefone.Text = IIf(IsDBNull(tbc_Pacientes.Fields("TE1PAC").Value), "", tbc_Pacientes.Fields("TE1PAC").Value)
            cbo_Convenios.SelectedIndex = ProcuraConvenio(tbc_Pacientes.Fields("NUMCON").Value)

        Else
            'Paciente não existe mais na tabela
            NumPac = 0
            MsgBox("Paciente excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")

        End If

    End Sub
    Function ProcuraPaciente(ByRef Num As Object) As Boolean
        '
        'Verifica se já estava na tabela associada e se foi apagado ou alycançado deslimite
        '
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
    Sub ConfiguraToolTipText()
        '
        'Controls linhas de ajuda que aparece no panel
        '
        ToolTip1.SetToolTip(cmd_Pacientes, "Localiza Paciente cadastrado, para agilizar consulta digite parte do nome ao lado")
        ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(txt_Data, "Digite a data de solicitação da consulta (dia/mês/ano)")
        ToolTip1.SetToolTip(cbo_Tipo, "Escolha o tipo de consulta")
        ToolTip1.SetToolTip(txt_Paciente, "Digite o nome do Paciente")
        ToolTip1.SetToolTip(txt_Telefone, "Digite o telefone do Paciente")
        ToolTip1.SetToolTip(cbo_Convenios, "Escolha o convênio/plano do Paciente")
        ToolTip1.SetToolTip(txt_Observacao, "Digite a observação da espera")


    End Sub

End Class
