' Validates and prepares the patient form. Patient number and name are checked for duplicates by
' indexed seeks on the read-only table recordset, which is opened with the main recordset. The
' doctor, insurance, referral and fixed-option combo boxes are filled from shared arrays and
' queried recordsets. Each Atualiza routine saves the current selection's code, rebuilds its list
' and reselects by code, falling back to position 0. FiltroMedPac, set while building the doctor
' lists, is read by AbrirTabelas, and FiltroMedTab, set by AtivarFiltros, is read by the insurance
' and referral queries, so each filter must be set before the query that uses it.
Partial Friend Class frm_Pacientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when Num may be saved: it is positive and either free in the table or, outside
    ''' inclusion, unchanged from NUMANT. For example, editing patient 15 and keeping 15 skips the
    ''' seek and returns True, while changing it to 20 when 20 exists shows that patient's name and
    ''' doctor and returns False.
    ''' </summary>
    Function VerificaNumero(ByRef Num As Integer) As Boolean

        'Retorno: True - PERMITE CONTINUAR ou False - AVISA E RETORNA PARA CORRIGIR ---------------

        'Não permite números menores que 1 e
        'permite maiores que 1 somente se for inclusão ou se número diferente do anterior
        With Me
            ' Zero and negative numbers go straight to the invalid-number message.
            If Num > 0 Then
                ' During inclusion every number is looked up; when editing, only a changed number
                ' is, so a record never collides with itself.
                If operacao = "inclusão" Or Num <> NUMANT Then
                    'Aqui localiza se o número já existe na base de dados
                    tbc_Pacientes.Index = "NUMPAC"
                    ' The index is set before each Seek because VerificaNome seeks this same
                    ' recordset on NOMPAC and leaves that index active.
                    tbc_Pacientes.Seek("=", Num)
                    If tbc_Pacientes.NoMatch Then
                        Return True
                    Else
                        ' After a successful Seek the current record is the existing patient, so
                        ' its fields feed the message.
                        Dim NOMPAC As String = RTrim(tbc_Pacientes.Fields("NOMPAC").Value)
                        Dim SigMed As String
                        ' MEDICO 0 marks a patient of the practice as a whole, shown as
                        ' "Consultório"; otherwise the doctor's own position in cbo_MUCPAC picks
                        ' the label.
                        If tbc_Pacientes.Fields("MEDICO").Value <> 0 Then
                            ' ProcuraMedicoTodos returns 0 for a code not in the list, which gives
                            ' the first entry's label.
                            SigMed = Trim(GetItemStringCbox(.cbo_MUCPAC, ProcuraMedicoTodos(tbc_Pacientes.Fields("MEDICO").Value)))
                        Else
                            SigMed = "Consultório"
                        End If
                        MsgBox("Paciente " & NOMPAC & " (Médico: " & SigMed & ") já cadastrado com este número !", vbExclamation, "ATENÇÃO")
                        Return False
                    End If
                Else
                    Return True
                End If
            Else
                MsgBox("Número inválido !", vbExclamation, "ATENÇÃO")
                Return False
            End If
        End With

    End Function
    ''' <summary>
    ''' Same pattern as VerificaNumero, keyed on the name. A name must have more than two characters
    ''' after trimming, so "Al " is rejected. The NOMANT comparison and the Seek both use NOM as
    ''' passed, untrimmed.
    ''' </summary>
    Function VerificaNome(ByRef NOM As String) As Boolean

        'Retorno: True - PERMITE CONTINUAR ou False - AVISA E RETORNA PARA CORRIGIR ---------------

        'Não permite NomesPacientes vazios ou menores que 3
        With Me
            If Trim(NOM) <> "" And Len(Trim(NOM)) > 2 Then
                If operacao = "inclusão" Or NOM <> NOMANT Then
                    'Aqui localiza se o NOMEPACIENTE já existe na base de dados
                    tbc_Pacientes.Index = "NOMPAC"
                    ' Seek "=" on the NOMPAC index finds an exact key match only.
                    tbc_Pacientes.Seek("=", NOM)

                    If tbc_Pacientes.NoMatch Then
                        Return True
                    Else
                        ' The duplicate message reports the existing patient's number rather than
                        ' the name.
                        Dim NUMPAC As Integer = tbc_Pacientes.Fields("NUMPAC").Value
                        Dim SigMed As String
                        If tbc_Pacientes.Fields("MEDICO").Value <> 0 Then
                            SigMed = Trim(GetItemStringCbox(.cbo_MUCPAC, ProcuraMedicoTodos(tbc_Pacientes.Fields("MEDICO").Value)))
                        Else
                            SigMed = "Consultório"
                        End If
                        MsgBox("Paciente " & NUMPAC & " (Médico: " & SigMed & ") já cadastrado com este nome !", vbExclamation, "ATENÇÃO")
                        Return False
                    End If
                Else
                    Return True
                End If
            Else
                MsgBox("Nome inválido !", vbExclamation, "ATENÇÃO")
                Return False
            End If
        End With

    End Function
    ''' <summary>
    ''' Rebuilds both doctor lists while keeping the selections. cbo_MEDPAC is restored by doctor
    ''' code, since its contents vary with the user and the operation. cbo_MUCPAC is restored by
    ''' position.
    ''' </summary>
    Sub AtualizaMedicos()

        Dim CodMed As Short
        Dim IndMed As Short

        With Me
            ' Guarda valores antes de atualizar a tabela
            If IsNumeric(.cbo_MEDPAC.SelectedIndex) And .cbo_MEDPAC.SelectedIndex >= 0 Then
                ' MedPac maps a cbo_MEDPAC position to the doctor code shown there. A
                ' SelectedIndex of -1 (no selection) fails the >= 0 test and yields code 0.
                CodMed = MedPac(.cbo_MEDPAC.SelectedIndex)
            Else
                CodMed = 0
            End If
            If IsNumeric(.cbo_MUCPAC.SelectedIndex) And .cbo_MUCPAC.SelectedIndex >= 0 Then
                IndMed = .cbo_MUCPAC.SelectedIndex
            Else
                IndMed = 0
            End If

            ' Atualiza a tabela
            TabelaMedicos()

            ' Atualiza os valores
            .cbo_MEDPAC.SelectedIndex = ProcuraMedico(CodMed)
            .cbo_MUCPAC.SelectedIndex = IndMed
        End With

    End Sub
    Sub TabelaMedicos()

        Dim Ind As Short
        Dim i As Short

        With Me
            .cbo_MEDPAC.Items.Clear()
            .cbo_MUCPAC.Items.Clear()
            .cbo_MEDPAC.Items.Add(New MeuItemData(0, "Consultório (todos)"))
            .cbo_MUCPAC.Items.Add(New MeuItemData(0, "Consultório (todos)"))

            ' When vag_MEDUSU is nonzero, cbo_MEDPAC offers only that one doctor, and MedPac has
            ' two slots.
            If vag_MEDUSU <> 0 Then
                .cbo_MEDPAC.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
                ReDim MedPac(1)
                MedPac(1) = vag_NUMMED(vag_MEDUSU)
                ' Restricts AbrirTabelas to practice-wide patients and those whose MEDICO equals
                ' vag_MEDUSU.
                FiltroMedPac = "(MEDICO = 0 or MEDICO = " & vag_MEDUSU & ")"
            Else
                Ind = 1
                If operacao = "inclusão" Then
                    ' During inclusion, MedPac is sized to leave out cancelled doctors, which are
                    ' skipped below. When editing, every doctor is listed, so MedPac(i) lines up
                    ' with combo position i.
                    ReDim MedPac(vag_QTDMED - vag_QTDMED_Cancelados)
                Else
                    ReDim MedPac(vag_QTDMED)
                End If
                For i = 1 To vag_QTDMED
                    If operacao = "inclusão" Then
                        If vag_CANMED(i) = False Then
                            .cbo_MEDPAC.Items.Add(New MeuItemData(vag_NUMMED(i), vag_SIGMED(i)))
                            MedPac(Ind) = vag_NUMMED(i)
                            Ind = Ind + 1
                        End If
                    Else
                        .cbo_MEDPAC.Items.Add(New MeuItemData(vag_NUMMED(i), vag_SIGMED(i)))
                        MedPac(i) = vag_NUMMED(i)
                    End If
                Next i
                ' Any MEDICO of zero or more passes, so no patient is filtered out by doctor.
                FiltroMedPac = "MEDICO > -1 "
            End If
            ' cbo_MUCPAC always lists every doctor, cancelled ones included, so ProcuraMedicoTodos
            ' can label any patient's doctor.
            For i = 1 To vag_QTDMED
                .cbo_MUCPAC.Items.Add(New MeuItemData(vag_NUMMED(i), vag_SIGMED(i)))
            Next i
        End With

    End Sub
    ''' <summary>
    ''' Linear search of MedPac for the code, returning its combo position. With MedPac = {0, 7, 9},
    ''' CON 9 gives 2 and CON 4 gives 0. Without a match Ind ends past the array, so the IIf
    ''' substitutes 0.
    ''' </summary>
    Function ProcuraMedico(ByVal CON As Short) As Short
        'Retorna o Código de Medico passado como parâmetro

        Dim Ind As Short
        Dim achou As Boolean

        achou = False
        For Ind = 0 To MedPac.Length - 1
            If MedPac(Ind) = CON Then
                achou = True
                Exit For
            End If
        Next

        ProcuraMedico = IIf(achou, Ind, 0)

    End Function
    ''' <summary>
    ''' Compares the item data of each entry in cbo_MUCPAC, so the result is a combo position usable
    ''' with GetItemStringCbox.
    ''' </summary>
    Private Function ProcuraMedicoTodos(ByVal CON As Short) As Short
        'Retorna a posição do médico em cbo_MUCPAC, ou 0 se ausente

        Dim Pos As Short
        For Pos = 0 To cbo_MUCPAC.Items.Count - 1
            If GetItemDataCbox(cbo_MUCPAC, Pos) = CON Then Return Pos
        Next
        Return 0

    End Function
    ''' <summary>
    ''' Opens the editable main recordset and the seekable lookup recordset. On an error it asks
    ''' mdg_TrataErro whether to retry.
    ''' </summary>
    Function AbrirTabelas() As Boolean

        'Retorno: True - SE ROTINA EXECUTADA OU False - SE COM ERRO -------------------------------

        On Error GoTo Erro_Abertura_Tabela

        'Tabela principal ------------------------------------------------
        SelectGer = "select top 1 * from Pacientes"
        ' If OrderBy held NUMPAC, this becomes "select top 1 * from Pacientes where MEDICO > -1
        ' order by NUMPAC desc", returning the single row with the highest value.
        SelectMan = SelectGer & " where " & FiltroMedPac & " order by " & OrderBy & " desc"
        ' Dynaset with optimistic locking, so the current record can be edited and is locked only
        ' while the update is written.
        tbm_Pacientes = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset, DAO.RecordsetOptionEnum.dbInconsistent, DAO.LockTypeEnum.dbOptimistic)

        'Outras tabelas ou complementos das desta tela -------------------
        'OBS.: Para acesso direto (por INDEX, FIND ou SEEK), não utilizar cláusula WHERE
        tbc_Pacientes = dbg_Sistema.OpenRecordset(Tabela, , DAO.RecordsetOptionEnum.dbReadOnly)

        Return True

' If mdg_TrataErro returns True, Resume retries the failing statement. Otherwise the saved code
' and text are put back into Err, so the caller still sees the original error, and False is
' returned.
Erro_Abertura_Tabela:

        Dim NumError As Short = Err.Number
        Dim DesError As String = Err.Description

        If mdg_TrataErro(NumError, DesError, Tabela) Then Resume
        Err.Description = DesError
        Err.Number = NumError
        Return False

    End Function
    ''' <summary>
    ''' Items are inserted at their array index, so the combo's SelectedIndex equals the index in
    ''' vag_ESTCIV. OpcoesSexo and OpcoesCor follow the same rule.
    ''' </summary>
    Sub OpcoesEstadoCivil()

        With Me
            .cbo_ECIPAC.Items.Clear()

            Dim Ind As Short
            For Ind = 0 To UBound(vag_ESTCIV)
                .cbo_ECIPAC.Items.Insert(Ind, vag_ESTCIV(Ind))
            Next
        End With

    End Sub
    Sub OpcoesSexo()

        With Me
            .cbo_SEXPAC.Items.Clear()

            Dim Ind As Short
            For Ind = 0 To UBound(vag_SEXOOO)
                .cbo_SEXPAC.Items.Insert(Ind, vag_SEXOOO(Ind))
            Next
        End With

    End Sub
    Sub OpcoesCor()

        With Me
            .cbo_CORPAC.Items.Clear()

            Dim Ind As Short
            For Ind = 0 To UBound(vag_CORRRR)
                .cbo_CORPAC.Items.Insert(Ind, vag_CORRRR(Ind))
            Next
        End With

    End Sub
    ''' <summary>
    ''' Element 0 of vag_TPCONC is skipped, so combo position p holds element p + 1. An array with
    ''' bounds 0..3 gives three items, with position 0 showing element 1.
    ''' </summary>
    Sub OpcoesTipoConsulta()

        With Me
            .cbo_TUCPAC.Items.Clear()

            Dim Ind As Short
            For Ind = 0 To UBound(vag_TPCONC) - 1
                .cbo_TUCPAC.Items.Insert(Ind, vag_TPCONC(Ind + 1))
            Next
        End With

    End Sub
    ''' <summary>
    ''' Builds FiltroMedTab for the insurance and referral queries: practice-wide rows plus the
    ''' selected doctor's. A selected code of 7 gives "(MEDICO = 0 or MEDICO = 7)".
    ''' </summary>
    Sub AtivarFiltros()

        'Médicos a partir da ficha de médicos --------------------
        Dim MEDICO As Short = GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex)
        FiltroMedTab = "(MEDICO = 0 or MEDICO = " & MEDICO & ")"

    End Sub
    ''' <summary>
    ''' The SelectedIndex assignment is guarded because setting index 0 on an empty ComboBox throws
    ''' ArgumentOutOfRangeException. The insurance list has no fixed first entry, so it can be
    ''' empty.
    ''' </summary>
    Sub AtualizaConvenios()

        Dim CodCon As Short

        With Me
            ' Guarda valores antes de atualizar a tabela
            If IsNumeric(.cbo_NUMCON.SelectedIndex) And .cbo_NUMCON.SelectedIndex >= 0 Then
                CodCon = GetItemDataCbox(.cbo_NUMCON, .cbo_NUMCON.SelectedIndex)
            Else
                CodCon = 0
            End If

            ' Atualiza a tabela
            TabelaConvenios()

            ' Atualiza os valores
            If .cbo_NUMCON.Items.Count > 0 Then .cbo_NUMCON.SelectedIndex = ProcuraConvenio(CodCon)
        End With

    End Sub
    Sub TabelaConvenios()

        On Error GoTo Erro_Preencher_Tabela

        With Me
            'Tabela principal --------------------------------------------------
            SelectCon = "select all NUMCON, SIGCON, PLACON, STATUS from Convenios where " & FiltroMedTab & " order by SIGCON, PLACON"
            tbc_Convenios = dbg_Sistema.OpenRecordset(SelectCon, , DAO.RecordsetOptionEnum.dbReadOnly)
            ' A non-table DAO recordset reports in RecordCount only the rows reached so far, so
            ' MoveLast is needed before counting.
            If Not tbc_Convenios.EOF Then tbc_Convenios.MoveLast()
            Dim tabelaCnt As Short = tbc_Convenios.RecordCount

            .cbo_NUMCON.Items.Clear()

            Dim Ind As Short
            Dim Indx As Short
            Dim SigCon As String

            If tabelaCnt > 0 Then
                ' The combo is hidden while it fills, then shown again.
                .cbo_NUMCON.Visible = False
                tbc_Convenios.MoveFirst()
                Indx = 0
                For Ind = 0 To tabelaCnt - 1
                    ' During inclusion only active plans (STATUS True) are offered. When editing,
                    ' inactive ones are also listed with " (Inativo)", so a patient already on
                    ' such a plan still finds it.
                    If operacao = "inclusão" Then
                        If tbc_Convenios.Fields("STATUS").Value = True Then
                            ' Null PLACON is handled first so Trim never receives a null.
                            ' Otherwise SIGCON "ABC " with PLACON "Ouro" becomes "ABC-Ouro", and a
                            ' blank PLACON gives just "ABC".
                            If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                                SigCon = Trim(tbc_Convenios.Fields("SIGCON").Value)
                            Else
                                SigCon = Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")
                            End If
                            .cbo_NUMCON.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, SigCon))
                            Indx = Indx + 1
                        End If
                    Else
                        If tbc_Convenios.Fields("STATUS").Value = True Then
                            If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                                SigCon = Trim(tbc_Convenios.Fields("SIGCON").Value)
                            Else
                                SigCon = Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")
                            End If
                            .cbo_NUMCON.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, SigCon))
                        Else
                            If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                                SigCon = Trim(tbc_Convenios.Fields("SIGCON").Value) & " (Inativo)"
                            Else
                                SigCon = Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "") & " (Inativo)"
                            End If
                            .cbo_NUMCON.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, SigCon))
                        End If
                    End If
                    tbc_Convenios.MoveNext()
                Next
                .cbo_NUMCON.Visible = True
            End If

            ' Leaves before the handler label so the normal path does not run it.
            Exit Sub
        End With

