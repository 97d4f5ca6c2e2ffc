' Fills four text boxes on the form from values held in DeclaraVariaveisGlobais, each driven by
' the selection in its paired combo box: cbo_Cabecalho_0, cbo_Cabecalho_1 and cbo_Cabecalho_2
' write txt_Cabecalho_0 to 2, and cbo_Rodape_0 writes txt_Rodape_0. All four handlers map
' selection indices to content in the same way, so the combo lists must keep the same item order
' for the texts to match. Every handler first disables its text box and turns it back on only for
' index 7. For index 7 the text is reloaded from vag_ICABTX or vag_IRODTX at the box's own
' position. Index 2 is the only choice that reads the database, through
' FuncoesBancoDeDados.mdg_LocalizaBDNumero.
Imports DAO
Imports System.Drawing.Printing


Partial Friend Class frm_Configuracoes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every selection change of cbo_Cabecalho_0. An index outside 0 to 7, such as -1 when
    ''' nothing is selected, matches no case, so the text stays as it was but the box is disabled.
    ''' </summary>
    Private Sub cbo_Cabecalho_0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_Cabecalho_0.SelectedIndexChanged
        ' Disabled up front so that every fixed choice leaves a read-only box; case 7 is the one
        ' path that enables it again.
        txt_Cabecalho_0.Enabled = False
        Select Case cbo_Cabecalho_0.SelectedIndex
            Case 0
                txt_Cabecalho_0.Text = ""
            Case 1
                txt_Cabecalho_0.Text = DeclaraVariaveisGlobais.vag_USULIC
            Case 2
                Dim Rst_Tabela As DAO.Recordset
                Dim vl_Cidade As String

                ' The TipoLogradouro lookup runs only when vag_ENDTIP holds a nonzero number; with
                ' 0 the prefix stays empty and the line starts directly with vag_ENDLIC.
                If Not IsDBNull(DeclaraVariaveisGlobais.vag_ENDTIP) And DeclaraVariaveisGlobais.vag_ENDTIP <> 0 Then
                    Rst_Tabela = FuncoesBancoDeDados.mdg_LocalizaBDNumero("TipoLogradouro", DeclaraVariaveisGlobais.vag_ENDTIP)
                    ' Takes the Descricao field of the record returned for vag_ENDTIP; that text,
                    ' followed by a space, becomes the first word of the line.
                    vl_Cidade = Rst_Tabela.Fields("Descricao").Value
                Else
                    vl_Cidade = ""
                End If

                ' Each optional part is added only when not empty, with its own separator.
                ' Example: no prefix, vag_ENDLIC "A", vag_ENDNUM "10", vag_ENDCOM empty,
                ' vag_BAILIC "B", vag_CEPLIC empty, vag_CIDLIC "C" and vag_ESTLIC empty give "A 10
                ' - B - C". The trailing space after the number and the leading space of " - " sit
                ' side by side.
                txt_Cabecalho_0.Text = IIf(vl_Cidade <> "", vl_Cidade & " ", "") & DeclaraVariaveisGlobais.vag_ENDLIC & " " & IIf(DeclaraVariaveisGlobais.vag_ENDNUM <> "", DeclaraVariaveisGlobais.vag_ENDNUM & " ", "") & IIf(DeclaraVariaveisGlobais.vag_ENDCOM <> "", DeclaraVariaveisGlobais.vag_ENDCOM & " ", "") & IIf(DeclaraVariaveisGlobais.vag_BAILIC <> "", " - " & DeclaraVariaveisGlobais.vag_BAILIC, "") & IIf(DeclaraVariaveisGlobais.vag_CEPLIC <> "", " - CEP: " & DeclaraVariaveisGlobais.vag_CEPLIC, "") & IIf(DeclaraVariaveisGlobais.vag_CIDLIC <> "", " - " & DeclaraVariaveisGlobais.vag_CIDLIC, "") & IIf(DeclaraVariaveisGlobais.vag_ESTLIC <> "", " - " & DeclaraVariaveisGlobais.vag_ESTLIC, "")
            Case 3
                ' vag_TE1LIC always follows the label, even when empty, while the second phone and
                ' the fax are added only when their length is nonzero; with vag_TE1LIC "1",
                ' vag_TE2LIC empty and vag_FAXLIC "2" the result is "Tel.: 1 / Fax.: 2".
                txt_Cabecalho_0.Text = "Tel.: " & DeclaraVariaveisGlobais.vag_TE1LIC & IIf(Len(DeclaraVariaveisGlobais.vag_TE2LIC) <> 0, " / " & DeclaraVariaveisGlobais.vag_TE2LIC, "") & IIf(Len(DeclaraVariaveisGlobais.vag_FAXLIC) <> 0, " / Fax.: " & DeclaraVariaveisGlobais.vag_FAXLIC, "")
            Case 4
                ' Both parts are optional: with neither set the box ends up empty, and with only
                ' vag_HPGLIC set the text begins with " / home-page: ".
                txt_Cabecalho_0.Text = IIf(Len(DeclaraVariaveisGlobais.vag_EMALIC) <> 0, "e-mail: " & DeclaraVariaveisGlobais.vag_EMALIC, "") & IIf(Len(DeclaraVariaveisGlobais.vag_HPGLIC) <> 0, " / home-page: " & DeclaraVariaveisGlobais.vag_HPGLIC, "")
            Case 5
                ' The label is written even when vag_CGCLIC is empty, unlike the optional parts of
                ' the e-mail and phone lines.
                txt_Cabecalho_0.Text = "CGC/CPF: " & DeclaraVariaveisGlobais.vag_CGCLIC
            Case 6
                Dim vl_medico As Short
                ' A vag_MEDUSU of 0 falls back to row 1 of vag_TITMED. Columns 1 to 3 of the
                ' chosen row are then joined with single spaces.
                vl_medico = IIf(DeclaraVariaveisGlobais.vag_MEDUSU = 0, 1, DeclaraVariaveisGlobais.vag_MEDUSU)
                txt_Cabecalho_0.Text = DeclaraVariaveisGlobais.vag_TITMED(vl_medico, 1) & " " & DeclaraVariaveisGlobais.vag_TITMED(vl_medico, 2) & " " & DeclaraVariaveisGlobais.vag_TITMED(vl_medico, 3)
            Case 7
                ' Only this choice makes the box editable; its starting text is the stored entry
                ' at position 0 of vag_ICABTX, matching this box's own position.
                txt_Cabecalho_0.Enabled = True
                txt_Cabecalho_0.Text = DeclaraVariaveisGlobais.vag_ICABTX(0)
        End Select
    End Sub

    ''' <summary>
    ''' Same index-to-content mapping as the cbo_Cabecalho_0 handler, applied to txt_Cabecalho_1.
    ''' Only case 7 differs: it reads position 1 of vag_ICABTX.
    ''' </summary>
    Private Sub cbo_Cabecalho_1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_Cabecalho_1.SelectedIndexChanged
        txt_Cabecalho_1.Enabled = False
        Select Case cbo_Cabecalho_1.SelectedIndex
            Case 0
                txt_Cabecalho_1.Text = ""
            Case 1
                txt_Cabecalho_1.Text = DeclaraVariaveisGlobais.vag_USULIC
            Case 2
                Dim Rst_Tabela As DAO.Recordset
                Dim vl_Cidade As String

                ' Same guard as for position 0: the database is queried only for a nonzero
                ' vag_ENDTIP.
                If Not IsDBNull(DeclaraVariaveisGlobais.vag_ENDTIP) And DeclaraVariaveisGlobais.vag_ENDTIP <> 0 Then
                    Rst_Tabela = FuncoesBancoDeDados.mdg_LocalizaBDNumero("TipoLogradouro", DeclaraVariaveisGlobais.vag_ENDTIP)
                    vl_Cidade = Rst_Tabela.Fields("Descricao").Value
                Else
                    vl_Cidade = ""
                End If

                ' Built by the same concatenation rules as the other address lines, so a change to
                ' this format has to be repeated in all four handlers to keep the boxes alike.
                txt_Cabecalho_1.Text = IIf(vl_Cidade <> "", vl_Cidade & " ", "") & DeclaraVariaveisGlobais.vag_ENDLIC & " " & IIf(DeclaraVariaveisGlobais.vag_ENDNUM <> "", DeclaraVariaveisGlobais.vag_ENDNUM & " ", "") & IIf(DeclaraVariaveisGlobais.vag_ENDCOM <> "", DeclaraVariaveisGlobais.vag_ENDCOM & " ", "") & IIf(DeclaraVariaveisGlobais.vag_BAILIC <> "", " - " & DeclaraVariaveisGlobais.vag_BAILIC, "") & IIf(DeclaraVariaveisGlobais.vag_CEPLIC <> "", " - CEP: " & DeclaraVariaveisGlobais.vag_CEPLIC, "") & IIf(DeclaraVariaveisGlobais.vag_CIDLIC <> "", " - " & DeclaraVariaveisGlobais.vag_CIDLIC, "") & IIf(DeclaraVariaveisGlobais.vag_ESTLIC <> "", " - " & DeclaraVariaveisGlobais.vag_ESTLIC, "")
            Case 3
                txt_Cabecalho_1.Text = "Tel.: " & DeclaraVariaveisGlobais.vag_TE1LIC & IIf(Len(DeclaraVariaveisGlobais.vag_TE2LIC) <> 0, " / " & DeclaraVariaveisGlobais.vag_TE2LIC, "") & IIf(Len(DeclaraVariaveisGlobais.vag_FAXLIC) <> 0, " / Fax.: " & DeclaraVariaveisGlobais.vag_FAXLIC, "")
            Case 4
                txt_Cabecalho_1.Text = IIf(Len(DeclaraVariaveisGlobais.vag_EMALIC) <> 0, "e-mail: " & DeclaraVariaveisGlobais.vag_EMALIC, "") & IIf(Len(DeclaraVariaveisGlobais.vag_HPGLIC) <> 0, " / home-page: " & DeclaraVariaveisGlobais.vag_HPGLIC, "")
            Case 5
                txt_Cabecalho_1.Text = "CGC/CPF: " & DeclaraVariaveisGlobais.vag_CGCLIC
            Case 6
                Dim vl_medico As Short
                ' Falls back to vag_TITMED row 1 when vag_MEDUSU is 0, as in the other handlers.
                vl_medico = IIf(DeclaraVariaveisGlobais.vag_MEDUSU = 0, 1, DeclaraVariaveisGlobais.vag_MEDUSU)
                txt_Cabecalho_1.Text = DeclaraVariaveisGlobais.vag_TITMED(vl_medico, 1) & " " & DeclaraVariaveisGlobais.vag_TITMED(vl_medico, 2) & " " & DeclaraVariaveisGlobais.vag_TITMED(vl_medico, 3)
            Case 7
                ' Editable only here, starting from the stored text at position 1 of vag_ICABTX.
                txt_Cabecalho_1.Enabled = True
                txt_Cabecalho_1.Text = DeclaraVariaveisGlobais.vag_ICABTX(1)
        End Select
    End Sub

    ''' <summary>
    ''' Third box of the same group, with the same mapping; its free text lives at position 2 of
    ''' vag_ICABTX.
    ''' </summary>
    Private Sub cbo_Cabecalho_2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_Cabecalho_2.SelectedIndexChanged
        txt_Cabecalho_2.Enabled = False
        Select Case cbo_Cabecalho_2.SelectedIndex
            Case 0
                txt_Cabecalho_2.Text = ""
            Case 1
                txt_Cabecalho_2.Text = DeclaraVariaveisGlobais.vag_USULIC
            Case 2
                Dim Rst_Tabela As DAO.Recordset
                Dim vl_Cidade As String

                ' Without a nonzero vag_ENDTIP no record is fetched and the address starts with
                ' vag_ENDLIC.
                If Not IsDBNull(DeclaraVariaveisGlobais.vag_ENDTIP) And DeclaraVariaveisGlobais.vag_ENDTIP <> 0 Then
                    Rst_Tabela = FuncoesBancoDeDados.mdg_LocalizaBDNumero("TipoLogradouro", DeclaraVariaveisGlobais.vag_ENDTIP)
                    vl_Cidade = Rst_Tabela.Fields("Descricao").Value
                Else
                    vl_Cidade = ""
                End If

                txt_Cabecalho_2.Text = IIf(vl_Cidade <> "", vl_Cidade & " ", "") & DeclaraVariaveisGlobais.vag_ENDLIC & " " & IIf(DeclaraVariaveisGlobais.vag_ENDNUM <> "", DeclaraVariaveisGlobais.vag_ENDNUM & " ", "") & IIf(DeclaraVariaveisGlobais.vag_ENDCOM <> "", DeclaraVariaveisGlobais.vag_ENDCOM & " ", "") & IIf(DeclaraVariaveisGlobais.vag_BAILIC <> "", " - " & DeclaraVariaveisGlobais.vag_BAILIC, "") & IIf(DeclaraVariaveisGlobais.vag_CEPLIC <> "", " - CEP: " & DeclaraVariaveisGlobais.vag_CEPLIC, "") & IIf(DeclaraVariaveisGlobais.vag_CIDLIC <> "", " - " & DeclaraVariaveisGlobais.vag_CIDLIC, "") & IIf(DeclaraVariaveisGlobais.vag_ESTLIC <> "", " - " & DeclaraVariaveisGlobais.vag_ESTLIC, "")
            Case 3
                txt_Cabecalho_2.Text = "Tel.: " & DeclaraVariaveisGlobais.vag_TE1LIC & IIf(Len(DeclaraVariaveisGlobais.vag_TE2LIC) <> 0, " / " & DeclaraVariaveisGlobais.vag_TE2LIC, "") & IIf(Len(DeclaraVariaveisGlobais.vag_FAXLIC) <> 0, " / Fax.: " & DeclaraVariaveisGlobais.vag_FAXLIC, "")
            Case 4
                txt_Cabecalho_2.Text = IIf(Len(DeclaraVariaveisGlobais.vag_EMALIC) <> 0, "e-mail: " & DeclaraVariaveisGlobais.vag_EMALIC, "") & IIf(Len(DeclaraVariaveisGlobais.vag_HPGLIC) <> 0, " / home-page: " & DeclaraVariaveisGlobais.vag_HPGLIC, "")
            Case 5
                txt_Cabecalho_2.Text = "CGC/CPF: " & DeclaraVariaveisGlobais.vag_CGCLIC
            Case 6
                Dim vl_medico As Short
                ' Row 1 is used whenever vag_MEDUSU is 0.
                vl_medico = IIf(DeclaraVariaveisGlobais.vag_MEDUSU = 0, 1, DeclaraVariaveisGlobais.vag_MEDUSU)
                txt_Cabecalho_2.Text = DeclaraVariaveisGlobais.vag_TITMED(vl_medico, 1) & " " & DeclaraVariaveisGlobais.vag_TITMED(vl_medico, 2) & " " & DeclaraVariaveisGlobais.vag_TITMED(vl_medico, 3)
            Case 7
                ' Enables txt_Cabecalho_2 so the loaded vag_ICABTX(2) text can be edited.
                txt_Cabecalho_2.Enabled = True
                txt_Cabecalho_2.Text = DeclaraVariaveisGlobais.vag_ICABTX(2)
        End Select
    End Sub


    ''' <summary>
    ''' Follows the identical mapping, but its free text comes from the separate vag_IRODTX array
    ''' rather than vag_ICABTX. This keeps the stored texts for txt_Rodape_0 apart from those of
    ''' txt_Cabecalho_0, even though both sit at position 0.
    ''' </summary>
    Private Sub cbo_Rodape_0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_Rodape_0.SelectedIndexChanged
        txt_Rodape_0.Enabled = False
        Select Case cbo_Rodape_0.SelectedIndex
            Case 0
                txt_Rodape_0.Text = ""
            Case 1
                txt_Rodape_0.Text = DeclaraVariaveisGlobais.vag_USULIC
            Case 2
                Dim Rst_Tabela As DAO.Recordset
                Dim vl_Cidade As String

                ' As in the other handlers, the lookup by number happens only for a nonzero
                ' vag_ENDTIP.
                If Not IsDBNull(DeclaraVariaveisGlobais.vag_ENDTIP) And DeclaraVariaveisGlobais.vag_ENDTIP <> 0 Then
                    Rst_Tabela = FuncoesBancoDeDados.mdg_LocalizaBDNumero("TipoLogradouro", DeclaraVariaveisGlobais.vag_ENDTIP)
                    vl_Cidade = Rst_Tabela.Fields("Descricao").Value
                Else
                    vl_Cidade = ""
                End If

                txt_Rodape_0.Text = IIf(vl_Cidade <> "", vl_Cidade & " ", "") & DeclaraVariaveisGlobais.vag_ENDLIC & " " & IIf(DeclaraVariaveisGlobais.vag_ENDNUM <> "", DeclaraVariaveisGlobais.vag_ENDNUM & " ", "") & IIf(DeclaraVariaveisGlobais.vag_ENDCOM <> "", DeclaraVariaveisGlobais.vag_ENDCOM & " ", "") & IIf(DeclaraVariaveisGlobais.vag_BAILIC <> "", " - " & DeclaraVariaveisGlobais.vag_BAILIC, "") & IIf(DeclaraVariaveisGlobais.vag_CEPLIC <> "", " - CEP: " & DeclaraVariaveisGlobais.vag_CEPLIC, "") & IIf(DeclaraVariaveisGlobais.vag_CIDLIC <> "", " - " & DeclaraVariaveisGlobais.vag_CIDLIC, "") & IIf(DeclaraVariaveisGlobais.vag_ESTLIC <> "", " - " & DeclaraVariaveisGlobais.vag_ESTLIC, "")
            Case 3
                txt_Rodape_0.Text = "Tel.: " & DeclaraVariaveisGlobais.vag_TE1LIC & IIf(Len(DeclaraVariaveisGlobais.vag_TE2LIC) <> 0, " / " & DeclaraVariaveisGlobais.vag_TE2LIC, "") & IIf(Len(DeclaraVariaveisGlobais.vag_FAXLIC) <> 0, " / Fax.: " & DeclaraVariaveisGlobais.vag_FAXLIC, "")
            Case 4
                txt_Rodape_0.Text = IIf(Len(DeclaraVariaveisGlobais.vag_EMALIC) <> 0, "e-mail: " & DeclaraVariaveisGlobais.vag_EMALIC, "") & IIf(Len(DeclaraVariaveisGlobais.vag_HPGLIC) <> 0, " / home-page: " & DeclaraVariaveisGlobais.vag_HPGLIC, "")
            Case 5
                txt_Rodape_0.Text = "CGC/CPF: " & DeclaraVariaveisGlobais.vag_CGCLIC
            Case 6
                Dim vl_medico As Short
                ' vag_MEDUSU of 0 again selects row 1 of vag_TITMED.
                vl_medico = IIf(DeclaraVariaveisGlobais.vag_MEDUSU = 0, 1, DeclaraVariaveisGlobais.vag_MEDUSU)
                txt_Rodape_0.Text = DeclaraVariaveisGlobais.vag_TITMED(vl_medico, 1) & " " & DeclaraVariaveisGlobais.vag_TITMED(vl_medico, 2) & " " & DeclaraVariaveisGlobais.vag_TITMED(vl_medico, 3)
            Case 7
                ' Only editable choice for txt_Rodape_0; its text is reloaded from position 0 of
                ' vag_IRODTX.
                txt_Rodape_0.Enabled = True
                txt_Rodape_0.Text = DeclaraVariaveisGlobais.vag_IRODTX(0)
        End Select
    End Sub
End Class
