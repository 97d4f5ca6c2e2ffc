' Writes TISS form data into DAO recordsets and fills one lookup list. SalvaGuiaDespesas copies
' the current history, insurer and patient records plus six expense rows into the other-expenses
' guide record. SalvaSolicitacao gathers one request tab into a single text and hands it to
' Salva_SE_SI, which appends it as a conduct for the history's patient and doctor. Both saves read
' the current record of tbc_Historicos, so it must already sit on the right history.
' TabelaTipoAcomodacao fills the accommodation combo that ProcuraTipoAcomodacao later searches, so
' it must run first. Errors in the methods that trap them go to mdg_TrataErro, and a True answer
' makes Resume retry the failing statement.
Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

    '==============================================================================
    '= SalvaGuiaDespesas
    '= Tabela: GuiaDespesas
    '==============================================================================
    Public Function SalvaGuiaDespesas() As Boolean
        ' On a trapped error, a True answer from mdg_TrataErro retries the failing statement via
        ' Resume. Otherwise the function returns False and warns that the guide was not saved.
        On Error GoTo Trata_Erro
        ' Fields are only assigned here, and no AddNew, Edit or Update is called. In DAO,
        ' tbm_GuiaDespesas must therefore already be in add or edit mode, and the values are kept
        ' only once its Update runs.
        tbm_GuiaDespesas.Fields("NumeroHistorico").Value = tbc_Historicos.Fields("NUMHIS").Value
        ' Both guide numbers derive from the history number. For NUMHIS 345, this guide becomes
        ' 34520 and the principal guide below 34510, so the two guides of one history share a
        ' prefix and differ in the last two digits.
        tbm_GuiaDespesas.Fields("NumeroGuia").Value = (tbc_Historicos.Fields("NUMHIS").Value * 100) + 20
        tbm_GuiaDespesas.Fields("DataAtendimento").Value = tbc_Historicos.Fields("DATHIS").Value
        tbm_GuiaDespesas.Fields("NumeroGuiaPrincipal").Value = (tbc_Historicos.Fields("NUMHIS").Value * 100) + 10
        tbm_GuiaDespesas.Fields("ANS").Value = tbc_Convenios.Fields("ANSCON").Value
        tbm_GuiaDespesas.Fields("Convenio").Value = tbc_Convenios.Fields("NUMCON").Value
        tbm_GuiaDespesas.Fields("Plano").Value = tbc_Convenios.Fields("PLACON").Value
        tbm_GuiaDespesas.Fields("Paciente").Value = tbc_Pacientes.Fields("NUMPAC").Value
        ' Stores the combo's position, not an item code, so reordering the combo's items changes
        ' what the stored number refers to.
        tbm_GuiaDespesas.Fields("Contratado").Value = cbo_NomeContratadoDespesas.SelectedIndex
        tbm_GuiaDespesas.Fields("Medico").Value = tbc_Historicos.Fields("MEDICO").Value
        ' The six expense rows map to numbered fields: controls suffixed 0 to 5 fill fields
        ' suffixed 1 to 6, so cbo_NATDES2 goes to TipoDespesa3.
        Dim I As Int16
        I = 1
        ' Index 0 and no selection (-1) both count as no expense, and the type stored is the combo
        ' position. The text boxes are assigned as text, so a value the field cannot convert
        ' raises an error into Trata_Erro.
        If cbo_NATDES0.SelectedIndex > 0 Then
            tbm_GuiaDespesas.Fields("TipoDespesa" & CStr(I)).Value = cbo_NATDES0.SelectedIndex
            tbm_GuiaDespesas.Fields("CodigoTabela" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("DescricaoDespesa" & CStr(I)).Value = txt_DESDES0.Text
            tbm_GuiaDespesas.Fields("Quantidade" & CStr(I)).Value = txt_QTDDES0.Text
            tbm_GuiaDespesas.Fields("Percentual" & CStr(I)).Value = txt_PERDES0.Text
            tbm_GuiaDespesas.Fields("Valor" & CStr(I)).Value = txt_VLUDES0.Text
        Else
            ' An unused row is zeroed and its description emptied, so values from an earlier save
            ' in the same record do not survive.
            tbm_GuiaDespesas.Fields("TipoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoTabela" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("DescricaoDespesa" & CStr(I)).Value = ""
            tbm_GuiaDespesas.Fields("Quantidade" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("Percentual" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("Valor" & CStr(I)).Value = 0
        End If
        I = 2
        If cbo_NATDES1.SelectedIndex > 0 Then
            tbm_GuiaDespesas.Fields("TipoDespesa" & CStr(I)).Value = cbo_NATDES1.SelectedIndex
            tbm_GuiaDespesas.Fields("CodigoTabela" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("DescricaoDespesa" & CStr(I)).Value = txt_DESDES1.Text
            tbm_GuiaDespesas.Fields("Quantidade" & CStr(I)).Value = txt_QTDDES1.Text
            tbm_GuiaDespesas.Fields("Percentual" & CStr(I)).Value = txt_PERDES1.Text
            tbm_GuiaDespesas.Fields("Valor" & CStr(I)).Value = txt_VLUDES1.Text
        Else
            tbm_GuiaDespesas.Fields("TipoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoTabela" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("DescricaoDespesa" & CStr(I)).Value = ""
            tbm_GuiaDespesas.Fields("Quantidade" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("Percentual" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("Valor" & CStr(I)).Value = 0
        End If
        I = 3
        If cbo_NATDES2.SelectedIndex > 0 Then
            tbm_GuiaDespesas.Fields("TipoDespesa" & CStr(I)).Value = cbo_NATDES2.SelectedIndex
            tbm_GuiaDespesas.Fields("CodigoTabela" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("DescricaoDespesa" & CStr(I)).Value = txt_DESDES2.Text
            tbm_GuiaDespesas.Fields("Quantidade" & CStr(I)).Value = txt_QTDDES2.Text
            tbm_GuiaDespesas.Fields("Percentual" & CStr(I)).Value = txt_PERDES2.Text
            tbm_GuiaDespesas.Fields("Valor" & CStr(I)).Value = txt_VLUDES2.Text
        Else
            tbm_GuiaDespesas.Fields("TipoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoTabela" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("DescricaoDespesa" & CStr(I)).Value = ""
            tbm_GuiaDespesas.Fields("Quantidade" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("Percentual" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("Valor" & CStr(I)).Value = 0
        End If
        I = 4
        If cbo_NATDES3.SelectedIndex > 0 Then
            tbm_GuiaDespesas.Fields("TipoDespesa" & CStr(I)).Value = cbo_NATDES3.SelectedIndex
            tbm_GuiaDespesas.Fields("CodigoTabela" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("DescricaoDespesa" & CStr(I)).Value = txt_DESDES3.Text
            tbm_GuiaDespesas.Fields("Quantidade" & CStr(I)).Value = txt_QTDDES3.Text
            tbm_GuiaDespesas.Fields("Percentual" & CStr(I)).Value = txt_PERDES3.Text
            tbm_GuiaDespesas.Fields("Valor" & CStr(I)).Value = txt_VLUDES3.Text
        Else
            tbm_GuiaDespesas.Fields("TipoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoTabela" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("DescricaoDespesa" & CStr(I)).Value = ""
            tbm_GuiaDespesas.Fields("Quantidade" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("Percentual" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("Valor" & CStr(I)).Value = 0
        End If
        I = 5
        If cbo_NATDES4.SelectedIndex > 0 Then
            tbm_GuiaDespesas.Fields("TipoDespesa" & CStr(I)).Value = cbo_NATDES4.SelectedIndex
            tbm_GuiaDespesas.Fields("CodigoTabela" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("DescricaoDespesa" & CStr(I)).Value = txt_DESDES4.Text
            tbm_GuiaDespesas.Fields("Quantidade" & CStr(I)).Value = txt_QTDDES4.Text
            tbm_GuiaDespesas.Fields("Percentual" & CStr(I)).Value = txt_PERDES4.Text
            tbm_GuiaDespesas.Fields("Valor" & CStr(I)).Value = txt_VLUDES4.Text
        Else
            tbm_GuiaDespesas.Fields("TipoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoTabela" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("DescricaoDespesa" & CStr(I)).Value = ""
            tbm_GuiaDespesas.Fields("Quantidade" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("Percentual" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("Valor" & CStr(I)).Value = 0
        End If
        I = 6
        If cbo_NATDES5.SelectedIndex > 0 Then
            tbm_GuiaDespesas.Fields("TipoDespesa" & CStr(I)).Value = cbo_NATDES5.SelectedIndex
            tbm_GuiaDespesas.Fields("CodigoTabela" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("DescricaoDespesa" & CStr(I)).Value = txt_DESDES5.Text
            tbm_GuiaDespesas.Fields("Quantidade" & CStr(I)).Value = txt_QTDDES5.Text
            tbm_GuiaDespesas.Fields("Percentual" & CStr(I)).Value = txt_PERDES5.Text
            tbm_GuiaDespesas.Fields("Valor" & CStr(I)).Value = txt_VLUDES5.Text
        Else
            tbm_GuiaDespesas.Fields("TipoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoTabela" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("CodigoDespesa" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("DescricaoDespesa" & CStr(I)).Value = ""
            tbm_GuiaDespesas.Fields("Quantidade" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("Percentual" & CStr(I)).Value = 0
            tbm_GuiaDespesas.Fields("Valor" & CStr(I)).Value = 0
        End If
        SalvaGuiaDespesas = True
        Exit Function
Trata_Erro:
        If mdg_TrataErro(Err.Number, Err.Description, "Guia Outras Despesas TISS") Then
            Resume
        End If
        SalvaGuiaDespesas = False
        MsgBox("Guia de Outras Despesas TISS não foi salvo.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
    End Function

    ''' <summary>
    ''' Appends one conduct record for the patient and doctor of the current history, with Titulo as
    ''' its type and Texto as its body. A status message shows while it works, and the function
    ''' returns True once Update succeeds.
    ''' </summary>
    Public Function Salva_SE_SI(ByRef Titulo As String, ByRef Texto As String) As Boolean
        On Error GoTo Trata_Erro
        Dim Cont As String
        Cont = " Salvando " & Titulo

        mdg_MostraMensagem(Cont)
        tbm_Condutas.AddNew()
        tbm_Condutas.Fields("NUMPAC").Value = tbc_Historicos.Fields("NUMPAC").Value
        tbm_Condutas.Fields("MEDICO").Value = tbc_Historicos.Fields("MEDICO").Value
        ' DATCON gets the date only (Today), while DATCRI gets date and time (Now) as the creation
        ' stamp.
        tbm_Condutas.Fields("DATCON").Value = Today
        tbm_Condutas.Fields("TIPCON").Value = Titulo
        tbm_Condutas.Fields("TEXCON").Value = Texto
        tbm_Condutas.Fields("USUCRI").Value = vag_NOMUSU
        tbm_Condutas.Fields("DATCRI").Value = Now
        tbm_Condutas.Update()
        Salva_SE_SI = True
        ' A single space replaces the status text to blank the message after a successful save.
        Cont = " "
        mdg_MostraMensagem(Cont)
        Exit Function
Trata_Erro:
        ' When mdg_TrataErro declines a retry, False is returned and the warning names the title
        ' being saved.
        If mdg_TrataErro(Err.Number, Err.Description, "Conduta") Then
            Resume
        End If
        Salva_SE_SI = False
        MsgBox(Titulo & " não foi salva.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
    End Function

    ''' <summary>
    ''' Keeps one request tab as a conduct (Salva_SE_SI): the tab's caption is its title; its text
    ''' is the caráter, each of the tab's other boxes that holds something after its label (Campos:
    ''' label, value, label, value...) and, under the frame's caption, each row with a procedure
    ''' chosen (rows Primeira to Primeira + 4). Nothing is kept when no row is chosen.
    ''' </summary>
    Private Sub SalvaSolicitacao(ByVal Aba As TabPage, ByVal Rotulo As Label, ByVal Carater As ComboBox, ByVal Quadro As GroupBox, ByVal Primeira As Integer, ByVal ParamArray Campos() As String)
        ' Ten procedure rows share these arrays, but only five have a guide combo. Primeira must
        ' therefore lie between 0 and 5, and only rows below 5 may index Gui.
        Dim Tip() As ComboBox = {cbo_TIPPRO0, cbo_TIPPRO1, cbo_TIPPRO2, cbo_TIPPRO3, cbo_TIPPRO4, cbo_TIPPRO5, cbo_TIPPRO6, cbo_TIPPRO7, cbo_TIPPRO8, cbo_TIPPRO9}
        Dim Num() As ComboBox = {cbo_NUMPRO0, cbo_NUMPRO1, cbo_NUMPRO2, cbo_NUMPRO3, cbo_NUMPRO4, cbo_NUMPRO5, cbo_NUMPRO6, cbo_NUMPRO7, cbo_NUMPRO8, cbo_NUMPRO9}
        Dim Gui() As ComboBox = {cbo_GuiaSEno0, cbo_GuiaSEno1, cbo_GuiaSEno2, cbo_GuiaSEno3, cbo_GuiaSEno4}
        Dim Texto As String = ""
        ' Each chosen row adds a new line reading type / number, plus / guide for the first five
        ' rows. Index 0 of the number combo counts as none.
        For I As Integer = Primeira To Primeira + 4
            ' The exam request rows also name their guide, as the frame's caption says.
            If Num(I).SelectedIndex > 0 Then Texto = Texto & vbCrLf & Tip(I).Text & " / " & Num(I).Text & If(I < 5, " / " & Gui(I).Text, "")
        Next
        Dim Dados As String = ""
        For I As Integer = 0 To Campos.Length - 1 Step 2
            ' An empty date box shows only its mask's slashes.
            If Trim(Replace(Campos(I + 1), "/", "")) <> "" Then Dados = Dados & vbCrLf & Campos(I) & " " & Campos(I + 1)
        Next
        ' The parentheses around Aba.Text pass a value, so Salva_SE_SI's ByRef parameter cannot
        ' write back to the tab's caption. The saved text is the label and caráter first, then the
        ' filled fields, then the trimmed frame caption followed by the chosen rows.
        If Texto <> "" Then Salva_SE_SI((Aba.Text), Rotulo.Text & " " & Carater.Text & Dados & vbCrLf & Trim(Quadro.Text) & Texto)
    End Sub

    Private Sub tab_Honorarios_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles tab_Honorarios.MouseMove
        ' Integer division maps the .NET flag values to small codes. MouseButtons.Left (&H100000)
        ' gives 1 and Right gives 2; likewise Keys.Shift (&H10000) gives 1, and Control gives 2.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = mdg_PixelsToTwips(eventArgs.X)
        Dim Y As Single = mdg_PixelsToTwips(eventArgs.Y)
        ' The tooltip is reset on each move from the selected page. The first page gets the note
        ' about inherited procedures, and any other page gets the note about participants.
        If tab_Honorarios.SelectedIndex = 0 Then
            ToolTip1.SetToolTip(tab_Honorarios, "Exames e/ou Procedimentos herdados do histório, alterações devem ser realizadas no histórico, somente defina quais procedimentos não fazem parte do escopo dos participantes (qdo houver e for o caso)")
        Else
            ToolTip1.SetToolTip(tab_Honorarios, "Escolha o grau de participação, nome e percentual ou valor de participação dos respectivos participantes (qdo houver)")
        End If
    End Sub

    Public Sub TabelaTipoAcomodacao()
        On Error GoTo Trata_Erro

        ' Ordering by Descricao makes combo positions alphabetical rather than by code, so a
        ' position for a given code has to be found through ProcuraTipoAcomodacao.
        SelectTipoAcomodacao = "select * from TipoAcomodacao order by Descricao"

        ' Opened read-only from dbg_Tabelas and kept in tbc_TipoAcomodacao after the sub returns.
        tbc_TipoAcomodacao = dbg_Tabelas.OpenRecordset(SelectTipoAcomodacao, , DAO.RecordsetOptionEnum.dbReadOnly)

        ' Cleared before the result is checked, so an empty table leaves the combo with no items.
        cbo_TipoAcomodacao.Items.Clear()

        Dim I As Short = 0
        If Not tbc_TipoAcomodacao.EOF Then
            ' Hiding the combo while items are added keeps it from showing, or repainting, while
            ' half filled.
            cbo_TipoAcomodacao.Visible = False
            tbc_TipoAcomodacao.MoveFirst()
            Do While Not tbc_TipoAcomodacao.EOF
                ' Each item carries the numeric Codigo as its data and the trimmed description as
                ' its text.
                cbo_TipoAcomodacao.Items.Add(New MeuItemData(tbc_TipoAcomodacao.Fields("Codigo").Value, Trim(CStr(tbc_TipoAcomodacao.Fields("Descricao").Value))))
                tbc_TipoAcomodacao.MoveNext()
                I = I + 1
            Loop
            cbo_TipoAcomodacao.Visible = True
        End If
        Exit Sub

Trata_Erro:
        If mdg_TrataErro(Err.Number, Err.Description, "Tipo Acomodacao") Then
            Resume
        End If

    End Sub

    ''' <summary>
    ''' Returns the combo position whose item data equals IND. Items are scanned in order, so the
    ''' first match wins.
    ''' </summary>
    Public Function ProcuraTipoAcomodacao(ByVal IND As Short) As Short
        Dim I As Short
        Dim Achei As Boolean = False
        For I = 0 To cbo_TipoAcomodacao.Items.Count - 1
            If GetItemDataCbox(cbo_TipoAcomodacao, I) = IND Then
                Achei = True
                Exit For
            End If
        Next I
        ProcuraTipoAcomodacao = IIf(Achei, I, 0)
    End Function

    ''' <summary>
    ''' Marks a lot record in GuiaLotes as revised. The lot is looked up by number through a query
    ''' parameter rather than through text built into the SQL.
    ''' </summary>
    Public Sub LocalizaRetificaLote(ByRef Lote As Object)
        On Error GoTo Trata_Erro
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        SelGuiaLotes = "select * from GuiaLotes where NUMEROLOTE = [pLote]"
        Dim qdf_GuiaLotes As DAO.QueryDef
        ' An empty name makes a temporary QueryDef that DAO does not store in the database's
        ' QueryDefs collection.
        qdf_GuiaLotes = dbg_Sistema.CreateQueryDef("", SelGuiaLotes)
        qdf_GuiaLotes.Parameters("pLote").Value = Lote
        tbm_GuiaLotes = qdf_GuiaLotes.OpenRecordset(DAO.RecordsetTypeEnum.dbOpenDynaset)
        ' For a dynaset, RecordCount is nonzero as soon as a row exists, so this tests for a
        ' match. Only the current, first matching record is edited, even if several share the lot
        ' number.
        If tbm_GuiaLotes.RecordCount > 0 Then
            tbm_GuiaLotes.Edit()
            tbm_GuiaLotes.Fields("Revisado").Value = True
            tbm_GuiaLotes.Update()
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub
Trata_Erro:
        If mdg_TrataErro(Err.Number, Err.Description, "Guia Lotes") Then
            Resume
        End If
        ' The wait cursor is also restored on this path, once mdg_TrataErro has declined any
        ' further retry.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
End Class