' Same retry-or-restore handling as AbrirTabelas, without a return value. When not retried, the
' list may be left partly filled.
Erro_Preencher_Tabela:

        Dim NumError As Short = Err.Number
        Dim DesError As String = Err.Description

        If mdg_TrataErro(NumError, DesError, "Convênios") Then Resume
        Err.Description = DesError
        Err.Number = NumError

    End Sub
    ''' <summary>
    ''' Returns the position of the item with code CON, or 0 when absent. Here position 0 is a real
    ''' plan, not a placeholder.
    ''' </summary>
    Function ProcuraConvenio(ByVal CON As Short) As Short
        'Retorna o Código de Convenio passado como parâmetro

        Dim Ind As Short
        Dim achou As Boolean

        achou = False
        cbo_NUMCON.Visible = False
        For Ind = 0 To cbo_NUMCON.Items.Count - 1
            If GetItemDataCbox(cbo_NUMCON, Ind) = CON Then
                achou = True
                Exit For
            End If
        Next
        cbo_NUMCON.Visible = True

        ProcuraConvenio = IIf(achou, Ind, 0)

    End Function
    Sub AtualizaIndicacoes()

        Dim CodInd As Short

        With Me
            ' Guarda valores antes de atualizar a tabela
            If IsNumeric(.cbo_NUMIND.SelectedIndex) And .cbo_NUMIND.SelectedIndex >= 0 Then
                CodInd = GetItemDataCbox(.cbo_NUMIND, .cbo_NUMIND.SelectedIndex)
            Else
                CodInd = 0
            End If

            ' Atualiza a tabela
            TabelaIndicacoes()

            ' Atualiza os valores
            .cbo_NUMIND.SelectedIndex = ProcuraIndicacao(CodInd)
        End With

    End Sub
    ''' <summary>
    ''' Position 0 is "&lt;Nenhuma&gt;" with code 0, so both a patient without a referral and a code
    ''' not found by ProcuraIndicacao land on it. Record k of the query goes to position k.
    ''' </summary>
    Sub TabelaIndicacoes()

        On Error GoTo Erro_Preencher_Tabela

        With Me
            'Tabela principal --------------------------------------------------
            SelectInd = "select all NUMIND, NOMIND from Indicacoes where " & FiltroMedTab & " order by NOMIND"
            tbc_Indicacoes = dbg_Sistema.OpenRecordset(SelectInd, , DAO.RecordsetOptionEnum.dbReadOnly)
            Dim tabelaCnt As Short
            If Not tbc_Indicacoes.EOF Then tbc_Indicacoes.MoveLast()
            tabelaCnt = tbc_Indicacoes.RecordCount

            .cbo_NUMIND.Items.Clear()
            .cbo_NUMIND.Items.Add(New MeuItemData(0, "<Nenhuma>"))

            Dim Ind As Short

            If tabelaCnt > 0 Then
                tbc_Indicacoes.MoveFirst()
                .cbo_NUMIND.Visible = False
                For Ind = 1 To tabelaCnt
                    .cbo_NUMIND.Items.Add(New MeuItemData(tbc_Indicacoes.Fields("NUMIND").Value, tbc_Indicacoes.Fields("NOMIND").Value))
                    tbc_Indicacoes.MoveNext()
                Next
                .cbo_NUMIND.Visible = True
            End If
            Exit Sub
        End With

