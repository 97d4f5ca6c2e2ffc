' Runs the receipt form's record cycle on the tbm_Recibos recordset: opening the filtered list at
' its lowest or highest number, starting an add or an edit, validating and saving, cancelling back
' to the record shown before, toggling the ANULAD flag, and building the printed receipt text. Add
' and edit set operacao, which save and cancel later check and clear, and BOOKMA keeps the
' previous record for a cancel. Saving checks the number against tbc_Recibos, then the patient
' through VerificaPaciente, which leaves tbc_Pacientes on the match, then the value, then runs
' VariaveisSalva, Update, optional printing through MontaTexto and a reload by number.
Partial Friend Class frm_Recibos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed to mdg_TrataErro and to mdg_ObjetosEdicaoHabilita after save and cancel, and used as
    ''' the table searched by the Localizar form.
    ''' </summary>
    Private Const Tabela As String = "Recibos"

    Public Sub EditarPrimeiroCadastro()
        ' Ascending NUMREC order makes the first row of the new dynaset, where DAO positions a
        ' non-empty recordset, the lowest-numbered receipt matching FiltroMedRec; later navigation
        ' follows the same order.
        SelectMan = SelectGer & " where " & FiltroMedRec & " order by NUMREC asc"
        tbm_Recibos = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset,
                                                DAO.RecordsetOptionEnum.dbSeeChanges,
                                                DAO.LockTypeEnum.dbOptimistic)
        ' On a dynaset RecordCount is above zero whenever any row exists, even before MoveLast, so
        ' the test means only "is anything there".
        If tbm_Recibos.RecordCount > 0 Then
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum recibo cadastrado !", vbExclamation, "ATENÇÃO")
        End If
    End Sub
    Public Sub EditarUltimoCadastro()
        ' Descending order puts the highest number first, so the same first-row positioning shows
        ' the newest receipt, and later navigation runs backwards.
        SelectMan = SelectGer & " where " & FiltroMedRec & " order by NUMREC desc"
        tbm_Recibos = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset,
                                                DAO.RecordsetOptionEnum.dbSeeChanges,
                                                DAO.LockTypeEnum.dbOptimistic)
        If tbm_Recibos.RecordCount > 0 Then
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum recibo cadastrado !", vbExclamation, "ATENÇÃO")
        End If
    End Sub
    Public Sub EditarIncluirCadastro()
        On Error GoTo L0
        ' A vag_ACIREC below 1 blocks adding, editing and annulling; the same level is handed to
        ' mdg_ObjetosEdicaoHabilita to set which controls can be edited.
        If vag_ACIREC < 1 Then
            MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
        Else
            ' The current record is remembered before AddNew so a cancel can return to it; with no
            ' rows there is no current record, BOOKMA keeps its old value and cancel clears the
            ' fields instead. The bookmark bytes become a string here and bytes again on cancel,
            ' with the same encoding.
            If tbm_Recibos.RecordCount <> 0 Then BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Recibos.Bookmark)
            ' AddNew only opens a buffer; no row exists until EditarSalvarCadastro calls Update,
            ' and CancelUpdate throws it away.
            tbm_Recibos.AddNew()
            operacao = "inclusão"
            TabelaMedicos()
            AtualizaConvenios()
            VariaveisLimpa()
            HabilitaObjetosdeDados(True)
            HabilitaObjetosComandos()
            mdg_ObjetosEdicaoHabilita("geral", vag_ACIREC, operacao)
        End If
        Exit Sub
L0:
        ' When mdg_TrataErro returns True, Resume repeats the statement that failed; otherwise the
        ' routine ends without passing the error on.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub
    Public Sub EditarModificarCadastro()
        On Error GoTo L0
        If vag_ACIREC < 1 Then
            MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
        Else
            If tbm_Recibos.RecordCount > 0 Then
                ' Requery reloads the rows before editing, and the bookmark is taken after it
                ' because DAO bookmarks from before a Requery are no longer valid.
                tbm_Recibos.Requery()
                AtualizaConvenios()
                VariaveisRecupera()
                BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Recibos.Bookmark)
                ' Edit copies the current row into the buffer; with optimistic locking a conflict
                ' with another user shows up only at Update.
                tbm_Recibos.Edit()
                operacao = "alteração"
                HabilitaObjetosdeDados(True)
                HabilitaObjetosComandos()
                mdg_ObjetosEdicaoHabilita("geral", vag_ACIREC, operacao)
            Else
                MsgBox("Não há nenhum recibo cadastrado !", vbExclamation, "ATENÇÃO")
            End If
        End If
        Exit Sub
