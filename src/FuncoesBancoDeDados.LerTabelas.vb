Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Management
Partial Module FuncoesBancoDeDados
	
	''' <summary>
	''' Requeries the license recordset and copies its first row into the vag_ globals, returning
	''' True on completion. Errors 3265 and 94 jump back with Resume Next, so a missing column or a
	''' Null field skips only that assignment and leaves the global with its previous value. Any
	''' other error goes to mdg_TrataErro, and the function returns False unless that handler asks
	''' for a retry.
	''' </summary>
	Function mdg_LerTabelaLicenca() As Boolean
		On Error GoTo mdg_TrataErro
		
		tbg_Licenca.Requery()
		tbg_Licenca.MoveFirst()
		
		vag_REGLIC = tbg_Licenca.Fields("REGLIC").Value
		vag_QTMLIC = tbg_Licenca.Fields("QTMLIC").Value
		vag_USULIC = Trim(tbg_Licenca.Fields("USULIC").Value)
		vag_CGCLIC = Trim(tbg_Licenca.Fields("CGCLIC").Value)
		vag_CNELIC = Trim(tbg_Licenca.Fields("CNELIC").Value)
		vag_PATLIC = Trim(tbg_Licenca.Fields("PATLIC").Value)
		vag_PROLIC = Trim(tbg_Licenca.Fields("PROLIC").Value)
		vag_ENDTIP = Trim(tbg_Licenca.Fields("ENDTIP").Value)
		vag_ENDLIC = Trim(tbg_Licenca.Fields("ENDLIC").Value)
		vag_ENDNUM = Trim(tbg_Licenca.Fields("ENDNUM").Value)
		vag_ENDCOM = Trim(tbg_Licenca.Fields("ENDCOM").Value)
		vag_ENDIBG = Trim(tbg_Licenca.Fields("ENDIBG").Value)
		vag_BAILIC = Trim(tbg_Licenca.Fields("BAILIC").Value)
		vag_CIDLIC = Trim(tbg_Licenca.Fields("CIDLIC").Value)
		vag_ESTLIC = Trim(tbg_Licenca.Fields("ESTLIC").Value)
		vag_CEPLIC = Trim(tbg_Licenca.Fields("CEPLIC").Value)
		vag_TE1LIC = Trim(tbg_Licenca.Fields("TE1LIC").Value)
		vag_TE2LIC = Trim(tbg_Licenca.Fields("TE2LIC").Value)
		vag_FAXLIC = Trim(tbg_Licenca.Fields("FAXLIC").Value)
		vag_EMALIC = Trim(tbg_Licenca.Fields("EMALIC").Value)
		vag_HPGLIC = Trim(tbg_Licenca.Fields("HPGLIC").Value)
		' VERSAO is tested for Null explicitly so it becomes an empty string rather than silently
		' keeping an older value through the error 94 skip.
		If IsDBNull(tbg_Licenca.Fields("VERSAO").Value) Then
			vag_VERSAO = ""
		Else
			vag_VERSAO = Trim(tbg_Licenca.Fields("VERSAO").Value)
		End If
		vag_DTLGPD = tbg_Licenca.Fields("DTLGPD").Value
		
		' Reached even when some fields were skipped by Resume Next, so True does not guarantee
		' every global was refreshed.
		mdg_LerTabelaLicenca = True
		Exit Function
		
mdg_TrataErro: 
		If Err.Number = 3265 Or Err.Number = 94 Then Resume Next
		' A bare Resume re-executes the failing statement, so this repeats for as long as
		' mdg_TrataErro keeps returning True.
		If mdg_TrataErro(Err.Number, Err.Description, "Licença") Then Resume 
		mdg_LerTabelaLicenca = False
		
	End Function
	
	''' <summary>
	''' Loads every doctor row into parallel global arrays indexed from 1, and marks cancelled rows.
	''' It depends on vag_QTMLIC, so mdg_LerTabelaLicenca must have run first.
	''' </summary>
	Function mdg_LerTabelaMedicos() As Boolean
		On Error GoTo mdg_TrataErro
		
		Dim vl_Num As Short 'INDICE DE LEITURA DO ARRAY
		Dim vl_Hor As Short 'INDICE DE LEITURA DO HORARIO DO DIA
		
		tbg_Medicos.Requery()
		' Moving to the last row before counting lets RecordCount cover all rows, and MoveFirst
		' then returns to the start for the read loop.
		tbg_Medicos.MoveLast()
		tbg_Medicos.MoveFirst()
        vag_QTDMED = tbg_Medicos.RecordCount

        ' If the row count exceeds the licensed maximum, the program shows a warning, closes open
        ' files and ends outright. For example, with QTMLIC 5 and 6 rows, the program terminates.
        If vag_QTDMED > vag_QTMLIC Then
            MsgBox("Tabela de Médicos alterada sem autorização, Cuidado!", vbExclamation, "RaltaZa 2021 - ATENÇÃO!")
            FileClose()
            End
        End If

Redim1: 
        ' Each array gets upper bound QTDMED and element 0 stays unused. The second dimension
        ' holds indexes 1 to 3 for the TI columns and 1 to 7 for the per-day columns.
        ReDim vag_NUMMED(vag_QTDMED)
		ReDim vag_SIGMED(vag_QTDMED)
		ReDim vag_NOMMED(vag_QTDMED)
		ReDim vag_SEXMED(vag_QTDMED)
		ReDim vag_CPFMED(vag_QTDMED)
		ReDim vag_CRGMED(vag_QTDMED)
		ReDim vag_CUFMED(vag_QTDMED)
		ReDim vag_CRMMED(vag_QTDMED)
		ReDim vag_CNEMED(vag_QTDMED)
		ReDim vag_ESPMED(vag_QTDMED)
		ReDim vag_TREMED(vag_QTDMED)
		ReDim vag_TCEMED(vag_QTDMED)
		ReDim vag_TBIMED(vag_QTDMED)
		ReDim vag_CBIMED(vag_QTDMED)
		ReDim vag_TITMED(vag_QTDMED, 3)
		ReDim vag_CTPMED(vag_QTDMED)
		ReDim vag_EMAMED(vag_QTDMED)
		ReDim vag_INTMED(vag_QTDMED)
		ReDim vag_UTIMED(vag_QTDMED, 7)
		ReDim vag_ICOMED(vag_QTDMED, 7)
		ReDim vag_TCOMED(vag_QTDMED, 7)
		ReDim vag_PAUMED(vag_QTDMED, 7)
		ReDim vag_IPAMED(vag_QTDMED, 7)
		ReDim vag_TPAMED(vag_QTDMED, 7)
		ReDim vag_PPAMED(vag_QTDMED)
		ReDim vag_PCOMED(vag_QTDMED)
		ReDim vag_CANMED(vag_QTDMED)
		
		vag_QTDMED_Cancelados = 0
		' With zero rows the loop body never runs and the arrays hold only element 0. The Short
		' index limits the loop to 32767 rows.
		For vl_Num = 1 To vag_QTDMED 
			vag_NUMMED(vl_Num) = tbg_Medicos.Fields("NUMMED").Value
			vag_SIGMED(vl_Num) = tbg_Medicos.Fields("SIGMED").Value
			vag_NOMMED(vl_Num) = tbg_Medicos.Fields("NOMMED").Value
			vag_SEXMED(vl_Num) = tbg_Medicos.Fields("SEXMED").Value
			vag_CPFMED(vl_Num) = tbg_Medicos.Fields("CPFMED").Value
			vag_CRGMED(vl_Num) = tbg_Medicos.Fields("CRGMED").Value
			vag_CUFMED(vl_Num) = tbg_Medicos.Fields("CUFMED").Value
			vag_CRMMED(vl_Num) = tbg_Medicos.Fields("CRMMED").Value
			vag_CNEMED(vl_Num) = tbg_Medicos.Fields("CNEMED").Value
			vag_ESPMED(vl_Num) = tbg_Medicos.Fields("ESPECI").Value
			vag_TREMED(vl_Num) = Trim(tbg_Medicos.Fields("TREMED").Value)
			vag_TCEMED(vl_Num) = Trim(tbg_Medicos.Fields("TCEMED").Value)
			vag_TBIMED(vl_Num) = Trim(tbg_Medicos.Fields("TBIMED").Value)
			vag_CBIMED(vl_Num) = Trim(tbg_Medicos.Fields("CBIMED").Value)
			For vl_Hor = 1 To 3 
				' Column names are built from the index; for example, vl_Hor 2 reads "TI2MED".
				vag_TITMED(vl_Num, vl_Hor) = Trim(tbg_Medicos.Fields("TI" & vl_Hor & "MED").Value)
			Next vl_Hor
			vag_CTPMED(vl_Num) = tbg_Medicos.Fields("CTPMED").Value
			vag_EMAMED(vl_Num) = Trim(tbg_Medicos.Fields("EMAMED").Value)
			vag_INTMED(vl_Num) = tbg_Medicos.Fields("INTMED").Value
			
			For vl_Hor = 1 To 7 
				vag_UTIMED(vl_Num, vl_Hor) = tbg_Medicos.Fields("UT" & vl_Hor & "MED").Value
				vag_ICOMED(vl_Num, vl_Hor) = tbg_Medicos.Fields("IC" & vl_Hor & "MED").Value
				vag_TCOMED(vl_Num, vl_Hor) = tbg_Medicos.Fields("TC" & vl_Hor & "MED").Value
				vag_PAUMED(vl_Num, vl_Hor) = tbg_Medicos.Fields("PA" & vl_Hor & "MED").Value
				vag_IPAMED(vl_Num, vl_Hor) = tbg_Medicos.Fields("IP" & vl_Hor & "MED").Value
				vag_TPAMED(vl_Num, vl_Hor) = tbg_Medicos.Fields("TP" & vl_Hor & "MED").Value
			Next vl_Hor
			
			vag_PPAMED(vl_Num) = tbg_Medicos.Fields("PPAMED").Value
			vag_PCOMED(vl_Num) = tbg_Medicos.Fields("PCOMED").Value
			vag_CANMED(vl_Num) = tbg_Medicos.Fields("CANMED").Value
			
			' Cancelled doctors stay in the arrays at their position, but their SIGMED gets "
			' (Cancelado)" appended and they are counted separately.
			If vag_CANMED(vl_Num) = True Then
				vag_SIGMED(vl_Num) = Trim(vag_SIGMED(vl_Num)) & " (Cancelado)"
                vag_QTDMED_Cancelados = vag_QTDMED_Cancelados + 1
			End If
			
			
LeProximo: 
			' The advance happens once per iteration, keeping array index vl_Num aligned with the
			' current row.
			tbg_Medicos.MoveNext()
		Next vl_Num
		
		mdg_LerTabelaMedicos = True
		
		Exit Function
		
mdg_TrataErro: 
		If Err.Number = 3265 Or Err.Number = 94 Then Resume Next
		If mdg_TrataErro(Err.Number, Err.Description, "Médicos") Then Resume 
		mdg_LerTabelaMedicos = False
		
	End Function

    ''' <summary>
    ''' Builds a numeric checksum of TEX by summing, for each 1-based character position n,
    ''' Asc(char)*(n+1)+n+1. For "AB": 65*2+2 = 132, plus 66*3+3 = 201, gives 333. An empty string
    ''' returns 0.
    ''' </summary>
    Function mdg_Cripitografia1(ByRef TEX As String) As Integer
        'Formula: VALOR DA LETRA ASCII * (POSICAO DA LETRA + 1) + POSICAO DA LETRA + 1
        'Acumula o total

        Dim vl_LEN As String
        Dim vl_TEX As String
        Dim vl_Num As Short

        Dim vl_Crp As Integer

        vl_LEN = Len(TEX)
        vl_Crp = 0
        For vl_Num = 1 To vl_LEN
            ' Left then Right extracts the single character at position vl_Num.
            vl_TEX = Right(Left(TEX, vl_Num), 1)
            vl_Crp = vl_Crp + (Asc(vl_TEX) * (vl_Num + 1)) + vl_Num + 1
        Next vl_Num

        mdg_Cripitografia1 = vl_Crp

    End Function

    ''' <summary>
    ''' Same checksum with an offset of 2 instead of 1. For "AB": 65*3+3 = 198, plus 66*4+4 = 268,
    ''' gives 466.
    ''' </summary>
    Function mdg_Cripitografia2(ByRef TEX As String) As Integer
        'Formula: VALOR DA LETRA ASCII * (POSICAO DA LETRA + 2) + POSICAO DA LETRA + 2
        'Acumula o total

        Dim vl_LEN As String
        Dim vl_TEX As String
        Dim vl_Num As Short

        Dim vl_Crp As Integer

        vl_LEN = Len(TEX)
        vl_Crp = 0
        For vl_Num = 1 To vl_LEN
            vl_TEX = Right(Left(TEX, vl_Num), 1)
            vl_Crp = vl_Crp + (Asc(vl_TEX) * (vl_Num + 2)) + vl_Num + 2
        Next vl_Num

        mdg_Cripitografia2 = vl_Crp
    End Function
End Module
