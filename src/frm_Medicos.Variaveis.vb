' Copies one doctor or professional record between the current row of the recordset tbm_Medicos
' and the form's controls, in both directions, and checks that a number or sigla is not already
' taken by seeking in a second recordset, tbc_Medicos. VariaveisRecupera fills the controls from
' the row and VariaveisSalva writes them back, so the two must map the same fields to the same
' controls. Both route runtime errors through mdg_TrataErro, which can retry the failing
' statement. The two Verifica functions move the current index and position of tbc_Medicos as a
' side effect of their seeks.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports RaltaZa.FuncoesDiversas.TabelasAuxiliaresMedicasOperadoras
Imports RaltaZa.DeclaraVariaveisGlobais.MedOffice
Imports System.Windows.Forms.LinkLabel
Imports System.Data.OleDb
Partial Friend Class frm_Medicos
    Inherits Form
#Region "Funções Gerais"
    Public Function VariaveisRecupera() As Boolean
        ' Each array holds seven controls, and array index Idx pairs with field suffix Idx + 1, so
        ' UT(0) is bound to "UT1MED" and TP(6) to "TP7MED"; control order here must match the
        ' order in VariaveisSalva.
        Dim UT() As CheckBox = {chk_UTIMED_1, chk_UTIMED_2, chk_UTIMED_3, chk_UTIMED_4, chk_UTIMED_5, chk_UTIMED_6, chk_UTIMED_7}
        Dim IC() As MaskedTextBox = {txt_ICOMED_1, txt_ICOMED_2, txt_ICOMED_3, txt_ICOMED_4, txt_ICOMED_5, txt_ICOMED_6, txt_ICOMED_7}
        Dim TC() As MaskedTextBox = {txt_TCOMED_1, txt_TCOMED_2, txt_TCOMED_3, txt_TCOMED_4, txt_TCOMED_5, txt_TCOMED_6, txt_TCOMED_7}
        Dim PA() As CheckBox = {chk_PAUMED_1, chk_PAUMED_2, chk_PAUMED_3, chk_PAUMED_4, chk_PAUMED_5, chk_PAUMED_6, chk_PAUMED_7}
        Dim IP() As MaskedTextBox = {txt_IPAMED_1, txt_IPAMED_2, txt_IPAMED_3, txt_IPAMED_4, txt_IPAMED_5, txt_IPAMED_6, txt_IPAMED_7}
        Dim TP() As MaskedTextBox = {txt_TPAMED_1, txt_TPAMED_2, txt_TPAMED_3, txt_TPAMED_4, txt_TPAMED_5, txt_TPAMED_6, txt_TPAMED_7}

        ' If mdg_TrataErro returns True, Resume re-executes the failing statement; otherwise the
        ' function returns False after warning the user.
        On Error GoTo TrataErro
        'VARIÁVEIS DA TABELA
        txt_NUMMED.Text = Trim(tbm_Medicos.Fields("NUMMED").Value)
        txt_SIGMED.Text = Trim(tbm_Medicos.Fields("SIGMED").Value)
        txt_NOMMED.Text = Trim(tbm_Medicos.Fields("NOMMED").Value)
        ' A null CRGMED selects the first item; otherwise the stored number is used directly as
        ' the list position, so the combo items must stay in the order of the stored codes.
        If IsDBNull(tbm_Medicos.Fields("CRGMED").Value) Then
            cbo_CRGMED.SelectedIndex = 0
        Else
            cbo_CRGMED.SelectedIndex = tbm_Medicos.Fields("CRGMED").Value
        End If
        If IsDBNull(tbm_Medicos.Fields("CUFMED").Value) Then
            txt_CUFMED.Text = ""
        Else
            txt_CUFMED.Text = Trim(tbm_Medicos.Fields("CUFMED").Value)
        End If
        If IsDBNull(tbm_Medicos.Fields("CRMMED").Value) Then
            txt_CRMMED.Text = ""
        Else
            txt_CRMMED.Text = Trim(tbm_Medicos.Fields("CRMMED").Value)
        End If
        If IsDBNull(tbm_Medicos.Fields("CPFMED").Value) Then
            txt_CPFMED.Text = ""
        Else
            txt_CPFMED.Text = Trim(tbm_Medicos.Fields("CPFMED").Value)
        End If
        cbo_SEXMED.SelectedIndex = tbm_Medicos.Fields("SEXMED").Value
        ' ESPECI is not used as an index directly; the value returned by ProcuraEspecialidade is,
        ' and on save GetItemDataCbox turns the selected index back into the stored value.
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(tbm_Medicos.Fields("ESPECI").Value)
        If IsDBNull(tbm_Medicos.Fields("CNEMED").Value) Then
            txt_CNEMED.Text = ""
        Else
            txt_CNEMED.Text = Trim(tbm_Medicos.Fields("CNEMED").Value)
        End If
        If IsDBNull(tbm_Medicos.Fields("TREMED").Value) Then
            txt_TREMED.Text = ""
        Else
            txt_TREMED.Text = Trim(tbm_Medicos.Fields("TREMED").Value)
        End If
        If IsDBNull(tbm_Medicos.Fields("TCEMED").Value) Then
            txt_TCEMED.Text = ""
        Else
            txt_TCEMED.Text = Trim(tbm_Medicos.Fields("TCEMED").Value)
        End If
        If IsDBNull(tbm_Medicos.Fields("TBIMED").Value) Then
            txt_TBIMED.Text = ""
        Else
            txt_TBIMED.Text = Trim(tbm_Medicos.Fields("TBIMED").Value)
        End If
        If IsDBNull(tbm_Medicos.Fields("CBIMED").Value) Then
            txt_CBIMED.Text = ""
        Else
            txt_CBIMED.Text = Trim(tbm_Medicos.Fields("CBIMED").Value)
        End If
        txt_TITMED_1.Text = If(IsDBNull(tbm_Medicos.Fields("TI1MED").Value), "", Trim(tbm_Medicos.Fields("TI1MED").Value))
        txt_TITMED_2.Text = If(IsDBNull(tbm_Medicos.Fields("TI2MED").Value), "", Trim(tbm_Medicos.Fields("TI2MED").Value))
        txt_TITMED_3.Text = If(IsDBNull(tbm_Medicos.Fields("TI3MED").Value), "", Trim(tbm_Medicos.Fields("TI3MED").Value))
        If IsDBNull(tbm_Medicos.Fields("EMAMED").Value) Then
            txt_EMAMED.Text = ""
        Else
            txt_EMAMED.Text = Trim(tbm_Medicos.Fields("EMAMED").Value)
        End If
        cbo_CTPMED.SelectedIndex = tbm_Medicos.Fields("CTPMED").Value
        nud_INTMED.Value = tbm_Medicos.Fields("INTMED").Value
        ' Time fields are read as numbers and converted with ConMinHor only when greater than
        ' zero, so a zero leaves the masked box with whatever text it already had.
        For Idx As Int16 = 0 To 6
            ' IIf yields 1 or 0, which match CheckState.Checked and CheckState.Unchecked.
            UT(Idx).CheckState = IIf(tbm_Medicos.Fields("UT" & Idx + 1 & "MED").Value = True, 1, 0)
            If tbm_Medicos.Fields("IC" & Idx + 1 & "MED").Value > 0 Then _
                IC(Idx).Text = ConMinHor(tbm_Medicos.Fields("IC" & Idx + 1 & "MED").Value)
            If tbm_Medicos.Fields("TC" & Idx + 1 & "MED").Value > 0 Then _
                TC(Idx).Text = ConMinHor(tbm_Medicos.Fields("TC" & Idx + 1 & "MED").Value)
            PA(Idx).CheckState = IIf(tbm_Medicos.Fields("PA" & Idx + 1 & "MED").Value = True, 1, 0)
            If tbm_Medicos.Fields("IP" & Idx + 1 & "MED").Value > 0 Then _
                IP(Idx).Text = ConMinHor(tbm_Medicos.Fields("IP" & Idx + 1 & "MED").Value)
            If tbm_Medicos.Fields("TP" & Idx + 1 & "MED").Value > 0 Then _
                TP(Idx).Text = ConMinHor(tbm_Medicos.Fields("TP" & Idx + 1 & "MED").Value)
        Next
        ' A null percentage shows "100,00"; otherwise Format with "##0.00" uses the current
        ' culture's decimal separator, so 85.5 becomes "85,50" under a comma culture.
        txt_PPAMED.Text = If(IsDBNull(tbm_Medicos.Fields("PPAMED").Value), "100,00", Format(tbm_Medicos.Fields("PPAMED").Value, "##0.00"))
        txt_PCOMED.Text = If(IsDBNull(tbm_Medicos.Fields("PCOMED").Value), "100,00", Format(tbm_Medicos.Fields("PCOMED").Value, "##0.00"))
        'variáveis do check boxes
        chk_CANMED.CheckState = IIf(tbm_Medicos.Fields("CANMED").Value, 1, 0)
        VariaveisRecupera = True
        Exit Function
