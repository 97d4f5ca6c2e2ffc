' Copies one agreement record between the recordset tbm_Convenios and the form's controls, and
' checks the number, acronym, name and plan for duplicates before saving. VariaveisRecupera fills
' the controls from the current record of tbm_Convenios, and VariaveisSalva writes them back into
' its fields. Neither function moves the record or commits it, so the caller must position and
' update the recordset. The Verifica functions seek in a second recordset, tbc_Convenios, and
' change its Index and position. They skip the lookup when operacao is not "inclusão" and the keys
' still equal NUMANT, SIGANT, NOMANT or PLAANT, and each shows its own message box before
' returning False.
Partial Friend Class frm_Convenios
	Inherits Form
#Region "Rotinas"
	Public Function VariaveisRecupera() As Boolean
		' Any runtime error jumps to the handler below, which either retries the failing statement
		' or returns False after a warning.
		On Error GoTo Erro_VariaveisRecupera
		' NUMCON, SIGCON, NOMCON, VCOCON and VCHCON are converted without an IsDBNull check, so a
		' null in any of them raises a conversion error and control passes to the handler.
		txt_NUMCON.Text = tbm_Convenios.Fields("NUMCON").Value
		If IsDBNull(tbm_Convenios.Fields("ANSCON").Value) Then
			txt_ANSCON.Text = ""
		Else
			txt_ANSCON.Text = Trim(tbm_Convenios.Fields("ANSCON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("CPOCON").Value) Then
			txt_CPOCON.Text = ""
		Else
			txt_CPOCON.Text = Trim(tbm_Convenios.Fields("CPOCON").Value)
		End If
		' ProcuraMedico maps the stored doctor value to a list position, and its result goes
		' straight into SelectedIndex.
		cbo_MEDCON.SelectedIndex = ProcuraMedico(tbm_Convenios.Fields("MEDICO").Value)
		txt_SIGCON.Text = Trim(tbm_Convenios.Fields("SIGCON").Value)
		If IsDBNull(tbm_Convenios.Fields("PLACON").Value) Then
			txt_PLACON.Text = ""
		Else
			txt_PLACON.Text = Trim(tbm_Convenios.Fields("PLACON").Value)
		End If
		txt_NOMCON.Text = Trim(tbm_Convenios.Fields("NOMCON").Value)
		If IsDBNull(tbm_Convenios.Fields("ENDCON").Value) Then
			txt_ENDCON.Text = ""
		Else
			txt_ENDCON.Text = Trim(tbm_Convenios.Fields("ENDCON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("BAICON").Value) Then
			txt_BAICON.Text = ""
		Else
			txt_BAICON.Text = Trim(tbm_Convenios.Fields("BAICON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("CIDCON").Value) Then
			txt_CIDCON.Text = ""
		Else
			txt_CIDCON.Text = Trim(tbm_Convenios.Fields("CIDCON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("CIDCON").Value) Then
			txt_CIDCON.Text = ""
		Else
			txt_CIDCON.Text = Trim(tbm_Convenios.Fields("CIDCON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("ESTCON").Value) Then
			txt_ESTCON.Text = ""
		Else
			txt_ESTCON.Text = Trim(tbm_Convenios.Fields("ESTCON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("CEPCON").Value) Then
			txt_CEPCON.Text = ""
		Else
			txt_CEPCON.Text = Trim(tbm_Convenios.Fields("CEPCON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("IESCON").Value) Then
			txt_IESCON.Text = ""
		Else
			txt_IESCON.Text = Trim(tbm_Convenios.Fields("IESCON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("CGCCON").Value) Then
			txt_CGCCON.Text = ""
		Else
			txt_CGCCON.Text = Trim(tbm_Convenios.Fields("CGCCON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("CONCON").Value) Then
			txt_CONCON.Text = ""
		Else
			txt_CONCON.Text = Trim(tbm_Convenios.Fields("CONCON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("TE1CON").Value) Then
			txt_TE1CON.Text = ""
		Else
			txt_TE1CON.Text = Trim(tbm_Convenios.Fields("TE1CON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("TE2CON").Value) Then
			txt_TE2CON.Text = ""
		Else
			txt_TE2CON.Text = Trim(tbm_Convenios.Fields("TE2CON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("FAXCON").Value) Then
			txt_FAXCON.Text = ""
		Else
			txt_FAXCON.Text = Trim(tbm_Convenios.Fields("FAXCON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("EMACON").Value) Then
			txt_EMACON.Text = ""
		Else
			txt_EMACON.Text = Trim(tbm_Convenios.Fields("EMACON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("HPGCON").Value) Then
			txt_HPGCON.Text = ""
		Else
			txt_HPGCON.Text = Trim(tbm_Convenios.Fields("HPGCON").Value)
		End If
		If IsDBNull(tbm_Convenios.Fields("RETCON").Value) Then
			' A null RETCON shows 0 rather than an empty box, which matches VariaveisSalva storing
			' 0 when the box is empty.
			txt_RETCON.Text = 0
		Else
			txt_RETCON.Text = Trim(tbm_Convenios.Fields("RETCON").Value)
		End If
		' Both values are formatted with digit grouping under the current culture, so with an
		' en-US culture 1234.5 shows as "1,234.50", and VCHCON keeps three decimals, so 12.3456
		' shows "12.346".
		txt_VCOCON.Text = Format(CSng(tbm_Convenios.Fields("VCOCON").Value), "###,##0.00")
		txt_VCHCON.Text = Format(CSng(tbm_Convenios.Fields("VCHCON").Value), "##,##0.000")
		If IsDBNull(tbm_Convenios.Fields("TABCON").Value) Then
			cbo_TABCON.SelectedIndex = 0
		Else
			' TABCON holds the table choice as a list position, and VariaveisSalva writes it back
			' from SelectedIndex.
			cbo_TABCON.SelectedIndex = Trim(tbm_Convenios.Fields("TABCON").Value)
		End If
		' STATUS is stored inverted: True leaves the box unchecked (0) and False checks it (1).
		' VariaveisSalva reverses the mapping.
		chk_STATUS.CheckState = IIf(tbm_Convenios.Fields("STATUS").Value, 0, 1)
		VariaveisRecupera = True
		Exit Function
		
Erro_VariaveisRecupera: 
		' When mdg_TrataErro returns True, Resume reruns the statement that failed.
		If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume 
		VariaveisRecupera = False
		MsgBox("Convênio não foi recuperado.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
	End Function
	Public Function VariaveisSalva() As Boolean
		On Error GoTo Erro_VariaveisSalva
		' Each field is assigned on the current record of tbm_Convenios, and nothing here calls
		' Update.
		tbm_Convenios.Fields("NUMCON").Value = txt_NUMCON.Text
		tbm_Convenios.Fields("ANSCON").Value = Trim(txt_ANSCON.Text)
		tbm_Convenios.Fields("CPOCON").Value = Trim(txt_CPOCON.Text)
		' The doctor key is taken from the item data of the selected combo entry, not from its
		' displayed text.
		tbm_Convenios.Fields("MEDICO").Value = FuncoesDiversas.GetItemDataCbox(cbo_MEDCON, cbo_MEDCON.SelectedIndex)
		tbm_Convenios.Fields("SIGCON").Value = Trim(txt_SIGCON.Text)
		tbm_Convenios.Fields("PLACON").Value = Trim(txt_PLACON.Text)
		tbm_Convenios.Fields("NOMCON").Value = Trim(txt_NOMCON.Text)
		tbm_Convenios.Fields("ENDCON").Value = Trim(txt_ENDCON.Text)
		tbm_Convenios.Fields("BAICON").Value = Trim(txt_BAICON.Text)
		tbm_Convenios.Fields("CIDCON").Value = Trim(txt_CIDCON.Text)
		tbm_Convenios.Fields("ESTCON").Value = Trim(txt_ESTCON.Text)
		tbm_Convenios.Fields("CEPCON").Value = Trim(txt_CEPCON.Text)
		tbm_Convenios.Fields("IESCON").Value = Trim(txt_IESCON.Text)
		tbm_Convenios.Fields("CGCCON").Value = Trim(txt_CGCCON.Text)
		tbm_Convenios.Fields("CONCON").Value = Trim(txt_CONCON.Text)
		tbm_Convenios.Fields("TE1CON").Value = Trim(txt_TE1CON.Text)
		tbm_Convenios.Fields("TE2CON").Value = Trim(txt_TE2CON.Text)
		tbm_Convenios.Fields("FAXCON").Value = Trim(txt_FAXCON.Text)
		tbm_Convenios.Fields("EMACON").Value = Trim(txt_EMACON.Text)
		tbm_Convenios.Fields("HPGCON").Value = Trim(txt_HPGCON.Text)
		' An empty box stores 0. Any other text must convert with CShort (-32768 to 32767), or the
		' error handler runs.
		If txt_RETCON.Text <> "" Then
			tbm_Convenios.Fields("RETCON").Value = CShort(txt_RETCON.Text)
		Else
			tbm_Convenios.Fields("RETCON").Value = 0
		End If
		' CSng parses the grouped text shown by VariaveisRecupera, so "1,234.50" converts back to
		' 1234.5 under the same culture. Text that does not parse raises an error.
		tbm_Convenios.Fields("VCOCON").Value = CSng(txt_VCOCON.Text)
		tbm_Convenios.Fields("VCHCON").Value = CSng(txt_VCHCON.Text)
		tbm_Convenios.Fields("TABCON").Value = cbo_TABCON.SelectedIndex
		tbm_Convenios.Fields("STATUS").Value = IIf(chk_STATUS.CheckState = CheckState.Unchecked, True, False)
		VariaveisSalva = True
		Exit Function
		
Erro_VariaveisSalva: 
		If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume 
		VariaveisSalva = False
		MsgBox("Convênio não foi salvo.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
	End Function
	''' <summary>
	''' Negative numbers are rejected. When editing with the number unchanged (Num = NUMANT), no
	''' lookup is made, so a record never clashes with itself. Otherwise any Seek match on the
	''' NUMCON index is a duplicate: changing 15 to 16 fails if 16 exists.
	''' </summary>
	Public Function VerificaNumero(ByRef Num As Integer) As Boolean
		If Num > -1 Then
			If operacao = "inclusão" Or Num <> NUMANT Then
				tbc_Convenios.Index = "NUMCON"
				tbc_Convenios.Seek("=", Num)
				If tbc_Convenios.NoMatch Then
					VerificaNumero = True
				Else
					Dim SiglaPlano As String = RTrim(tbc_Convenios.Fields("SIGCON").Value)
					Dim Medico As String = RTrim(tbc_Convenios.Fields("MEDICO").Value)
					MsgBox("Convênio (" & SiglaPlano & " / Med. " & Medico & ") já cadastrado com este número !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
					VerificaNumero = False
				End If
			Else
				VerificaNumero = True
			End If
		Else
			MsgBox("Número inválido !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
			VerificaNumero = False
		End If
	End Function
	''' <summary>
	''' The trimmed acronym must be longer than two characters, so "AB" fails and "ABC" passes. A
	''' match on the acronym alone is allowed, and the check fails only when ProcuraPlano finds the
	''' same acronym with the same plan.
	''' </summary>
	Public Function VerificaSigla(ByRef SIG As String, ByRef PLA As String) As Boolean
		If Trim(SIG) <> "" And Len(Trim(SIG)) > 2 Then
			If operacao = "inclusão" Or SIG <> SIGANT Or PLA <> PLAANT Then
				tbc_Convenios.Index = "SIGCON"
				tbc_Convenios.Seek("=", SIG)
				If tbc_Convenios.NoMatch Then
					VerificaSigla = True
				Else
					If ProcuraPlano("SIGCON", SIG, PLA) Then
						Dim Numero As Integer = tbc_Convenios.Fields("NUMCON").Value
						Dim Medico As String = RTrim(tbc_Convenios.Fields("MEDICO").Value)
						MsgBox("Convênio (No. " & Numero & " / Med. " & Medico & ") já cadastrado com esta sigla e plano !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
						VerificaSigla = False
					Else
						VerificaSigla = True
					End If
				End If
			Else
				VerificaSigla = True
			End If
		Else
			MsgBox("Sigla inválido !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
			VerificaSigla = False
		End If
	End Function
	''' <summary>
	''' Has no length rule. It runs the acronym-plus-plan test and then the name-plus-plan test,
	''' returning at the first duplicate found.
	''' </summary>
	Public Function VerificaPlano(ByRef SIG As String, ByRef NOM As String, ByRef PLA As String) As Boolean
		If operacao = "inclusão" Or SIG <> SIGANT Or NOM <> NOMANT Or PLA <> PLAANT Then
			tbc_Convenios.Index = "SIGCON"
			tbc_Convenios.Seek("=", SIG)
			If Not tbc_Convenios.NoMatch Then
				If ProcuraPlano("SIGCON", SIG, PLA) Then
					Dim Numero As Integer = tbc_Convenios.Fields("NUMCON").Value
					Dim Medico As String = RTrim(tbc_Convenios.Fields("MEDICO").Value)
					MsgBox("Convênio (No. " & Numero & " / Med. " & Medico & ") já cadastrado com esta sigla e plano !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
					VerificaPlano = False
					Exit Function
				End If
			End If
			' Reached only when no acronym-plus-plan duplicate was found. The index is switched
			' before the second Seek because Seek searches on the current index.
			tbc_Convenios.Index = "NOMCON"
			tbc_Convenios.Seek("=", NOM)
			If Not tbc_Convenios.NoMatch Then
				If ProcuraPlano("NOMCON", NOM, PLA) Then
					Dim Numero As Integer = tbc_Convenios.Fields("NUMCON").Value
					Dim Medico As String = RTrim(tbc_Convenios.Fields("MEDICO").Value)
					MsgBox("Convênio (No. " & Numero & " / Med. " & Medico & ") já cadastrado com este nome e plano !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
					VerificaPlano = False
					Exit Function
				End If
			End If
		End If
		' Also reached without any lookup when an edit changed none of the acronym, name or plan.
		VerificaPlano = True
	End Function
	''' <summary>
	''' Applies the same length and duplicate rules as VerificaSigla, with the name as the key.
	''' </summary>
	Public Function VerificaNome(ByRef NOM As String, ByRef PLA As String) As Boolean
		If Trim(NOM) <> "" And Len(Trim(NOM)) > 2 Then
			If operacao = "inclusão" Or NOM <> NOMANT Or PLA <> PLAANT Then
				tbc_Convenios.Index = "NOMCON"
				tbc_Convenios.Seek("=", NOM)
				If tbc_Convenios.NoMatch Then
					VerificaNome = True
				Else
					If ProcuraPlano("NOMCON", NOM, PLA) Then
						Dim Numero As Integer = tbc_Convenios.Fields("NUMCON").Value
						Dim Medico As String = RTrim(tbc_Convenios.Fields("MEDICO").Value)
						MsgBox("Convênio (No. " & Numero & " / Med. " & Medico & ") já cadastrado com este nome e plano !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
						VerificaNome = False
					Else
						VerificaNome = True
					End If
				End If
			Else
				VerificaNome = True
			End If
		Else
			MsgBox("Nome inválido !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
			VerificaNome = False
		End If
	End Function
	' Walks the records from the current Seek match while the key still equals Valor, and stops on
	' the first one with plan PLA, leaving tbc_Convenios on it.
	Private Function ProcuraPlano(ByVal Campo As String, ByVal Valor As String, ByVal PLA As String) As Boolean
		' The key comparison is trimmed and case-insensitive, so "abc " and "ABC" count as the
		' same key. Records with an equal key are therefore read in index order, starting from the
		' Seek match.
		Do While Not tbc_Convenios.EOF
			If StrComp(Trim(tbc_Convenios.Fields(Campo).Value), Trim(Valor), CompareMethod.Text) <> 0 Then Exit Do
			' Null plans are skipped. The plan is compared with the = operator, not with the
			' trimmed text comparison used for the key.
			If Not IsDBNull(tbc_Convenios.Fields("PLACON").Value) AndAlso PLA = tbc_Convenios.Fields("PLACON").Value Then Return True
			tbc_Convenios.MoveNext()
		Loop
		' On False, tbc_Convenios is left on the first record with a different key, or at EOF.
		Return False
	End Function
#End Region 
End Class
