' Lets the user pick rows from a reference database (dbg_Tabelas) and copy them into the program's
' own tables (dbg_Sistema), tagged with a chosen speciality. The global vag_TABELA picks one of
' five kinds: diagnoses, clinical treatments, surgical treatments, exams or medicines. On load,
' the form fills the speciality combo and then the source list lbo_Origem, through TabelaCID,
' TabelaREMEDIOS or the cbo_TABPRO handler. The user then moves items between lbo_Origem and
' lbo_Destino; each item carries the source row's numeric key. On import, each key in lbo_Destino
' is read back from the source table and written to the target table, and the form closes.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frm_ImportaTabelas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recordsets prefixed tbc_ are read-only sources. Most of them come from dbg_Tabelas;
    ''' tbc_Especialidades comes from dbg_Sistema. Each is opened and closed within a single method.
    ''' </summary>
    Dim tbc_CID As DAO.Recordset
    Dim tbc_PRO As DAO.Recordset       'Tabela Procedimento
    Dim tbc_Remedios As DAO.Recordset       'Tabela de remédios
    Dim tbc_Especialidades As DAO.Recordset
    ''' <summary>
    ''' Recordsets prefixed tbm_ are the dbg_Sistema target tables that the Importa methods append
    ''' to. Each is opened at the start of its import and closed at the end.
    ''' </summary>
    Dim tbm_Diagnosticos As DAO.Recordset
    Dim tbm_AMB As DAO.Recordset
    Dim tbm_Remedios As DAO.Recordset
    ''' <summary>
    ''' The fill methods and the import methods both overwrite these query strings, so they only
    ''' hold the most recent query.
    ''' </summary>
    Dim SelectCID As String                 'Indica a ordem do SELECT
    Dim SelectPRO As String                 'Indica a ordem do SELECT
    Dim SelectRem As String                 'Indica a ordem do SELECT
    Public operacao As String
    ''' <summary>
    ''' The fill methods rewrite this from rbo_Codi on every load. Ordem_Checked compares against it
    ''' to decide whether a reload is needed.
    ''' </summary>
    Public ordem As Short                   '0 = número ; 1 = alfabética
    ''' <summary>
    ''' ImportaAMB writes this value into the target's TAB field. It is set only by the cbo_TABPRO
    ''' handler.
    ''' </summary>
    Public codigotabela As Short
    ''' <summary>
    ''' Display name of the chosen kind, used in the window caption and the cmd_Importar tooltip.
    ''' </summary>
    Dim Tabela As String
    ''' <summary>
    ''' Source table name ("AMB", "TUSS" or "CBHPM"), spliced directly into the SQL built by
    ''' TabelaProcedimentosPreenche and ImportaAMB.
    ''' </summary>
    Dim TabelaPro As String                          'Tabela de procedimento AMB, TUSS ou CBHPM

    ''' <summary>
    ''' Nothing past the ordering setup runs when vag_BDTabelas is False; the Activated handler then
    ''' reports the missing database and closes the form.
    ''' </summary>
    Private Sub frm_ImportaTabelas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mdg_CentralizaFormulario(Me, 1)

        TabelaEspecialidades()
        TabelaProcedimentos()

        ' ordem is set to 1 before the radio buttons change. Any CheckedChanged event they raise
        ' then calls Ordem_Checked(1), which matches ordem and does not trigger a second reload.
        ordem = 1
        rbo_Codi.Checked = False
        rbo_Alfa.Checked = True
        lbo_ordem.Visible = True
        rbo_Codi.Visible = True
        rbo_Alfa.Visible = True

        If vag_BDTabelas Then
            Select Case vag_TABELA
                Case "Diagnosticos"
                    Tabela = "Diagnósticos"
                    lbl_TabeladeOrigem.Visible = False
                    cbo_TABPRO.Visible = False
                    lbo_Origem.Height = 316
                    TabelaCID()
                Case "TratClinicos"
                    Tabela = "Tratamentos Clínicos"
                    lbl_TabeladeOrigem.Visible = True
                    ' These three procedure cases do not fill the list themselves. Setting
                    ' SelectedIndex to 0 raises cbo_TABPRO_SelectedIndexChanged, which sets
                    ' TabelaPro to "AMB" and calls TabelaProcedimentosPreenche.
                    cbo_TABPRO.Visible = True
                    cbo_TABPRO.SelectedIndex = 0
                    lbo_Origem.Height = 277
                Case "TratCirurgicos"
                    Tabela = "Tratamentos Cirúrgicos"
                    lbl_TabeladeOrigem.Visible = True
                    cbo_TABPRO.Visible = True
                    cbo_TABPRO.SelectedIndex = 0
                    lbo_Origem.Height = 277
                Case "Exames"
                    Tabela = "Exames"
                    lbl_TabeladeOrigem.Visible = True
                    cbo_TABPRO.Visible = True
                    cbo_TABPRO.SelectedIndex = 0
                    lbo_Origem.Height = 277
                Case "Remedios"
                    ' Medicines have a single fixed order (by NOCREM), so the ordering controls
                    ' are hidden.
                    lbo_ordem.Visible = False
                    rbo_Codi.Visible = False
                    rbo_Alfa.Visible = False
                    Tabela = "Remédios"
                    lbl_TabeladeOrigem.Visible = False
                    cbo_TABPRO.Visible = False
                    lbo_Origem.Height = 316
                    TabelaREMEDIOS()
            End Select
            ' Must follow the Select Case, because the cmd_Importar tooltip text includes Tabela.
            ConfiguraToolTipText()


            cbo_ESPECI.SelectedIndex = 0
            cmd_ColaSelecao.Enabled = False
            cmd_ExcluiSelecao.Enabled = False
            cmd_Importar.Enabled = False
            ' cmd_ColaTodos is enabled only when the fill actually produced items.
            If lbo_Origem.Items.Count > 0 Then
                cmd_ColaTodos.Enabled = True
            End If

            Text = "Importação: " & Tabela
        End If

    End Sub
    Private Sub frm_ImportaTabelas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Importação")
        Cursor.Current = Cursors.Default
        ' Activated runs after Load, so this check is where the form closes when vag_BDTabelas is
        ' False.
        If vag_BDTabelas = False Then
            MsgBox("Bando de dados (TABELAS.MDB) contendo as tabelas para importação inexistente." & vbCr & "Copie o banco de dados contido no CD-ROM de instalação ou faça o download em" & vbCr & "nosso site www.sistemaclinico.example.", MsgBoxStyle.OkOnly, "ATENÇÃO")
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' The MeuItemData keys 0, 1 and 2 follow the item positions, which
    ''' cbo_TABPRO_SelectedIndexChanged maps to table names by index.
    ''' </summary>
    Public Sub TabelaProcedimentos()
        cbo_TABPRO.Items.Clear()
        cbo_TABPRO.Items.Add(New MeuItemData(0, "Tabela AMB"))
        cbo_TABPRO.Items.Add(New MeuItemData(1, "Tabela TUSS"))
        cbo_TABPRO.Items.Add(New MeuItemData(2, "Tabela CBHPM"))
    End Sub
    ''' <summary>
    ''' Fills cbo_ESPECI with one item per speciality: NUMESP is the key and NOMESP the text, listed
    ''' in NOMESP index order. The Importa methods later read the key of the selected item into each
    ''' new row's ESPECI field.
    ''' </summary>
    Public Sub TabelaEspecialidades()           'Pega os dados da tabela especialidades
        On Error GoTo TrataErro
        Dim regi As Short
        tbc_Especialidades = dbg_Sistema.OpenRecordset("Especialidades", Type.Missing, DAO.RecordsetOptionEnum.dbReadOnly, Type.Missing)
        ' RecordCount is taken as the loop count, so the loop advances exactly that many rows
        ' after MoveFirst. A count of zero skips the loop and leaves the combo empty.
        Dim regTotEspecialidade As Short = CShort(tbc_Especialidades.RecordCount)
        ' Setting Index before MoveFirst makes the walk follow name order instead of storage
        ' order.
        tbc_Especialidades.Index = "NOMESP"
        cbo_ESPECI.Items.Clear()
        If regTotEspecialidade > 0 Then
            tbc_Especialidades.MoveFirst()
            For regi = 0 To (regTotEspecialidade - 1)
                cbo_ESPECI.Items.Add(New MeuItemData(tbc_Especialidades.Fields("NUMESP").Value, CStr(tbc_Especialidades.Fields("NOMESP").Value)))
                tbc_Especialidades.MoveNext()
            Next
        End If
        tbc_Especialidades.Close()
        Exit Sub
