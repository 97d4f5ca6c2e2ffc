' Prints a listing of receipts for a date range, optionally for one doctor and one "in the name
' of" type, in as many copies as requested. mdg_ListaRecibos queries the Recibos table, looks up
' each patient by index, and writes one row per receipt, with a subtotal per doctor and a grand
' total. The two helper routines draw the page header and the doctor subtotal. The three routines
' share module-level state such as TamCar, TotMed, TotRec and DisAli. The header must run before
' any row, because it sets TamCar, which every column position uses.
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Module FuncoesImpressao

   Public Function mdg_ListaRecibos(ByRef MedNum As Short, ByRef DatIni As Date, ByRef DatFim As Date, ByRef EmNome As Short, ByRef QtdVia As Short) As Boolean
      On Error GoTo Erro_mdg_ListaRecibos

      Dim NomArq As String
      Dim ArqRec As Short
      Dim Consulta As String
      Dim rst As DAO.Recordset
      Dim rst1 As DAO.Recordset
      Dim CamInc As String

      Cursor.Current = Cursors.WaitCursor
      CamInc = " Imprimindo Recibos"
      mdg_MostraMensagem(CamInc)

      ' SQL expression that turns DATREC into a yyyymmdd number, built from year, two-digit month
      ' and two-digit day. A later day always gives a larger number, so the range test can compare
      ' plain numbers.
      NomArq = "CLng(Year(DATREC) & Format(Month(DATREC), '00') & Format(Day(DATREC), '00'))"
      ' Builds the bounds in the same yyyymmdd form as the SQL expression, so they compare
      ' directly with it.
      DataIn = CInt(Year(DatIni) & Format(Month(DatIni), "00") & Format(DatIni.Day, "00"))
      DataFi = CInt(Year(DatFim) & Format(Month(DatFim), "00") & Format(DatFim.Day, "00"))

      ' A doctor number of zero means all doctors.
      If MedNum <> 0 Then
         Consulta = "MEDICO = " & MedNum & " and " & NomArq & " >= " & DataIn & " and " & NomArq & " <= " & DataFi
      Else
         Consulta = NomArq & " >= " & DataIn & " and " & NomArq & " <= " & DataFi
      End If
      ' EmNome 0 or 1 filters on AUTREC; any other value adds no filter, so both kinds are listed.
      Select Case EmNome
         Case 0
            Consulta = Consulta & " and AUTREC = 0"
         Case 1
            Consulta = Consulta & " and AUTREC = 1"
      End Select

      ' Sorting by MEDICO first puts each doctor's receipts together, which the subtotal break in
      ' the loop depends on.
      Consulta = "select * from Recibos where " & Consulta & " order by MEDICO, DATREC, NUMREC asc"

      rst = dbg_Sistema.OpenRecordset(Consulta, , DAO.RecordsetOptionEnum.dbReadOnly)
      ' Opened by table name so that Seek can be used; Seek needs the index to be set first.
      rst1 = dbg_Sistema.OpenRecordset("Pacientes", , DAO.RecordsetOptionEnum.dbReadOnly)
      rst1.Index = "NUMPAC"

      If rst.RecordCount Then
         mdg_InicializaImpressora(9, False, 15, 15, 4, 4)
         ' Each copy rewinds the recordset and resets the totals, so every copy prints the same
         ' full listing.
         For ArqRec = 1 To QtdVia
            'Cabeçalho
            mdg_ListaRecibosImprimeCabecalho(DatIni, DatFim)
            rst.MoveFirst()
            MedAnt = rst.Fields("MEDICO").Value
            TotMed = 0
            TotRec = 0
            Do While Not (rst.EOF)
               ' Control break: when the doctor changes, the previous doctor's subtotal is printed
               ' before this row.
               If MedAnt <> rst.Fields("MEDICO").Value Then
                  mdg_ListaRecibosTotalizaMedico()
                  MedAnt = rst.Fields("MEDICO").Value
                  TotMed = 0
               End If
               ' Starts a new page when fewer than four text lines of room remain, which leaves
               ' space for a subtotal or the footer.
               If printer.CurrentY + (printer.TextHeight("X") * 4) >= vag_ALTPAG Then
                  mdg_ImprimeRodapeGeral(True)
                  printer.NewPage()
                  mdg_ListaRecibosImprimeCabecalho(DatIni, DatFim)
               End If
               printer.CurrentX = TamCar * 0
               printer.Write(vag_SIGMED(rst.Fields("MEDICO").Value))
               printer.CurrentX = TamCar * 14
               printer.Write(Format(rst.Fields("NUMREC").Value, "000000"))
               printer.CurrentX = TamCar * 22
               printer.Write(Format(rst.Fields("DATREC").Value, "dd/MM/yy"))
               printer.CurrentX = TamCar * 30
               ' If the patient is not found, NoMatch stays set, and both the patient and payer
               ' columns print "Inexistente".
               rst1.Seek("=", rst.Fields("NUMPAC").Value)
               If Not (rst1.NoMatch) Then
                  printer.Write(rst1.Fields("NOMPAC").Value)
                  If Not IsDBNull(rst1.Fields("DTNPAC").Value) Then
                     printer.CurrentX = TamCar * 74
                     printer.Write(" " & Format(rst1.Fields("DTNPAC").Value, "dd/MM/yy"))
                  End If
               Else
                  printer.Write("Inexistente")
               End If
               ' TERCEI 0 means the patient is the payer, shown with the patient's own CPF. Any
               ' other value uses the third-party name and document stored on the receipt.
               If rst.Fields("TERCEI").Value = 0 Then
                  If Not (rst1.NoMatch) Then
                     printer.CurrentX = TamCar * 83
                     printer.Write(rst1.Fields("NOMPAC").Value)
                     If Not IsDBNull(rst1.Fields("CPFPAC").Value) Then
                        If Trim(rst1.Fields("CPFPAC").Value) <> "" Then
                           printer.CurrentX = TamCar * 127
                           CamInc = mdg_Limpa_CPF_CNPJ(Trim(rst1.Fields("CPFPAC").Value))
                           ' Masks an 11-digit CPF as 3.3.3-2 digits.
                           CamInc = Mid(CamInc, 1, 3) & "." & Mid(CamInc, 4, 3) & "." & Mid(CamInc, 7, 3) & "-" & Mid(CamInc, 10, 2)
                           printer.Write(CamInc)
                        End If
                     End If
                  Else
                     printer.Write("Inexistente")
                  End If
               Else
                  If Not IsDBNull(rst.Fields("NOMTER").Value) Then
                     If Trim(rst.Fields("NOMTER").Value) <> "" Then
                        printer.CurrentX = TamCar * 83
                        printer.Write(rst.Fields("NOMTER").Value)
                     End If
                  End If
                  If Not IsDBNull(rst.Fields("CPFTER").Value) Then
                     If Trim(rst.Fields("CPFTER").Value) <> "" Then
                        printer.CurrentX = TamCar * 127
                        ' TERCEI 1 formats the document as a person's CPF; any other non-zero
                        ' value formats it as a company CNPJ.
                        If rst.Fields("TERCEI").Value = 1 Then
                           printer.Write(Format(Trim(rst.Fields("CPFTER").Value), "000 000 000-00"))
                        Else
                           printer.Write(Format(Trim(rst.Fields("CPFTER").Value), "00 000 000/0000-00"))
                        End If
                     End If
                  End If
               End If
               ValRec = rst.Fields("VL1PRO").Value + rst.Fields("VL2PRO").Value + rst.Fields("VL3PRO").Value
               ' Right-aligns the amount in a 13-character column that starts at 144. Example:
               ' text 8 characters wide gives DisAli = 5*TamCar, so it prints from 149 to 157,
               ' ending just before the column at 158.
               DisAli = (TamCar * 13) - printer.TextWidth(Format(ValRec, "##,###,##0.00"))
               printer.CurrentX = (TamCar * 144) + DisAli
               printer.Write(Format(ValRec, "##,###,##0.00"))
               printer.CurrentX = TamCar * 158
               Select Case rst.Fields("AUTREC").Value
                  Case 0
                     printer.Write("Médico(a)")
                  Case 1
                     printer.Write("Consultório")
               End Select
               printer.CurrentX = TamCar * 170
               ' Print, unlike Write, ends the row, so the next receipt starts on a new line.
               printer.Print(IIf(rst.Fields("ANULAD").Value, "Anulado", ""))
               ' Voided receipts are still listed but are left out of the doctor and grand totals.
               If Not rst.Fields("ANULAD").Value Then
                  TotMed = TotMed + ValRec
                  TotRec = TotRec + ValRec
               End If
               rst.MoveNext()
            Loop
            ' Flushes the subtotal for the last doctor, which the in-loop break never reaches.
            mdg_ListaRecibosTotalizaMedico()
            mdg_ConfiguraFonte("Arial", 10, True, False, False, False, 0)
            printer.Write("Total geral")
            DisAli = (TamCar * 13) - printer.TextWidth(Format(TotRec, "###,###,##0.00"))
            printer.CurrentX = (TamCar * 144) + DisAli
            printer.Print(Format(TotRec, "###,###,##0.00"))
            mdg_ImprimeRodapeGeral(True)
            ' Page break between copies only, not after the last copy.
            If QtdVia > ArqRec Then printer.NewPage()
         Next
         printer.EndDoc()
      Else
         MsgBox("Não há nenhum recibo emitido no período !", MsgBoxStyle.Exclamation, "ATENÇÃO")
      End If
      rst1.Close()
      rst.Close()
      mdg_MostraMensagem("")
      Cursor.Current = Cursors.Default

      mdg_ListaRecibos = True
      Exit Function

