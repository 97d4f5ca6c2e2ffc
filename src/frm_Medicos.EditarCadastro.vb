' Keeps the practitioner register on this form. It opens the tables, fills the choice lists and
' moves through the records, and it runs include, change, delete, save, cancel and search. The
' editable recordset tbm_Medicos holds the record the form shows, the read-only tbc_Medicos serves
' the name lookup, and tbc_Especialidades feeds the specialty list, so AbrirTabelas has to run
' before any of them is used. The string operacao links the steps: include or change sets it, the
' enable routines read it, and a successful save or a confirmed cancel clears it. Before an
' include or change, the current number, acronym, name and a bookmark are kept so that name
' checking can pass an unchanged value and cancel can return to the same record.
Imports Microsoft.VisualBasic.PowerPacks

Partial Friend Class frm_Medicos
    Inherits Form

#Region "Verificações de Dados"

    ''' <summary>
    ''' Accepts a name whose trimmed form is longer than two characters: "Ana" passes the length
    ''' test and "Al" is refused. It looks for duplicates only on an inclusion or when the name
    ''' differs from NOMANT, so saving a changed record under its own name does not report a clash.
    ''' </summary>
    Public Function VerificaNome(ByRef NOM As String) As Boolean

        Dim cNUM As String

        If Trim(NOM) <> "" And Len(Trim(NOM)) > 2 Then
            If operacao = "inclusão" Or NOM <> NOMANT Then
                ' The exact-match Seek runs on the read-only copy of the table, so the edit cursor
                ' of tbm_Medicos does not move while an AddNew or Edit is pending.
                With tbc_Medicos
                    .Index = "NOMMED"
                    .Seek("=", NOM)
                    If .NoMatch Then
                        Return True
                    Else
                        ' The clash message carries the number of the record that already holds
                        ' the name, taken from the row Seek stopped on.
                        cNUM = CStr(.Fields("NUMMED").Value)
                        MsgBox("Médico ou Profissional (No. " & cNUM & ") já cadastrada com este nome !", vbExclamation + vbOKOnly, "ATENÇÃO")
                        Return False
                    End If
                End With
            Else
                Return True
            End If
        Else
            MsgBox("Nome inválido !", vbExclamation + vbOKOnly, "ATENÇÃO")
            Return False
        End If

    End Function

    ''' <summary>
    ''' Both bounds are exclusive, so with whole minutes the range is 10 through 60: "10" and "60"
    ''' pass and "61" is refused. Non-numeric text gets its own message.
    ''' </summary>
    Public Function VerificaTempoConsulta(ByRef Min As String) As Boolean

        If IsNumeric(Min) Then
            If CDbl(Min) > 9 And CDbl(Min) < 61 Then
                Return True
            Else
                MsgBox("Intervalo entre as consultas inválido, digite valores de 10 à 60 minutos !", vbExclamation + vbOKOnly, "ATENÇÃO")
                Return False
            End If
        Else
            MsgBox("Intervalo entre as consultas inválido, digite somente números !", vbExclamation + vbOKOnly, "ATENÇÃO")
            Return False
        End If

    End Function

    ''' <summary>
    ''' IsDate judges the text, so the accepted forms follow the system's date and time settings and
    ''' not only HH:MM.
    ''' </summary>
    Public Function VerificaHorario(ByRef Hor As String) As Boolean

        If IsDate(Hor) Then
            Return True
        Else
            MsgBox("Horário inválido, digite no formato HH:MM !", vbExclamation + vbOKOnly, "ATENÇÃO")
            Return False
        End If

    End Function

    ''' <summary>
    ''' The comparison is strict, so a start equal to the end is refused, as well as one after it.
    ''' Both texts go through ConHorMin first and are compared as its results.
    ''' </summary>
    Public Function VerificaIntervalo(ByRef HO1 As String, ByRef HO2 As String) As Boolean

        If ConHorMin(HO1) < ConHorMin(HO2) Then
            Return True
        Else
            MsgBox("Intervalo inválido, horário de término tem que ser maior que o de início!", vbExclamation + vbOKOnly, "ATENÇÃO")
            Return False
        End If

    End Function

    ''' <summary>
    ''' The pause has to fall strictly inside the consultation hours. With consultations 08:00 to
    ''' 12:00, a pause of 10:00 to 10:30 passes, while a pause starting at 08:00 is refused. The
    ''' order within the pause is checked separately by VerificaIntervalo before this is called.
    ''' </summary>
    Public Function VerificaIntervaloPausa(ByRef HC1 As String, ByRef HC2 As String, ByRef HP1 As String, ByRef HP2 As String) As Boolean

        If ConHorMin(HC1) < ConHorMin(HP1) And ConHorMin(HC2) > ConHorMin(HP2) Then
            Return True
        Else
            MsgBox("Intervalo de pausa inválido, o horário deve ficar entre " & HC1 & " e " & HC2 & "hs !", vbExclamation + vbOKOnly, "ATENÇÃO")
            Return False
        End If

    End Function

    ''' <summary>
    ''' The range 0 to 100 is inclusive at both ends. Callers test the text with IsNumeric before
    ''' converting it to Single, so text that cannot be converted never reaches this function.
    ''' </summary>
    Public Function VerificaParticipacao(ByRef Num As Single) As Boolean

        If IsNumeric(Num) Then
            If Num >= 0 And Num <= 100 Then
                Return True
            Else
                MsgBox("Participação inválido, digite valores de 0 à 100 % !", vbExclamation + vbOKOnly, "ATENÇÃO")
                Return False
            End If
        Else
            MsgBox("Participação inválida, digite somente números !", vbExclamation + vbOKOnly, "ATENÇÃO")
            Return False
        End If

    End Function