' If mdg_TrataErro returns True, Resume re-executes the statement that failed. Otherwise the sub
' ends with the recordset and the combo left as they were at the failure.
TrataErro:
        Dim VarErrNum As Short = CShort(Err.Number)
        Dim VarErrDesc As String = Err.Description
        Dim VarErrTabela As String = "Especialidades"

        If mdg_TrataErro(VarErrNum, VarErrDesc, VarErrTabela) Then
            Resume
        End If

    End Sub
    ''' <summary>
    ''' Reloads lbo_Origem from the CID table and empties lbo_Destino, so any items chosen so far
    ''' are discarded. Each item's key is NUMDIA, which ImportaCID later uses to re-read the row.
    ''' </summary>
    Public Sub TabelaCID()
        On Error GoTo TrataErro
        Dim VarMsg As String = "Lendo tabela de CID"
        mdg_MostraMensagem(VarMsg)
        Cursor.Current = Cursors.WaitCursor

        ' The ordering is taken from rbo_Codi at call time, not from the caller. ordem is updated
        ' here so Ordem_Checked can tell whether a later change needs a reload.
        If rbo_Codi.Checked Then
            ordem = 0
            SelectCID = "select * from CID order by NUMDIA"
        Else
            ordem = 1
            SelectCID = "select * from CID order by NOMDIA"
        End If
        ' When the query returns no rows, EOF is True at once, the lists are not cleared, and the
        ' previous contents stay on screen.
        tbc_CID = dbg_Tabelas.OpenRecordset(SelectCID, Type.Missing, DAO.RecordsetOptionEnum.dbReadOnly, Type.Missing)
        If Not tbc_CID.EOF Then
            tbc_CID.MoveFirst()
            lbo_Origem.Items.Clear()
            lbo_Destino.Items.Clear()
            ' The list stays hidden while it fills and is shown again after the loop.
            lbo_Origem.Visible = False
            Do While Not tbc_CID.EOF
                ' The sort field comes first in the display text so the list reads in its sort
                ' order. For code "A00" and name "Cholera", code order shows "[A00] Cholera" and
                ' name order shows "Cholera  [A00]".
                If ordem = 0 Then
                    lbo_Origem.Items.Add(New MeuItemData(tbc_CID.Fields("NUMDIA").Value, "[" & VB.Trim(CStr(tbc_CID.Fields("CIDDIA").Value)) & "] " & VB.Trim(CStr(tbc_CID.Fields("NOMDIA").Value))))
                Else
                    lbo_Origem.Items.Add(New MeuItemData(tbc_CID.Fields("NUMDIA").Value, VB.Trim(CStr(tbc_CID.Fields("NOMDIA").Value)) & "  [" & VB.Trim(CStr(tbc_CID.Fields("CIDDIA").Value)) & "]"))
                End If
                tbc_CID.MoveNext()
            Loop
            lbo_Origem.Visible = True
        End If
        tbc_CID.Close()
        Cursor.Current = Cursors.Default
        VarMsg = ""
        mdg_MostraMensagem(VarMsg)
        Exit Sub
