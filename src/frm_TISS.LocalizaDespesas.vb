' Part of a form that loads a stored expense row through a shared search screen, filters
' keystrokes in numeric fields, and keeps participant fees in step with check boxes and
' participant type. LocalizaDespesas passes its search settings to mdg_LerFormulario through the
' vag_ variables, reads the chosen key back from vag_RETPES(0), and then replaces tbc_GuiaDespesas
' with a query for that key. The three participant check boxes call Participantes, which keeps
' ValorHonorariosParticipantes as a running total and works out each participant row's value as a
' percentage of it. The row 0 type combo decides which fields of that row are open and which
' default percentage Participantes applies later.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Runtime.Serialization.Json
Imports System.Security.Cryptography
Imports System.IO.Compression
Imports System.Data.SqlClient
Imports System.Math

Partial Friend Class frm_TISS
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index picks one of the six expense rows (0 to 5); the database columns for that row carry
    ''' the suffix Index + 1. Any other Index still runs the search and the re-query, but no text
    ''' box is filled.
    ''' </summary>
    Private Sub LocalizaDespesas(ByVal Index As Integer)

        ' The arrays are resized on every call, so settings from an earlier search never carry
        ' over; the order array is filled from column 1, and column 0 stays empty.
        ReDim vag_CAMPES(1)
        ReDim vag_ORDPES(1, 3)

        ' This checks the recordset as it stands before the call, so a search cannot start when
        ' that recordset holds no records.
        If tbc_GuiaDespesas.RecordCount <= 0 Then
            MsgBox("Não há nenhuma Despesa cadastrado !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            Exit Sub
        End If

        vag_TABPES = "GuiaDespesasTISS"
        ' Str puts a leading space before a positive number, and Trim removes it; for Index = 2
        ' the filter becomes "TipoDespesa3<>0", so only records that have a type for that row are
        ' listed.
        vag_FILPES = "TipoDespesa" & Trim(Str(Index + 1)) & "<>0"

        ' Each order entry holds a caption, a column name and a code; two orderings are offered,
        ' by record number or by the row's description.
        vag_ORDPES(0, 1) = "Número Historico"
        vag_ORDPES(0, 2) = "NumeroHistorico"
        vag_ORDPES(0, 3) = "CN"

        vag_ORDPES(1, 1) = "Descrição da Despesa"
        vag_ORDPES(1, 2) = "DescricaoDespesa" & (Index + 1)
        vag_ORDPES(1, 3) = "A"

        vag_CAMPES(0) = "NumeroHistorico"
        vag_CAMPES(1) = "DescricaoDespesa" & (Index + 1)

        vag_MULPES = False
        ' The -1 seed lets the code tell a cancelled search from a real pick: if nothing writes a
        ' key of zero or more, the method returns without changing anything.
        vag_RETPES(0) = -1

        ' The search form reads the vag_ settings set above, so they must all be assigned before
        ' this call.
        mdg_LerFormulario(frm_Localizar, 1, 9)

        If vag_RETPES(0) < 0 Then
            Exit Sub
        End If

        ' The chosen key is joined into the SQL unquoted, which matches a numeric NumeroHistorico
        ' column.
        SelectGuiaDespesas = "select all * from GuiaDespesasTISS where NumeroHistorico=" & vag_RETPES(0)
        ' The old recordset is closed and replaced, so after a successful pick tbc_GuiaDespesas
        ' holds only the matching record(s), not the full list counted above.
        tbc_GuiaDespesas.Close()
        tbc_GuiaDespesas = dbg_Sistema.OpenRecordset(SelectGuiaDespesas)

        ' Each case fills the four boxes of one screen row from the columns with the same suffix;
        ' for Index = 0 it reads DescricaoDespesa1, Quantidade1, Percentual1 and Valor1.
        Select Case Index
            Case 0
                txt_DESDES0.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("DescricaoDespesa" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("DescricaoDespesa" & (Index + 1)).Value))
                txt_QTDDES0.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("Quantidade" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("Quantidade" & (Index + 1)).Value))
                txt_PERDES0.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("Percentual" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("Percentual" & (Index + 1)).Value))
                ' Unlike the three lines above, the value is assigned untrimmed through IIf, which
                ' evaluates both branches before it picks one.
                txt_VLUDES0.Text = IIf(IsDBNull(tbc_GuiaDespesas.Fields("Valor" & (Index + 1)).Value) = True, "", tbc_GuiaDespesas.Fields("Valor" & (Index + 1)).Value)
            Case 1
                txt_DESDES1.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("DescricaoDespesa" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("DescricaoDespesa" & (Index + 1)).Value))
                txt_QTDDES1.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("Quantidade" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("Quantidade" & (Index + 1)).Value))
                txt_PERDES1.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("Percentual" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("Percentual" & (Index + 1)).Value))
                txt_VLUDES1.Text = IIf(IsDBNull(tbc_GuiaDespesas.Fields("Valor" & (Index + 1)).Value) = True, "", tbc_GuiaDespesas.Fields("Valor" & (Index + 1)).Value)
            Case 2
                txt_DESDES2.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("DescricaoDespesa" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("DescricaoDespesa" & (Index + 1)).Value))
                txt_QTDDES2.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("Quantidade" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("Quantidade" & (Index + 1)).Value))
                txt_PERDES2.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("Percentual" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("Percentual" & (Index + 1)).Value))
                txt_VLUDES2.Text = IIf(IsDBNull(tbc_GuiaDespesas.Fields("Valor" & (Index + 1)).Value) = True, "", tbc_GuiaDespesas.Fields("Valor" & (Index + 1)).Value)
            Case 3
                txt_DESDES3.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("DescricaoDespesa" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("DescricaoDespesa" & (Index + 1)).Value))
                txt_QTDDES3.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("Quantidade" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("Quantidade" & (Index + 1)).Value))
                txt_PERDES3.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("Percentual" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("Percentual" & (Index + 1)).Value))
                txt_VLUDES3.Text = IIf(IsDBNull(tbc_GuiaDespesas.Fields("Valor" & (Index + 1)).Value) = True, "", tbc_GuiaDespesas.Fields("Valor" & (Index + 1)).Value)
            Case 4
                txt_DESDES4.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("DescricaoDespesa" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("DescricaoDespesa" & (Index + 1)).Value))
                txt_QTDDES4.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("Quantidade" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("Quantidade" & (Index + 1)).Value))
                txt_PERDES4.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("Percentual" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("Percentual" & (Index + 1)).Value))
                txt_VLUDES4.Text = IIf(IsDBNull(tbc_GuiaDespesas.Fields("Valor" & (Index + 1)).Value) = True, "", tbc_GuiaDespesas.Fields("Valor" & (Index + 1)).Value)
            Case 5
                txt_DESDES5.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("DescricaoDespesa" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("DescricaoDespesa" & (Index + 1)).Value))
                txt_QTDDES5.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("Quantidade" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("Quantidade" & (Index + 1)).Value))
                txt_PERDES5.Text = If(IsDBNull(tbc_GuiaDespesas.Fields("Percentual" & (Index + 1)).Value) = True, "", Trim(tbc_GuiaDespesas.Fields("Percentual" & (Index + 1)).Value))
                txt_VLUDES5.Text = IIf(IsDBNull(tbc_GuiaDespesas.Fields("Valor" & (Index + 1)).Value) = True, "", tbc_GuiaDespesas.Fields("Valor" & (Index + 1)).Value)
        End Select

    End Sub

    ''' <summary>
    ''' mdg_NumeroInteiro returns the key code to keep, or zero to reject it; setting Handled stops
    ''' a rejected key from reaching the box.
    ''' </summary>
    Private Sub txt_LocalCNES_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_LocalCNES.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as txt_LocalCNES: a zero result cancels the key. The quantity and percentage
    ''' of the six expense rows use it too, as both are stored as whole numbers.
    ''' </summary>
    Private Sub txt_TempoDoenca_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_TempoDoenca.KeyPress,
        txt_QTDDES0.KeyPress, txt_QTDDES1.KeyPress, txt_QTDDES2.KeyPress, txt_QTDDES3.KeyPress, txt_QTDDES4.KeyPress, txt_QTDDES5.KeyPress,
        txt_PERDES0.KeyPress, txt_PERDES1.KeyPress, txt_PERDES2.KeyPress, txt_PERDES3.KeyPress, txt_PERDES4.KeyPress, txt_PERDES5.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

	''' <summary>
	''' The three check box handlers pass only their row number; Participantes reads the check state
	''' and the fee again from the controls itself.
	''' </summary>
	Private Sub chk_Participantes0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Participantes0.CheckedChanged
        Participantes(chk_Participantes0.Checked, 0)
    End Sub

	Private Sub chk_Participantes1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Participantes1.CheckedChanged
        Participantes(chk_Participantes1.Checked, 1)
    End Sub

	Private Sub chk_Participantes2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Participantes2.CheckedChanged
        Participantes(chk_Participantes2.Checked, 2)
    End Sub

    ''' <summary>
    ''' The total is kept up to date by adding and subtracting, not recomputed from scratch, so it
    ''' stays correct only if a row's txt_VALPROH value is the same when its box is unchecked as
    ''' when it was checked. CDbl throws if that text is empty or not numeric.
    ''' </summary>
    Private Sub Participantes(ByVal SimNao As Boolean, ByVal Index As Integer)

        Select Case Index
            Case 0
                ' CheckState 0 is Unchecked, so clearing a box removes that row's fee and checking
                ' it adds the fee back.
                If chk_Participantes0.CheckState = 0 Then
                    ValorHonorariosParticipantes = ValorHonorariosParticipantes - CDbl(txt_VALPROH0.Text)
                Else
                    ValorHonorariosParticipantes = ValorHonorariosParticipantes + CDbl(txt_VALPROH0.Text)
                End If
            Case 1
                If chk_Participantes1.CheckState = 0 Then
                    ValorHonorariosParticipantes = ValorHonorariosParticipantes - CDbl(txt_VALPROH1.Text)
                Else
                    ValorHonorariosParticipantes = ValorHonorariosParticipantes + CDbl(txt_VALPROH1.Text)
                End If
            Case 2
                If chk_Participantes2.CheckState = 0 Then
                    ValorHonorariosParticipantes = ValorHonorariosParticipantes - CDbl(txt_VALPROH2.Text)
                Else
                    ValorHonorariosParticipantes = ValorHonorariosParticipantes + CDbl(txt_VALPROH2.Text)
                End If
        End Select

        ' Only participant types below 6 are recalculated; for higher types the value is typed by
        ' hand, as set up in cbo_TIPPAR0_SelectedIndexChanged, and is left untouched here.
        If cbo_TIPPAR0.SelectedIndex < 6 Then
            If IsNumeric(txt_PERPAR0.Text) = True Then
                ' Example: a total of 1500 with a percentage of 20 gives 1500 × 20 / 100 = 300,
                ' shown as 300 with two decimals and the current culture's separators. A
                ' non-numeric percentage clears the value and raises no error.
                txt_VALPAR0.Text = Format((ValorHonorariosParticipantes * CDbl(txt_PERPAR0.Text)) / 100, "#,###,##0.00")
            Else
                txt_VALPAR0.Text = ""
            End If
        End If

        If cbo_TIPPAR1.SelectedIndex < 6 Then
            If IsNumeric(txt_PERPAR1.Text) = True Then
                txt_VALPAR1.Text = Format((ValorHonorariosParticipantes * CDbl(txt_PERPAR1.Text)) / 100, "#,###,##0.00")
            Else
                txt_VALPAR1.Text = ""
            End If
        End If

        If cbo_TIPPAR2.SelectedIndex < 6 Then
            If IsNumeric(txt_PERPAR2.Text) = True Then
                txt_VALPAR2.Text = Format((ValorHonorariosParticipantes * CDbl(txt_PERPAR2.Text)) / 100, "#,###,##0.00")
            Else
                txt_VALPAR2.Text = ""
            End If
        End If

        If cbo_TIPPAR3.SelectedIndex < 6 Then
            If IsNumeric(txt_PERPAR3.Text) = True Then
                txt_VALPAR3.Text = Format((ValorHonorariosParticipantes * CDbl(txt_PERPAR3.Text)) / 100, "#,###,##0.00")
            Else
                txt_VALPAR3.Text = ""
            End If
        End If

        If cbo_TIPPAR4.SelectedIndex < 6 Then
            If IsNumeric(txt_PERPAR4.Text) = True Then
                txt_VALPAR4.Text = Format((ValorHonorariosParticipantes * CDbl(txt_PERPAR4.Text)) / 100, "#,###,##0.00")
            Else
                txt_VALPAR4.Text = ""
            End If
        End If

        If cbo_TIPPAR5.SelectedIndex < 6 Then
            If IsNumeric(txt_PERPAR5.Text) = True Then
                txt_VALPAR5.Text = Format((ValorHonorariosParticipantes * CDbl(txt_PERPAR5.Text)) / 100, "#,###,##0.00")
            Else
                txt_VALPAR5.Text = ""
            End If
        End If

        ' The total box is refreshed after the six rows, so it always shows the same total that
        ' was used for them.
        txt_ValParticipantes.Text = Format(ValorHonorariosParticipantes, "#,###,##0.00")

    End Sub

    ''' <summary>
    ''' Index 0 means no participant: the whole row is locked and emptied. Any other index opens the
    ''' name field and the search button, and the nested Select sets the rest.
    ''' </summary>
    Private Sub cbo_TIPPAR0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_TIPPAR0.SelectedIndexChanged

        If cbo_TIPPAR0.SelectedIndex = 0 Then
            txt_NOMPAR0.Enabled = False
            cbo_CRGPAR0.Enabled = False
            txt_CUFPAR0.Enabled = False
            txt_CRMPAR0.Enabled = False
            cmd_LocalizaParticipante0.Enabled = False
            txt_VALPAR0.Enabled = False
            txt_PERPAR0.Enabled = False
            txt_NOMPAR0.Text = ""
            ' Resetting the combo here can raise its own change event before the remaining fields
            ' are cleared.
            cbo_CRGPAR0.SelectedIndex = 0
            txt_CUFPAR0.Text = ""
            txt_CRMPAR0.Text = ""
            txt_PERPAR0.Text = ""
            txt_VALPAR0.Text = ""
        Else
            txt_NOMPAR0.Enabled = True
            cmd_LocalizaParticipante0.Enabled = True
            txt_PERPAR0.Visible = True
            ' Types 1 to 5 use a percentage with a default: 30 for type 1, 20 for types 2 to 4,
            ' and 10 for type 5. The value stays locked because Participantes calculates it.
            Select Case cbo_TIPPAR0.SelectedIndex
                Case 1
                    txt_PERPAR0.Enabled = True
                    cbo_CRGPAR0.Enabled = True
                    txt_CUFPAR0.Enabled = True
                    txt_CRMPAR0.Enabled = True
                    txt_PERPAR0.Visible = True
                    txt_VALPAR0.Enabled = False
                    ' Only the percentage text is set here; txt_VALPAR0 keeps its old value until
                    ' Participantes runs again.
                    txt_PERPAR0.Text = "30"
                Case 2, 3, 4
                    txt_PERPAR0.Enabled = True
                    cbo_CRGPAR0.Enabled = True
                    txt_CUFPAR0.Enabled = True
                    txt_CRMPAR0.Enabled = True
                    txt_PERPAR0.Visible = True
                    txt_VALPAR0.Enabled = False
                    txt_PERPAR0.Text = "20"
                Case 5
                    txt_PERPAR0.Enabled = True
                    cbo_CRGPAR0.Enabled = True
                    txt_CUFPAR0.Enabled = True
                    txt_CRMPAR0.Enabled = True
                    txt_PERPAR0.Visible = True
                    txt_VALPAR0.Enabled = False
                    txt_PERPAR0.Text = "10"
                ' Types 6 and above hide the percentage and let the value be typed directly, which
                ' matches the SelectedIndex < 6 test in Participantes that skips such rows.
                Case Else
                    txt_PERPAR0.Enabled = False
                    txt_PERPAR0.Visible = False
                    cbo_CRGPAR0.Enabled = True
                    txt_CUFPAR0.Enabled = True
                    txt_CRMPAR0.Enabled = True
                    cbo_CRGPAR0.Enabled = True
                    txt_CUFPAR0.Enabled = True
                    txt_CRMPAR0.Enabled = True
                    txt_VALPAR0.Enabled = True
                    txt_PERPAR0.Text = ""
                    txt_VALPAR0.Text = ""
            End Select
        End If

    End Sub

End Class