#End Region

    ''' <summary>
    ''' Returns the position of the first combo item whose item data equals CON. The ret flag is
    ''' needed because a loop that runs to completion leaves cnt at Items.Count. When no item
    ''' carries the code, the result is 0, the same value that a match at the first position
    ''' returns.
    ''' </summary>
    Public Function ProcuraEspecialidade(ByVal CON As Short) As Short

        Dim ret As Boolean = False
        Dim cnt As Short

        For cnt = 0 To cbo_ESPECI.Items.Count - 1
            If GetItemDataCbox(cbo_ESPECI, cnt) = CON Then
                ret = True
                Exit For
            End If
        Next cnt

        Return IIf(ret, cnt, 0)

    End Function

    ''' <summary>
    ''' Opens the editable table-type recordset used for browsing and saving, a second read-only
    ''' recordset on the same table used for lookups, and the specialties from the system database.
    ''' </summary>
    Public Function AbrirTabelas() As Boolean

        On Error GoTo TrataErro

        tbm_Medicos = dbg_Registro.OpenRecordset("Medicos", DAO.RecordsetTypeEnum.dbOpenTable, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic)
        tbc_Medicos = dbg_Registro.OpenRecordset("Medicos", , DAO.RecordsetOptionEnum.dbReadOnly)
        tbc_Especialidades = dbg_Sistema.OpenRecordset("Especialidades", , DAO.RecordsetOptionEnum.dbReadOnly)

        AbrirTabelas = True

        Exit Function