L0:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub
    Public Function EditarSalvarCadastro() As Boolean
        On Error GoTo L0
        Dim NUM As Integer
        Dim MED As Short
        Dim TipCab As Short
        EditarSalvarCadastro = False
        ' The number must be positive and not used by another receipt; the stored number is the
        ' edit buffer's until VariaveisSalva runs.
        NUM = Val(txt_NUMREC.Text)
        If NUM <= 0 Then
            MsgBox("Número inválido !", vbExclamation, "ATENÇÃO")
            txt_NUMREC.Focus()
            Exit Function
        End If
        ' Every number is checked on inclusion, but on alteration only when it differs from the
        ' stored one, so an edited receipt does not collide with itself: editing receipt 15 and
        ' keeping 15 skips the Seek, while changing it to 16 seeks 16.
        If operacao = "inclusão" OrElse NUM <> tbm_Recibos.Fields("NUMREC").Value Then
            ' Seek needs a table-type recordset with a current index, so the NUMREC index is set
            ' before each search.
            tbc_Recibos.Index = "NUMREC"
            tbc_Recibos.Seek("=", NUM)
            If Not tbc_Recibos.NoMatch Then
                MsgBox("Recibo já cadastrado com este número !", vbExclamation, "ATENÇÃO")
                txt_NUMREC.Focus()
                Exit Function
            End If
        End If
        ' VerificaPaciente leaves tbc_Pacientes on the typed patient, which MontaTexto prints below;
        ' the receipt takes that patient's number.
        If Not VerificaPaciente(txt_NOMPAC.Text) Then
            txt_NOMPAC.Focus()
            Exit Function
        End If
        ' If several patients share the trimmed name, the number comes from the row the dynaset is
        ' on, its first match.
        NumPac = tbc_Pacientes.Fields("NUMPAC").Value
        If Not VerificaValor(CDec(txt_VALTOT.Text)) Then
            cbo_TIPPRO0.Focus()
            Exit Function
        End If
        ' Update runs only when VariaveisSalva returns True, so a refused copy leaves the buffer
        ' open and the form still in edit mode.
        If VariaveisSalva() Then
            tbm_Recibos.Update()
            ' The receipt is printed in the chosen number of copies ("Nenhuma" prints none), in
            ' the name of the professional (AUTREC 0) or of the office.
            If QtdVia > 0 Then
                MED = GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex)
                ' TipCab is 2 when the professional's header is chosen and 1 for the office; MED
                ' is the item data of the selected professional.
                TipCab = IIf(chk_AutRecMedico.Checked, 2, 1)
                mdg_ImprimirRecibo("RECIBO", MontaTexto(), txt_DATREC.Value, MED, TipCab, QtdVia)
            End If
            ' operacao is cleared first, so mdg_ObjetosEdicaoHabilita below gets an empty
            ' operation and sets view mode.
            operacao = ""
            AtualizaMedicos()
            ' The saved receipt is read again by its number.
            LocalizaRecibo(CStr(NUM))
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACIREC, operacao)
            EditarSalvarCadastro = True
        End If
        Exit Function
L0:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Function
    Public Sub EditarCancelarCadastro()
        On Error GoTo L0
        ' With no add or edit open, operacao is empty and the command does nothing.
        If operacao <> "" Then
            If MsgBox("Abandona " & operacao & " do cadastro de Recibo ?", vbQuestion + vbYesNo + vbDefaultButton2, "ATENÇÃO") = vbYes Then
                ' CancelUpdate drops the pending AddNew or Edit buffer, so nothing typed is
                ' written.
                tbm_Recibos.CancelUpdate()
                operacao = ""
                TabelaMedicos()
                ' The receipt shown when the edit began is found again by the bookmark kept then.
                If tbm_Recibos.RecordCount > 0 Then
                    tbm_Recibos.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
                    VariaveisRecupera()
                Else
                    VariaveisLimpa()
                End If
                HabilitaObjetosdeDados(False)
                HabilitaObjetosComandos()
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACIREC, operacao)
            Else
                ' Answering No keeps the edit open and returns the cursor to the patient name.
                txt_NOMPAC.Focus()
            End If
        End If
        Exit Sub