TrataErro:
        ' Err is copied into locals before the call, because calling another procedure can clear
        ' the Err object.
        Dim NumeroError As Integer = Err.Number, DescricaoError As String = Err.Description
        If mdg_TrataErro(NumeroError, DescricaoError, Tabela) Then
            Resume
        End If
        VariaveisRecupera = False
        MsgBox("Médico(a) ou Profissional não foi recuperado.", vbExclamation, "ATENÇÃO")
    End Function
    Public Function VariaveisSalva() As Boolean
        Dim UT() As CheckBox = {chk_UTIMED_1, chk_UTIMED_2, chk_UTIMED_3, chk_UTIMED_4, chk_UTIMED_5, chk_UTIMED_6, chk_UTIMED_7}
        Dim IC() As MaskedTextBox = {txt_ICOMED_1, txt_ICOMED_2, txt_ICOMED_3, txt_ICOMED_4, txt_ICOMED_5, txt_ICOMED_6, txt_ICOMED_7}
        Dim TC() As MaskedTextBox = {txt_TCOMED_1, txt_TCOMED_2, txt_TCOMED_3, txt_TCOMED_4, txt_TCOMED_5, txt_TCOMED_6, txt_TCOMED_7}
        Dim PA() As CheckBox = {chk_PAUMED_1, chk_PAUMED_2, chk_PAUMED_3, chk_PAUMED_4, chk_PAUMED_5, chk_PAUMED_6, chk_PAUMED_7}
        Dim IP() As MaskedTextBox = {txt_IPAMED_1, txt_IPAMED_2, txt_IPAMED_3, txt_IPAMED_4, txt_IPAMED_5, txt_IPAMED_6, txt_IPAMED_7}
        Dim TP() As MaskedTextBox = {txt_TPAMED_1, txt_TPAMED_2, txt_TPAMED_3, txt_TPAMED_4, txt_TPAMED_5, txt_TPAMED_6, txt_TPAMED_7}

        ' Same error handling as VariaveisRecupera: a True from mdg_TrataErro retries the
        ' statement, otherwise the result is False.
        On Error GoTo TrataErro
        ' Identity fields and the cancel flag are written only when vag_ACEMED exceeds 8 and
        ' vag_USUADM is true; otherwise the row keeps its existing values. VB's And evaluates both
        ' operands.
        If vag_ACEMED > 8 And vag_USUADM Then
            tbm_Medicos.Fields("NUMMED").Value = txt_NUMMED.Text
            tbm_Medicos.Fields("SIGMED").Value = txt_SIGMED.Text
            tbm_Medicos.Fields("NOMMED").Value = txt_NOMMED.Text
            tbm_Medicos.Fields("CRGMED").Value = cbo_CRGMED.SelectedIndex
            tbm_Medicos.Fields("CUFMED").Value = txt_CUFMED.Text
            tbm_Medicos.Fields("CRMMED").Value = txt_CRMMED.Text
            tbm_Medicos.Fields("CPFMED").Value = txt_CPFMED.Text
            tbm_Medicos.Fields("SEXMED").Value = cbo_SEXMED.SelectedIndex
            tbm_Medicos.Fields("CANMED").Value = IIf(chk_CANMED.CheckState = CheckState.Checked, True, False)
        End If
        ' Fields outside the guard are written on every save, whatever the access level.
        tbm_Medicos.Fields("ESPECI").Value = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        tbm_Medicos.Fields("CNEMED").Value = txt_CNEMED.Text
        tbm_Medicos.Fields("TREMED").Value = txt_TREMED.Text
        tbm_Medicos.Fields("TCEMED").Value = txt_TCEMED.Text
        tbm_Medicos.Fields("TBIMED").Value = txt_TBIMED.Text
        tbm_Medicos.Fields("CBIMED").Value = txt_CBIMED.Text
        tbm_Medicos.Fields("TI1MED").Value = txt_TITMED_1.Text
        tbm_Medicos.Fields("TI2MED").Value = txt_TITMED_2.Text
        tbm_Medicos.Fields("TI3MED").Value = txt_TITMED_3.Text
        tbm_Medicos.Fields("EMAMED").Value = txt_EMAMED.Text
        tbm_Medicos.Fields("CTPMED").Value = cbo_CTPMED.SelectedIndex
        tbm_Medicos.Fields("INTMED").Value = nud_INTMED.Value
        ' Each of the seven day slots writes its two flags as Boolean and its four time boxes
        ' through ConHorMin, using the same Idx + 1 field naming as the read loop.
        For Idx As Int16 = 0 To 6
            tbm_Medicos.Fields("UT" & Idx + 1 & "MED").Value = IIf(UT(Idx).CheckState = CheckState.Checked, True, False)
            tbm_Medicos.Fields("IC" & Idx + 1 & "MED").Value = ConHorMin(IC(Idx).Text)
            tbm_Medicos.Fields("TC" & Idx + 1 & "MED").Value = ConHorMin(TC(Idx).Text)
            tbm_Medicos.Fields("PA" & Idx + 1 & "MED").Value = IIf(PA(Idx).CheckState = CheckState.Checked, True, False)
            tbm_Medicos.Fields("IP" & Idx + 1 & "MED").Value = ConHorMin(IP(Idx).Text)
            tbm_Medicos.Fields("TP" & Idx + 1 & "MED").Value = ConHorMin(TP(Idx).Text)
        Next
        ' CType parses the text with the current culture, so "85,50" becomes 85.5 under a comma
        ' culture; text that cannot be parsed raises an error and goes to TrataErro.
        tbm_Medicos.Fields("PPAMED").Value = CType(txt_PPAMED.Text, Decimal)
        tbm_Medicos.Fields("PCOMED").Value = CType(txt_PCOMED.Text, Decimal)
        ' CR1MED and CR2MED are computed from the row's fields after they were assigned above,
        ' concatenated in the fixed order SIGMED, NOMMED, SEXMED, CPFMED, CRMMED; changing that
        ' order or set of fields changes the computed values.
        If vag_ACEMED > 8 And vag_USUADM Then
            tbm_Medicos.Fields("CR1MED").Value = mdg_Cripitografia1(tbm_Medicos.Fields("SIGMED").Value & tbm_Medicos.Fields("NOMMED").Value & tbm_Medicos.Fields("SEXMED").Value & tbm_Medicos.Fields("CPFMED").Value & tbm_Medicos.Fields("CRMMED").Value)
            tbm_Medicos.Fields("CR2MED").Value = mdg_Cripitografia2(tbm_Medicos.Fields("SIGMED").Value & tbm_Medicos.Fields("NOMMED").Value & tbm_Medicos.Fields("SEXMED").Value & tbm_Medicos.Fields("CPFMED").Value & tbm_Medicos.Fields("CRMMED").Value)
        End If
        VariaveisSalva = True
        Exit Function
