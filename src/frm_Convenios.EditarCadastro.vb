' Browses and edits the records of the Convenios table through a one-row dynaset, tbm_Convenios,
' which each move reopens with a query built from SelectGer, the FiltroMed filter and the OrderBy
' column. A second, read-only recordset over the whole table, tbc_Convenios, supplies the next
' free number. Insert and modify start an AddNew or Edit, set operacao and switch the controls
' into edit mode through the Habilita routines. Save or cancel then ends that pending change,
' clears operacao and switches back to browsing. AbrirTabelas has to run first, because the
' navigation and editing routines use both recordsets and the SelectGer it sets.
Partial Friend Class frm_Convenios
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Returns False after showing its own warning, so a caller only needs to move the focus and
    ''' stop. Zero counts as valid, and only a value below zero is refused.
    ''' </summary>
    Function VerificaValor(ByRef Num As Decimal) As Boolean
        If IsNumeric(Num) Then
            If Num < 0 Then
                MsgBox("Valor inválido, digite apenas valor positivo !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                VerificaValor = False
                Exit Function
            End If
        Else
            MsgBox("Valor inválido, digite apenas números !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaValor = False
            Exit Function
        End If
        VerificaValor = True
    End Function
    Function AbrirTabelas() As Boolean
        ' When mdg_TrataErro returns True, Resume retries the statement that failed; otherwise the
        ' function returns False.
        On Error GoTo TrataErro
        SelectGer = "select top 1 * from Convenios"
        ' Because SelectGer asks for top 1 and the order is descending, the form opens on the row
        ' with the highest OrderBy value that FiltroMed allows.
        SelectMan = SelectGer & " where " & FiltroMed & " order by " & OrderBy & " desc"
        tbm_Convenios = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset)
        ' Opened on the table name, this recordset is later given an Index by ProximoNumero, so it
        ' must stay opened this way for that to work.
        tbc_Convenios = dbg_Sistema.OpenRecordset("Convenios", , DAO.RecordsetOptionEnum.dbReadOnly)
        AbrirTabelas = True
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        AbrirTabelas = False
    End Function
    Sub AtualizaMedicos()
        ' The item data of the selected doctor is kept so the same doctor can be selected again
        ' after the list is rebuilt.
        Dim MEDANT As Short
        If IsNumeric(cbo_MEDCON.SelectedIndex) And cbo_MEDCON.SelectedIndex >= 0 Then
            MEDANT = GetItemDataCbox(cbo_MEDCON, cbo_MEDCON.SelectedIndex)
        Else
            MEDANT = 0
        End If
        TabelaMedicos()
        cbo_MEDCON.SelectedIndex = ProcuraMedico(MEDANT)
    End Sub
    Sub TabelaMedicos()
        Dim MEDCON As Short
        Dim cont As Short
        ' Index 0 always holds item data 0, which AtualizaMedicos and ProcuraMedico fall back to.
        cbo_MEDCON.Items.Clear()
        cbo_MEDCON.Items.Add(New MeuItemData(0, "Consultório (todos)"))
        ' A nonzero vag_MEDUSU limits the list to that one doctor, read from the vag_ arrays at
        ' that position.
        If vag_MEDUSU <> 0 Then
            cbo_MEDCON.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            cont = 1
            For MEDCON = 1 To vag_QTDMED
                ' Only during inclusion are doctors flagged in vag_CANMED left out.
                ' EditarIncluirCadastro sets operacao before it calls this routine, and that order
                ' is needed for the filter to apply.
                If operacao = "inclusão" Then
                    If Not vag_CANMED(MEDCON) Then
                        cbo_MEDCON.Items.Add(New MeuItemData(vag_NUMMED(MEDCON), vag_SIGMED(MEDCON)))
                        cont = cont + 1
                    End If
                Else
                    cbo_MEDCON.Items.Add(New MeuItemData(vag_NUMMED(MEDCON), vag_SIGMED(MEDCON)))
                End If
            Next MEDCON
        End If
    End Sub
    Sub TabelaProcedimentos()
        Dim cont As Short
        ' Each entry is inserted at its own array index, so when the list starts empty a combo
        ' position equals its index in vag_TABPRO.
        For cont = 0 To UBound(vag_TABPRO)
            cbo_TABCON.Items.Insert(cont, vag_TABPRO(cont))
        Next cont
    End Sub
    Sub HabilitaObjetosComandos()
        ' While a record is being inserted or altered, only Save and Cancel are available, so the
        ' pending AddNew or Edit cannot be left by moving to another record. Any other value,
        ' including the empty string, restores browsing.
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
    ''' The address and postcode buttons are disabled whatever CON holds.
    ''' </summary>
    Sub HabilitaObjetosdeDados(ByRef CON As String)
        txt_NUMCON.Enabled = CON
        txt_ANSCON.Enabled = CON
        txt_CPOCON.Enabled = CON
        cbo_MEDCON.Enabled = CON
        txt_SIGCON.Enabled = CON
        txt_PLACON.Enabled = CON
        txt_NOMCON.Enabled = CON
        txt_ENDCON.Enabled = CON
        cmd_Endereco.Enabled = False
        txt_BAICON.Enabled = CON
        txt_CIDCON.Enabled = CON
        txt_ESTCON.Enabled = CON
        txt_CEPCON.Enabled = CON
        cmd_CEP.Enabled = False
        txt_IESCON.Enabled = CON
        txt_CGCCON.Enabled = CON
        txt_CONCON.Enabled = CON
        txt_TE1CON.Enabled = CON
        txt_TE2CON.Enabled = CON
        txt_FAXCON.Enabled = CON
        txt_EMACON.Enabled = CON
        txt_HPGCON.Enabled = CON
        txt_RETCON.Enabled = CON
        txt_VCOCON.Enabled = CON
        txt_VCHCON.Enabled = CON
        cbo_TABCON.Enabled = CON
        chk_STATUS.Enabled = CON
    End Sub
    Sub HabilitaObjetosOrdem(ByRef CON As String)
        ' The button for the current sort order is disabled so only the other order can be chosen.
        ' For example, with OrderBy "NUMCON" only the name button is enabled.
        If CON Then
            Select Case OrderBy
                Case "NUMCON"
                    cmd_OrdCodigo.Enabled = False
                    cmd_OrdNome.Enabled = True
                Case "SIGCON"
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
    End Sub
    Function ProximoNumero() As Integer
        If tbc_Convenios.RecordCount > 0 Then
            ' The index has to be set before MoveLast so that the last record is the one with the
            ' highest NUMCON.
            tbc_Convenios.Index = "NUMCON"
            tbc_Convenios.MoveLast()
            ' This is the highest NUMCON in the whole table plus one, so 17 gives 18. The empty
            ' check is made on the whole table, so only an empty table returns
            ' 1.
            ProximoNumero = tbc_Convenios.Fields("NUMCON").Value + 1
        Else
            ProximoNumero = 1
        End If
    End Function
    Function ProcuraMedico(ByVal CON As Short) As Short
        Dim PRO As Short
        Dim Procurou As Boolean
        Procurou = False
        ' If no item matches, the loop ends with PRO past the last index, which is why the result
        ' falls back to 0 rather than using PRO.
        For PRO = 0 To cbo_MEDCON.Items.Count - 1
            If GetItemDataCbox(cbo_MEDCON, PRO) = CON Then
                Procurou = True
                Exit For
            End If
        Next PRO
        ProcuraMedico = IIf(Procurou = True, PRO, 0)
    End Function
    Sub EditarAnteriorCadastro()
        ' Each move reopens the one-row query with a strict comparison against the key on screen.
        ' For example, with 17 shown, "NUMCON < 17 order by NUMCON desc" returns the nearest lower
        ' number.
        If tbm_Convenios.RecordCount > 0 Then
            Select Case OrderBy
                Case "NUMCON"
                    FiltroMan = FiltroMed & " and NUMCON < " & txt_NUMCON.Text
                Case "SIGCON"
                    ' Quotes in the acronym are doubled so they stay inside the SQL literal; O'X
                    ' becomes 'O''X'.
                    FiltroMan = FiltroMed & " and SIGCON < '" & Replace(Trim(txt_SIGCON.Text), "'", "''") & "'"
            End Select
            SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy & " desc"
            tbm_Convenios = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset)
            ' When nothing lies before the current key, the query is reopened with >= in ascending
            ' order, which brings back the current record, or the next one if it has gone.
            If tbm_Convenios.RecordCount = 0 Then
                MsgBox("Não existe Convênio anterior ao atual !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Select Case OrderBy
                    Case "NUMCON"
                        FiltroMan = FiltroMed & " and NUMCON >= " & txt_NUMCON.Text
                    Case "SIGCON"
                        FiltroMan = FiltroMed & " and SIGCON >= '" & Replace(Trim(txt_SIGCON.Text), "'", "''") & "'"
                End Select
                SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
                tbm_Convenios = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset)
            End If
            If tbm_Convenios.RecordCount > 0 Then
                VariaveisRecupera()
            Else
                VariaveisLimpa()
                MsgBox("Não há mais Convênio cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Convênio cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Sub EditarProximoCadastro()
        ' Mirror of EditarAnteriorCadastro: > in ascending order finds the next key, and the
        ' fallback uses <= in descending order to stay on the current record.
        If tbm_Convenios.RecordCount > 0 Then
            Select Case OrderBy
                Case "NUMCON"
                    FiltroMan = FiltroMed & " and NUMCON > " & txt_NUMCON.Text
                Case "SIGCON"
                    FiltroMan = FiltroMed & " and SIGCON > '" & Replace(Trim(txt_SIGCON.Text), "'", "''") & "'"
            End Select
            SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
            tbm_Convenios = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset)
            If tbm_Convenios.RecordCount = 0 Then
                MsgBox("Não existe Convênio próximo ao atual !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Select Case OrderBy
                    Case "NUMCON"
                        FiltroMan = FiltroMed & " and NUMCON <= " & txt_NUMCON.Text
                    Case "SIGCON"
                        FiltroMan = FiltroMed & " and SIGCON <= '" & Replace(Trim(txt_SIGCON.Text), "'", "''") & "'"
                End Select
                SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy & " desc"
                tbm_Convenios = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset)
            End If
            If tbm_Convenios.RecordCount > 0 Then
                VariaveisRecupera()
            Else
                VariaveisLimpa()
                MsgBox("Não há mais Convênio cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Convênio cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Sub EditarPrimeiroCadastro()
        ' Here FiltroMed is used on its own without FiltroMan, so the first row is found
        ' regardless of the record on screen.
        SelectMan = SelectGer & " where " & FiltroMed & " order by " & OrderBy & " asc"
        tbm_Convenios = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If tbm_Convenios.RecordCount > 0 Then
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Convênio cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Sub EditarUltimoCadastro()
        SelectMan = SelectGer & " where " & FiltroMed & " order by " & OrderBy & " desc"
        tbm_Convenios = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If tbm_Convenios.RecordCount > 0 Then
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Convênio cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Sub EditarIncluirCadastro()
        On Error GoTo TrataErro
        ' A vag_ACECON value below 2 refuses insert, delete and modify alike.
        If vag_ACECON < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        NUMANT = txt_NUMCON.Text
        SIGANT = txt_SIGCON.Text
        NOMANT = txt_NOMCON.Text
        PLAANT = txt_PLACON.Text
        ' The bookmark is kept as a string so EditarCancelarCadastro can return to this record;
        ' with an empty recordset no bookmark is taken, and cancel then clears the fields.
        If tbm_Convenios.RecordCount Then BOOKMA = System.Text.Encoding.Unicode.GetString(CType(tbm_Convenios.Bookmark, Byte()))
        ' AddNew is called before the fields are cleared, so the pending new record is what
        ' EditarSalvarCadastro later fills and updates.
        tbm_Convenios.AddNew()
        operacao = "inclusão"
        TabelaMedicos()
        VariaveisLimpa()
        HabilitaObjetosdeDados(True)
        HabilitaObjetosComandos()
        HabilitaObjetosOrdem(False)
        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECON, operacao)
        txt_NUMCON.Focus()
        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub
    Sub EditarExcluirCadastro()
        On Error GoTo TrataErro
        ' Numbers 0 and 1 can never be deleted; modify blocks only 1 and limits the fields for 0.
        If txt_NUMCON.Text < 2 Then
            MsgBox("Este Convênio não pode ser excluído !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If vag_ACECON < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If tbm_Convenios.RecordCount > 0 Then
            ' The deletion is only offered when LocalizaRegistro returns True for the number on
            ' screen.
            If LocalizaRegistro(txt_NUMCON.Text) Then
                If MsgBox("Confirma a exclusão do cadastro do Convênio ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                    tbm_Convenios.Delete()
                    ' After the delete the form moves to the nearest lower key. If none exists, >=
                    ' on the deleted key finds the next higher one; for example, after deleting 17
                    ' with 12 and 20 left, 12 is shown.
                    Select Case OrderBy
                        Case "NUMCON"
                            FiltroMan = FiltroMed & " and NUMCON < " & txt_NUMCON.Text
                        Case "SIGCON"
                            FiltroMan = FiltroMed & " and SIGCON < '" & Replace(Trim(txt_SIGCON.Text), "'", "''") & "'"
                    End Select
                    SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy & " desc"
                    tbm_Convenios = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset)
                    If tbm_Convenios.RecordCount = 0 Then
                        Select Case OrderBy
                            Case "NUMCON"
                                FiltroMan = FiltroMed & " and NUMCON >= " & txt_NUMCON.Text
                            Case "SIGCON"
                                FiltroMan = FiltroMed & " and SIGCON >= '" & Replace(Trim(txt_SIGCON.Text), "'", "''") & "'"
                        End Select
                        SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
                        tbm_Convenios = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset)
                    End If
                    If tbm_Convenios.RecordCount > 0 Then
                        VariaveisRecupera()
                    Else
                        MsgBox("Não há mais Convênio cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        VariaveisLimpa()
                    End If
                End If
            End If
        Else
            MsgBox("Não há nenhum Convênio cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub
    Sub EditarModificarCadastro()
        On Error GoTo TrataErro
        If txt_NUMCON.Text = 1 Then
            MsgBox("Este Convênio não pode ser alterado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If vag_ACECON < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If tbm_Convenios.RecordCount > 0 Then
            ' Confirmation is asked before the record is located, so answering No leaves the
            ' recordset untouched.
            If MsgBox("As alterações realizadas no Convênio afetaram todas os cadastros de Pacientes, Agendas de Consultas e Espera, Históricos dos Pacientes e Recibos relacionados ao mesmo." & vbCr & vbCr & "Confirma a alteração do cadastro do Convênio ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                If LocalizaRegistro(CShort(txt_NUMCON.Text)) Then
                    NUMANT = txt_NUMCON.Text
                    SIGANT = txt_SIGCON.Text
                    NOMANT = txt_NOMCON.Text
                    PLAANT = txt_PLACON.Text
                    ' Values and bookmark are saved only after LocalizaRegistro succeeds, so
                    ' cancel returns to the record that was really being edited.
                    BOOKMA = System.Text.Encoding.Unicode.GetString(CType(tbm_Convenios.Bookmark, Byte()))
                    tbm_Convenios.Edit()
                    operacao = "alteração"
                    ' For number 0 only the return field, the two values and the procedure table
                    ' can be changed; every other data field stays locked.
                    If txt_NUMCON.Text = 0 Then
                        HabilitaObjetosdeDados(False)
                        txt_RETCON.Enabled = True
                        txt_VCOCON.Enabled = True
                        txt_VCHCON.Enabled = True
                        cbo_TABCON.Enabled = True
                        txt_VCOCON.Focus()
                    Else
                        ' The number stays locked in alteration, so an edited record keeps its
                        ' key.
                        HabilitaObjetosdeDados(True)
                        txt_NUMCON.Enabled = False
                        txt_ANSCON.Focus()
                    End If
                    HabilitaObjetosComandos()
                    HabilitaObjetosOrdem(False)
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECON, operacao)
                End If
            End If
        Else
            MsgBox("Não há nenhum Convênio cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub
    Function EditarSalvarCadastro() As Boolean
        On Error GoTo TrataErro
        Dim NUMERO As Integer
        EditarSalvarCadastro = False
        ' Each check shows its own message. The AddNew or Edit stays pending, so the user can
        ' correct the field or cancel. Acronym, name and plan are checked trimmed, as
        ' VariaveisSalva stores them.
        NUMERO = Val(txt_NUMCON.Text)
        If Not VerificaNumero(NUMERO) Then
            txt_NUMCON.Focus()
            Exit Function
        End If
        If Not VerificaSigla(Trim(txt_SIGCON.Text), Trim(txt_PLACON.Text)) Then
            txt_SIGCON.Focus()
            Exit Function
        End If
        If Not VerificaNome(Trim(txt_NOMCON.Text), Trim(txt_PLACON.Text)) Then
            txt_NOMCON.Focus()
            Exit Function
        End If
        ' Text that CDec cannot convert raises an error and goes to TrataErro before VerificaValor
        ' runs.
        If Not VerificaValor(CDec(txt_VCOCON.Text)) Then
            txt_VCOCON.Focus()
            Exit Function
        End If
        If Not VerificaValor(CDec(txt_VCHCON.Text)) Then
            txt_VCHCON.Focus()
            Exit Function
        End If
        ' When VariaveisSalva returns False, nothing is written and the AddNew or Edit stays
        ' pending, as with the checks above.
        If VariaveisSalva() Then
            tbm_Convenios.Update()
            EditarSalvarCadastro = True
            operacao = ""
            ' Browsing lists every doctor again, inclusion had left the cancelled ones out.
            TabelaMedicos()
            ' The one-row recordset is reopened on the saved plan, which also shows it.
            LocalizaRegistro(NUMERO)
            ' The switch back to browsing happens only after Update succeeds, with operacao
            ' already cleared so the command buttons return to their browsing state.
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECON, operacao)
        End If
        Exit Function
TrataErro:
        ' Without a retry the function returns False and the record stays pending.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Function
    Sub EditarCancelarCadastro()
        On Error GoTo TrataErro
        ' With operacao empty there is no pending AddNew or Edit, so the routine does nothing.
        If operacao <> "" Then
            ' Drops the pending AddNew or Edit and goes back to the plan shown before it began.
            tbm_Convenios.CancelUpdate()
            operacao = ""
            TabelaMedicos()
            If tbm_Convenios.RecordCount > 0 Then
                ' The bookmark string taken before AddNew or Edit is turned back into bytes to
                ' move to that record.
                tbm_Convenios.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
                VariaveisRecupera()
            Else
                VariaveisLimpa()
            End If
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECON, operacao)
        End If
        Exit Sub
TrataErro:
        ' Without a retry the next statement runs, so the form still returns to browsing.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        Resume Next
    End Sub
End Class