Erro_Preencher_Tabela:

        Dim NumError As Short = Err.Number
        Dim DesError As String = Err.Description

        If mdg_TrataErro(NumError, DesError, "Indicações") Then Resume
        Err.Description = DesError
        Err.Number = NumError

    End Sub
    ''' <summary>
    ''' Same search as ProcuraConvenio over cbo_NUMIND. The fallback 0 selects "&lt;Nenhuma&gt;".
    ''' </summary>
    Function ProcuraIndicacao(ByVal IND As Short) As Short
        'Retorna o Código de Indicação passado como parâmetro

        Dim Pos As Short
        Dim achou As Boolean

        achou = False
        cbo_NUMIND.Visible = False
        For Pos = 0 To cbo_NUMIND.Items.Count - 1
            If GetItemDataCbox(cbo_NUMIND, Pos) = IND Then
                achou = True
                Exit For
            End If
        Next
        cbo_NUMIND.Visible = True

        ProcuraIndicacao = IIf(achou, Pos, 0)

    End Function
    ''' <summary>
    ''' During "inclusão" or "alteração", only Salvar and Cancelar are enabled, so navigation cannot
    ''' leave an unsaved record. Any other value of operacao reverses every button.
    ''' </summary>
    Public Sub HabilitaObjetosComandos()

        Select Case operacao
            Case "inclusão", "alteração"
                With Me
                    .cmd_Anterior.Enabled = False
                    .cmd_Proximo.Enabled = False
                    .cmd_Primeiro.Enabled = False
                    .cmd_Ultimo.Enabled = False
                    .cmd_Incluir.Enabled = False
                    .cmd_Modificar.Enabled = False
                    .cmd_Excluir.Enabled = False
                    .cmd_Localizar.Enabled = False
                    .cmd_Salvar.Enabled = True
                    .cmd_Cancelar.Enabled = True
                End With

            Case Else
                With Me
                    .cmd_Salvar.Enabled = False
                    .cmd_Anterior.Enabled = True
                    .cmd_Proximo.Enabled = True
                    .cmd_Primeiro.Enabled = True
                    .cmd_Ultimo.Enabled = True
                    .cmd_Incluir.Enabled = True
                    .cmd_Modificar.Enabled = True
                    .cmd_Excluir.Enabled = True
                    .cmd_Localizar.Enabled = True
                    .cmd_Cancelar.Enabled = False
                End With
        End Select

        With Me
            ' The e-mail and record buttons are enabled when the consent box is checked and
            ' vag_ACTCTD is set, or when the date in txt_DTCPAC is earlier than vag_DTLGPD.
            If (.chk_TCTD.Checked And vag_ACTCTD) Or (.txt_DTCPAC.Value < vag_DTLGPD) Then
                .cmd_EnvioEmail.Enabled = True
                .cmd_Prontuario.Enabled = True
            Else
                .cmd_EnvioEmail.Enabled = False
                .cmd_Prontuario.Enabled = False
            End If
        End With

    End Sub
    ''' <summary>
    ''' Runs HabilitaObjetosdeDados1 before HabilitaObjetosdeDados2 with the same CON value.
    ''' </summary>
    Public Sub HabilitaObjetosdeDados(ByRef CON As String) 'Habilita objetos de dados de acordo com a variável (CON)

        'Para novas vertentes, DUPLICAR CHAMADA ABAIXO e COLOCAR CLÁUSULAS DE CONTROLE conforme a necessidade
        'Habilita objetos de dados conforme o caso
        HabilitaObjetosdeDados1(CON)
        HabilitaObjetosdeDados2(CON)

    End Sub
    ''' <summary>
    ''' CON is converted from String to Boolean on each Enabled assignment, so it must hold text
    ''' such as "True" or "False".
    ''' </summary>
    Public Sub HabilitaObjetosdeDados1(ByRef CON As String) 'Habilita objetos de dados de acordo com a variável (CON)

        'Se nova vertente, COLOCAR CLÁUSULAS DE CONTROLE conforme a necessidade
        'Torna visível fotografia do PACIENTE
        With Me
            ' The photo message label is visible only while no image is loaded.
            If Not IsNothing(.img_FOTPAC.Image) Then
                .lbl_FotografiaMsg.Visible = False
            Else
                .lbl_FotografiaMsg.Visible = True
            End If
        End With

        With Me
            .txt_NUMPAC.Enabled = CON
            .txt_DTCPAC.Enabled = CON
            .cbo_MEDPAC.Enabled = CON
            .txt_NOMPAC.Enabled = CON
            .chk_TCTD.Enabled = CON
            ' With the box unchecked, the term button is disabled. With a "Ver" caption it stays
            ' enabled even while fields are locked, so a stored term can still be opened.
            ' Otherwise it follows CON.
            If .chk_TCTD.Checked Then
                If .cmd_ArquivaTermoTCTD.Text = "Ver" Then
                    .cmd_ArquivaTermoTCTD.Enabled = True
                Else
                    .cmd_ArquivaTermoTCTD.Enabled = CON
                End If
            Else
                .cmd_ArquivaTermoTCTD.Enabled = False
            End If
        End With

    End Sub
End Class
