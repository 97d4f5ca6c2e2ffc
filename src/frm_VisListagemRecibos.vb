' Lists receipts from the DAO database in a grid for a window the caller fills by calling
' MostraRecibos with a doctor number, a date range and an issuer code. MostraRecibos builds a SQL
' filter, opens the receipts query and the patients table into form-level recordsets, and fills
' seven grid columns row by row, looking up each patient name. It also totals the non-annulled
' receipts. Every exit path, including the error handler, releases both recordsets through
' FechaTabelas; when nothing matches, the form closes itself.
Option Strict Off
Option Explicit On
Imports DAO

Friend Class frm_VisListagemRecibos
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Opened by MostraRecibos and always released by FechaTabelas before MostraRecibos returns.
	''' </summary>
	Dim tbc_Recibos As Recordset
	Dim tbc_Pacientes As Recordset
	Dim FilRec As String
	Dim SelRec As String
	Dim TamCar As Short
	Dim DisAli As Short
	Dim MedAnt As Short
	''' <summary>
	''' Value of the current receipt; TotRec accumulates it only for receipts not marked as
	''' annulled.
	''' </summary>
	Dim ValRec As Decimal
	Dim TotRec As Decimal
	''' <summary>
	''' Dates encoded as yyyymmdd integers so range tests compare plain numbers.
	''' </summary>
	Dim DataIn As Integer
	Dim DataFi As Integer
	Dim FilDat As String
	Public operacao As String
	
	''' <summary>
	''' Centers the form, sets tooltips, clears operacao and sets the global vag_SITFRM flag.
	''' </summary>
	Private Sub frm_VisListagemRecibos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call mdg_CentralizaFormulario(Me, 0)
        Call ConfiguraToolTipText()
        operacao = ""
        vag_SITFRM = True
	End Sub
	
	Private Sub frm_VisListagemRecibos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Visualização da Listagem dos Recibos")
		Call mdg_ObjetosEdicaoDesabilita()
	End Sub
	
	Private Sub grd_Mostra_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub
	
	Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
		Me.Close()
	End Sub
	''' <summary>
	''' Clamps a row index to the last grid row, e.g. Pos 1 with RowCount 1 becomes 0.
	''' </summary>
	Private Sub PosicionaBarra(ByRef Pos As Short)
        
		Pos = IIf(Pos >= grd_Mostra.RowCount, grd_Mostra.RowCount - 1, Pos)
	End Sub
    Function MostraRecibos(ByRef MedNum As Short, ByRef DatIni As Date, ByRef DatFim As Date, ByRef EmNome As Short) As Boolean
        On Error GoTo Erro_Form_Activate
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim AchCpo As Boolean
        Dim Linha As Short
        Dim TotReg As Short
        Dim Cont As Short
        MostraRecibos = False
        Call mdg_MostraMensagem(" Processando Recibos")
        AchCpo = False
        ' Rebuilds DATREC inside the query as the same yyyymmdd number as DataIn/DataFi. Month 3
        ' and day 5 are padded to 03 and 05, so numeric order matches date order.
        FilDat = "CLng(Year(DATREC) & Format(Month(DATREC), '00') & Format(Day(DATREC), '00'))"
        DataIn = Year(DatIni) & Format(DateAndTime.Month(DatIni), "00") & Format(DatIni.Day, "00")
        DataFi = Year(DatFim) & Format(DateAndTime.Month(DatFim), "00") & Format(DatFim.Day, "00")
        ' A nonzero MedNum restricts to that doctor; zero lists every doctor.
        If MedNum Then
            FilRec = "MEDICO = " & MedNum & " and " & FilDat & " >= " & DataIn & " and " & FilDat & " <= " & DataFi
        Else
            FilRec = FilDat & " >= " & DataIn & " and " & FilDat & " <= " & DataFi
        End If
        ' EmNome 0 or 1 filters on AUTREC; any other value adds no issuer filter.
        Select Case EmNome
            Case 0
                FilRec = FilRec & " and AUTREC = 0"
            Case 1
                FilRec = FilRec & " and AUTREC = 1"
        End Select
        SelRec = "select * from Recibos where " & FilRec & " order by MEDICO, DATREC, NUMREC asc"
        tbc_Recibos = dbg_Sistema.OpenRecordset(SelRec, , RecordsetOptionEnum.dbReadOnly)
        tbc_Pacientes = dbg_Sistema.OpenRecordset("Pacientes", , RecordsetOptionEnum.dbReadOnly)
        ' Seek below needs a table-type recordset with an active index, so the table is opened by
        ' name and indexed on NUMPAC.
        tbc_Pacientes.Index = "NUMPAC"
        ' MoveLast is needed because DAO's RecordCount only counts records already visited; the
        ' count sizes the grid before MoveFirst rewinds.
        If tbc_Recibos.RecordCount Then
            tbc_Recibos.MoveLast()
            TotReg = tbc_Recibos.RecordCount
            Linha = 0
            TotRec = 0
            tbc_Recibos.MoveFirst()
            grd_Mostra.Columns(6).Frozen = True
            ' The grid stays hidden while it is filled and is shown only after a successful load.
            grd_Mostra.Visible = False
            grd_Mostra.ColumnCount = 7
            grd_Mostra.RowCount = TotReg
            grd_Mostra.Columns(0).HeaderText = "Médico"
            grd_Mostra.Columns(0).Width = 92
            grd_Mostra.Columns(1).HeaderText = "Número"
            grd_Mostra.Columns(1).Width = 58
            grd_Mostra.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grd_Mostra.Columns(2).HeaderText = "Data"
            grd_Mostra.Columns(2).Width = 76
            grd_Mostra.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grd_Mostra.Columns(3).HeaderText = "Paciente"
            grd_Mostra.Columns(3).Width = 248
            grd_Mostra.Columns(4).HeaderText = "Valor"
            grd_Mostra.Columns(4).Width = 80
            grd_Mostra.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grd_Mostra.Columns(5).HeaderText = "Em nome do"
            grd_Mostra.Columns(5).Width = 90
            grd_Mostra.Columns(6).HeaderText = "Status"
            grd_Mostra.Columns(6).Width = 80
            grd_Mostra.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            While Not tbc_Recibos.EOF
                grd_Mostra.Item(0, Linha).Value = vag_SIGMED(tbc_Recibos.Fields("MEDICO").Value)
                grd_Mostra.Item(1, Linha).Value = Format((tbc_Recibos.Fields("NUMREC").Value), "000000")
                grd_Mostra.Item(2, Linha).Value = Format(tbc_Recibos.Fields("DATREC").Value, "dd/MM/yyyy")
                ' Patients whose NUMPAC has no match are shown as "Inexistente" instead of
                ' stopping the listing.
                tbc_Pacientes.Seek("=", tbc_Recibos.Fields("NUMPAC"))
                If Not tbc_Pacientes.NoMatch Then
                    grd_Mostra.Item(3, Linha).Value = tbc_Pacientes.Fields("NOMPAC").Value
                Else
                    grd_Mostra.Item(3, Linha).Value = "Inexistente"
                End If
                ' A receipt's value is the sum of its three procedure amounts.
                ValRec = tbc_Recibos.Fields("VL1PRO").Value + tbc_Recibos.Fields("VL2PRO").Value + tbc_Recibos.Fields("VL3PRO").Value
                grd_Mostra.Text = Format(ValRec, "##,###,##0.00") & " "
                grd_Mostra.Item(4, Linha).Value = Format(ValRec, "##,###,##0.00") & " "
                ' AUTREC values other than 0 or 1 leave the issuer cell empty.
                Select Case (tbc_Recibos.Fields("AUTREC").Value)
                    Case 0
                        grd_Mostra.Item(5, Linha).Value = "Médico(a)"
                    Case 1
                        grd_Mostra.Item(5, Linha).Value = "Consultório"
                End Select
                grd_Mostra.Item(6, Linha).Value = IIf(tbc_Recibos.Fields("ANULAD").Value, "Anulado", "")
                If Not tbc_Recibos.Fields("ANULAD").Value Then
                    TotRec = TotRec + ValRec
                End If
                tbc_Recibos.MoveNext()
                Linha = Linha + 1
            End While
            lbl_TotRec.Text = Format(TotRec, "###,###,##0.00")
            Call PosicionaBarra(1)
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            grd_Mostra.Visible = False
            Call FechaTabelas()
            Me.Close()
            Exit Function
        End If
        grd_Mostra.Visible = True
        MostraRecibos = True
        Call FechaTabelas()
        Call mdg_MostraMensagem("")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Function
' mdg_TrataErro decides whether to retry. Resume re-runs the failing statement; otherwise cleanup
' runs and the function returns the value already set, normally False.
Erro_Form_Activate: 
        Dim intCodErro As Short
        Dim strMsgErro As String
        Dim blnReturn As Boolean
        intCodErro = Err.Number
        strMsgErro = Err.Description
        blnReturn = mdg_TrataErro(intCodErro, strMsgErro, "Recibos")
        Err.Description = strMsgErro
        Err.Number = intCodErro
        If blnReturn Then Resume
        Call FechaTabelas()
        Call mdg_MostraMensagem("")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Function
    End Function
	''' <summary>
	''' Tolerates either recordset being Nothing, so it can run after a partial open in the error
	''' path.
	''' </summary>
	Private Sub FechaTabelas()
		If Not tbc_Recibos Is Nothing Then tbc_Recibos.Close()
		tbc_Recibos = Nothing
		If Not tbc_Pacientes Is Nothing Then tbc_Pacientes.Close()
		tbc_Pacientes = Nothing
	End Sub
	Public Sub ConfiguraToolTipText()
		
		ToolTip1.SetToolTip(cmd_Fechar, "Fecha visualização da listagem")
	End Sub
End Class
