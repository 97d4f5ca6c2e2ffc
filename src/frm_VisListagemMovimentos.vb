' Builds a read-only listing of patient procedure history for a date range, optionally narrowed by
' doctor, convenio and procedure type or number, and shows it in two grids on an MDI child form.
' After constructing the form, the caller must call MostraMovimentos. It builds a DAO SQL filter,
' opens the history, patient and convenio recordsets into form fields, fills one grid row per
' matching procedure slot, and adds up private and convenio totals with doctor and clinic shares.
' If nothing matches, it warns and closes the form; otherwise it shows the form itself.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frm_VisListagemMovimentos
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opened by MostraMovimentos and kept as form fields; the history set is sorted by doctor,
    ''' convenio and date, while patients and convenios are looked up with Seek for each history
    ''' row.
    ''' </summary>
    Dim tbc_Historicos As DAO.Recordset
    Dim tbc_Pacientes As DAO.Recordset
    Dim tbc_Convenios As DAO.Recordset
    ''' <summary>
    ''' FilHis holds the WHERE clause and SelHis the full query; both are rebuilt on every call to
    ''' MostraMovimentos.
    ''' </summary>
    Dim FilHis As String
    Dim SelHis As String
    ''' <summary>
    ''' ValHis is the sum of the shown slot values of the current history record; the four Tot
    ''' fields add these sums up across the whole listing.
    ''' </summary>
    Dim ValHis As Decimal
    Dim TotPar As Decimal
    Dim TotCon As Decimal
    Dim TotParMed As Decimal
    Dim TotConMed As Decimal
	''' <summary>
	''' Date bounds as yyyyMMdd integers, so comparing the numbers gives the same order as comparing
	''' the dates.
	''' </summary>
	Dim DataIn, DataFi As Integer
	Dim FilDat As String
	Public operacao As String

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' Setting MdiParent before showing the MDI window makes this form open inside it.
		MdiParent = frmMDI_Sistema
		frmMDI_Sistema.Show()
	End Sub

	Private Sub frm_VisListagemMovimentos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		mdg_CentralizaFormulario(Me, 0)
		ConfiguraToolTipText()
        operacao = ""
		' vag_SITFRM is a shared global set to True once this form has loaded.
		vag_SITFRM = True
	End Sub
	Private Sub frm_VisListagemMovimentos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' The help keyword is set on the MDI parent, so help reflects whichever child was
        ' activated last.
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Visualização da Listagem dos Movimentos")
        mdg_ObjetosEdicaoDesabilita()
	End Sub
	Private Sub grd_Mostra_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub
	Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
		Me.Close()
	End Sub
	Private Sub PosicionaBarra(ByRef Pos As Short)
		' Clamps Pos to the last valid row index, so a position past the end becomes RowCount - 1.
		Pos = IIf(Pos >= grd_Mostra.RowCount, grd_Mostra.RowCount - 1, Pos)
	End Sub

	''' <summary>
	''' Returns True when the listing is shown and also when nothing matched (the form is closed
	''' then); it stays False only if the error handler exits. A MedNum of 0 means every doctor, a
	''' NumCon of -1 means every convenio, and a TipPro of 0 means every procedure type.
	''' </summary>
	Public Function MostraMovimentos(ByVal MedNum As Integer, ByVal DatIni As Date, ByVal DatFim As Date, ByVal NumCon As Integer, ByVal TipPro As Integer, ByVal NumPro As Integer) As Boolean
        '  Esta funcao abre o recordset de Procedimentos dos Pacientes (Historicos)
        '  conforme os argumentos recebidos exibindo o seu resultado num grid

        On Error GoTo TrataErro

        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor     '  deixar o cursor como uma ampulheta
        mdg_MostraMensagem(" Processando Movimentos")                              '  mensagem de espera
        MostraMovimentos = False
        Dim tbc_PROCED As DAO.Recordset, RegPro As Short
        Dim RegNum, CamVal As Short
        Dim PrePro As String
        Dim ContPro As Integer
        ContPro = 0
        PrePro = ""
        ' Jet expression that turns DATHIS into a yyyyMMdd number inside the query, so it can be
        ' compared with DataIn and DataFi and any time part is ignored.
        FilDat = "CLng(Year(DATHIS) & Format(Month(DATHIS), '00') & Format(Day(DATHIS), '00'))"
        ' The year, the two-digit month and the two-digit day are joined as text before
        ' conversion, so the result always has eight digits for four-digit years.
        DataIn = CInt(Year(DatIni) & Format(Month(DatIni), "00") & Format(DatIni.Day, "00"))
        DataFi = CInt(Year(DatFim) & Format(Month(DatFim), "00") & Format(DatFim.Day, "00"))
        '  definicao da filtragem dos registros do Historico
        If MedNum <> 0 Then
            FilHis = "MEDICO = " & MedNum & " and " & FilDat & " >= " & DataIn & " and " & FilDat & " <= " & DataFi
        Else
            FilHis = FilDat & " >= " & DataIn & " and " & FilDat & " <= " & DataFi
        End If
        ' NumCon is only used when it is zero or more; -1 leaves convenios unfiltered.
        If NumCon > -1 Then FilHis = FilHis & " and NUMCON = " & NumCon                            '  convenio eh opcional
        If TipPro <> 0 Then                                                                        '  tipo procedimento eh opcional
            ' A history record can hold up to three procedures in slots 1 to 3, so the type filter
            ' accepts a match in any slot.
            FilHis = FilHis & " and ( TI1PRO = " & TipPro & " or TI2PRO = " & TipPro & " or TI3PRO = " & TipPro & " )"
            ' A procedure number is only applied to type 2, 3 or 4.
            If TipPro > 1 And NumPro > 0 Then                                                      '  getcode do procedimento eh opcional
                '  obter o GETCODE do procedimento em questao para criar um filtro no Historicos
                '  isto eh necessario, pois o GETCODE do procedimento pode ser proprio ou do AMB90
                Select Case TipPro
                    Case 2
                        tbc_PROCED = mdg_LocalizaBDNumero("Exames", NumPro)
                        If tbc_PROCED.RecordCount Then PrePro = tbc_PROCED.Fields("AMBEXA").Value
                    Case 3
                        tbc_PROCED = mdg_LocalizaBDNumero("TratClinicos", NumPro)
                        If tbc_PROCED.RecordCount Then PrePro = tbc_PROCED.Fields("AMBCLI").Value
                    Case 4
                        tbc_PROCED = mdg_LocalizaBDNumero("TratCirurgicos", NumPro)
                        If tbc_PROCED.RecordCount Then PrePro = tbc_PROCED.Fields("AMBCIR").Value
                End Select
                ' The history slots hold the procedure's own number, NumPro.
                FilHis = FilHis & " and ( NU1PRO = " & NumPro & " or NU2PRO = " & NumPro & " or NU3PRO = " & NumPro & " )"
            End If
        End If
        ' The order by doctor, then convenio, then date sets the order of the rows in the grid.
        SelHis = "select * from Historicos where " & FilHis & " order by MEDICO, NUMCON, DATHIS asc"    '  eh necessario um sort no historico
        '  definicao das conexoes necessarias para o funcionamento desta funcao
        tbc_Historicos = dbg_Sistema.OpenRecordset(SelHis, , DAO.RecordsetOptionEnum.dbReadOnly)
        tbc_Pacientes = dbg_Sistema.OpenRecordset("Pacientes", , DAO.RecordsetOptionEnum.dbReadOnly)
        tbc_Convenios = dbg_Sistema.OpenRecordset("Convenios", , DAO.RecordsetOptionEnum.dbReadOnly)
        ' Seek needs an active index, so both lookup recordsets get the index that matches their
        ' key before the loop.
        tbc_Pacientes.Index = "NUMPAC"
        tbc_Convenios.Index = "NUMCON"
        If tbc_Historicos.RecordCount Then
            tbc_Historicos.MoveLast()                                                              '  retorna ultimo Historico
            ' DAO fills RecordCount fully only after MoveLast, which is why the count is read here
            ' and not right after opening.
            RegNum = tbc_Historicos.RecordCount
            grd_Mostra.Columns(6).Frozen = True             '  mantenho a coluna do numero do recibo como FIXA e visualmente selecionada
            grd_Mostra.Visible = False
            grd_Mostra.ColumnCount = 7
            ' Starts with one row per history record; more rows are added in the loop when one
            ' record has several matching procedure slots.
            grd_Mostra.RowCount = RegNum
            '  grid principal mostra a listagem com sete colunas
            grd_Mostra.Columns(0).HeaderText = "Médico"
            grd_Mostra.Columns(0).Width = 92
            grd_Mostra.Columns(1).HeaderText = "Convênio/Plano"
            grd_Mostra.Columns(1).Width = 110
            grd_Mostra.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grd_Mostra.Columns(2).HeaderText = "Data"
            grd_Mostra.Columns(2).Width = 76
            grd_Mostra.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grd_Mostra.Columns(3).HeaderText = "Paciente"
            grd_Mostra.Columns(3).Width = 250
            grd_Mostra.Columns(4).HeaderText = "Procedimento"
            grd_Mostra.Columns(4).Width = 88
            grd_Mostra.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            grd_Mostra.Columns(5).HeaderText = "Valor"
            grd_Mostra.Columns(5).Width = 74
            grd_Mostra.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grd_Mostra.Columns(6).HeaderText = "Recibo"
            grd_Mostra.Columns(6).Width = 70
            grd_Mostra.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            '  grid secundario mostra os valores totais por convenio
            grd_Valores.ColumnCount = 4
            grd_Valores.RowCount = 3
            grd_Valores.RowHeadersWidth = 24
            grd_Valores.Columns(0).HeaderText = ""
            grd_Valores.Columns(0).Width = 80
            grd_Valores.Columns(1).HeaderText = "Total"
            grd_Valores.Columns(1).Width = 100
            grd_Valores.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grd_Valores.Columns(2).HeaderText = "Médico/Profissional "
            grd_Valores.Columns(2).Width = 110
            grd_Valores.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grd_Valores.Columns(3).HeaderText = "Consultório/Clínica "
            grd_Valores.Columns(3).Width = 110
            grd_Valores.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grd_Valores.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grd_Valores(0, 0).Value = "Particular"                        '  coloca na primeira linha
            grd_Valores(0, 0).Style.BackColor = System.Drawing.SystemColors.Control
            grd_Valores(0, 1).Value = "Convênio"                         '  coloca na segunda  linha
            grd_Valores(0, 1).Style.BackColor = System.Drawing.SystemColors.Control
            grd_Valores(0, 2).Value = "Total"                            '  coloca na terceira linha
            grd_Valores(0, 2).Style.BackColor = System.Drawing.SystemColors.Control
            ' RegPro is the grid row being written, separate from the recordset position because
            ' one record can use several rows.
            RegPro = 0
            TotPar = 0
            TotCon = 0
            TotParMed = 0
            TotConMed = 0
            'coloca o foco no primeiro regisro da tabela
            tbc_Historicos.MoveFirst()
            Do While Not tbc_Historicos.EOF
                grd_Mostra.Item(0, RegPro).Value = vag_SIGMED(tbc_Historicos.Fields("MEDICO").Value)  '  pega o simbolo do medico no vetor
                '  recupera o convenio relativo ao codigo arquivado no Historico
                tbc_Convenios.Seek("=", tbc_Historicos.Fields("NUMCON").Value)
                If tbc_Convenios.NoMatch = False Then
                    grd_Mostra.Item(1, RegPro).Value = Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Not IsDBNull(tbc_Convenios.Fields("PLACON").Value), "-" & tbc_Convenios.Fields("PLACON").Value, "")
                Else
                    grd_Mostra.Item(1, RegPro).Value = "Inexistente"
                End If
                '  pega a data do movimento
                grd_Mostra.Item(2, RegPro).Value = Format(tbc_Historicos.Fields("DATHIS").Value, "dd/MM/yyyy")
                '  recupera o paciente relativo ao codigo arquivado no Historico
                tbc_Pacientes.Seek("=", tbc_Historicos.Fields("NUMPAC"))
                If tbc_Pacientes.NoMatch = False Then
                    grd_Mostra.Item(3, RegPro).Value = tbc_Pacientes.Fields("NOMPAC").Value
                Else
                    grd_Mostra.Item(3, RegPro).Value = "Inexistente"
                End If

                ContPro = 0
                ValHis = 0
                For CamVal = 1 To 3

                    ' Only slots whose type is between 1 and 4 are handled; a zero or larger type
                    ' is skipped.
                    If tbc_Historicos.Fields("TI" & CamVal & "PRO").Value <> 0 And tbc_Historicos.Fields("TI" & CamVal & "PRO").Value < 5 Then

                        ' The first matching slot writes to the current row. Each later matching
                        ' slot moves to a new row, so a record with a consultation and an exam
                        ' fills rows r and r+1, and the receipt number goes on the last one.
                        If ContPro > 0 And (TipPro = 0 Or TipPro = tbc_Historicos.Fields("TI" & CamVal & "PRO").Value) Then
                            'verifica se tem mais de um tipo de procedimento e cria um registro a mais para cada conjunto tipo e valor
                            RegPro = RegPro + 1
                            grd_Mostra.RowCount = grd_Mostra.RowCount + 1
                        End If

                        ' Each Case expression works out to the type number when the TipPro filter
                        ' holds and to 0 when it does not. For example, 1 And (True) gives 1 and 1
                        ' And (False) gives 0, and since type 0 was excluded above, a slot whose
                        ' type does not pass the filter writes nothing.
                        Select Case tbc_Historicos.Fields("TI" & CamVal & "PRO").Value
                            Case 1 And (TipPro = 0 Or TipPro = 1)    '  Consultas
                                grd_Mostra.Item(4, RegPro).Value = "Consulta"
                                grd_Mostra.Item(5, RegPro).Value = Format(tbc_Historicos.Fields("VL" & CamVal & "PRO").Value, "##,###,##0.00") & " "
                                ValHis = ValHis + tbc_Historicos.Fields("VL" & CamVal & "PRO").Value
                                ContPro = ContPro + 1
                            Case 2 And (TipPro = 0 Or TipPro = 2)    '  Exames
                                grd_Mostra.Item(4, RegPro).Value = "Exame"
                                grd_Mostra.Item(5, RegPro).Value = Format(tbc_Historicos.Fields("VL" & CamVal & "PRO").Value, "##,###,##0.00") & " "
                                ValHis = ValHis + tbc_Historicos.Fields("VL" & CamVal & "PRO").Value
                                ContPro = ContPro + 1
                            Case 3 And (TipPro = 0 Or TipPro = 3)    '  Trat.Clinico
                                grd_Mostra.Item(4, RegPro).Value = "Trat.Clínico"
                                grd_Mostra.Item(5, RegPro).Value = Format(tbc_Historicos.Fields("VL" & CamVal & "PRO").Value, "##,###,##0.00") & " "
                                ValHis = ValHis + tbc_Historicos.Fields("VL" & CamVal & "PRO").Value
                                ContPro = ContPro + 1
                            Case 4 And (TipPro = 0 Or TipPro = 4)    '  Trat.Cirurgico
                                grd_Mostra.Item(4, RegPro).Value = "Trat.Cirúrgico"
                                grd_Mostra.Item(5, RegPro).Value = Format(tbc_Historicos.Fields("VL" & CamVal & "PRO").Value, "##,###,##0.00") & " "
                                ValHis = ValHis + tbc_Historicos.Fields("VL" & CamVal & "PRO").Value
                                ContPro = ContPro + 1
                            Case 5 And (TipPro = 0 Or TipPro = 5)    '  Reserva
                        End Select
                    End If
                    '  nao havendo Historico nos tres tipos, Valores fica zerado em 0
                Next CamVal
                ' Written after the slot loop, so it lands only on the last row used by this
                ' record.
                grd_Mostra.Item(6, RegPro).Value = Format(tbc_Historicos.Fields("NUMREC").Value, "000000")
                ' A NUMCON below 2 counts as private (Particular); any other convenio goes to the
                ' convenio totals.
                If tbc_Historicos.Fields("NUMCON").Value < 2 Then
                    TotPar = TotPar + ValHis
                    ' The doctor table value is used as a percentage. For example, ValHis 200 with
                    ' a value of 60 adds 120 to the doctor share, and the clinic column later
                    ' shows 200 - 120 = 80.
                    TotParMed = TotParMed + (ValHis * vag_PPAMED(tbc_Historicos.Fields("MEDICO").Value) / 100)
                Else
                    TotCon = TotCon + ValHis
                    TotConMed = TotConMed + (ValHis * vag_PCOMED(tbc_Historicos.Fields("MEDICO").Value) / 100)
                End If
                tbc_Historicos.MoveNext()
                ' Moves past the last row this record used, so the next record starts on a fresh
                ' row.
                RegPro = RegPro + 1
            Loop

            grd_Valores.Item(1, 0).Value = Format(TotPar, "##,###,##0.00") & " "
            grd_Valores.Item(2, 0).Value = Format(TotParMed, "##,###,##0.00") & " "
            ' The clinic share is whatever remains after the doctor share, for each row of the
            ' summary grid.
            grd_Valores.Item(3, 0).Value = Format(TotPar - TotParMed, "##,###,##0.00") & " "
            grd_Valores.Item(1, 1).Value = Format(TotCon, "##,###,##0.00") & " "
            grd_Valores.Item(2, 1).Value = Format(TotConMed, "##,###,##0.00") & " "
            grd_Valores.Item(3, 1).Value = Format(TotCon - TotConMed, "##,###,##0.00") & " "
            ' The third row adds private and convenio together for the total, doctor and clinic
            ' columns.
            grd_Valores.Item(1, 2).Value = Format(TotPar + TotCon, "##,###,##0.00") & " "
            grd_Valores.Item(2, 2).Value = Format(TotParMed + TotConMed, "##,###,##0.00") & " "
            grd_Valores.Item(3, 2).Value = Format(TotPar + TotCon - TotParMed - TotConMed, "##,###,##0.00") & " "
            Call PosicionaBarra(1)
        Else
            ' The cursor is reset before the message box, so the user does not see a wait cursor
            ' while the dialog is open.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default      '  recoloca o cursor
            MsgBox("Não há nenhum movimento realizado no período !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            ' True here means handled; the form closes by itself and the caller does not need to
            ' show it.
            MostraMovimentos = True
            Me.Close()
            Exit Function
        End If
        grd_Mostra.Visible = True
        MostraMovimentos = True
        mdg_MostraMensagem("")                           '  remove mensagem de espera
        '  deixa de mostrar a bendita ampulheta
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default      '  recoloca o cursor
        ' The form shows itself only after both grids are filled and the listing grid is visible
        ' again.
        Me.Show()
        Exit Function

TrataErro:
        ' If mdg_TrataErro returns True, Resume runs the failing statement again; otherwise the
        ' wait message and cursor are cleared and the function returns False.
        If mdg_TrataErro(Err.Number, Err.Description, "Historicos") Then Resume
        mdg_MostraMensagem("")                           '  remove mensagem de espera
        '  deixa de mostrar a bendita ampulheta
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default      '  recoloca o cursor
    End Function

	Sub ConfiguraToolTipText()
		ToolTip1.SetToolTip(cmd_Fechar, "Fecha visualização da listagem")
	End Sub
End Class