L0:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub
    Public Sub EditarExcluirCadastro()
        On Error GoTo L0
        If vag_ACIREC < 1 Then
            MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
        Else
            If tbm_Recibos.RecordCount > 0 Then
                ' Receipts are never deleted here: the command flips ANULAD, annulling a valid
                ' receipt or restoring an annulled one after confirmation.
                If tbm_Recibos.Fields("ANULAD").Value = False Then
                    If MsgBox("Confirma cancelamento Do recibo ?", vbQuestion + vbYesNo + vbDefaultButton2, "ATENÇÃO") = vbYes Then
                        tbm_Recibos.Edit()
                        tbm_Recibos.Fields("ANULAD").Value = True
                        ' Update(1, False) writes the flag at once as a regular update, without
                        ' forcing over a conflicting change.
                        tbm_Recibos.Update(1, False)
                    End If
                Else
                    If MsgBox("Confirma descancelamento Do recibo ?", vbQuestion + vbYesNo + vbDefaultButton2, "ATENÇÃO") = vbYes Then
                        tbm_Recibos.Edit()
                        tbm_Recibos.Fields("ANULAD").Value = False
                        tbm_Recibos.Update(1, False)
                    End If
                End If
                ' The label is refreshed from the stored flag on both paths, including when the
                ' user answered No.
                lbl_Anulado.Visible = tbm_Recibos.Fields("ANULAD").Value
            Else
                MsgBox("Não há nenhum recibo cadastrado !", vbExclamation, "ATENÇÃO")
            End If
        End If
        Exit Sub