TrataErro:

        ' mdg_TrataErro decides whether to retry; Resume runs the failing statement again.
        ' Otherwise the function returns False.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume

        AbrirTabelas = False

    End Function

    ''' <summary>
    ''' Fills the specialty combo in the order of the NOMESP index. Each entry carries the specialty
    ''' number as its data and the name as its text, which is what ProcuraEspecialidade searches by.
    ''' </summary>
    Public Sub TabelaEspecialidades()

        Dim IND As Short
        Dim cot As Short

        On Error GoTo TrataErro

        ' The loop is driven by the record count and not by EOF, so the count must match the rows
        ' the table cursor will visit. An empty table leaves the combo empty.
        cot = tbc_Especialidades.RecordCount

        ' The index is set before MoveFirst so the walk starts at the first name in that index.
        tbc_Especialidades.Index = "NOMESP"

        cbo_ESPECI.Items.Clear()

        If cot > 0 Then
            tbc_Especialidades.MoveFirst()
            For IND = 0 To cot - 1
                cbo_ESPECI.Items.Add(New MeuItemData(tbc_Especialidades.Fields("NUMESP").Value, CStr(tbc_Especialidades.Fields("NOMESP").Value)))
                tbc_Especialidades.MoveNext()
            Next
        End If

        Exit Sub

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, "Especialidades") Then Resume

    End Sub

    ''' <summary>
    ''' Items are inserted at the same positions they hold in vag_CONREG, so a combo index equals
    ''' the array index.
    ''' </summary>
    Public Sub OpcoesConselhoRegional()

        Dim cot As Short

        cbo_CRGMED.Items.Clear()

        For cot = 0 To UBound(vag_CONREG)
            cbo_CRGMED.Items.Insert(cot, vag_CONREG(cot))
        Next

    End Sub

    ''' <summary>
    ''' As with the council list, combo positions match the positions in vag_SEXOOO.
    ''' </summary>
    Public Sub OpcoesSexo()

        Dim cot As Short

        cbo_SEXMED.Items.Clear()

        For cot = 0 To UBound(vag_SEXOOO)
            cbo_SEXMED.Items.Insert(cot, vag_SEXOOO(cot))
        Next

    End Sub

    ''' <summary>
    ''' The three header choices occupy fixed positions 0 to 2, so the selected index identifies the
    ''' choice.
    ''' </summary>
    Public Sub OpcoesCabecalho()

        Dim cot As Short
        Dim arr(2) As String

        arr(0) = "<não>"
        arr(1) = "Em nome da Licença"
        arr(2) = "Em nome do Médico(a) ou Profissional"

        cbo_CTPMED.Items.Clear()

        For cot = 0 To UBound(arr)
            cbo_CTPMED.Items.Insert(cot, arr(cot))
        Next

    End Sub

    ''' <summary>
    ''' During an inclusion or change only Save and Cancel are available. Any other value of
    ''' operacao, including the cleared value, restores the browsing buttons and turns off Save and
    ''' Cancel.
    ''' </summary>
    Public Sub HabilitaObjetosComandos()

        Select Case operacao
            Case "inclusão", "alteração"
                cmd_Anterior.Enabled = False
                cmd_Proximo.Enabled = False
                cmd_Primeiro.Enabled = False
                cmd_Ultimo.Enabled = False
                cmd_Incluir.Enabled = False
                cmd_Modificar.Enabled = False
                cmd_Excluir.Enabled = False
                cmd_Localizar.Enabled = False
                cmd_Salvar.Enabled = True
                cmd_Cancelar.Enabled = True
            Case Else
                cmd_Salvar.Enabled = False
                cmd_Anterior.Enabled = True
                cmd_Proximo.Enabled = True
                cmd_Primeiro.Enabled = True
                cmd_Ultimo.Enabled = True
                cmd_Incluir.Enabled = True
                cmd_Modificar.Enabled = True
                cmd_Excluir.Enabled = True
                cmd_Localizar.Enabled = True
                cmd_Cancelar.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' The identity fields (number, acronym, name, sex, council, UF, CRM, CPF and the cancel flag)
    ''' open only for users at access level 9 or above who are also administrators. For everyone
    ''' else they stay off whatever CON is.
    ''' </summary>
    Public Sub HabilitaObjetosdeDados(ByRef CON As Boolean)

        Dim cnt As Short
        Dim chk() As CheckBox = {chk_UTIMED_1, chk_UTIMED_2, chk_UTIMED_3, chk_UTIMED_4, chk_UTIMED_5, chk_UTIMED_6, chk_UTIMED_7}
        Dim ico() As MaskedTextBox = {txt_ICOMED_1, txt_ICOMED_2, txt_ICOMED_3, txt_ICOMED_4, txt_ICOMED_5, txt_ICOMED_6, txt_ICOMED_7}
        Dim tco() As MaskedTextBox = {txt_TCOMED_1, txt_TCOMED_2, txt_TCOMED_3, txt_TCOMED_4, txt_TCOMED_5, txt_TCOMED_6, txt_TCOMED_7}
        Dim ppa() As CheckBox = {chk_PAUMED_1, chk_PAUMED_2, chk_PAUMED_3, chk_PAUMED_4, chk_PAUMED_5, chk_PAUMED_6, chk_PAUMED_7}
        Dim ipa() As MaskedTextBox = {txt_IPAMED_1, txt_IPAMED_2, txt_IPAMED_3, txt_IPAMED_4, txt_IPAMED_5, txt_IPAMED_6, txt_IPAMED_7}
        Dim tpa() As MaskedTextBox = {txt_TPAMED_1, txt_TPAMED_2, txt_TPAMED_3, txt_TPAMED_4, txt_TPAMED_5, txt_TPAMED_6, txt_TPAMED_7}

        If vag_ACEMED < 9 Or Not vag_USUADM Then
            txt_NUMMED.Enabled = False
            txt_SIGMED.Enabled = False
            txt_NOMMED.Enabled = False
            cbo_SEXMED.Enabled = False
            cbo_CRGMED.Enabled = False
            txt_CUFMED.Enabled = False
            txt_CRMMED.Enabled = False
            txt_CPFMED.Enabled = False
            chk_CANMED.Enabled = False
        Else
            txt_NUMMED.Enabled = CON
            txt_SIGMED.Enabled = CON
            cbo_ESPECI.Enabled = CON
            txt_NOMMED.Enabled = CON
            cbo_SEXMED.Enabled = CON
            cbo_CRGMED.Enabled = CON
            txt_CUFMED.Enabled = CON
            txt_CRMMED.Enabled = CON
            txt_CPFMED.Enabled = CON
            chk_CANMED.Enabled = CON
        End If

        ' The specialty combo follows CON for every user, which overrides the value set in either
        ' branch above.
        cbo_ESPECI.Enabled = CON
        txt_CNEMED.Enabled = CON
        txt_TREMED.Enabled = CON
        txt_TCEMED.Enabled = CON
        txt_TBIMED.Enabled = CON
        txt_CBIMED.Enabled = CON
        txt_TITMED_1.Enabled = CON
        txt_TITMED_2.Enabled = CON
        txt_TITMED_3.Enabled = CON
        txt_EMAMED.Enabled = CON
        cbo_CTPMED.Enabled = CON
        nud_INTMED.Enabled = CON
        ' The seven entries of the six arrays line up by position, one per weekday. A day's hours
        ' open only when its day box is ticked, and its pause hours only when the pause box is
        ' ticked as well. With CON False every day control is turned off.
        For cnt = 0 To 6
            If CON Then
                chk(cnt).Enabled = CON
                If chk(cnt).CheckState = CheckState.Checked Then
                    ico(cnt).Enabled = CON
                    tco(cnt).Enabled = CON
                    ppa(cnt).Enabled = CON
                    If ppa(cnt).CheckState = CheckState.Checked Then
                        ipa(cnt).Enabled = CON
                        tpa(cnt).Enabled = CON
                    Else
                        ipa(cnt).Enabled = False
                        tpa(cnt).Enabled = False
                    End If
                Else
                    ico(cnt).Enabled = False
                    tco(cnt).Enabled = False
                    ppa(cnt).Enabled = False
                    ipa(cnt).Enabled = False
                    tpa(cnt).Enabled = False
                End If
            Else
                chk(cnt).Enabled = False
                ico(cnt).Enabled = False
                tco(cnt).Enabled = False
                ppa(cnt).Enabled = False
                ipa(cnt).Enabled = False
                tpa(cnt).Enabled = False
            End If
        Next cnt
        txt_PPAMED.Enabled = CON
        txt_PCOMED.Enabled = CON

    End Sub

    ''' <summary>
    ''' CON is a String, and Boolean arguments reach it as their text form. If CON converts it back
    ''' to Boolean, and assigning it to Enabled converts it again.
    ''' </summary>
    Public Sub HabilitaObjetosOrdem(ByRef CON As String)

        With tbm_Medicos
            If CON Then
                ' The button for the current index order is turned off: NUMMED turns off the code
                ' button and SIGMED turns off the name button. Any other index leaves both on.
                Select Case .Index
                    Case "NUMMED"
                        cmd_OrdCodigo.Enabled = False
                        cmd_OrdNome.Enabled = True
                    Case "SIGMED"
                        cmd_OrdCodigo.Enabled = True
                        cmd_OrdNome.Enabled = False
                    Case Else
                        cmd_OrdCodigo.Enabled = True
                        cmd_OrdNome.Enabled = True
                End Select
            Else
                cmd_OrdCodigo.Enabled = CON
                cmd_OrdNome.Enabled = CON
            End If
        End With

    End Sub

    ''' <summary>
    ''' Steps back one record and wraps around: from the first record, BOF is hit and the cursor
    ''' moves to the last one. The record is then shown with its fields locked.
    ''' </summary>
    Public Sub EditarAnteriorCadastro()

        If tbm_Medicos.RecordCount > 0 Then
            tbm_Medicos.MovePrevious()
            If tbm_Medicos.BOF Then tbm_Medicos.MoveLast()
            VariaveisRecupera()
            HabilitaObjetosdeDados(False)
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Médico(a) ou Profissional cadastrado !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' An empty table clears the fields and shows a warning instead of moving.
    ''' </summary>
    Public Sub EditarPrimeiroCadastro()

        If tbm_Medicos.RecordCount > 0 Then
            tbm_Medicos.MoveFirst()
            VariaveisRecupera()
            HabilitaObjetosdeDados(False)
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Médico(a) ou Profissional cadastrado !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Steps forward one record and wraps from the last record to the first when EOF is reached.
    ''' </summary>
    Public Sub EditarProximoCadastro()

        If tbm_Medicos.RecordCount > 0 Then
            tbm_Medicos.MoveNext()
            If tbm_Medicos.EOF Then tbm_Medicos.MoveFirst()
            VariaveisRecupera()
            HabilitaObjetosdeDados(False)
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Médico(a) ou Profissional cadastrado !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If

    End Sub

    Public Sub EditarUltimoCadastro()

        If tbm_Medicos.RecordCount > 0 Then
            tbm_Medicos.MoveLast()
            VariaveisRecupera()
            HabilitaObjetosdeDados(False)
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Médico(a) ou Profissional cadastrado !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Inclusion needs access level 9 or above and administrator rights. The license test allows a
    ''' new record only while the count is below vag_QTMLIC: with a limit of 10, a table of 9
    ''' records accepts one more and a table of 10 does not.
    ''' </summary>
    Public Sub EditarIncluirCadastro()

        On Error GoTo TrataErro

        If vag_ACEMED < 9 Or Not vag_USUADM Then
            MsgBox("Operação não autorizada !", vbExclamation + vbOKOnly, "ATENÇÃO")
        Else
            If vag_QTMLIC > tbm_Medicos.RecordCount Then
                NUMANT = txt_NUMMED.Text
                SIGANT = txt_SIGMED.Text
                NOMANT = txt_NOMMED.Text
                ' The bookmark is taken before AddNew, while the cursor is still on an existing
                ' record (there is none once the last one is deleted), and is kept as a string.
                If tbm_Medicos.RecordCount <> 0 Then BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Medicos.Bookmark)
                tbm_Medicos.AddNew()
                ' operacao must be set before the enable routines below, because
                ' HabilitaObjetosComandos and mdg_ObjetosEdicaoHabilita read it.
                operacao = "inclusão"
                VariaveisLimpa()
                HabilitaObjetosdeDados(True)
                HabilitaObjetosComandos()
                HabilitaObjetosOrdem(False)
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEMED, operacao)
                txt_NUMMED.Focus()
            Else
                MsgBox("Número de Médicos ou Profissionais licenciados excedido !", vbExclamation + vbOKOnly, "ATENÇÃO")
            End If
        End If

        Exit Sub

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume

    End Sub

    ''' <summary>
    ''' Deletion has the same level 9 and administrator requirement as inclusion. It goes ahead only
    ''' if LocalizaRegistro returns True for the displayed number and the user confirms; the
    ''' confirmation defaults to No.
    ''' </summary>
    Public Sub EditarExcluirCadastro()

        On Error GoTo TrataErro

        If vag_ACEMED < 9 Or Not vag_USUADM Then
            MsgBox("Operação não autorizada !", vbExclamation + vbOKOnly, "ATENÇÃO")
        Else
            If tbm_Medicos.RecordCount > 0 Then
                If LocalizaRegistro(txt_NUMMED.Text) Then
                    If MsgBox("Confirma exclusão do cadastro do Médico(a) ou Profissional ?", vbQuestion + vbYesNo + vbDefaultButton2, "ATENÇÃO") = vbYes Then
                        tbm_Medicos.Delete()
                        ' After Delete the cursor is moved back one record, wrapping to the last
                        ' one from BOF, so the form shows a remaining record. An emptied table
                        ' clears the fields instead.
                        If tbm_Medicos.RecordCount > 0 Then
                            tbm_Medicos.MovePrevious()
                            If tbm_Medicos.BOF Then tbm_Medicos.MoveLast()
                            VariaveisRecupera()
                        Else
                            MsgBox("Não há mais Médico(a) ou Profissional cadastrado !", vbExclamation + vbOKOnly, "ATENÇÃO")
                            VariaveisLimpa()
                        End If
                    End If
                End If
            Else
                MsgBox("Não há nenhum Médico(a) ou Profissional cadastrado !", vbExclamation + vbOKOnly, "ATENÇÃO")
            End If
        End If

        Exit Sub

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume

    End Sub

    ''' <summary>
    ''' Changing a record needs only access level 2 or above, a lower bar than inclusion or
    ''' deletion. Edit is started only after LocalizaRegistro returns True for the displayed number.
    ''' </summary>
    Public Sub EditarModificarCadastro()

        On Error GoTo TrataErro

        If vag_ACEMED < 2 Then
            MsgBox("Operação não autorizada !", vbExclamation + vbOKOnly, "ATENÇÃO")
        Else
            If tbm_Medicos.RecordCount > 0 Then
                If LocalizaRegistro(txt_NUMMED.Text) Then
                    NUMANT = txt_NUMMED.Text
                    SIGANT = txt_SIGMED.Text
                    NOMANT = txt_NOMMED.Text
                    BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Medicos.Bookmark)
                    tbm_Medicos.Edit()
                    operacao = "alteração"
                    HabilitaObjetosdeDados(True)
                    HabilitaObjetosComandos()
                    HabilitaObjetosOrdem(False)
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEMED, operacao)
                    ' The number is locked after HabilitaObjetosdeDados, which may have enabled
                    ' it, so that a record cannot change its number during an edit.
                    txt_NUMMED.Enabled = False
                    ' Below level 9 the acronym field is disabled, so focus goes to the specialty
                    ' combo instead.
                    If vag_ACEMED < 9 Then
                        cbo_ESPECI.Focus()
                    Else
                        txt_SIGMED.Focus()
                    End If
                End If
            Else
                MsgBox("Não há nenhum Médico(a) ou Profissional cadastrado !", vbExclamation + vbOKOnly, "ATENÇÃO")
            End If
        End If

        Exit Sub

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume

    End Sub

    ''' <summary>
    ''' Returns True only when every check passes, VariaveisSalva succeeds and Update has run. Any
    ''' earlier exit, or an error that is not retried, leaves the initial False.
    ''' </summary>
    Public Function EditarSalvarCadastro() As Boolean

        Dim UT() As CheckBox = {chk_UTIMED_1, chk_UTIMED_2, chk_UTIMED_3, chk_UTIMED_4, chk_UTIMED_5, chk_UTIMED_6, chk_UTIMED_7}
        Dim IC() As MaskedTextBox = {txt_ICOMED_1, txt_ICOMED_2, txt_ICOMED_3, txt_ICOMED_4, txt_ICOMED_5, txt_ICOMED_6, txt_ICOMED_7}
        Dim TC() As MaskedTextBox = {txt_TCOMED_1, txt_TCOMED_2, txt_TCOMED_3, txt_TCOMED_4, txt_TCOMED_5, txt_TCOMED_6, txt_TCOMED_7}
        Dim PA() As CheckBox = {chk_PAUMED_1, chk_PAUMED_2, chk_PAUMED_3, chk_PAUMED_4, chk_PAUMED_5, chk_PAUMED_6, chk_PAUMED_7}
        Dim IP() As MaskedTextBox = {txt_IPAMED_1, txt_IPAMED_2, txt_IPAMED_3, txt_IPAMED_4, txt_IPAMED_5, txt_IPAMED_6, txt_IPAMED_7}
        Dim TP() As MaskedTextBox = {txt_TPAMED_1, txt_TPAMED_2, txt_TPAMED_3, txt_TPAMED_4, txt_TPAMED_5, txt_TPAMED_6, txt_TPAMED_7}

        On Error GoTo TrataErro

        EditarSalvarCadastro = False

        ' Number, acronym and name are checked for duplicates (unchanged values pass), then the
        ' e-mail, the interval, each ticked day's hours and pause, and the two shares. A failure
        ' keeps the AddNew or Edit pending so the entry can be corrected.
        If Not VerificaNumero(Trim(txt_NUMMED.Text)) Then
            ' Focus is moved only if the field is enabled, because the identity fields can be
            ' locked for the current user.
            If txt_NUMMED.Enabled Then txt_NUMMED.Focus()
            Exit Function
        End If
        If Not VerificaSigla(Trim(txt_SIGMED.Text)) Then
            If txt_SIGMED.Enabled Then txt_SIGMED.Focus()
            Exit Function
        End If
        If Not VerificaNome(Trim(txt_NOMMED.Text)) Then
            If txt_NOMMED.Enabled Then txt_NOMMED.Focus()
            Exit Function
        End If
        If Trim(txt_EMAMED.Text) <> "" Then
            If Not mdg_ValidEMail(Trim(txt_EMAMED.Text)) Then
                txt_EMAMED.Focus()
                Exit Function
            End If
        End If
        If Not VerificaTempoConsulta(CStr(nud_INTMED.Value)) Then
            nud_INTMED.Focus()
            Exit Function
        End If
        ' For each ticked day, the start and end texts are checked first, then their order. If the
        ' pause box is ticked, the pause goes through the same checks and is finally tested to lie
        ' inside the day's hours.
        For Idx As Int16 = 0 To 6
            If UT(Idx).CheckState = CheckState.Checked Then
                If Not VerificaHorario(IC(Idx).Text) Then
                    IC(Idx).Focus()
                    Exit Function
                End If
                If Not VerificaHorario(TC(Idx).Text) Then
                    TC(Idx).Focus()
                    Exit Function
                End If
                If Not VerificaIntervalo(IC(Idx).Text, TC(Idx).Text) Then
                    TC(Idx).Focus()
                    Exit Function
                End If
                If PA(Idx).CheckState = CheckState.Checked Then
                    If Not VerificaHorario(IP(Idx).Text) Then
                        IP(Idx).Focus()
                        Exit Function
                    End If
                    If Not VerificaHorario(TP(Idx).Text) Then
                        TP(Idx).Focus()
                        Exit Function
                    End If
                    If Not VerificaIntervalo(IP(Idx).Text, TP(Idx).Text) Then
                        TP(Idx).Focus()
                        Exit Function
                    End If
                    If Not VerificaIntervaloPausa(IC(Idx).Text, TC(Idx).Text, IP(Idx).Text, TP(Idx).Text) Then
                        IP(Idx).Focus()
                        Exit Function
                    End If
                End If
            End If
        Next
        ' The text is tested with IsNumeric before CSng, so non-numeric input gets a message here
        ' instead of a conversion error.
        If Not IsNumeric(txt_PPAMED.Text) Then
            MsgBox("Participação inválida, digite somente números !", vbExclamation + vbOKOnly, "ATENÇÃO")
            txt_PPAMED.Focus()
            Exit Function
        End If
        If Not VerificaParticipacao(CSng(txt_PPAMED.Text)) Then
            txt_PPAMED.Focus()
            Exit Function
        End If
        If Not IsNumeric(txt_PCOMED.Text) Then
            MsgBox("Participação inválida, digite somente números !", vbExclamation + vbOKOnly, "ATENÇÃO")
            txt_PCOMED.Focus()
            Exit Function
        End If
        If Not VerificaParticipacao(CSng(txt_PCOMED.Text)) Then
            txt_PCOMED.Focus()
            Exit Function
        End If

        If VariaveisSalva() Then
            tbm_Medicos.Update()
            ' operacao is cleared before the enable routines below run, so they switch the form
            ' back to browsing.
            operacao = ""
            ' The saved record is found again by its number in the order being browsed, and the
            ' practitioners held for the whole program are read again.
            LocalizaRegistro(txt_NUMMED.Text)
            mdg_LerTabelaMedicos()
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEMED, operacao)
            EditarSalvarCadastro = True
        End If

        Exit Function

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume

    End Function

    ''' <summary>
    ''' Does nothing when no inclusion or change is pending. Answering No keeps the edit open and
    ''' returns focus to the specialty combo.
    ''' </summary>
    Public Sub EditarCancelarCadastro()

        On Error GoTo TrataErro

        If operacao <> "" Then
            If MsgBox("Abandona " & operacao & " do cadastro do Médico(a) ou Profissional ?", vbQuestion + vbYesNo + vbDefaultButton2, "ATENÇÃO") = vbYes Then
                ' CancelUpdate drops the pending AddNew or Edit, so none of the typed values reach
                ' the table.
                tbm_Medicos.CancelUpdate()
                operacao = ""
                ' The record shown when the edit began is found again by the bookmark kept then.
                If tbm_Medicos.RecordCount > 0 Then
                    ' The bookmark kept as text is turned back into bytes with the same Unicode
                    ' encoding used when it was saved. An inclusion started on an empty table
                    ' finds no records and clears the fields instead.
                    tbm_Medicos.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
                    VariaveisRecupera()
                Else
                    VariaveisLimpa()
                End If
                HabilitaObjetosdeDados(False)
                HabilitaObjetosComandos()
                HabilitaObjetosOrdem(True)
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEMED, operacao)
            Else
                cbo_ESPECI.Focus()
            End If
        End If

        Exit Sub

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume

    End Sub

    ''' <summary>
    ''' Prepares the shared search settings for frm_Localizar: the database and table names, no
    ''' filter, and three ordering rows giving a label, a field and a type code. It also lists the
    ''' three fields to display and allows only a single selection.
    ''' </summary>
    Public Sub EditarLocalizarCadastro()

        ' ReDim without Preserve clears any earlier contents, so no settings from a previous
        ' search carry over.
        ReDim vag_CAMPES(2)
        ReDim vag_ORDPES(2, 3)

        If tbc_Medicos.RecordCount > 0 Then

            vag_BDAPES = "Registro"
            vag_TABPES = "Medicos"
            vag_FILPES = ""

            vag_ORDPES(0, 1) = "Código do Médico ou Profissional"
            vag_ORDPES(0, 2) = "NUMMED"
            vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Sigla do Médico ou Profissional"
            vag_ORDPES(1, 2) = "SIGMED"
            vag_ORDPES(1, 3) = "A"
            vag_ORDPES(2, 1) = "Nome do Médico ou Profissional"
            vag_ORDPES(2, 2) = "NOMMED"
            vag_ORDPES(2, 3) = "A"

            vag_CAMPES(0) = "NUMMED"
            vag_CAMPES(1) = "SIGMED"
            vag_CAMPES(2) = "NOMMED"

            vag_MULPES = False

            ' -1 marks that no record was picked. A value of 0 or above after the search form
            ' closes is taken as the chosen number and passed to LocalizaRegistro.
            vag_RETPES(0) = -1

            mdg_LerFormulario(frm_Localizar, 1, 9)

            If vag_RETPES(0) >= 0 Then LocalizaRegistro(vag_RETPES(0))
        Else
            MsgBox("Não há nenhum Médico(a) ou Profissional cadastrado !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If

        ' The search database is set back to "Sistema" on both paths, including when the table is
        ' empty.
        vag_BDAPES = "Sistema"

    End Sub

    Public Sub EditarFecharCadastro()

        Me.Close()

    End Sub

End Class