' Same retry rule as TabelaEspecialidades: Resume repeats the failing statement only when
' mdg_TrataErro returns True.
TrataErro:
        Dim VarErrNum As Short = CShort(Err.Number)
        Dim VarErrDesc As String = Err.Description
        Dim VarErrTabela As String = "Tabela CID"

        If mdg_TrataErro(VarErrNum, VarErrDesc, VarErrTabela) Then
            Resume
        End If

    End Sub
    ''' <summary>
    ''' Fills lbo_Origem from whichever table TabelaPro names, using the same layout as TabelaCID
    ''' but with CODAMB as the code, NOMAMB as the name and NUMAMB as the key. All three procedure
    ''' tables must therefore share these column names.
    ''' </summary>
    Public Sub TabelaProcedimentosPreenche()
        On Error GoTo TrataErro
        Dim VarMsg As String = "Lendo tabela " & TabelaPro
        mdg_MostraMensagem(VarMsg)
        If rbo_Codi.Checked Then
            ordem = 0
            ' TabelaPro is concatenated into the SQL text unquoted. Its value comes only from the
            ' three fixed cases in cbo_TABPRO_SelectedIndexChanged.
            SelectPRO = "select * from " & TabelaPro & " order by CODAMB"
        Else
            ordem = 1
            SelectPRO = "select * from " & TabelaPro & " order by NOMAMB"
        End If
        tbc_PRO = dbg_Tabelas.OpenRecordset(SelectPRO, Type.Missing, DAO.RecordsetOptionEnum.dbReadOnly, Type.Missing)
        If Not tbc_PRO.EOF Then
            tbc_PRO.MoveFirst()
            lbo_Origem.Items.Clear()
            lbo_Destino.Items.Clear()
            Do While Not tbc_PRO.EOF
                If ordem = 0 Then
                    lbo_Origem.Items.Add(New MeuItemData(tbc_PRO.Fields("NUMAMB").Value, "[" & VB.Trim(CStr(tbc_PRO.Fields("CODAMB").Value)) & "] " & VB.Trim(CStr(tbc_PRO.Fields("NOMAMB").Value))))
                Else
                    lbo_Origem.Items.Add(New MeuItemData(tbc_PRO.Fields("NUMAMB").Value, VB.Trim(CStr(tbc_PRO.Fields("NOMAMB").Value)) & "  [" & VB.Trim(CStr(tbc_PRO.Fields("CODAMB").Value)) & "]"))
                End If
                tbc_PRO.MoveNext()
            Loop
            lbo_Origem.Visible = True
        End If
        tbc_PRO.Close()
        VarMsg = ""
        mdg_MostraMensagem(VarMsg)
        Exit Sub
TrataErro:
        Dim VarErrNum As Short = CShort(Err.Number)
        Dim VarErrDesc As String = Err.Description
        Dim VarErrTabela As String = "Tabela AMB"

        If mdg_TrataErro(VarErrNum, VarErrDesc, VarErrTabela) Then
            Resume
        End If

    End Sub
    ''' <summary>
    ''' Medicines are always listed by NOCREM. The secondary name NOQREM appears in brackets, and
    ''' "[..]" is shown when it is null.
    ''' </summary>
    Public Sub TabelaREMEDIOS()
        On Error GoTo TrataErro
        Dim VarMsg As String = "Lendo tabela de Remédios"
        mdg_MostraMensagem(VarMsg)

        SelectRem = "select * from REMEDIOS order by NOCREM"
        tbc_Remedios = dbg_Tabelas.OpenRecordset(SelectRem, Type.Missing, DAO.RecordsetOptionEnum.dbReadOnly, Type.Missing)
        If Not tbc_Remedios.EOF Then
            tbc_Remedios.MoveFirst()
            lbo_Origem.Items.Clear()
            lbo_Destino.Items.Clear()
            lbo_Origem.Visible = False
            Do While Not tbc_Remedios.EOF
                ' IsDBNull guards the CStr call, since CStr on a DBNull value would raise an
                ' error.
                If Not VB.IsDBNull(tbc_Remedios.Fields("NOQREM").Value) Then
                    lbo_Origem.Items.Add(New MeuItemData(tbc_Remedios.Fields("NUMREM").Value, VB.Trim(CStr(tbc_Remedios.Fields("NOCREM").Value)) & "  [" & VB.Trim(CStr(tbc_Remedios.Fields("NOQREM").Value)) & "]"))
                Else
                    lbo_Origem.Items.Add(New MeuItemData(tbc_Remedios.Fields("NUMREM").Value, VB.Trim(CStr(tbc_Remedios.Fields("NOCREM").Value)) & "  [..]"))
                End If
                tbc_Remedios.MoveNext()
            Loop
            lbo_Origem.Visible = True
        End If
        tbc_Remedios.Close()
        VarMsg = ""
        mdg_MostraMensagem(VarMsg)
        Exit Sub
TrataErro:
        Dim VarErrNum As Short = CShort(Err.Number)
        Dim VarErrDesc As String = Err.Description
        Dim VarErrTabela As String = "Tabela Remedios"

        If mdg_TrataErro(VarErrNum, VarErrDesc, VarErrTabela) Then
            Resume
        End If

    End Sub
    ''' <summary>
    ''' Maps the combo position to a source table and the code stored in TAB. Every change,
    ''' including the one raised by Load, reloads lbo_Origem. Any other index, such as -1, keeps the
    ''' previous TabelaPro and codigotabela but still reloads.
    ''' </summary>
    Private Sub cbo_TABPRO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_TABPRO.SelectedIndexChanged
        Select Case cbo_TABPRO.SelectedIndex
            Case 0
                TabelaPro = "AMB"
                codigotabela = 3
            Case 1
                TabelaPro = "TUSS"
                codigotabela = 16
            Case 2
                TabelaPro = "CBHPM"
                codigotabela = 5
        End Select
        Call TabelaProcedimentosPreenche()
    End Sub
    ''' <summary>
    ''' Checking one radio button clears the other, which raises the other button's handler as well.
    ''' Clicking rbo_Codi runs Ordem_Checked(0) from both handlers, but only the first call reloads:
    ''' the loader sets ordem to 0, so the second call finds no change.
    ''' </summary>
    Private Sub rbo_Codi_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbo_Codi.CheckedChanged
        If rbo_Codi.Checked Then
            rbo_Alfa.Checked = False
            Call Ordem_Checked(0)
        Else
            rbo_Alfa.Checked = True
            Call Ordem_Checked(1)
        End If
    End Sub

    Private Sub rbo_Alfa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbo_Alfa.CheckedChanged
        If rbo_Alfa.Checked Then
            rbo_Codi.Checked = False
            Call Ordem_Checked(1)
        Else
            rbo_Codi.Checked = True
            Call Ordem_Checked(0)
        End If
    End Sub
    ''' <summary>
    ''' Reloads the source list for the current kind only when the requested order differs from
    ''' ordem. Because each reload empties lbo_Destino, the move and import buttons are disabled
    ''' afterwards.
    ''' </summary>
    Private Sub Ordem_Checked(ByVal NovaOrdem As Integer)
        If NovaOrdem <> ordem Then
            Select Case vag_TABELA
                Case "Diagnosticos"
                    Tabela = "Diagnósticos"
                    TabelaCID()
                Case "TratClinicos"
                    Tabela = "Tratamentos Clínicos"
                    TabelaProcedimentosPreenche()
                Case "TratCirurgicos"
                    Tabela = "Tratamentos Cirúrgicos"
                    TabelaProcedimentosPreenche()
                Case "Exames"
                    Tabela = "Exames"
                    TabelaProcedimentosPreenche()
                Case "Remedios"
                    Tabela = "Remédios"
                    TabelaREMEDIOS()
            End Select
            cmd_ColaSelecao.Enabled = False
            cmd_ExcluiSelecao.Enabled = False
            cmd_Importar.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Moves the selected lbo_Origem items to lbo_Destino, one at a time from the top. The loop's
    ''' upper bound is fixed on entry, as VB For bounds are.
    ''' </summary>
    Private Sub cmd_ColaSelecao_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ColaSelecao.Click
        Dim ContRegis As Short
        Cursor.Current = Cursors.WaitCursor
        Dim VarMsg As String = "Transferindo registros selecionados"
        mdg_MostraMensagem(VarMsg)
        Dim TotalSelecionado As Short = CShort(lbo_Origem.SelectedItems.Count)
        Dim TotSelec As Short = 0
        If TotalSelecionado > 0 Then
            ' After a RemoveAt, ContRegis is stepped back so Next lands on the item that slid into
            ' the removed slot. Example: five items with indexes 1 and 3 selected. Index 1 moves,
            ' and the old index 3 becomes index 2, which moves next. TotSelec then reaches 2 and
            ' the loop exits before the index can pass the shrunken list.
            For ContRegis = 0 To lbo_Origem.Items.Count - 1 - TotSelec
                If lbo_Origem.GetSelected(ContRegis) Then
                    lbo_Destino.Items.Add(New MeuItemData(GetItemDataLbox(lbo_Origem, ContRegis), GetItemStringLbox(lbo_Origem, ContRegis)))
                    lbo_Origem.Items.RemoveAt(ContRegis)
                    ContRegis = ContRegis - 1
                    TotSelec = TotSelec + 1
                End If
                If TotSelec = TotalSelecionado Then
                    Exit For
                End If
            Next
            ' cmd_ExcluiSelecao stays enabled only if something in lbo_Destino is still selected.
            If lbo_Destino.SelectedItems.Count = 0 Then
                cmd_ExcluiSelecao.Enabled = False
            End If

            cmd_ExcluiTodos.Enabled = True
            cmd_Importar.Enabled = True
        End If

        ' After the move nothing in lbo_Origem remains selected, so the copy-selection button goes
        ' off until a new selection raises lbo_Origem_SelectedIndexChanged.
        cmd_ColaSelecao.Enabled = False
        If lbo_Origem.Items.Count = 0 Then
            cmd_ColaTodos.Enabled = False
        End If
        VarMsg = ""
        mdg_MostraMensagem(VarMsg)
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Mirror of cmd_ColaSelecao_Click from lbo_Destino back to lbo_Origem, using the same
    ''' step-back index walk. Returned items go to the end of lbo_Origem, not back to their sorted
    ''' position.
    ''' </summary>
    Private Sub cmd_ExcluiSelecao_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ExcluiSelecao.Click
        Dim ContRegis As Short
        Cursor.Current = Cursors.WaitCursor
        Dim VarMsg As String = "Excluindo registros selecionados"
        mdg_MostraMensagem(VarMsg)
        Dim TotalSelecionado As Short = CShort(lbo_Destino.SelectedItems.Count)
        Dim TotSelec As Short = 0
        If TotalSelecionado > 0 Then
            For ContRegis = 0 To lbo_Destino.Items.Count - 1 - TotSelec
                If lbo_Destino.GetSelected(ContRegis) Then
                    lbo_Origem.Items.Add(New MeuItemData(GetItemDataLbox(lbo_Destino, ContRegis), GetItemStringLbox(lbo_Destino, ContRegis)))
                    lbo_Destino.Items.RemoveAt(ContRegis)
                    ContRegis = ContRegis - 1
                    TotSelec = TotSelec + 1
                End If
                If TotSelec = TotalSelecionado Then
                    Exit For
                End If
            Next
            If lbo_Origem.SelectedItems.Count = 0 Then
                cmd_ColaSelecao.Enabled = False
            End If
            cmd_ColaTodos.Enabled = True
        End If

        cmd_ExcluiSelecao.Enabled = False
        ' With lbo_Destino empty there is nothing to import, so import and remove-all are
        ' disabled.
        If lbo_Destino.Items.Count = 0 Then
            cmd_ExcluiTodos.Enabled = False
            cmd_Importar.Enabled = False
        End If
        VarMsg = ""
        mdg_MostraMensagem(VarMsg)
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Copies every source item to lbo_Destino in list order. The source must be cleared only after
    ''' AddRange, since AddRange reads from that same collection.
    ''' </summary>
    Private Sub cmd_ColaTodos_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ColaTodos.Click
        Cursor.Current = Cursors.WaitCursor
        Dim VarMsg As String = "Transferindo todos registros"
        mdg_MostraMensagem(VarMsg)
        lbo_Destino.Visible = False
        lbo_Destino.Items.AddRange(lbo_Origem.Items)
        lbo_Destino.Visible = True

        lbo_Origem.Items.Clear()
        If lbo_Destino.SelectedItems.Count = 0 Then
            cmd_ExcluiSelecao.Enabled = False
        Else
            cmd_ExcluiSelecao.Enabled = True
        End If

        cmd_ExcluiTodos.Enabled = True
        cmd_ColaSelecao.Enabled = False
        cmd_ColaTodos.Enabled = False
        cmd_Importar.Enabled = True
        VarMsg = ""
        mdg_MostraMensagem(VarMsg)
        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Returns every lbo_Destino item to the end of lbo_Origem, then empties lbo_Destino and
    ''' disables all import-side buttons.
    ''' </summary>
    Private Sub cmd_ExcluiTodos_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ExcluiTodos.Click
        Cursor.Current = Cursors.WaitCursor
        Dim VarMsg As String = "Excluindo todos registros"
        mdg_MostraMensagem(VarMsg)

        lbo_Origem.Visible = False
        lbo_Origem.Items.AddRange(lbo_Destino.Items)
        lbo_Destino.Visible = True
        lbo_Origem.Visible = True
        lbo_Destino.Items.Clear()

        If lbo_Origem.SelectedItems.Count = 0 Then
            cmd_ColaSelecao.Enabled = False
        Else
            cmd_ColaSelecao.Enabled = True
        End If

        cmd_ColaTodos.Enabled = True
        cmd_ExcluiSelecao.Enabled = False
        cmd_ExcluiTodos.Enabled = False
        cmd_Importar.Enabled = False
        VarMsg = ""
        mdg_MostraMensagem(VarMsg)
        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' The buttons follow whichever list last changed selection: a selection in lbo_Origem enables
    ''' only the copy-selection button.
    ''' </summary>
    Private Sub lbo_Origem_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbo_Origem.SelectedIndexChanged
        cmd_ExcluiSelecao.Enabled = False
        cmd_ColaSelecao.Enabled = True
    End Sub
    Private Sub lbo_Destino_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbo_Destino.SelectedIndexChanged
        cmd_ColaSelecao.Enabled = False
        cmd_ExcluiSelecao.Enabled = True
    End Sub
    ''' <summary>
    ''' A double-click reuses the button handler, so it moves all currently selected items, not only
    ''' the one clicked.
    ''' </summary>
    Private Sub lbo_Origem_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbo_Origem.DoubleClick
        cmd_ColaSelecao_Click(cmd_ColaSelecao, New System.EventArgs())
    End Sub
    Private Sub lbo_Destino_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbo_Destino.DoubleClick
        cmd_ExcluiSelecao_Click(cmd_ExcluiSelecao, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Dispatches on vag_TABELA; the three procedure kinds share ImportaAMB. The form closes after
    ''' the import whether or not rows were skipped as duplicates.
    ''' </summary>
    Private Sub cmd_Importar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Importar.Click
        Select Case vag_TABELA
            Case "Diagnosticos"
                ImportaCID()
            Case "TratClinicos"
                ImportaAMB()
            Case "TratCirurgicos"
                ImportaAMB()
            Case "Exames"
                ImportaAMB()
            Case "Remedios"
                ImportaRemedios()
        End Select
        Me.Close()
    End Sub
    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' For each key in lbo_Destino, re-reads the CID row and adds it to Diagnosticos only if
    ''' neither its code nor its name is already there. Each skipped row shows a message box and the
    ''' loop continues.
    ''' </summary>
    Public Sub ImportaCID()
        Cursor.Current = Cursors.WaitCursor
        Dim VarMsg As String = "Importando registro CID"
        mdg_MostraMensagem(VarMsg)
        Dim regi As Short
        Dim cod As Integer
        ' Opened without options, which for a local table gives a table-type recordset. The Index
        ' and Seek calls below need that type.
        tbm_Diagnosticos = dbg_Sistema.OpenRecordset("Diagnosticos")
        Dim vx As String
        Dim vy As String
        For regi = 0 To lbo_Destino.Items.Count - 1
            cod = GetItemDataLbox(lbo_Destino, regi)
            ' cod comes from the list item key, which the fill method set to NUMDIA. A row that
            ' has since vanished gives EOF and is skipped silently.
            SelectCID = "select * from CID where NUMDIA = " & cod & " order by NUMDIA"
            tbc_CID = dbg_Tabelas.OpenRecordset(SelectCID, Type.Missing, DAO.RecordsetOptionEnum.dbReadOnly, Type.Missing)
            If Not tbc_CID.EOF Then
                tbm_Diagnosticos.Index = "CIDDIA"
                ' Imported codes are stored with a trailing "*" (see the AddNew below), so the
                ' lookup appends the same marker. Source code "A00" is therefore looked up and
                ' stored as "A00*".
                tbm_Diagnosticos.Seek("=", VB.Trim(CStr(tbc_CID.Fields("CIDDIA").Value)) & "*", Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)
                If Not tbm_Diagnosticos.NoMatch Then
                    vx = VB.Trim(CStr(tbm_Diagnosticos.Fields("NOMDIA").Value))
                    vy = VB.Trim(CStr(tbm_Diagnosticos.Fields("CIDDIA").Value))
                    MsgBox("Diagnóstico (" & vx & ") já cadastrada com este CID (" & vy & ") !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Else
                    tbm_Diagnosticos.Index = "NOMDIA"
                    ' The name is trimmed and cut to its first 60 characters, exactly as it is
                    ' stored below, so a long name still matches its earlier import.
                    tbm_Diagnosticos.Seek("=", VB.Mid(VB.Trim(CStr(tbc_CID.Fields("NOMDIA").Value)), 1, 60), Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)
                    If Not tbm_Diagnosticos.NoMatch Then
                        vx = VB.Trim(CStr(tbm_Diagnosticos.Fields("NOMDIA").Value))
                        vy = VB.Trim(CStr(tbm_Diagnosticos.Fields("CIDDIA").Value))
                        MsgBox("Diagnóstico (CID " & vy & ") já cadastrada com este nome (" & vx & ") !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Else
                        tbm_Diagnosticos.AddNew()
                        tbm_Diagnosticos.Fields("CIDDIA").Value = VB.Trim(CStr(tbc_CID.Fields("CIDDIA").Value)) & "*"
                        tbm_Diagnosticos.Fields("NOMDIA").Value = VB.Mid(VB.Trim(CStr(tbc_CID.Fields("NOMDIA").Value)), 1, 60)
                        ' The speciality key comes from the cbo_ESPECI item selected at import
                        ' time and applies to every row in this run.
                        tbm_Diagnosticos.Fields("ESPECI").Value = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
                        tbm_Diagnosticos.Update(1, False)
                    End If
                End If
            End If
            tbc_CID.Close()
        Next
        tbm_Diagnosticos.Close()
        VarMsg = ""
        mdg_MostraMensagem(VarMsg)
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same two-step duplicate check as ImportaCID, applied to one of three target tables.
    ''' CAMPONOME supplies the suffix that builds the index and field names: "CLI" gives index
    ''' AMBCLI and fields NOMCLI, QCHCLI and TABCLI.
    ''' </summary>
    Public Sub ImportaAMB()
        Cursor.Current = Cursors.WaitCursor
        Dim VarMsg As String = "Importando registro " & TabelaPro
        mdg_MostraMensagem(VarMsg)
        Dim CAMPONOME As String = ""
        Dim vx As String = ""
        ' CAMPONOME and tbm_AMB are set only for the three procedure kinds. cmd_Importar_Click
        ' calls this method only for those kinds.
        Select Case vag_TABELA
            Case "TratClinicos"
                CAMPONOME = "CLI"
                tbm_AMB = dbg_Sistema.OpenRecordset("TratClinicos")
            Case "TratCirurgicos"
                CAMPONOME = "CIR"
                tbm_AMB = dbg_Sistema.OpenRecordset("TratCirurgicos")
            Case "Exames"
                CAMPONOME = "EXA"
                tbm_AMB = dbg_Sistema.OpenRecordset("Exames")
        End Select
        Dim regi As Short
        Dim cod As Integer
        Dim vx2 As String
        For regi = 0 To lbo_Destino.Items.Count - 1
            cod = GetItemDataLbox(lbo_Destino, regi)
            SelectPRO = "select * from " & TabelaPro & " where NUMAMB = " & cod & " order by NUMAMB"
            tbc_PRO = dbg_Tabelas.OpenRecordset(SelectPRO, Type.Missing, DAO.RecordsetOptionEnum.dbReadOnly, Type.Missing)
            If Not tbc_PRO.EOF Then
                tbm_AMB.Index = "AMB" & CAMPONOME
                ' As in ImportaCID, codes are stored and looked up with a trailing "*".
                tbm_AMB.Seek("=", VB.Trim(CStr(tbc_PRO.Fields("CODAMB").Value)) & "*", Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)
                If Not tbm_AMB.NoMatch Then
                    vx = VB.Trim(CStr(tbm_AMB.Fields("NOM" & CAMPONOME).Value))
                    vx2 = VB.Trim(CStr(tbm_AMB.Fields("AMB" & CAMPONOME).Value))
                    MsgBox(vag_TABELA & " (" & vx & ") já cadastrada com este código (" & vx2 & ") !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Else
                    tbm_AMB.Index = "NOM" & CAMPONOME
                    tbm_AMB.Seek("=", VB.Mid(VB.Trim(CStr(tbc_PRO.Fields("NOMAMB").Value)), 1, 60), Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)
                    If Not tbm_AMB.NoMatch Then
                        vx = VB.Trim(CStr(tbm_AMB.Fields("NOM" & CAMPONOME).Value))
                        vx2 = VB.Trim(CStr(tbm_AMB.Fields("AMB" & CAMPONOME).Value))
                        MsgBox(vag_TABELA & " (AMB " & vx2 & ") já cadastrada com este nome (" & vx & ") !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Else
                        tbm_AMB.AddNew()
                        tbm_AMB.Fields("AMB" & CAMPONOME).Value = VB.Trim(CStr(tbc_PRO.Fields("CODAMB").Value)) & "*"
                        tbm_AMB.Fields("NOM" & CAMPONOME).Value = VB.Mid(VB.Trim(CStr(tbc_PRO.Fields("NOMAMB").Value)), 1, 60)
                        ' Null numeric source values become 0; otherwise the source value is
                        ' copied as is.
                        tbm_AMB.Fields("QCH" & CAMPONOME).Value = VB.IIf(VB.IsDBNull(tbc_PRO.Fields("QCHAMB").Value), 0, tbc_PRO.Fields("QCHAMB").Value)
                        tbm_AMB.Fields("TAB" & CAMPONOME).Value = codigotabela
                        ' Exams receive only the code, name, QCH, TAB and speciality fields. The
                        ' POR and AUX fields are written for treatments only.
                        If vag_TABELA <> "Exames" Then
                            tbm_AMB.Fields("POR" & CAMPONOME).Value = VB.IIf(VB.IsDBNull(tbc_PRO.Fields("PORAMB").Value), 0, tbc_PRO.Fields("PORAMB").Value)
                            tbm_AMB.Fields("AUX" & CAMPONOME).Value = VB.IIf(VB.IsDBNull(tbc_PRO.Fields("AUXAMB").Value), 0, tbc_PRO.Fields("AUXAMB").Value)
                        End If
                        tbm_AMB.Fields("ESPECI").Value = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
                        tbm_AMB.Update(1, False)
                    End If
                End If
            End If
            tbc_PRO.Close()
        Next
        tbm_AMB.Close()
        VarMsg = ""
        mdg_MostraMensagem(VarMsg)
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Appends one Remedios row for each key in lbo_Destino whose source row still exists. Unlike
    ''' the other two imports, there is no Seek on code or name here.
    ''' </summary>
    Public Sub ImportaRemedios()
        Cursor.Current = Cursors.WaitCursor
        Dim VarMsg As String = "Importando registro Remédios"
        mdg_MostraMensagem(VarMsg)
        Dim regi As Short
        Dim cod As Integer
        ' dbAppendOnly limits this recordset to adding rows, which is all the loop does.
        tbm_Remedios = dbg_Sistema.OpenRecordset("Remedios", Type.Missing, DAO.RecordsetOptionEnum.dbAppendOnly, Type.Missing)
        For regi = 0 To lbo_Destino.Items.Count - 1
            cod = GetItemDataLbox(lbo_Destino, regi)
            SelectRem = "select * from Remedios where NUMREM = " & cod & " order by NUMREM"
            tbc_Remedios = dbg_Tabelas.OpenRecordset(SelectRem, Type.Missing, DAO.RecordsetOptionEnum.dbReadOnly, Type.Missing)
            If Not tbc_Remedios.EOF Then
                tbm_Remedios.AddNew()
                ' Each text field is trimmed and, where a limit is given, cut to its first 20, 60,
                ' 30 or 120 characters. FORREM, ORIREM, INDREM, OBSREM and CINREM are copied
                ' whole.
                tbm_Remedios.Fields("NOCREM").Value = VB.Mid(VB.Trim(CStr(tbc_Remedios.Fields("NOCREM").Value)), 1, 20)
                If VB.IsDBNull(tbc_Remedios.Fields("NOQREM").Value) Then
                    tbm_Remedios.Fields("NOQREM").Value = ""
                Else
                    tbm_Remedios.Fields("NOQREM").Value = VB.Mid(VB.Trim(CStr(tbc_Remedios.Fields("NOQREM").Value)), 1, 60)
                End If
                If VB.IsDBNull(tbc_Remedios.Fields("APRREM").Value) Then
                    tbm_Remedios.Fields("APRREM").Value = ""
                Else
                    tbm_Remedios.Fields("APRREM").Value = VB.Mid(VB.Trim(CStr(tbc_Remedios.Fields("APRREM").Value)), 1, 30)
                End If
                ' A null USOREM is stored as a single space, whereas the other null text fields
                ' are stored as an empty string.
                If VB.IsDBNull(tbc_Remedios.Fields("USOREM").Value) Then
                    tbm_Remedios.Fields("USOREM").Value = " "
                Else
                    tbm_Remedios.Fields("USOREM").Value = VB.Mid(VB.Trim(CStr(tbc_Remedios.Fields("USOREM").Value)), 1, 20)
                End If
                If VB.IsDBNull(tbc_Remedios.Fields("POSREM").Value) Then
                    tbm_Remedios.Fields("POSREM").Value = ""
                Else
                    tbm_Remedios.Fields("POSREM").Value = VB.Mid(VB.Trim(CStr(tbc_Remedios.Fields("POSREM").Value)), 1, 120)
                End If
                If VB.IsDBNull(tbc_Remedios.Fields("FORREM").Value) Then
                    tbm_Remedios.Fields("FORREM").Value = ""
                Else
                    tbm_Remedios.Fields("FORREM").Value = VB.Trim(CStr(tbc_Remedios.Fields("FORREM").Value))
                End If
                If VB.IsDBNull(tbc_Remedios.Fields("ORIREM").Value) Then
                    tbm_Remedios.Fields("ORIREM").Value = ""
                Else
                    tbm_Remedios.Fields("ORIREM").Value = VB.Trim(CStr(tbc_Remedios.Fields("ORIREM").Value))
                End If
                If VB.IsDBNull(tbc_Remedios.Fields("INDREM").Value) Then
                    tbm_Remedios.Fields("INDREM").Value = ""
                Else
                    tbm_Remedios.Fields("INDREM").Value = VB.Trim(CStr(tbc_Remedios.Fields("INDREM").Value))
                End If
                If VB.IsDBNull(tbc_Remedios.Fields("OBSREM").Value) Then
                    tbm_Remedios.Fields("OBSREM").Value = ""
                Else
                    tbm_Remedios.Fields("OBSREM").Value = VB.Trim(CStr(tbc_Remedios.Fields("OBSREM").Value))
                End If
                If VB.IsDBNull(tbc_Remedios.Fields("CINREM").Value) Then
                    tbm_Remedios.Fields("CINREM").Value = ""
                Else
                    tbm_Remedios.Fields("CINREM").Value = VB.Trim(CStr(tbc_Remedios.Fields("CINREM").Value))
                End If
                tbm_Remedios.Fields("ESPECI").Value = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
                tbm_Remedios.Update(1, False)
            End If
            tbc_Remedios.Close()
        Next
        tbm_Remedios.Close()
        VarMsg = ""
        mdg_MostraMensagem(VarMsg)
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Must run after Tabela is set: the cmd_Importar tooltip embeds its value at call time and is
    ''' not refreshed if Tabela changes later.
    ''' </summary>
    Public Sub ConfiguraToolTipText()
        ToolTip1.SetToolTip(lbo_Origem, "Selecione os itens a serem inseridos (importados)")
        ToolTip1.SetToolTip(lbo_Destino, "Selecione os itens a não serem inseridos (importados)")

        ToolTip1.SetToolTip(lbo_ordem, "Escolha a ordem que os itens acima deverão ser listados")
        ToolTip1.SetToolTip(lbo_Especialidade, "Escolha a especialidade para o qual os itens deverão serem importados")
        ToolTip1.SetToolTip(cbo_TABPRO, "Escolha a tabela a qual você deseja utilizar como base par escolha dos itens que deverão serem importados")
        ToolTip1.SetToolTip(cbo_ESPECI, "Escolha a especialidade para o qual os itens deverão serem importados")

        ToolTip1.SetToolTip(rbo_Codi, "Lista os itens acima em ordem de código")
        ToolTip1.SetToolTip(rbo_Alfa, "Lista os itens acima em ordem alfabética")

        ToolTip1.SetToolTip(cmd_ColaSelecao, "Transfere itens disponíveis selecionados para os itens a serem inseridos")
        ToolTip1.SetToolTip(cmd_ColaTodos, "Transfere todos itens disponíveis para os itens a serem inseridos")
        ToolTip1.SetToolTip(cmd_ExcluiSelecao, "Transfere itens a serem inseridos selecionados para os itens a disponíveis")
        ToolTip1.SetToolTip(cmd_ExcluiTodos, "Transfere todos itens a serem inseridos para os itens a disponíveis")

        ToolTip1.SetToolTip(cmd_Importar, "Importa itens acima para a tabela de " & Tabela)
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela importação dos itens")

    End Sub

End Class