L0:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        ' When mdg_TrataErro returns False this routine, unlike the others, carries on after the
        ' failing statement.
        Resume Next
    End Sub
    Public Sub EditarLocalizarCadastro()
        ' Six result columns and three sort orders; each order row uses columns 1 to 3 for
        ' caption, field name and type code, and column 0 is left unset.
        vag_CAMPES = New Object(5) {}
        vag_ORDPES = New Object(2, 3) {}
        ' The emptiness check uses tbc_Recibos, not the filtered tbm_Recibos.
        If tbc_Recibos.RecordCount > 0 Then
            vag_TABPES = Tabela
            vag_FILPES = FiltroMedRec
            vag_ORDPES(0, 1) = "Número Do Recibo" ' Nome Do indice 1
            vag_ORDPES(0, 2) = "NUMREC"           ' Nome Do campo indice 1
            vag_ORDPES(0, 3) = "CN"               ' Tipo Do campo indice 1
            vag_ORDPES(1, 1) = "Data Do Recibo"   ' Nome Do indice 2
            vag_ORDPES(1, 2) = "DATREC"           ' Nome Do campo indice 2
            vag_ORDPES(1, 3) = "D"                ' Tipo Do campo indice 2
            vag_ORDPES(2, 1) = "Número Do Paciente"   ' Nome Do indice 3
            vag_ORDPES(2, 2) = "NUMPAC"           ' Nome Do campo indice 3
            vag_ORDPES(2, 3) = "CN"               ' Tipo Do campo indice 3
            vag_CAMPES(0) = "NUMREC"
            vag_CAMPES(1) = "DATREC"
            vag_CAMPES(2) = "NUMPAC"
            vag_CAMPES(3) = "VL1PRO"
            vag_CAMPES(4) = "VL2PRO"
            vag_CAMPES(5) = "VL3PRO"
            vag_MULPES = False
            ' -1 marks "nothing chosen"; a value of 0 or more after the search form closes is
            ' taken as the receipt number to show.
            vag_RETPES(0) = -1
            mdg_LerFormulario(frm_Localizar, 1, 9)
            If vag_RETPES(0) >= 0 Then
                LocalizaRecibo(vag_RETPES(0))
            End If
        Else
            MsgBox("Não há nenhum Recibo cadastrado !", vbExclamation, "ATENÇÃO")
        End If
    End Sub
    Public Sub EditarFecharCadastro()
        Close()
    End Sub
    Public Function VerificaPaciente(ByVal NOM As String) As Boolean
        ' A blank or all-space name is rejected before any query; the 0 assigned converts to
        ' False.
        If Trim(NOM) = "" Then
            MsgBox("Digite nome do Paciente !", vbExclamation, "ATENÇÃO")
            VerificaPaciente = 0
            Return VerificaPaciente
        Else
            ' Single quotes are doubled so a name with an apostrophe stays one SQL literal, and
            ' both sides are trimmed, so the match is exact apart from edge spaces.
            FiltroPac = " And Trim(NOMPAC) = '" & Replace(Trim(NOM), "'", "''") & "'"
            ' The name is combined with the professional filter and the filter that leaves out
            ' excluded, deceased or cancelled patients.
            SelectPac = "select * from Pacientes where " & FiltroMedTab & vag_FilPacExcObtCan & FiltroPac
            tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectPac, DAO.RecordsetTypeEnum.dbOpenDynaset)
            If tbc_Pacientes.RecordCount <= 0 Then
                ' When the filtered query is empty, an unfiltered lookup by name tells a missing
                ' patient from a blocked one, only to choose the message.
                If mdg_LocalizaBDNome("Pacientes", NOM).RecordCount = 0 Then
                    MsgBox("Paciente inexistente !" & Chr(13) &
                       "Digite parcialmente o nome paciente e clique" & Chr(13) &
                       "na Lupa ao lado para localizá-lo", vbExclamation, "ATENÇÃO")
                Else
                    MsgBox("Paciente excluído, óbito ou cancelado !" & Chr(13) &
                       "Solicitação de exames bloqueada para este paciente," & Chr(13) &
                       "escolha outro paciente ou modifique o cadastro deste" & Chr(13) &
                       "paciente.", vbExclamation, "ATENÇÃO")
                End If
                VerificaPaciente = 0
                Return VerificaPaciente
            Else
                ' True leaves tbc_Pacientes open on the matching patient, which the caller reads
                ' NUMPAC from and MontaTexto reads CPF and sex from.
                VerificaPaciente = 1
                Return VerificaPaciente
            End If
        End If
    End Function
    Public Function VerificaValor(Valor As Integer) As Boolean
        ' Zero and negative totals are rejected, and the caller moves focus to the first procedure
        ' type.
        If Valor <= 0 Then
            MsgBox("Valor inválido, selecione algum procedimento !", vbExclamation, "ATENÇÃO")
            VerificaValor = 0
            Return VerificaValor
        Else
            VerificaValor = 1
            Return VerificaValor
        End If
    End Function
    Public Function ProximoNumero() As Integer
        ' The emptiness test and the number both use tbc_Recibos; with no rows, numbering
        ' starts at 1.
        If tbc_Recibos.RecordCount > 0 Then
            ' With the NUMREC index, MoveLast lands on the highest number, so the result is that
            ' number plus one: a highest receipt of 120 gives 121.
            tbc_Recibos.Index = "NUMREC"
            tbc_Recibos.MoveLast()
            ProximoNumero = tbc_Recibos.Fields("NUMREC").Value + 1
        Else
            ProximoNumero = 1
        End If
    End Function
    Public Function MontaTexto() As String
        Dim tbl_Diagnosticos As DAO.Recordset
        Dim TIPCON As Short = 0, TIPEXA As Short = 0, TIPTRC As Short = 0, TIPTRL As Short = 0
        Dim aux As String = ""
        Dim str As String
        ' SelectedIndex 0 means the patient pays, with data from tbc_Pacientes; 1 is a third-party
        ' person with CPF, and any other index a company with CNPJ.
        If cbo_SNTERC.SelectedIndex = 0 Then
            If Not IsDBNull(tbc_Pacientes.Fields("CPFPAC").Value) Then
                If Trim(tbc_Pacientes.Fields("CPFPAC").Value) <> "" Then
                    aux = mdg_Limpa_CPF_CNPJ(Trim(tbc_Pacientes.Fields("CPFPAC").Value))
                    ' The cleaned CPF is cut as nine digits, a hyphen and two digits:
                    ' "12345678901" becomes "123456789-01".
                    aux = " (CPF: " & Mid(aux, 1, 9) & "-" & Mid(aux, 10, 2) & ")"
                End If
            End If
            ' SEXPAC 1 gives "Sr.", 2 gives "Sra.", and any other value the neutral "Sr(a).".
            Select Case tbc_Pacientes.Fields("SEXPAC").Value
                Case 1
                    str = "Recebemos do Sr. " & Trim(txt_NOMPAC.Text) & aux & " à quantia de R$ "
                Case 2
                    str = "Recebemos da Sra. " & Trim(txt_NOMPAC.Text) & aux & " à quantia de R$ "
                Case Else
                    str = "Recebemos do Sr(a). " & Trim(txt_NOMPAC.Text) & aux & " à quantia de R$ "
            End Select
        Else
            If Not IsDBNull(txt_CPFTER.Text) Then
                If Trim(txt_CPFTER.Text) <> "" Then
                    If cbo_SNTERC.SelectedIndex = 1 Then
                        aux = " (CPF: " & Mid(Trim(txt_CPFTER.Text), 1, 9) & "-" & Mid(Trim(txt_CPFTER.Text), 10, 2) & ")"
                    Else
                        aux = Trim(txt_CPFTER.Text)
                        ' The CNPJ is cut as 8/4-2: "12345678000199" becomes "12345678/0001-99".
                        aux = " (CNPJ: " & Mid(aux, 1, 8) & "/" & Mid(aux, 9, 4) & "-" & Mid(aux, 13, 2) & ")"
                    End If
                End If
            End If
            If cbo_SNTERC.SelectedIndex = 1 Then
                str = "Recebemos do Sr(a) " & Trim(txt_NOMTER.Text) & aux & " à quantia de R$ "
            Else
                str = "Recebemos da " & Trim(txt_NOMTER.Text) & aux & " à quantia de R$ "
            End If
        End If
        ' The total is printed with grouped thousands and two decimals, using the current
        ' culture's separators, followed by its value in words.
        str = str & Format(CType(txt_VALTOT.Text, Decimal), "###,###,##0.00")
        str = str & " (" & mdg_ValorExtenso(CDec(txt_VALTOT.Text)) & ") "
        ' In summary mode each of the three type combos adds to one counter: index 1 consultation,
        ' 2 exam, 3 clinical treatment, 4 surgical treatment; any other index is not counted.
        If chk_SimRecSim.Checked = True Then
            str = str & "referente a"
            Select Case cbo_TIPPRO0.SelectedIndex
                Case 1 : TIPCON = TIPCON + 1
                Case 2 : TIPEXA = TIPEXA + 1
                Case 3 : TIPTRC = TIPTRC + 1
                Case 4 : TIPTRL = TIPTRL + 1
            End Select
            Select Case cbo_TIPPRO1.SelectedIndex
                Case 1 : TIPCON = TIPCON + 1
                Case 2 : TIPEXA = TIPEXA + 1
                Case 3 : TIPTRC = TIPTRC + 1
                Case 4 : TIPTRL = TIPTRL + 1
            End Select
            Select Case cbo_TIPPRO2.SelectedIndex
                Case 1 : TIPCON = TIPCON + 1
                Case 2 : TIPEXA = TIPEXA + 1
                Case 3 : TIPTRC = TIPTRC + 1
                Case 4 : TIPTRL = TIPTRL + 1
            End Select
            ' Counts above 1 switch to the plural: two consultations and one exam give "referente
            ' a consultas médicas e exame.", since the exam sees a consultation before it and no
            ' treatments after it and so adds " e".
            Select Case TIPCON
                Case 1
                    str = str & " consulta médica"
                Case Is > 1
                    str = str & " consultas médicas"
            End Select
            ' A kind gets a comma when a later kind follows and " e" when it is the last one:
            ' consultation, exam and clinical treatment give "consulta médica, exame e tratamento
            ' clínico".
            If TIPEXA <> 0 Then
                If TIPCON <> 0 Then
                    If TIPTRC <> 0 Or TIPTRL <> 0 Then
                        str = str & ","
                    Else
                        str = str & " e"
                    End If
                End If
                Select Case TIPEXA
                    Case 1
                        str = str & " exame"
                    Case Is > 1
                        str = str & " exames"
                End Select
            End If
            If TIPTRC <> 0 Then
                If TIPCON <> 0 Or TIPEXA <> 0 Then
                    If TIPTRL <> 0 Then
                        str = str & ","
                    Else
                        str = str & " e"
                    End If
                End If
                Select Case TIPTRC
                    Case 1
                        str = str & " tratamento clínico"
                    Case Is > 1
                        str = str & " tratamentos clínicos"
                End Select
            End If
            If TIPTRL <> 0 Then
                If TIPCON <> 0 Or TIPEXA <> 0 Or TIPTRC <> 0 Then
                    str = str & " e"
                End If
                Select Case TIPTRL
                    Case 1
                        str = str & " tratamento cirúrgico"
                    Case Is > 1
                        str = str & " tratamentos cirúrgicos"
                End Select
            End If
            str = str & "."
        Else
            ' Detailed mode lists the patient, one line per procedure with its own value, and one
            ' line per chosen diagnosis.
            str = str & " referente ao Paciente, procedimento(s)"
            str = str & " e diagnósticos(s) abaixo relacionado(s):"
            str = str & vbCrLf & vbCrLf & "Paciente: " & Trim(txt_NOMPAC.Text)
            str = str & vbCrLf & vbCrLf & "Procedimento(s):"
            ' Type 1 prints as "Consulta" with that line's value; higher types print the chosen
            ' procedure's text only when one is selected, and index 0 prints nothing.
            Select Case cbo_TIPPRO0.SelectedIndex
                Case 1
                    str = str & vbCrLf & "Consulta, no valor de R$ " & Format(CType(txt_VALPRO0.Text, Decimal), "###,###,##0.00")
                Case Is > 1
                    If cbo_NUMPRO0.SelectedIndex <> 0 Then
                        str = str & vbCrLf & cbo_NUMPRO0.Text & ", no valor de R$ " & Format(CType(txt_VALPRO0.Text, Decimal), "###,###,##0.00")
                    End If
            End Select
            Select Case cbo_TIPPRO1.SelectedIndex
                Case 1
                    str = str & vbCrLf & "Consulta, no valor de R$ " & Format(CType(txt_VALPRO1.Text, Decimal), "###,###,##0.00")
                Case Is > 1
                    If cbo_NUMPRO1.SelectedIndex <> 0 Then
                        str = str & vbCrLf & cbo_NUMPRO1.Text & ", no valor de R$ " & Format(CType(txt_VALPRO1.Text, Decimal), "###,###,##0.00")
                    End If
            End Select
            Select Case cbo_TIPPRO2.SelectedIndex
                Case 1
                    str = str & vbCrLf & "Consulta, no valor de R$ " & Format(CType(txt_VALPRO2.Text, Decimal), "###,###,##0.00")
                Case Is > 1
                    If cbo_NUMPRO2.SelectedIndex <> 0 Then
                        str = str & vbCrLf & cbo_NUMPRO2.Text & ", no valor de R$ " & Format(CType(txt_VALPRO2.Text, Decimal), "###,###,##0.00")
                    End If
            End Select
            str = str & vbCrLf & vbCrLf & "Diagnóstico(s):"
            ' Index 0 means no diagnosis; when the Diagnosticos row is found its CIDDIA code is
            ' appended in parentheses, otherwise only the combo text is printed.
            If cbo_NUMDIA0.SelectedIndex <> 0 Then
                tbl_Diagnosticos = mdg_LocalizaBDNumero("Diagnosticos", GetItemDataCbox(cbo_NUMDIA0, cbo_NUMDIA0.SelectedIndex))
                If tbl_Diagnosticos.RecordCount > 0 Then
                    str = str & vbCrLf & cbo_NUMDIA0.Text & " (" + tbl_Diagnosticos.Fields("CIDDIA").Value + ")"
                Else
                    str = str & vbCrLf & cbo_NUMDIA0.Text
                End If
            End If
            If cbo_NUMDIA1.SelectedIndex <> 0 Then
                tbl_Diagnosticos = mdg_LocalizaBDNumero("Diagnosticos", GetItemDataCbox(cbo_NUMDIA1, cbo_NUMDIA1.SelectedIndex))
                If tbl_Diagnosticos.RecordCount > 0 Then
                    str = str & vbCrLf & cbo_NUMDIA1.Text & " (" + tbl_Diagnosticos.Fields("CIDDIA").Value + ")"
                Else
                    str = str & vbCrLf & cbo_NUMDIA1.Text
                End If
            End If
            If cbo_NUMDIA2.SelectedIndex <> 0 Then
                tbl_Diagnosticos = mdg_LocalizaBDNumero("Diagnosticos", GetItemDataCbox(cbo_NUMDIA2, cbo_NUMDIA2.SelectedIndex))
                If tbl_Diagnosticos.RecordCount > 0 Then
                    str = str & vbCrLf & cbo_NUMDIA2.Text & " (" + tbl_Diagnosticos.Fields("CIDDIA").Value + ")"
                Else
                    str = str & vbCrLf & cbo_NUMDIA2.Text
                End If
            End If
            If cbo_NUMDIA3.SelectedIndex <> 0 Then
                tbl_Diagnosticos = mdg_LocalizaBDNumero("Diagnosticos", GetItemDataCbox(cbo_NUMDIA3, cbo_NUMDIA3.SelectedIndex))
                If tbl_Diagnosticos.RecordCount > 0 Then
                    str = str & vbCrLf & cbo_NUMDIA3.Text & " (" + tbl_Diagnosticos.Fields("CIDDIA").Value + ")"
                Else
                    str = str & vbCrLf & cbo_NUMDIA3.Text
                End If
            End If
        End If
        MontaTexto = str
    End Function
End Class