TrataErro:
        Dim NumeroError As Integer = Err.Number, DescricaoError As String = Err.Description
        If mdg_TrataErro(NumeroError, DescricaoError, Tabela) Then
            Resume
        End If
        VariaveisSalva = False
        MsgBox("Médico(a) ou Profissional não foi salvo.", vbExclamation, "ATENÇÃO")
    End Function
    ''' <summary>
    ''' Returns True when Num may be used as the record number. Blank input is rejected with a
    ''' message, and a lookup happens only on inclusion or when the number differs from NUMANT.
    ''' </summary>
    Public Function VerificaNumero(ByRef Num As String) As Boolean
        If Trim(Num) <> "" Then
            ' Num is compared untrimmed with NUMANT, so an edited record whose number is unchanged
            ' skips the seek and passes.
            If operacao = "inclusão" Or Num <> NUMANT Then
                tbc_Medicos.Index = "NUMMED"
                ' Seek moves tbc_Medicos to the matching row; NoMatch true means no other record
                ' uses this number.
                tbc_Medicos.Seek("=", Num)
                If tbc_Medicos.NoMatch Then
                    VerificaNumero = True
                Else
                    ' The clashing record's sigla is right-trimmed only so that it reads cleanly
                    ' in the message.
                    Dim SIGMED As String = RTrim(tbc_Medicos.Fields("SIGMED").Value)
                    VerificaNumero = False
                    MsgBox("Médico ou Profissional (" & SIGMED & ") já cadastrada com este número !", vbExclamation, "ATENÇÃO")
                End If
            Else
                VerificaNumero = True
            End If
        Else
            VerificaNumero = False
            MsgBox("Número inválido !", vbExclamation, "ATENÇÃO")
        End If
    End Function
    ''' <summary>
    ''' Returns True when SIG may be used as the sigla; it follows the same pattern as
    ''' VerificaNumero, seeking on the SIGMED index.
    ''' </summary>
    Public Function VerificaSigla(ByRef SIG As String) As Boolean
        ' The trimmed sigla must be at least three characters long, so "AB" is rejected and "ABC"
        ' passes; the blank check is already covered by the length test.
        If Trim(SIG) <> "" And Len(Trim(SIG)) > 2 Then
            ' On edit, an unchanged sigla (equal to SIGANT) is accepted without a lookup, so a
            ' record never clashes with itself.
            If operacao = "inclusão" Or SIG <> SIGANT Then
                tbc_Medicos.Index = "SIGMED"
                tbc_Medicos.Seek("=", SIG)
                If tbc_Medicos.NoMatch Then
                    VerificaSigla = True
                Else
                    ' The number of the record that already holds this sigla is read so the
                    ' message can name it.
                    Dim NUMMED As String = tbc_Medicos.Fields("NUMMED").Value
                    VerificaSigla = False
                    MsgBox("Médico ou Profissional (No. " & NUMMED & ") já cadastrada com esta sigla !", vbExclamation, "ATENÇÃO")
                End If
            Else
                VerificaSigla = True
            End If
        Else
            VerificaSigla = False
            MsgBox("Sigla inválido !", vbExclamation, "ATENÇÃO")
        End If
    End Function
#End Region
End Class
