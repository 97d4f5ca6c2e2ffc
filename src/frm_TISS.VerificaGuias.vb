' Checks the entries of this form before they are used and reports the first problem it finds.
' Each of three sections is validated only when its flag is set: GuiaConsultas checks one field on
' the first tab page, GuiaHonorarios checks the header, six participant rows and the accommodation
' type on the second, and GuiaDespesas checks six expense rows on the third. A failed check shows
' a warning box, brings the matching tab page and control into focus, and returns False. True
' means every enabled section passed. The expense flag is also rewritten during the check, so its
' value afterward depends on which expense rows are filled.
Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every check in the enabled sections passes. Each failing check shows
    ''' one warning, moves the user to the offending tab and control, and leaves through Exit
    ''' Function, so the caller receives the False assigned at the start. Checks run top to bottom
    ''' and the first failure wins, so at most one message is shown per call.
    ''' </summary>
    Public Function VerificaGuias() As Boolean
        ' The wait cursor is set first, so every early exit below has to put Cursors.Default back
        ' itself before Exit Function. A new exit path that skips that reset would leave the wait
        ' cursor showing.
        Cursor.Current = Cursors.WaitCursor
        ' Assigning to the function name sets the return value without leaving the function.
        ' Because it starts as False, every Exit Function below reports failure, and only the
        ' final assignment turns the result to True.
        VerificaGuias = False


        ' Consultation section: runs only when GuiaConsultas is set, and its single field lives on
        ' the first tab page (index 0).
        If GuiaConsultas Then
            ' Val reads the leading number of the text and yields 0 when the text does not start
            ' with one, so empty or non-numeric input fails here. For example, "3" gives 3 and
            ' passes, "15 dias" gives 15 and passes, and "0.5" gives 0.5 and fails. "2,5" gives 2,
            ' because Val only accepts a period as the decimal separator.
            If Val(txt_TempoDoenca.Text) < 1 Then
                ' MsgBox is modal, so the tab switch and Focus below happen only after the user
                ' closes the warning.
                MsgBox("Tempo de doença inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                ' Focus only succeeds on a visible control, and a control on an unselected tab
                ' page is not visible. That is why the tab page is switched before Focus is
                ' called.
                tab_Guias.SelectedIndex = 0
                txt_TempoDoenca.Focus()
                Cursor.Current = Cursors.Default
                Exit Function
            End If
        End If

        ' Fee section, on the second tab page (index 1). The header fields are checked first, then
        ' up to six participant rows, then the accommodation type, and problems are reported in
        ' that order.
        If GuiaHonorarios Then
            ' The text is compared as typed, without Trim, so only an empty box fails here. The
            ' participant fields further down are trimmed before the same test.
            If txt_Senha.Text = "" Then
                MsgBox("Número da guia ou senha inválida !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                tab_Guias.SelectedIndex = 1
                txt_Senha.Focus()
                Cursor.Current = Cursors.Default
                Exit Function
            End If
            ' IsDate accepts any text the current culture can parse as a date or time, so the
            ' accepted formats follow the machine's regional settings. No particular date range is
            ' required here.
            If Not IsDate(txt_SenhaData.Text) Then
                MsgBox("Data da guia ou senha inválida !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                tab_Guias.SelectedIndex = 1
                txt_SenhaData.Focus()
                Cursor.Current = Cursors.Default
                Exit Function
            End If
            ' This check and the two contractor checks after it only reject an empty box. The
            ' contents and format of the text are not examined.
            If txt_LocalNome.Text = "" Then
                MsgBox("Nome do contratado (onde foi executado o procedimento) inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                tab_Guias.SelectedIndex = 1
                txt_LocalNome.Focus()
                Cursor.Current = Cursors.Default
                Exit Function
            End If
            ' A CNPJ of any length, with or without punctuation, passes this test; only empty text
            ' is refused.
            If txt_LocalCNPJ.Text = "" Then
                MsgBox("CNPJ do contratado (onde foi executado o procedimento) inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                tab_Guias.SelectedIndex = 1
                txt_LocalCNPJ.Focus()
                Cursor.Current = Cursors.Default
                Exit Function
            End If
            If txt_LocalCNES.Text = "" Then
                MsgBox("CNES do contratado (onde foi executado o procedimento) inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                tab_Guias.SelectedIndex = 1
                txt_LocalCNES.Focus()
                Cursor.Current = Cursors.Default
                Exit Function
            End If

            ' PARTICIPANTE 0
            If cbo_TIPPAR0.SelectedIndex <> 0 Then
                ' Participant rows 0 to 5 are checked in turn with identical rules. A row is
                ' validated only when its type combo is not at index 0, so index 0 works as the
                ' no-participant choice. A combo with no selection has SelectedIndex -1, which is
                ' also not 0, so such a row is validated as well.
                If Trim(txt_NOMPAR0.Text) = "" Then
                    MsgBox("Nome do participante inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    ' Participant fields sit on the second page of the nested tab_Honorarios
                    ' control, so both tab controls are switched before Focus. The header checks
                    ' above only switch tab_Guias.
                    tab_Honorarios.SelectedIndex = 1
                    txt_NOMPAR0.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Trim(txt_CUFPAR0.Text) = "" Then
                    MsgBox("UF do Conselho Regional inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_CUFPAR0.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Trim(txt_CRMPAR0.Text) = "" Then
                    MsgBox("Número do Conselho Regional inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_CRMPAR0.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                ' The type index picks which amount is required: indexes below 5 (including -1)
                ' need a percentage, and 5 and above need a value. For example, index 2 with
                ' percentage "50" passes, while index 6 with value "0" fails even if a percentage
                ' is filled.
                If cbo_TIPPAR0.SelectedIndex < 5 Then
                    ' Only a positive result is required, so "150" passes and "abc" fails because
                    ' Val gives 0. The box that the chosen type does not require is not read at
                    ' all.
                    If Val(Trim(txt_PERPAR0.Text)) <= 0 Then
                        MsgBox("Percentual (%) de participação inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tab_Guias.SelectedIndex = 1
                        tab_Honorarios.SelectedIndex = 1
                        txt_PERPAR0.Focus()
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End If
                Else
                    ' Val stops at the first character it cannot read, so "1,50" is taken as 1 and
                    ' passes, while "0,75" becomes 0 and fails.
                    If Val(Trim(txt_VALPAR0.Text)) <= 0 Then
                        MsgBox("Valor de participação inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tab_Guias.SelectedIndex = 1
                        tab_Honorarios.SelectedIndex = 1
                        txt_VALPAR0.Focus()
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End If
                End If

            End If

            ' PARTICIPANTE 1
            If cbo_TIPPAR1.SelectedIndex <> 0 Then

                ' Same rules as participant 0, applied to the controls with suffix 1. A change to
                ' a rule has to be repeated in each of the six participant copies to keep the rows
                ' consistent.
                If Trim(txt_NOMPAR1.Text) = "" Then
                    MsgBox("Nome do participante inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_NOMPAR1.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Trim(txt_CUFPAR1.Text) = "" Then
                    MsgBox("UF do Conselho Regional inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_CUFPAR1.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Trim(txt_CRMPAR1.Text) = "" Then
                    MsgBox("Número do Conselho Regional inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_CRMPAR1.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If cbo_TIPPAR1.SelectedIndex < 5 Then
                    If Val(Trim(txt_PERPAR1.Text)) <= 0 Then
                        MsgBox("Percentual (%) de participação inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tab_Guias.SelectedIndex = 1
                        tab_Honorarios.SelectedIndex = 1
                        txt_PERPAR1.Focus()
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End If
                Else
                    If Val(Trim(txt_VALPAR1.Text)) <= 0 Then
                        MsgBox("Valor de participação inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tab_Guias.SelectedIndex = 1
                        tab_Honorarios.SelectedIndex = 1
                        txt_VALPAR1.Focus()
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End If
                End If

            End If

            ' PARTICIPANTE 2
            If cbo_TIPPAR2.SelectedIndex <> 0 Then

                ' Participant 2 is read only after rows 0 and 1 passed, since any earlier failure
                ' has already exited.
                If Trim(txt_NOMPAR2.Text) = "" Then
                    MsgBox("Nome do participante inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_NOMPAR2.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Trim(txt_CUFPAR2.Text) = "" Then
                    MsgBox("UF do Conselho Regional inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_CUFPAR2.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Trim(txt_CRMPAR2.Text) = "" Then
                    MsgBox("Número do Conselho Regional inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_CRMPAR2.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If cbo_TIPPAR2.SelectedIndex < 5 Then
                    If Val(Trim(txt_PERPAR2.Text)) <= 0 Then
                        MsgBox("Percentual (%) de participação inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tab_Guias.SelectedIndex = 1
                        tab_Honorarios.SelectedIndex = 1
                        txt_PERPAR2.Focus()
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End If
                Else
                    If Val(Trim(txt_VALPAR2.Text)) <= 0 Then
                        MsgBox("Valor de participação inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tab_Guias.SelectedIndex = 1
                        tab_Honorarios.SelectedIndex = 1
                        txt_VALPAR2.Focus()
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End If
                End If

            End If


            ' PARTICIPANTE 3
            If cbo_TIPPAR3.SelectedIndex <> 0 Then
                ' Participant 3 follows the same name, council UF, council number and amount order
                ' as the rows before it.
                If Trim(txt_NOMPAR3.Text) = "" Then
                    MsgBox("Nome do participante inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_NOMPAR3.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Trim(txt_CUFPAR3.Text) = "" Then
                    MsgBox("UF do Conselho Regional inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_CUFPAR3.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Trim(txt_CRMPAR3.Text) = "" Then
                    MsgBox("Número do Conselho Regional inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_CRMPAR3.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If cbo_TIPPAR3.SelectedIndex < 5 Then
                    If Val(Trim(txt_PERPAR3.Text)) <= 0 Then
                        MsgBox("Percentual (%) de participação inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tab_Guias.SelectedIndex = 1
                        tab_Honorarios.SelectedIndex = 1
                        txt_PERPAR3.Focus()
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End If
                Else
                    If Val(Trim(txt_VALPAR3.Text)) <= 0 Then
                        MsgBox("Valor de participação inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tab_Guias.SelectedIndex = 1
                        tab_Honorarios.SelectedIndex = 1
                        txt_VALPAR3.Focus()
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End If
                End If

            End If

            ' PARTICIPANTE 4
            If cbo_TIPPAR4.SelectedIndex <> 0 Then
                ' Participant 4 uses the same type-index split at 5 between the percentage and
                ' value boxes.
                If Trim(txt_NOMPAR4.Text) = "" Then
                    MsgBox("Nome do participante inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_NOMPAR4.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Trim(txt_CUFPAR4.Text) = "" Then
                    MsgBox("UF do Conselho Regional inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_CUFPAR4.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Trim(txt_CRMPAR4.Text) = "" Then
                    MsgBox("Número do Conselho Regional inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_CRMPAR4.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If cbo_TIPPAR4.SelectedIndex < 5 Then
                    If Val(Trim(txt_PERPAR4.Text)) <= 0 Then
                        MsgBox("Percentual (%) de participação inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tab_Guias.SelectedIndex = 1
                        tab_Honorarios.SelectedIndex = 1
                        txt_PERPAR4.Focus()
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End If
                Else
                    If Val(Trim(txt_VALPAR4.Text)) <= 0 Then
                        MsgBox("Valor de participação inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tab_Guias.SelectedIndex = 1
                        tab_Honorarios.SelectedIndex = 1
                        txt_VALPAR4.Focus()
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End If
                End If

            End If

            ' PARTICIPANTE 5
            If cbo_TIPPAR5.SelectedIndex <> 0 Then

                ' This is the last participant row; once it passes, only the accommodation type
                ' remains in this section.
                If Trim(txt_NOMPAR5.Text) = "" Then
                    MsgBox("Nome do participante inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_NOMPAR5.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Trim(txt_CUFPAR5.Text) = "" Then
                    MsgBox("UF do Conselho Regional inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_CUFPAR5.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Trim(txt_CRMPAR5.Text) = "" Then
                    MsgBox("Número do Conselho Regional inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 1
                    tab_Honorarios.SelectedIndex = 1
                    txt_CRMPAR5.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If cbo_TIPPAR5.SelectedIndex < 5 Then
                    If Val(Trim(txt_PERPAR5.Text)) <= 0 Then
                        MsgBox("Percentual (%) de participação inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tab_Guias.SelectedIndex = 1
                        tab_Honorarios.SelectedIndex = 1
                        txt_PERPAR5.Focus()
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End If
                Else
                    If Val(Trim(txt_VALPAR5.Text)) <= 0 Then
                        MsgBox("Valor de participação inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tab_Guias.SelectedIndex = 1
                        tab_Honorarios.SelectedIndex = 1
                        txt_VALPAR5.Focus()
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End If
                End If

            End If

            ' Index 0 of the accommodation combo is refused. With nothing selected (SelectedIndex
            ' -1) the test is false and the check passes. It runs only after all six participant
            ' rows are valid, and it only switches tab_Guias, leaving tab_Honorarios on whatever
            ' page it already shows.
            If cbo_TipoAcomodacao.SelectedIndex = 0 Then
                MsgBox("Tipo de acomodação inválida !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                tab_Guias.SelectedIndex = 1
                cbo_TipoAcomodacao.Focus()
                Cursor.Current = Cursors.Default
                Exit Function
            End If


        End If

        ' Expense section, on the third tab page (index 2). GuiaDespesas both gates this block and
        ' is rewritten inside it, so after this call it tells the rest of the form whether any
        ' expense row is filled.
        If GuiaDespesas Then
            ' The flag is cleared first and set back to True by each row whose nature combo holds
            ' a choice above index 0. With no filled rows it ends False and the function still
            ' returns True. Later calls then skip this whole block until other code sets the flag
            ' again.
            GuiaDespesas = False

            ' Unlike the participant rows, the test here is > 0, so both index 0 and a combo with
            ' no selection (-1) leave the row unchecked.
            If cbo_NATDES0.SelectedIndex > 0 Then

                ' The flag is set before this row's checks, so it is already True when one of them
                ' fails and exits.
                GuiaDespesas = True

                ' Trim means a description made only of spaces is refused.
                If Trim(txt_DESDES0.Text) = "" Then
                    MsgBox("Descriçao da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_DESDES0.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                ' Quantity, percentage and unit value each only need Val > 0. For example,
                ' quantity "2", percentage "100" and unit value "12.50" pass. Unit value "12,50"
                ' is read as 12 and still passes, while "0,50" becomes 0 and fails.
                If Val(Trim(txt_QTDDES0.Text)) <= 0 Then
                    MsgBox("Quantidade da despesa inválida !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_QTDDES0.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                ' Any positive number passes this test, for example "120".
                If Val(Trim(txt_PERDES0.Text)) <= 0 Then
                    MsgBox("Percentual (%) de participação da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_PERDES0.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_VLUDES0.Text)) <= 0 Then
                    MsgBox("Valor de unitário da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_VLUDES0.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

            End If

            ' Rows 1 to 5 repeat the rules of row 0 with their own controls, and any single filled
            ' row is enough to leave GuiaDespesas True.
            If cbo_NATDES1.SelectedIndex > 0 Then

                GuiaDespesas = True

                If Trim(txt_DESDES1.Text) = "" Then
                    MsgBox("Descriçao da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_DESDES1.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_QTDDES1.Text)) <= 0 Then
                    MsgBox("Quantidade da despesa inválida !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_QTDDES1.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_PERDES1.Text)) <= 0 Then
                    MsgBox("Percentual (%) de participação da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_PERDES1.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_VLUDES1.Text)) <= 0 Then
                    MsgBox("Valor de unitário da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_VLUDES1.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

            End If

            ' Expense row 2 is reached only if rows 0 and 1 were either unused or fully valid.
            If cbo_NATDES2.SelectedIndex > 0 Then

                GuiaDespesas = True

                If Trim(txt_DESDES2.Text) = "" Then
                    MsgBox("Descriçao da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_DESDES2.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_QTDDES2.Text)) <= 0 Then
                    MsgBox("Quantidade da despesa inválida !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_QTDDES2.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_PERDES2.Text)) <= 0 Then
                    MsgBox("Percentual (%) de participação da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_PERDES2.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_VLUDES2.Text)) <= 0 Then
                    MsgBox("Valor de unitário da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_VLUDES2.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

            End If

            ' Expense row 3 keeps the same check order: description, quantity, percentage, unit
            ' value.
            If cbo_NATDES3.SelectedIndex > 0 Then

                GuiaDespesas = True

                If Trim(txt_DESDES3.Text) = "" Then
                    MsgBox("Descriçao da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_DESDES3.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_QTDDES3.Text)) <= 0 Then
                    MsgBox("Quantidade da despesa inválida !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_QTDDES3.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_PERDES3.Text)) <= 0 Then
                    MsgBox("Percentual (%) de participação da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_PERDES3.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_VLUDES3.Text)) <= 0 Then
                    MsgBox("Valor de unitário da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_VLUDES3.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

            End If

            ' Expense row 4 also sets GuiaDespesas before checking its fields, like every other
            ' expense row.
            If cbo_NATDES4.SelectedIndex > 0 Then

                GuiaDespesas = True

                If Trim(txt_DESDES4.Text) = "" Then
                    MsgBox("Descriçao da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_DESDES4.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_QTDDES4.Text)) <= 0 Then
                    MsgBox("Quantidade da despesa inválida !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_QTDDES4.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_PERDES4.Text)) <= 0 Then
                    MsgBox("Percentual (%) de participação da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_PERDES4.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_VLUDES4.Text)) <= 0 Then
                    MsgBox("Valor de unitário da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_VLUDES4.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

            End If

            ' This is the last expense row; a failure in any earlier row stops the function before
            ' this one is read.
            If cbo_NATDES5.SelectedIndex > 0 Then

                GuiaDespesas = True

                If Trim(txt_DESDES5.Text) = "" Then
                    MsgBox("Descriçao da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_DESDES5.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_QTDDES5.Text)) <= 0 Then
                    MsgBox("Quantidade da despesa inválida !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_QTDDES5.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_PERDES5.Text)) <= 0 Then
                    MsgBox("Percentual (%) de participação da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_PERDES5.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                If Val(Trim(txt_VLUDES5.Text)) <= 0 Then
                    MsgBox("Valor de unitário da despesa inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    tab_Guias.SelectedIndex = 2
                    txt_VLUDES5.Focus()
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

            End If
        End If

        ' Reached only when no check above exited. Sections whose flag was off add nothing, so
        ' with all three flags off the result is True without reading any control.
        VerificaGuias = True

        ' Restores the cursor on the success path, matching the resets done before each Exit
        ' Function.
        Cursor.Current = Cursors.Default

    End Function

End Class