Erro_mdg_ListaRecibos:

      ' When mdg_TrataErro returns True, Resume retries the statement that failed. Otherwise the
      ' function reports False and closes whatever recordsets were opened.
      If mdg_TrataErro(Err.Number, Err.Description, "Recibos") Then Resume
      mdg_ListaRecibos = False
      If rst1 IsNot Nothing Then rst1.Close()
      If rst IsNot Nothing Then rst.Close()
      mdg_MostraMensagem("")
      Cursor.Current = Cursors.Default

   End Function

   Public Sub mdg_ListaRecibosImprimeCabecalho(ByRef DatIni As Object, ByRef DatFim As Object)

      mdg_ConfiguraFonte("Arial", 12, True, False, False, False, 0)
      ' Saves the Y position before the title, so the period can be printed on the same line at
      ' the right. Y is then restored to below the title.
      Pto1Y = printer.CurrentY
      mdg_ImprimeCentro("Listagem dos Recibos")
      Pto2Y = printer.CurrentY

      printer.CurrentY = Pto1Y
      mdg_ConfiguraFonte("Arial", 9, True, False, False, False, 0)
      mdg_ImprimeDireita("Período: " & DatIni & " à " & DatFim)
      printer.CurrentY = Pto2Y

      mdg_ConfiguraFonte("Arial", 8, False, False, False, False, 0)
      ' TamCar is the width of one character in the 8-point body font. Every column position in
      ' the header and rows is a multiple of it.
      TamCar = printer.TextWidth("0")
      mdg_ImprimeLinha()

      printer.CurrentX = TamCar * 0 : printer.Write("Médico(a)")
      printer.CurrentX = TamCar * 14 : printer.Write("Número")
      printer.CurrentX = TamCar * 22 : printer.Write("Data")
      printer.CurrentX = TamCar * 30 : printer.Write("Paciente")
      printer.CurrentX = TamCar * 69 : printer.Write("Dta Nascimento")
      printer.CurrentX = TamCar * 83 : printer.Write("Pagante")
      printer.CurrentX = TamCar * 127 : printer.Write("CPF/CNPJ")
      printer.CurrentX = (TamCar * 146) + (TamCar * 4) : printer.Write("Valor R$")
      printer.CurrentX = TamCar * 158 : printer.Write("Em nome do")
      printer.CurrentX = TamCar * 170 : printer.Print("Sts")
      mdg_ImprimeLinha()
      printer.Print()
   End Sub

   Public Sub mdg_ListaRecibosTotalizaMedico()

      ' Uses a bold 9-point font for the subtotal, then restores the 8-point body font so the next
      ' rows keep their widths.
      mdg_ConfiguraFonte("Arial", 9, True, False, False, False, 0)
      printer.Write("Total do médico(a)")
      DisAli = (TamCar * 13) - printer.TextWidth(Format(TotMed, "##,###,##0.00"))
      printer.CurrentX = (TamCar * 144) + DisAli
      printer.Print(Format(TotMed, "##,###,##0.00"))
      printer.Print()
      mdg_ConfiguraFonte("Arial", 8, False, False, False, False, 0)
   End Sub

End Module
