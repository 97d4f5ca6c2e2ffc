' Runs a lookup dialog over one table of an Access database, opened through DAO, and returns the
' codes of the records the user picks. Global settings supply the table, the field list, the
' ordering options and an extra filter. On load, the form builds the SELECT field list and fills
' the order combo, then picks an order. Picking an order builds the ORDER BY list, sets the input
' mask and runs ListaRegistros. That query fills lst_Procura through PreencheLista; selecting an
' item shows its fields through VisualizarRegistro and NomeCampo, and the buttons write the chosen
' codes to vag_RETPES before closing.
Option Explicit On

Imports DAO
''' <summary>
''' Reads vag_TABPES, vag_CAMPES, vag_ORDPES, vag_FILPES, vag_BDAPES, vag_MULPES and vag_TXTPES, and
''' hands its result back through vag_RETPES, where cancelling leaves -1 in slot 0.
''' </summary>
Friend Class frm_Localizar
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Result of the latest search, kept open so PreencheLista can read its current row;
    ''' ListaRegistros closes it before opening the next one.
    ''' </summary>
    Dim tbc_Pesquisa As DAO.Recordset
    Dim SelectGer As String 'Declaração da variável que conterá o SELECT
    Dim SelectPes As String
    ''' <summary>
    ''' Full WHERE text of the latest search, including the vag_FILPES filter and the per-table
    ''' exclusions.
    ''' </summary>
    Dim CondicaoPes As String
    ''' <summary>
    ''' Comma-separated ORDER BY list, rebuilt each time the chosen order changes.
    ''' </summary>
    Dim OrdemPes As String
    Dim FiltroPes As String

    ''' <summary>
    ''' True when any ordering option has type "S"; PreencheLista then shows only one "A" or "S"
    ''' column per line.
    ''' </summary>
    Dim ExiSob As Boolean
    ''' <summary>
    ''' Name of the MDI child that was active when the dialog opened; ListaRegistros uses it to
    ''' decide whether to hide some patient rows.
    ''' </summary>
    Dim Formulario As String
    '----------------------------------------------------------------------------------------------------------------
    Private Sub frm_Localizar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim frmAtiva As Form
        '-------------- CENTRALIZA O FORMULÁRIO -----------------
        frmAtiva = frmMDI_Sistema.ActiveMdiChild
        mdg_CentralizaFormulario(Me, 1)
        Formulario = frmAtiva.Name
        ConfiguraSelect()
        OpcoesOrdem()

        ' With more than one ordering option, the second one (index 1) starts selected; otherwise
        ' the only one (index 0) does.
        If UBound(vag_ORDPES) > 0 Then
            cbo_Ordem.SelectedIndex = 1
        Else
            cbo_Ordem.SelectedIndex = 0
        End If

        ' In multi-select mode the main button reads "Inserir" and returns every selected item,
        ' not just one.
        If vag_MULPES = False Then
            cmd_Exibir.Text = "&Exibir"
            ToolTip1.SetToolTip(Me.lst_Procura, "Selecione o registro desejado e clique no botão Exibir, ou de um clique duplo no registro desejado, para exibi-lo")
        Else
            cmd_Exibir.Text = "&Inserir"
            ToolTip1.SetToolTip(Me.lst_Procura, "Selecione os registros desejados e clique no botão Inserir para inseri-los")
        End If
    End Sub


    '----------------------------------------------------------------------------------------------------------------
    Private Sub frm_Localizar_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        ' Points the MDI parent's help at the "Localizar" topic and returns focus to the search
        ' box each time the dialog becomes active.
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Localizar")

        txt_Procura.Focus()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    '----------------------------------------------------------------------------------------------------------------
    Private Sub cbo_Ordem_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_Ordem.SelectedIndexChanged
        Dim w As Object
        Dim Num As Short

        ' The chosen field leads the ORDER BY list, except for type "M" fields, which are never
        ' used for ordering.
        If vag_ORDPES(cbo_Ordem.SelectedIndex, 3) <> "M" Then
            OrdemPes = vag_ORDPES(cbo_Ordem.SelectedIndex, 2)
        Else : OrdemPes = ""

        End If

        ' Adds every other option after the chosen one, in cyclic order, skipping types "S" and
        ' "M".
        For w = 1 To UBound(vag_ORDPES)
            Num = w + cbo_Ordem.SelectedIndex ' SOMA O INDICE DO CAMPO AO 1o CAMPO DA ORDEM
            ' Wraps past the last index. With UBound 3 and index 2 chosen, w = 1, 2, 3 gives Num =
            ' 3, 0, 1, so the order is field 2, then 3, 0, 1.
            Num = IIf(Num > UBound(vag_ORDPES), Num - UBound(vag_ORDPES) - 1, Num)
            If vag_ORDPES(Num, 3) <> "S" And vag_ORDPES(Num, 3) <> "M" Then
                If OrdemPes <> "" Then
                    OrdemPes = OrdemPes & ", " & vag_ORDPES(Num, 2)
                Else
                    OrdemPes = vag_ORDPES(Num, 2)
                End If
            End If
        Next w
        '-----------------------------------------------------------------
        Select Case vag_ORDPES(cbo_Ordem.SelectedIndex, 3)
            Case "A"
                lbl_TextoDaProcura.Text = "Digite as primeiras letras do nome do registro que você está procurando e clique [Enter] ao final para que o sistema faça a busca"
                txt_Procura.Mask = ""

            Case "CA"
                lbl_TextoDaProcura.Text = "Digite o código Do registro que você está procurando"
                txt_Procura.Mask = ""

            Case "CN"
                ' For CEP tables the numeric field takes eight digits with no dash, and the "S"
                ' field searches by part of the street name.
                If vag_TABPES <> "CEP" Then
                    lbl_TextoDaProcura.Text = "Digite o código (número) Do registro que você está procurando"
                    txt_Procura.Mask = "000000"
                    txt_Procura.Text = ""
                Else
                    lbl_TextoDaProcura.Text = "Digite o CEP Do registro que você está procurando sem o traço (só números)"
                    txt_Procura.Mask = "00000000"
                    txt_Procura.Text = ""
                End If

            Case "D"
                lbl_TextoDaProcura.Text = "Digite a data no formato DD/MM/AAAA Do registro que você está procurando"
                txt_Procura.Mask = "00/00/0000"
                txt_Procura.Text = ""

            Case "S"
                If vag_TABPES <> "CEP" Then
                    lbl_TextoDaProcura.Text = "Digite As primeiras letras Do sobrenome do registro que você está procurando e clique [Enter] ao final para que o sistema faça a busca"
                    txt_Procura.Mask = ""
                Else
                    lbl_TextoDaProcura.Text = "Digite As parte do nome do logradouro (sem iniciar com rua, avendida, .., etc.) que você está procurando (mínimo quatro caracteres)"
                    txt_Procura.Mask = ""
                End If

            Case "M"
                lbl_TextoDaProcura.Text = "Digite As primeiras letras do texto do registro que você está procurando e clique [Enter] ao final para que o sistema faça a busca"
                txt_Procura.Mask = ""

            Case "H"
                lbl_TextoDaProcura.Text = "Digite a hora no formato HH:MM do registro você que você está procurando"
                txt_Procura.Mask = "00:00"
                txt_Procura.Text = ""

        End Select
        ToolTip1.SetToolTip(Me.txt_Procura, lbl_TextoDaProcura.Text)

        ' Text handed in through vag_TXTPES is searched once and then cleared, so later order
        ' changes start from an empty box.
        If vag_TXTPES <> "" Then
            txt_Procura.Text = vag_TXTPES
            vag_TXTPES = ""
            ListaRegistros(txt_Procura.Text)
        Else
            ' Both branches search with empty text, which ListaRegistros turns into a capped "top
            ' 150" listing.
            If txt_Procura.Text <> "" Then
                txt_Procura.Text = ""
                ListaRegistros(txt_Procura.Text)
            Else
                ListaRegistros(txt_Procura.Text)
            End If
        End If

        txt_Visualizar.Text = ""
        txt_Procura.Focus()
    End Sub
	
	''' <summary>
	''' Decides when typing should start a search; each field type has its own length or key rule
	''' before ListaRegistros runs.
	''' </summary>
	Private Sub txt_Procura_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt_Procura.KeyUp
		Dim KeyCode As Short = e.KeyCode
		Dim Ant As String = ""
		Dim Len_Renamed As Integer = Len(txt_Procura.Text)
		
		
		Select Case KeyCode
			' Apostrophe and backtick keys show a warning, and the text is rebuilt through
			' mdg_TrataVariavelTexto with length minus one. The caret then moves to the end.
			Case System.Windows.Forms.Keys.Oem7, System.Windows.Forms.Keys.Oemtilde
				mdg_MensagemApostrofo()
				txt_Procura.Text = mdg_TrataVariavelTexto(txt_Procura.Text, Len_Renamed - 1)
				txt_Procura.Select(txt_Procura.Text.Length, 0)
			Case Else
				Ant = txt_Procura.Text
				Select Case vag_ORDPES(cbo_Ordem.SelectedIndex, 3)
					' Numeric codes search on every key. A CEP waits for more than seven
					' characters, so a full eight-digit value.
					Case "CN"
						KeyCode = mdg_NumeroInteiro(KeyCode)
						If vag_TABPES <> "CEP" Then
							ListaRegistros(Ant)
						Else
							If Len_Renamed > 7 Then
								ListaRegistros(Ant)
							End If
						End If
					Case "D"
						KeyCode = mdg_Data(KeyCode)
						' Dates search only once all 10 characters of DD/MM/AAAA are typed and
						' mdg_VerificaData accepts the value.
						If Len_Renamed > 9 Then
							If mdg_VerificaData(Ant) Then
								ListaRegistros(Ant)
							End If
						End If
					Case "H"
						KeyCode = mdg_Hora(KeyCode)
						' Times search only at the full five characters of HH:MM and only when
						' mdg_VerificaHorario accepts them.
						If Len_Renamed > 4 Then
							If mdg_VerificaHorario(Ant) Then
								ListaRegistros(Ant)
							End If
						End If
					Case Else
						' Text fields in ordinary tables search only on Enter with something
						' typed. In CEP tables they search as you type, once more than three
						' characters are entered.
						If vag_TABPES <> "CEP" Then
							If Len_Renamed > 0 Then
								If KeyCode = System.Windows.Forms.Keys.Enter Then
									ListaRegistros(Ant)
								End If
							End If
						Else
							If Len_Renamed > 3 Then
								ListaRegistros(Ant)
							End If
						End If
				End Select
		End Select
	End Sub

	Private Sub lst_Procura_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lst_Procura.SelectedIndexChanged

        ' The "nenhum" placeholder marks an empty result, so it neither enables the button nor
        ' loads details.
        If lst_Procura.Text <> "nenhum" Then
            cmd_Exibir.Enabled = True
            VisualizarRegistro()
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------
    Private Sub lst_Procura_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lst_Procura.DoubleClick

        If lst_Procura.Text <> "nenhum" Then
            ' Double-click returns exactly one code, so the array is cut down to a single slot
            ' even in multi-select mode.
            ReDim Preserve vag_RETPES(0)
            vag_RETPES(0) = GetItemDataLbox(lst_Procura, lst_Procura.SelectedIndex)
            Me.Close()
        End If

    End Sub

    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        ' -1 in the first slot tells the caller that nothing was chosen.
        vag_RETPES(0) = -1
        Me.Close()
    End Sub

    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Exibir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Exibir.Click
        Dim Posic As Short, Seq As Short

        ' Single mode returns the selected item's stored value. Multi mode grows vag_RETPES by one
        ' slot for each selected item, in list order, starting at index 0.
        If vag_MULPES = False Then
            vag_RETPES(0) = GetItemDataLbox(lst_Procura, lst_Procura.SelectedIndex)
        Else
            For Posic = 0 To lst_Procura.Items.Count - 1
                If lst_Procura.GetSelected(Posic) = True Then
                    ReDim Preserve vag_RETPES(Seq)
                    vag_RETPES(Seq) = GetItemDataLbox(lst_Procura, Posic)
                    Seq = Seq + 1
                End If
            Next
        End If

        Me.Close()

    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Public Sub ConfiguraSelect()
        Dim Posic As Short

        SelectGer = ""
        For Posic = 0 To UBound(vag_CAMPES)
            SelectGer = IIf(Posic <> UBound(vag_CAMPES), SelectGer & vag_CAMPES(Posic) & ", ", SelectGer & vag_CAMPES(Posic))
        Next

        SelectGer = SelectGer & " from " & vag_TABPES

    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Public Sub OpcoesOrdem()
        Dim Posic As Short

        ' Reset before the scan, so only the current options decide whether an "S" field exists.
        ExiSob = False

        cbo_Ordem.Items.Clear()

        For Posic = 0 To UBound(vag_ORDPES)
            ' The caption in column 1 of each vag_ORDPES row goes into the combo at the same
            ' index. Combo indexes therefore match vag_ORDPES rows.
            cbo_Ordem.Items.Insert(Posic, vag_ORDPES(Posic, 1))
            If vag_ORDPES(Posic, 3) = "S" Then
                ExiSob = True
            End If
        Next

    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Public Sub ListaRegistros(ByVal Texto As String)
        Dim Contador As Short, Val_Renamed As Object, uanter As String

        Contador = 0
        uanter = "" 'Armazena o último código encontrado
        ' Single quotes are doubled so the text can sit inside the quoted SQL literals built
        ' below.
        Texto = Replace(Texto, "'", "''")

        Select Case vag_ORDPES(cbo_Ordem.SelectedIndex, 3)
            ' Prefix match. Typing "Sil" in field F gives "F like 'Sil*'  And F<>''", which also
            ' skips empty values.
            Case "A", "CA" 'Primeiras letras do campo
                Val_Renamed = Trim(Texto) & "*"
                CondicaoPes = vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & " like " & "'" & Val_Renamed & "'" & "  And " & vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & "<>''"

            Case "CN" 'Campo Numérico
                Select Case vag_ORDPES(cbo_Ordem.SelectedIndex, 2)
                    Case "CEP"
                        If IsNumeric(Texto) Then
                            ' The CEP is compared as a number, which drops leading zeros.
                            ' "01310100" becomes 1310100; with no wildcard, the like works as an
                            ' exact match.
                            Val_Renamed = Trim(CInt(Texto))
                            CondicaoPes = vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & " like " & "'" & Val_Renamed & "'" & "  And " & vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & "<>''"
                        Else
                            Val_Renamed = ""
                            CondicaoPes = vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & " like " & "'" & Val_Renamed & "'" & "  And " & vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & "<>''"
                        End If
                    Case "CPF", "RG" 'Campos Alfanuméricos
                        Val_Renamed = Trim(Texto) & "*"
                        CondicaoPes = vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & " like " & "'" & Val_Renamed & "'" & "  And " & vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & "<>''"
                    Case Else
                        ' Other numeric codes match by prefix, like text, but without the
                        ' empty-value check.
                        Val_Renamed = Trim(Texto) & "*"
                        CondicaoPes = vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & " like " & "'" & Val_Renamed & "'"
                End Select

            Case "D" 'Data dd/mm/aaaa
                Dim TamTxt As Short

                TamTxt = Len(Trim(Texto))
                ' Fewer than eight characters means no usable date. The condition becomes the text
                ' "True", which matches every row.
                If TamTxt < 8 Then
                    Val_Renamed = ""
                    CondicaoPes = True
                ElseIf TamTxt >= 8 Then
                    If IsDate(txt_Procura.Text) Then
                        Val_Renamed = CDate(Texto)
                        ' Compares the field's string form with the string form of the typed date.
                        ' Checking the control's own text keeps invalid dates from running a query
                        ' at all.
                        CondicaoPes = "CSTR(" & vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & ")" & " = '" & CStr(Val_Renamed) & "'"
                    Else
                        Exit Sub
                    End If
                End If

            Case "H" 'Hora HH:MM convertida para minutos 0:00 -> 0 e 23:59 -> 1439
                Dim TamTxt As Short

                TamTxt = Len(Trim(Texto))
                If TamTxt <= 4 Then
                    Val_Renamed = ""
                    CondicaoPes = True
                ElseIf TamTxt > 4 Then
                    If mdg_VerificaHorario(Texto) Then
                        ' HH:MM is converted to minutes for an exact match. "08:30" gives 8 × 60 +
                        ' 30 = 510.
                        Val_Renamed = ((CShort(Mid(Texto, 1, 2)) * 60) + CShort(Mid(Texto, 4, 2)))
                        CondicaoPes = vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & " = " & Val_Renamed
                    Else
                        Exit Sub
                    End If
                End If

            Case "S"
                If Trim(Texto) <> "" Then
                    ' The leading "* " needs a space before the typed text, so it matches a word
                    ' that starts inside the value. Empty text matches everything.
                    Val_Renamed = "* " & Trim(Texto) & "*"
                Else
                    Val_Renamed = "*"
                End If
                CondicaoPes = vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & " like " & "'" & Val_Renamed & "'" & "  And " & vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & "<>''"

            Case "M"
                If Trim(Texto) <> "" Then
                    ' Type "M" matches the text anywhere in the field.
                    Val_Renamed = "*" & Trim(Texto) & "*"
                Else
                    Val_Renamed = "*"
                End If
                CondicaoPes = vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & " like " & "'" & Val_Renamed & "'" & "  And " & vag_ORDPES(cbo_Ordem.SelectedIndex, 2) & "<>''"
        End Select
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        lst_Procura.Items.Clear()
        ' Strips a leading "and ". If a condition remains, vag_FILPES is ANDed to it. Otherwise
        ' the filter alone, or nothing, becomes the WHERE text.
        If Not IsNothing(CondicaoPes) Then
            CondicaoPes = Trim(CondicaoPes)
            If Mid(CondicaoPes, 1, 4) = "and " Then CondicaoPes = Mid(CondicaoPes, 5, Len(CondicaoPes))
            If Len(CondicaoPes) > 1 Then
                CondicaoPes = IIf(vag_FILPES <> "", CondicaoPes & " and " & vag_FILPES, CondicaoPes)
            Else
                CondicaoPes = IIf(vag_FILPES <> "", vag_FILPES, "")
            End If
        Else
            CondicaoPes = IIf(vag_FILPES <> "", vag_FILPES, "")
        End If

        ' Table-specific exclusions. For example, rows with TIPMOD 2, shown as "Exclusão" by
        ' NomeCampo, are left out of these tables. Patients are filtered this way only when the
        ' dialog was not opened from frm_pacientes.
        Select Case vag_TABPES
            Case "Pacientes"
                If LCase(Formulario) <> "frm_pacientes" Then
                    CondicaoPes = CondicaoPes & " and OBTPAC=FALSE and CANPAC=FALSE and TIPMOD<>2"
                End If

            Case "Historicos", "Condutas", "Imagens"
                CondicaoPes = CondicaoPes & " and TIPMOD<>2"

            Case "AgendaConsultas"
                CondicaoPes = CondicaoPes & " and TIPCON<>8"
        End Select

        ' Type "M" queries get no ORDER BY, which matches the ordering rule in
        ' cbo_Ordem_SelectedIndexChanged.
        If vag_ORDPES(cbo_Ordem.SelectedIndex, 3) <> "M" Then
            SelectPes = SelectGer & " where " & CondicaoPes & " order by " & OrdemPes
        Else
            SelectPes = SelectGer & " where " & CondicaoPes
        End If

        ' With no real input the query is limited to 150 rows. A mask showing only "/  /" or ":"
        ' counts as empty.
        If Trim(Texto) <> "" And Trim(Texto) <> "/  /" And Trim(Texto) <> ":" Then
            SelectPes = "Select ALL " & SelectPes
        Else : SelectPes = "Select top 150 " & SelectPes
        End If
        If Not tbc_Pesquisa Is Nothing Then tbc_Pesquisa.Close()
        ' vag_BDAPES chooses which of the three open databases runs the query; the recordset is
        ' read-only.
        Select Case vag_BDAPES
            Case "Sistema"
                tbc_Pesquisa = dbg_Sistema.OpenRecordset(SelectPes, , DAO.RecordsetOptionEnum.dbReadOnly)
            Case "Registro"
                tbc_Pesquisa = dbg_Registro.OpenRecordset(SelectPes, , DAO.RecordsetOptionEnum.dbReadOnly)
            Case "Tabelas"
                tbc_Pesquisa = dbg_Tabelas.OpenRecordset(SelectPes, , DAO.RecordsetOptionEnum.dbReadOnly)

        End Select
        If tbc_Pesquisa.RecordCount <> 0 Then
            ' The list is hidden while it fills and shown again afterwards.
            lst_Procura.Visible = False
            tbc_Pesquisa.MoveFirst()
            ' Stops after 30000 lines, which keeps Contador, a Short, in range.
            Do While Not tbc_Pesquisa.EOF And Contador < 30000
                If vag_TABPES <> "GuiaHonorariosTISS" Then
                    PreencheLista(Contador)
                    Contador = Contador + 1
                    tbc_Pesquisa.MoveNext()
                Else
                    ' For GuiaHonorariosTISS, a row is listed only when its second field is not
                    ' blank and differs from the previous row's. This collapses repeated values
                    ' that sit next to each other.
                    If Trim(tbc_Pesquisa.Fields(1).Value) <> uanter And Trim(tbc_Pesquisa.Fields(1).Value) <> "" Then
                        PreencheLista(Contador)
                        Contador = Contador + 1
                        uanter = Trim(tbc_Pesquisa.Fields(1).Value)
                    End If
                    tbc_Pesquisa.MoveNext()
                End If
            Loop
            lst_Procura.Visible = True
        End If
        ' An empty result shows the "nenhum" line, which the selection handlers check for.
        If Contador = 0 Then lst_Procura.Items.Insert(0, "nenhum")

        ' The button stays disabled until the user selects a real result.
        cmd_Exibir.Enabled = False
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

    End Sub

    '------------------------------------------------------------------------------------------------------------------
    Public Sub PreencheLista(ByRef Num As Short)
        Dim Posic As Short, Seq As Short, Val_Renamed As Boolean
        Dim ValCam As String = ""
        Dim MontaCampo As String = ""
        Val_Renamed = False
        For Posic = 0 To UBound(vag_ORDPES)
            Seq = Posic + cbo_Ordem.SelectedIndex
            ' Wraps the same way as in cbo_Ordem_SelectedIndexChanged. With UBound 2 and index 1
            ' chosen, Seq runs 1, 2, 0.
            Seq = IIf(Seq > UBound(vag_ORDPES), Seq - UBound(vag_ORDPES) - 1, Seq)
            ' When ExiSob is set, only the first "A" or "S" field met in cyclic order is shown;
            ' any later one is skipped.
            If (vag_ORDPES(Seq, 3) = "A" Or vag_ORDPES(Seq, 3) = "S") And Val_Renamed Then 'Se tem A ou S e não é executado primeiro
                ' Durante toda a execução, quando examinar outros itens faz nada
            Else
                If (vag_ORDPES(Seq, 3) = "A" Or vag_ORDPES(Seq, 3) = "S") And ExiSob Then
                    Val_Renamed = True
                End If
                ' Field 0 is shown in place only when it is the chosen order. Otherwise it is
                ' skipped here and appended in brackets at the end.
                If cbo_Ordem.SelectedIndex <> Seq And Seq = 0 Then


                Else

                    ' Fields whose names start with "HOR" hold minutes and are shown as clock
                    ' time. Null values in other fields become empty text.
                    If vag_ORDPES(Seq, 2) Like "HOR*" Then
                        ValCam = mdg_ConverteMinutosHorario(CStr(tbc_Pesquisa.Fields(vag_ORDPES(Seq, 2)).Value))
                    Else
                        If IsDBNull(tbc_Pesquisa.Fields(vag_ORDPES(Seq, 2)).Value) Then
                            ValCam = ""
                        Else
                            ValCam = Trim(tbc_Pesquisa.Fields(vag_ORDPES(Seq, 2)).Value)
                        End If
                    End If
                    MontaCampo = MontaCampo & ValCam & "  "

                End If
            End If
        Next

        If cbo_Ordem.SelectedIndex <> 0 Then MontaCampo = MontaCampo & "[" & Trim(tbc_Pesquisa.Fields(vag_ORDPES(0, 2)).Value) & "]"
        ' Each item pairs field 0's value with the built text. The selection handlers read that
        ' value back through GetItemDataLbox.
        lst_Procura.Items.Add(New MeuItemData(tbc_Pesquisa.Fields(vag_ORDPES(0, 2)).Value, MontaCampo))

    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub VisualizarRegistro()
        Dim RcsDet As DAO.Recordset
        Dim CodReg As Integer

        '----------------------------------
        CodReg = GetItemDataLbox(lst_Procura, lst_Procura.SelectedIndex)
        ' caminha pelos campos da tabela
        RcsDet = mdg_LocalizaBDNumero(vag_TABPES, CodReg)
        txt_Visualizar.Text = ""

        If vag_TABPES = "Pacientes" Then
            ' For patients registered after vag_DTLGPD, details are withheld when the record's
            ' TCTD flag is false or vag_ACTCTD is false.
            If (RcsDet.Fields("TCTD").Value = False Or vag_ACTCTD = False) And RcsDet.Fields("DTCPAC").Value > vag_DTLGPD Then
                txt_Visualizar.Text = "Paciente e/ou Usuários sem TCTD"
                Exit Sub
            End If
        End If
        Dim i As Short
        For i = 0 To RcsDet.Fields.Count - 1
            If Not IsDBNull(RcsDet.Fields(i).Value) Then
                If Trim(RcsDet.Fields(i).Value) <> "" Then
                    ' Fields whose names match "CR#???", meaning "CR", one digit and three more
                    ' characters, are never shown.
                    If Not Trim(RcsDet.Fields(i).Name) Like "CR#???" Then
                        txt_Visualizar.Text = txt_Visualizar.Text & NomeCampo(RcsDet.Fields(i).Name, Trim(RcsDet.Fields(i).Value), vag_TABPES)
                    End If
                End If
            End If
        Next

    End Sub
    '-----------------------------------------------------------------------------------------------------------------------
    Private Function NomeCampo(ByRef NomCam As String, ByRef ValCam As String, ByRef NomTab As String) As String
        Dim RcsApoio As DAO.Recordset

        ' An empty result means the field is left out. Several branches stay empty for zero or
        ' negative codes.
        NomeCampo = ""
        Select Case Mid(NomCam, 1, 3)
            Case "MED"
                ' Doctor code 0 means the whole practice; other codes index vag_SIGMED.
                If CShort(ValCam) = 0 Then
                    NomeCampo = "Médico: Consultório (todos)"
                Else
                    NomeCampo = "Médico: " & vag_SIGMED(CShort(ValCam))
                End If
            Case "NUM"
                ' For "NUM" fields, letters four to six name the linked table. In that table's own
                ' rows the value is shown as the record code; elsewhere it is resolved to a name.
                Select Case Mid(NomCam, 4, 3)
                    Case "PAC"
                        'Verifica se é tabela de códigos
                        Select Case UCase(NomTab)
                            Case "PACIENTES"
                                NomeCampo = "Código: " & ValCam
                            Case "AGENDACONSULTAS", "AGENDACOMPROMISSOS"
                                NomeCampo = "Código Paciente: " & ValCam
                            Case Else
                                ' Patient and indication lookups run only for codes above 0.
                                ' Convênio and receipt codes are also used when they are 0.
                                If CInt(ValCam) > 0 Then
                                    RcsApoio = mdg_LocalizaBDNumero("Pacientes", CInt(ValCam))
                                    NomeCampo = "Paciente: " & Trim(RcsApoio.Fields("NOMPAC").Value)
                                End If
                        End Select


                    Case "CON"
                        'Verifica se é tabela de códigos
                        If UCase(NomTab) <> "CONVENIOS" Then
                            If CInt(ValCam) >= 0 Then
                                RcsApoio = mdg_LocalizaBDNumero("Convenios", CInt(ValCam))
                                NomeCampo = "Convênio: " & Trim(RcsApoio.Fields("SIGCON").Value)
                            End If
                        Else
                            NomeCampo = "Código: " & ValCam
                        End If

                    Case "IND"
                        'Verifica se é tabela de códigos
                        If UCase(NomTab) <> "INDICACOES" Then
                            If CInt(ValCam) > 0 Then
                                RcsApoio = mdg_LocalizaBDNumero("Indicacoes", CInt(ValCam))
                                NomeCampo = "Indicação: " & Trim(RcsApoio.Fields("NOMIND").Value)
                            End If
                        Else
                            NomeCampo = "Código: " & ValCam
                        End If

                    Case "REC"
                        If UCase(NomTab) <> "RECIBOS" Then
                            If CInt(ValCam) >= 0 Then
                                NomeCampo = "Recibo no.: " & ValCam
                            End If
                        Else
                            NomeCampo = "Código: " & ValCam
                        End If

                    Case Else
                        NomeCampo = "Código: " & ValCam
                End Select

            Case "NOM"
                NomeCampo = "Nome: " & ValCam

            Case "SIG"
                NomeCampo = "Sigla(Apelido): " & ValCam

            Case "DTC"
                NomeCampo = "Data de Cadastro: " & ValCam

            Case "ECI"
                ' Marital status, sex and colour codes index global arrays directly.
                NomeCampo = "Estado Civil: " & vag_ESTCIV(CShort(ValCam))

            Case "SEX"
                NomeCampo = "Sexo: " & vag_SEXOOO(CShort(ValCam))

            Case "COR"
                NomeCampo = "Cor: " & vag_CORRRR(CShort(ValCam))

            Case "DTN"
                NomeCampo = "Data de Nascimento: " & ValCam

            Case "PRO"
                NomeCampo = "Profissão: " & ValCam

            Case "PAI"
                NomeCampo = "Responsável/Cônjuge: " & ValCam

            Case "NAC"
                NomeCampo = "Nacionalidade: " & ValCam

            Case "END"
                If UCase(NomTab) = "LICENCA" Then
                    Select Case NomCam
                        Case "ENDTIP"
                            NomeCampo = "Tipo Logradouro: " & ValCam
                        Case "ENDNUM"
                            NomeCampo = "Número do Logradouro: " & ValCam
                        Case "ENDCOM"
                            NomeCampo = "Complemento do Logradouro: " & ValCam
                        Case "ENDIBG"
                            NomeCampo = "Código IBGE da Cidade: " & ValCam
                    End Select
                Else
                    NomeCampo = "Endereço: " & ValCam
                End If


            Case "BAI"
                NomeCampo = "Bairro: " & ValCam

            Case "CID"
                If Mid(NomCam, 4, 3) = "DIA" Then
                    NomeCampo = "C.I.D.: " & ValCam
                Else
                    NomeCampo = "Cidade: " & ValCam
                End If

            Case "EST"
                NomeCampo = "Estado: " & ValCam
            Case "CEP"
                ' CEP values are stored as numbers, as in ListaRegistros, so a seven-digit value
                ' gets its leading zero back. 1310100 shows as "CEP: 01310100".
                If Len(ValCam) < 8 Then
                    NomeCampo = "CEP: 0" & ValCam
                Else
                    NomeCampo = "CEP: " & ValCam
                End If
            Case "TE1"
                NomeCampo = "Telefone(1): " & ValCam
            Case "TE2"
                NomeCampo = "Telefone(2): " & ValCam
            Case "TEL"
                NomeCampo = "Telefone: " & ValCam
            Case "FAX"
                NomeCampo = "Fax: " & ValCam
            Case "RGC"
                NomeCampo = "Registro convênio: " & ValCam
            Case "DVC"
                NomeCampo = "Data validade convênio: " & ValCam
            Case "OBS"
                NomeCampo = "Observação: " & ValCam
            Case "DUC"
                NomeCampo = "Data última consulta: " & ValCam

            Case "TUC"
                ' Last-visit type and doctor show "Nenhuma" or "Nenhum" for codes below 1.
                If CShort(ValCam) < 1 Then
                    NomeCampo = "Tipo última consulta: Nenhuma"
                Else
                    NomeCampo = "Tipo última consulta: " & vag_TPCONC(CShort(ValCam))
                End If

            Case "DTR"
                NomeCampo = "Data Retorno: " & ValCam

            Case "MUC"
                If CShort(ValCam) < 1 Then
                    NomeCampo = "Médico última consulta: Nenhum"
                Else
                    NomeCampo = "Médico última consulta: " & vag_SIGMED(CShort(ValCam))
                End If

            Case "EMA"
                NomeCampo = "E-mail: " & ValCam
            Case "HPG"
                NomeCampo = "Home-page: " & ValCam
            Case "CPF"
                NomeCampo = "C.P.F.: " & ValCam

            Case "RGG"
                NomeCampo = "R.G.: " & ValCam
            Case "CNS"
                NomeCampo = "C.N.S.: " & ValCam

            Case "STA"
                If IsNumeric(ValCam) Then
                    If CShort(ValCam) > 0 Then
                        NomeCampo = "Status: " & vag_STACON(CShort(ValCam))
                    End If
                Else
                    ' A status that is not numeric is read as a Boolean: "True" shows "Ativo",
                    ' "False" shows "Inativo".
                    NomeCampo = "Status: " & IIf(ValCam, "Ativo", "Inativo")

                End If

            Case "COM"
                NomeCampo = "Comentários: " & ValCam
            Case "HOR"
                ' Times are stored in minutes and converted back to clock text for display.
                NomeCampo = "Hora: " & mdg_ConverteMinutosHorario(CShort(ValCam))
            Case "DEE"
                NomeCampo = "De: " & ValCam
            Case "PAR"
                NomeCampo = "Para: " & ValCam
            Case "CAT"
                NomeCampo = "Categoria: " & ValCam

            Case "CON"
                If Mid(NomCam, 4, 3) <> "NUM" Then
                    NomeCampo = "Contato: " & ValCam
                Else
                    If CShort(ValCam) >= 0 Then
                        RcsApoio = mdg_LocalizaBDNumero("Convenios", CShort(ValCam))
                        NomeCampo = "Convênio: " & Trim(RcsApoio.Fields("SIGCON").Value)
                    End If
                End If

            Case "IES"
                NomeCampo = "I.E.: " & ValCam
            Case "CGC"
                NomeCampo = "C.N.P.J.: " & ValCam
            Case "VCO"
                NomeCampo = "Valor Consulta: R$ " & ValCam
            Case "VCH"
                NomeCampo = "Valor C.H.: R$ " & ValCam

            Case "TI1", "TI2", "TI3"
                If Mid(NomCam, 4, 3) = "PRO" Then
                    If CShort(ValCam) > 0 Then
                        NomeCampo = "Procedimento: " & vag_TPPROC(CShort(ValCam))
                    End If
                End If
            Case "VL1", "VL2", "VL3"
                If CInt(ValCam) > 0 Then
                    NomeCampo = "Valor: R$ " & ValCam
                End If
            Case "TXT", Mid(NomCam, 4, 3) = "HIS"
                If Mid(NomCam, 4, 3) = "HIS" Then
                    NomeCampo = "Histórico: " & ValCam
                Else
                    NomeCampo = "Descriçao: " & ValCam
                End If

            Case "NU1", "NU2", "NU3", "NU4"
                If Mid(NomCam, 4, 3) = "DIA" Then
                    If CShort(ValCam) > 1 Then
                        RcsApoio = mdg_LocalizaBDNumero("Diagnosticos", CShort(ValCam))
                        NomeCampo = "Diagnostico: " & Trim(RcsApoio.Fields("NOMDIA").Value)
                    End If
                End If
            Case "TIP"

                ' TIPMOD shows 0 as inclusion, 1 as modification and 2 as deletion. Other TIP
                ' fields index vag_TPCONC for codes above 0.
                If NomCam = "TIPMOD" Then

                    If Not IsDBNull(ValCam) Then
                        Select Case ValCam
                            Case 0
                                NomeCampo = "Tipo de Alteração: Inclusão"
                            Case 1
                                NomeCampo = "Tipo de Alteração: Modificação"
                            Case 2
                                NomeCampo = "Tipo de Alteração: Exclusão"
                        End Select
                    End If

                Else
                    If CShort(ValCam) > 0 Then
                        NomeCampo = "Tipo consulta: " & vag_TPCONC(CShort(ValCam))
                    End If
                End If

            Case "AMB"
                NomeCampo = "A.M.B.: " & ValCam
            Case "QCH"
                NomeCampo = "Quantidade de C.H.: " & ValCam
            Case "AUX"
                NomeCampo = "Número de auxiliares: " & ValCam
            Case "POR"
                NomeCampo = "Porte anestésico: " & ValCam
            Case "NOC"
                NomeCampo = "Nome químico: " & ValCam
            Case "NOQ"
                NomeCampo = "Nome comercial: " & ValCam
            Case "APR"
                NomeCampo = "Apresentação: " & ValCam
            Case "USO"
                NomeCampo = "Uso: " & ValCam
            Case "POS"
                NomeCampo = "Posologia: " & ValCam
            Case "FOR"
                NomeCampo = "Formula: " & ValCam
            Case "ORI"
                NomeCampo = "Orientação: " & ValCam
            Case "IND"
                NomeCampo = "Indicação: " & ValCam
            Case "CIN"
                NomeCampo = "Contra-Indicação: " & ValCam
            Case "TIT"
                NomeCampo = "Título: " & ValCam
            Case "CAB"
                NomeCampo = "Cabeçalho: " & ValCam
            Case "TEX"
                NomeCampo = "Texto: " & ValCam
            Case "SEN"
                ' Passwords are always masked, whatever the stored value.
                NomeCampo = "Senha: ******"
            Case "DTS"
                NomeCampo = "Data de Criação/Troca de Senha: " & ValCam
            Case "REC"
                NomeCampo = "Recebe aviso: " & IIf(CBool(ValCam), "Sim", "Não")
            Case "GRP"
                If CShort(ValCam) > 0 Then
                    NomeCampo = "Grupo: " & vag_GRUPOU(CShort(ValCam))
                End If
            Case "ESP"
                If NomTab <> "Indicacoes" Then
                    If IsNumeric(ValCam) Then
                        If CShort(ValCam) = 0 Then
                            NomeCampo = "Especialidade: Todas(geral)"
                        Else
                            RcsApoio = mdg_LocalizaBDNumero("Especialidades", CShort(ValCam))
                            NomeCampo = "Especialidade: " & Trim(RcsApoio.Fields("NOMESP").Value)
                        End If
                    Else
                        NomeCampo = "Especialidade: " & ValCam
                    End If
                Else
                    NomeCampo = "Especialidade: " & ValCam
                End If
            Case "LOG"
                ' Only LOG fields with "USU" in letters four to six are shown.
                NomeCampo = IIf(Mid(NomCam, 4, 3) = "USU", "Logado(a): " & ValCam, "")
            Case "TRE"
                NomeCampo = "Tel Residencial: " & ValCam
            Case "TCE"
                NomeCampo = "Tel Celular: " & ValCam
            Case "TBI"
                NomeCampo = "Tel Pager (BIP): " & ValCam
            Case "CBI"
                NomeCampo = "Código do Pager (BIP): " & ValCam
            Case "ANS"
                NomeCampo = "A.N.S.: " & ValCam
            Case "RET"
                NomeCampo = "Prazo de Retorno (dias): " & ValCam
            Case "INT"
                NomeCampo = "Intervalo (consultas): " & ValCam
            Case "CRG"
                NomeCampo = "C.R.: " & vag_CONREG(CShort(ValCam))
            Case "CUF"
                NomeCampo = "C.R. Estado(UF): " & ValCam
            Case "CRM"
                NomeCampo = "C.R. Número: " & ValCam
            Case "CNE"
                NomeCampo = "C.N.E.S.: " & ValCam

            Case "UT1", "UT2", "UT3", "UT4", "UT5", "UT6", "UT7"
                ' The digit in the third letter is the weekday number passed to WeekdayName with
                ' the system's first day. "UT2" gives the name of day 2.
                NomeCampo = WeekdayName(Int(Mid(NomCam, 3, 1)), , FirstDayOfWeek.System) & " útil: " & IIf(CBool(ValCam), "Sim", "Não")
            Case "IC1", "IC2", "IC3", "IC4", "IC5", "IC6", "IC7"
                ' Start and end times are blank when the value is empty; otherwise the stored
                ' minutes are shown as a clock time.
                NomeCampo = IIf(ValCam = "", "", WeekdayName(Int(Mid(NomCam, 3, 1)), , FirstDayOfWeek.System) & " início: " & mdg_ConverteMinutosHorario(Int(ValCam)))
            Case "TC1", "TC2", "TC3", "TC4", "TC5", "TC6", "TC7"
                NomeCampo = IIf(ValCam = "", "", WeekdayName(Int(Mid(NomCam, 3, 1)), , FirstDayOfWeek.System) & " termino: " & mdg_ConverteMinutosHorario(Int(ValCam)))
            Case "PA1", "PA2", "PA3", "PA4", "PA5", "PA6", "PA7"
                NomeCampo = WeekdayName(Int(Mid(NomCam, 3, 1)), , FirstDayOfWeek.System) & " pausa: " & IIf(CBool(ValCam), "Sim", "Não")
            Case "IP1", "IP2", "IP3", "IP4", "IP5", "IP6", "IP7"
                NomeCampo = IIf(ValCam = "", "", WeekdayName(Int(Mid(NomCam, 3, 1)), , FirstDayOfWeek.System) & " início pausa: " & mdg_ConverteMinutosHorario(Int(ValCam)))
            Case "TP1", "TP2", "TP3", "TP4", "TP5", "TP6", "TP7"
                NomeCampo = IIf(ValCam = "", "", WeekdayName(Int(Mid(NomCam, 3, 1)), , FirstDayOfWeek.System) & " termino pausa: " & mdg_ConverteMinutosHorario(Int(ValCam)))
            Case "PPA"
                NomeCampo = "Participação Particular (%): " & ValCam
            Case "PCO"
                NomeCampo = "Participação Convênio (%): " & ValCam
            Case "PLA"
                NomeCampo = "Plano: " & ValCam
            Case "TAB"
                NomeCampo = "Tabela: " & vag_TABPRO(CInt(ValCam))
            Case "CAN"
                NomeCampo = "Cancelado: " & IIf(CBool(ValCam), "Sim", "Não")
            Case "OBT"
                NomeCampo = "Óbtito: " & IIf(CBool(ValCam), "Sim", "Não")
            Case "CBO"
                NomeCampo = "C.B.O.: " & ValCam

            Case "DAT"
                Select Case NomCam
                    Case "DATCRI"
                        If IsDate(ValCam) Then
                            NomeCampo = "Data/Hora de Criação: " & CDate(ValCam)
                        End If

                    Case "DATMOD"
                        If IsDate(ValCam) Then
                            NomeCampo = "Data/Hora de Alteração: " & CDate(ValCam)
                        End If
                    Case "DATRET"
                        NomeCampo = "Data de retorno: " & ValCam

                    Case Else
                        NomeCampo = "Data: " & ValCam
                End Select

            Case "USU"
                If NomCam = "USUCRI" Then
                    If Not IsDBNull(ValCam) Then
                        NomeCampo = "Usuário de Criação: " & ValCam
                    End If
                Else
                    If Not IsDBNull(ValCam) Then
                        NomeCampo = "Usuário da Alteraçao: " & ValCam
                    End If
                End If
            Case Else
                NomeCampo = NomCam & ": " & ValCam
        End Select

        ' Each non-empty label ends with a line break, so concatenated results in txt_Visualizar
        ' show one field per line.
        If Trim(NomeCampo) <> "" Then
            NomeCampo = NomeCampo & vbCrLf
        End If

    End Function
End Class
