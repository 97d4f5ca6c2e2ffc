Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up participant slot 1 from the type index. Index 0 means an empty slot. Index 1
    ''' defaults to 30%, 2 to 4 default to 20%, and 5 defaults to 10%, with the fee derived from the
    ''' percentage. Any other index, including -1, means the fee is typed by hand and there is no
    ''' percentage.
    ''' </summary>
    Private Sub cbo_TIPPAR1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_TIPPAR1.SelectedIndexChanged
        ' Index 0 means no participant, so every input in the slot is locked and emptied.
        If cbo_TIPPAR1.SelectedIndex = 0 Then
            ' Every input in the slot is disabled first. Disabling does not stop the Text
            ' assignments below from raising TextChanged, so the percentage and fee handlers still
            ' run as the fields are emptied.
            txt_NOMPAR1.Enabled = False
            cbo_CRGPAR1.Enabled = False
            txt_CUFPAR1.Enabled = False
            txt_CRMPAR1.Enabled = False
            ' The search button is locked as well, so no participant can be picked into an empty
            ' slot until a non-zero type is chosen again.
            cmd_LocalizaParticipante1.Enabled = False
            txt_VALPAR1.Enabled = False
            txt_PERPAR1.Enabled = False

            ' The name is emptied as well as locked, so a later switch back to a real type starts
            ' the slot without the previous participant's name.
            txt_NOMPAR1.Text = ""
            ' Requires cbo_CRGPAR1 to hold at least one item, because setting index 0 on an empty
            ' list throws ArgumentOutOfRangeException.
            cbo_CRGPAR1.SelectedIndex = 0
            ' The registration state and number are emptied together with the name, so identifiers
            ' from the previous participant never carry over.
            txt_CUFPAR1.Text = ""
            txt_CRMPAR1.Text = ""
            ' Clearing the percentage fires txt_PERPAR1_TextChanged only when it held text, so the
            ' fee is emptied directly as well.
            txt_PERPAR1.Text = ""
            txt_VALPAR1.Text = ""
        Else
            ' This branch is reached for index -1 as well as for 1 and up, because only 0 counts
            ' as an empty slot. Name entry and the search button open in every one of those cases.
            txt_NOMPAR1.Enabled = True
            cmd_LocalizaParticipante1.Enabled = True
            ' Made visible before the Select so that switching away from a hand-typed type brings
            ' the percentage field back. Case Else hides it again.
            txt_PERPAR1.Visible = True

            ' The Select decides whether the fee is derived from a percentage (indexes 1 to 5) or
            ' typed by hand (anything else). Each branch sets both the fee box's Enabled state and
            ' the percentage text, so the two never disagree.
            Select Case cbo_TIPPAR1.SelectedIndex
                Case 1
                    ' The percentage stays editable after the default is written. If the user
                    ' changes 30 to another figure, the fee follows through
                    ' txt_PERPAR1_TextChanged.
                    txt_PERPAR1.Enabled = True
                    cbo_CRGPAR1.Enabled = True
                    txt_CUFPAR1.Enabled = True
                    txt_CRMPAR1.Enabled = True
                    txt_PERPAR1.Visible = True
                    ' In this branch the fee is derived from the percentage, so it is locked
                    ' against editing.
                    txt_VALPAR1.Enabled = False
                    ' Assigning the default fires txt_PERPAR1_TextChanged, which recomputes the
                    ' fee immediately, so a base of 1000 gives 300.00. Every change of type
                    ' overwrites a percentage typed earlier.
                    txt_PERPAR1.Text = "30"
                ' Three types share the 20% default. With a base of 1000, the fee becomes 200.00
                ' as soon as the text is assigned.
                Case 2, 3, 4
                    txt_PERPAR1.Enabled = True
                    cbo_CRGPAR1.Enabled = True
                    txt_CUFPAR1.Enabled = True
                    txt_CRMPAR1.Enabled = True
                    txt_PERPAR1.Visible = True
                    txt_VALPAR1.Enabled = False
                    txt_PERPAR1.Text = "20"
                Case 5
                    txt_PERPAR1.Enabled = True
                    cbo_CRGPAR1.Enabled = True
                    txt_CUFPAR1.Enabled = True
                    txt_CRMPAR1.Enabled = True
                    txt_PERPAR1.Visible = True
                    txt_VALPAR1.Enabled = False
                    ' With a base of 1000, 10% gives 100.00. If the box already reads 10, no
                    ' TextChanged is raised and the fee keeps its current text.
                    txt_PERPAR1.Text = "10"
                ' Reached for any index above 5, and for -1 when nothing is selected.
                Case Else
                    ' With the percentage both disabled and hidden, the fee box is the only way to
                    ' enter an amount for these types.
                    txt_PERPAR1.Enabled = False
                    txt_PERPAR1.Visible = False
                    cbo_CRGPAR1.Enabled = True
                    txt_CUFPAR1.Enabled = True
                    txt_CRMPAR1.Enabled = True
                    cbo_CRGPAR1.Enabled = True
                    txt_CUFPAR1.Enabled = True
                    txt_CRMPAR1.Enabled = True
                    ' This is the counterpart of locking the fee in the percentage branches. Once
                    ' the user types a fee, txt_VALPAR1_TextChanged clears any percentage left
                    ' over.
                    txt_VALPAR1.Enabled = True
                    ' The percentage is cleared before the fee. At an index above 5 the percentage
                    ' handler ignores this change, so the fee must be emptied on the next line. At
                    ' -1 the handler has already emptied it.
                    txt_PERPAR1.Text = ""
                    txt_VALPAR1.Text = ""
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same rules as cbo_TIPPAR1_SelectedIndexChanged, applied to slot 2.
    ''' </summary>
    Private Sub cbo_TIPPAR2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_TIPPAR2.SelectedIndexChanged
        ' Slot 2 is driven only by cbo_TIPPAR2, and its percentage and fee handlers read the same
        ' combo. The three must stay in step if the type list changes.
        If cbo_TIPPAR2.SelectedIndex = 0 Then
            txt_NOMPAR2.Enabled = False
            cbo_CRGPAR2.Enabled = False
            txt_CUFPAR2.Enabled = False
            txt_CRMPAR2.Enabled = False
            cmd_LocalizaParticipante2.Enabled = False
            txt_VALPAR2.Enabled = False
            txt_PERPAR2.Enabled = False

            txt_NOMPAR2.Text = ""
            cbo_CRGPAR2.SelectedIndex = 0
            txt_CUFPAR2.Text = ""
            txt_CRMPAR2.Text = ""
            txt_PERPAR2.Text = ""
            txt_VALPAR2.Text = ""
        Else
            txt_NOMPAR2.Enabled = True
            cmd_LocalizaParticipante2.Enabled = True
            txt_PERPAR2.Visible = True

            ' The case values have to match the positions in cbo_TIPPAR2's list, because the
            ' handler tests SelectedIndex and not the item text.
            Select Case cbo_TIPPAR2.SelectedIndex
                Case 1
                    txt_PERPAR2.Enabled = True
                    cbo_CRGPAR2.Enabled = True
                    txt_CUFPAR2.Enabled = True
                    txt_CRMPAR2.Enabled = True
                    txt_PERPAR2.Visible = True
                    txt_VALPAR2.Enabled = False
                    ' With ValorHonorariosParticipantes at 2000, this default puts 600.00 into
                    ' txt_VALPAR2 through txt_PERPAR2_TextChanged.
                    txt_PERPAR2.Text = "30"
                Case 2, 3, 4
                    txt_PERPAR2.Enabled = True
                    cbo_CRGPAR2.Enabled = True
                    txt_CUFPAR2.Enabled = True
                    txt_CRMPAR2.Enabled = True
                    txt_PERPAR2.Visible = True
                    txt_VALPAR2.Enabled = False
                    ' Against the same base of 2000, 20% gives 400.00.
                    txt_PERPAR2.Text = "20"
                Case 5
                    txt_PERPAR2.Enabled = True
                    cbo_CRGPAR2.Enabled = True
                    txt_CUFPAR2.Enabled = True
                    txt_CRMPAR2.Enabled = True
                    txt_PERPAR2.Visible = True
                    txt_VALPAR2.Enabled = False
                    txt_PERPAR2.Text = "10"
                ' Index 6 is the first hand-typed type. txt_VALPAR2_TextChanged acts only from
                ' there, which lets a typed fee sit beside an empty percentage.
                Case Else
                    txt_PERPAR2.Enabled = False
                    txt_PERPAR2.Visible = False
                    cbo_CRGPAR2.Enabled = True
                    txt_CUFPAR2.Enabled = True
                    txt_CRMPAR2.Enabled = True
                    cbo_CRGPAR2.Enabled = True
                    txt_CUFPAR2.Enabled = True
                    txt_CRMPAR2.Enabled = True
                    txt_VALPAR2.Enabled = True
                    txt_PERPAR2.Text = ""
                    txt_VALPAR2.Text = ""
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same rules as cbo_TIPPAR1_SelectedIndexChanged, applied to slot 3.
    ''' </summary>
    Private Sub cbo_TIPPAR3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_TIPPAR3.SelectedIndexChanged
        ' Slot 3 follows the same layout as slot 1. The slot number changes only which controls
        ' are touched.
        If cbo_TIPPAR3.SelectedIndex = 0 Then
            txt_NOMPAR3.Enabled = False
            cbo_CRGPAR3.Enabled = False
            txt_CUFPAR3.Enabled = False
            txt_CRMPAR3.Enabled = False
            cmd_LocalizaParticipante3.Enabled = False
            txt_VALPAR3.Enabled = False
            txt_PERPAR3.Enabled = False

            txt_NOMPAR3.Text = ""
            cbo_CRGPAR3.SelectedIndex = 0
            txt_CUFPAR3.Text = ""
            txt_CRMPAR3.Text = ""
            txt_PERPAR3.Text = ""
            txt_VALPAR3.Text = ""
        Else
            txt_NOMPAR3.Enabled = True
            cmd_LocalizaParticipante3.Enabled = True
            txt_PERPAR3.Visible = True

            Select Case cbo_TIPPAR3.SelectedIndex
                Case 1
                    txt_PERPAR3.Enabled = True
                    cbo_CRGPAR3.Enabled = True
                    txt_CUFPAR3.Enabled = True
                    txt_CRMPAR3.Enabled = True
                    txt_PERPAR3.Visible = True
                    txt_VALPAR3.Enabled = False
                    ' With a base of 750, 30% gives 225.00.
                    txt_PERPAR3.Text = "30"
                Case 2, 3, 4
                    txt_PERPAR3.Enabled = True
                    cbo_CRGPAR3.Enabled = True
                    txt_CUFPAR3.Enabled = True
                    txt_CRMPAR3.Enabled = True
                    txt_PERPAR3.Visible = True
                    txt_VALPAR3.Enabled = False
                    ' With a base of 750, 20% gives 150.00.
                    txt_PERPAR3.Text = "20"
                Case 5
                    txt_PERPAR3.Enabled = True
                    cbo_CRGPAR3.Enabled = True
                    txt_CUFPAR3.Enabled = True
                    txt_CRMPAR3.Enabled = True
                    txt_PERPAR3.Visible = True
                    txt_VALPAR3.Enabled = False
                    ' With a base of 750, 10% gives 75.00.
                    txt_PERPAR3.Text = "10"
                Case Else
                    ' The percentage box stays hidden until a later selection reaches the Visible
                    ' = True assignment that comes before the Select.
                    txt_PERPAR3.Enabled = False
                    txt_PERPAR3.Visible = False
                    cbo_CRGPAR3.Enabled = True
                    txt_CUFPAR3.Enabled = True
                    txt_CRMPAR3.Enabled = True
                    cbo_CRGPAR3.Enabled = True
                    txt_CUFPAR3.Enabled = True
                    txt_CRMPAR3.Enabled = True
                    txt_VALPAR3.Enabled = True
                    txt_PERPAR3.Text = ""
                    txt_VALPAR3.Text = ""
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same rules as cbo_TIPPAR1_SelectedIndexChanged, applied to slot 4.
    ''' </summary>
    Private Sub cbo_TIPPAR4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_TIPPAR4.SelectedIndexChanged
        ' Slot 4 repeats the slot 1 rules, reading cbo_TIPPAR4 alone.
        If cbo_TIPPAR4.SelectedIndex = 0 Then
            txt_NOMPAR4.Enabled = False
            cbo_CRGPAR4.Enabled = False
            txt_CUFPAR4.Enabled = False
            txt_CRMPAR4.Enabled = False
            cmd_LocalizaParticipante4.Enabled = False
            txt_VALPAR4.Enabled = False
            txt_PERPAR4.Enabled = False

            txt_NOMPAR4.Text = ""
            ' As in slot 1, cbo_CRGPAR4 has to hold at least one item for index 0 to be set.
            cbo_CRGPAR4.SelectedIndex = 0
            txt_CUFPAR4.Text = ""
            txt_CRMPAR4.Text = ""
            txt_PERPAR4.Text = ""
            txt_VALPAR4.Text = ""
        Else
            txt_NOMPAR4.Enabled = True
            cmd_LocalizaParticipante4.Enabled = True
            txt_PERPAR4.Visible = True

            Select Case cbo_TIPPAR4.SelectedIndex
                Case 1
                    txt_PERPAR4.Enabled = True
                    cbo_CRGPAR4.Enabled = True
                    txt_CUFPAR4.Enabled = True
                    txt_CRMPAR4.Enabled = True
                    txt_PERPAR4.Visible = True
                    txt_VALPAR4.Enabled = False
                    ' The fee is always a fraction of ValorHonorariosParticipantes, so a base of 0
                    ' gives 0.00 whatever the default percentage is.
                    txt_PERPAR4.Text = "30"
                Case 2, 3, 4
                    txt_PERPAR4.Enabled = True
                    cbo_CRGPAR4.Enabled = True
                    txt_CUFPAR4.Enabled = True
                    txt_CRMPAR4.Enabled = True
                    txt_PERPAR4.Visible = True
                    txt_VALPAR4.Enabled = False
                    txt_PERPAR4.Text = "20"
                Case 5
                    txt_PERPAR4.Enabled = True
                    cbo_CRGPAR4.Enabled = True
                    txt_CUFPAR4.Enabled = True
                    txt_CRMPAR4.Enabled = True
                    txt_PERPAR4.Visible = True
                    txt_VALPAR4.Enabled = False
                    txt_PERPAR4.Text = "10"
                Case Else
                    ' From here the fee box is the single source of the amount, and its
                    ' TextChanged handler keeps the percentage empty.
                    txt_PERPAR4.Enabled = False
                    txt_PERPAR4.Visible = False
                    cbo_CRGPAR4.Enabled = True
                    txt_CUFPAR4.Enabled = True
                    txt_CRMPAR4.Enabled = True
                    cbo_CRGPAR4.Enabled = True
                    txt_CUFPAR4.Enabled = True
                    txt_CRMPAR4.Enabled = True
                    txt_VALPAR4.Enabled = True
                    txt_PERPAR4.Text = ""
                    txt_VALPAR4.Text = ""
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same rules as cbo_TIPPAR1_SelectedIndexChanged, applied to slot 5.
    ''' </summary>
    Private Sub cbo_TIPPAR5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_TIPPAR5.SelectedIndexChanged
        ' Slot 5 repeats the slot 1 rules, reading cbo_TIPPAR5 alone.
        If cbo_TIPPAR5.SelectedIndex = 0 Then
            txt_NOMPAR5.Enabled = False
            cbo_CRGPAR5.Enabled = False
            txt_CUFPAR5.Enabled = False
            txt_CRMPAR5.Enabled = False
            cmd_LocalizaParticipante5.Enabled = False
            txt_VALPAR5.Enabled = False
            txt_PERPAR5.Enabled = False

            txt_NOMPAR5.Text = ""
            cbo_CRGPAR5.SelectedIndex = 0
            txt_CUFPAR5.Text = ""
            txt_CRMPAR5.Text = ""
            txt_PERPAR5.Text = ""
            txt_VALPAR5.Text = ""
        Else
            txt_NOMPAR5.Enabled = True
            cmd_LocalizaParticipante5.Enabled = True
            txt_PERPAR5.Visible = True

            Select Case cbo_TIPPAR5.SelectedIndex
                Case 1
                    txt_PERPAR5.Enabled = True
                    cbo_CRGPAR5.Enabled = True
                    txt_CUFPAR5.Enabled = True
                    txt_CRMPAR5.Enabled = True
                    txt_PERPAR5.Visible = True
                    txt_VALPAR5.Enabled = False
                    ' With a base of 1200, 30% gives 360.00.
                    txt_PERPAR5.Text = "30"
                Case 2, 3, 4
                    txt_PERPAR5.Enabled = True
                    cbo_CRGPAR5.Enabled = True
                    txt_CUFPAR5.Enabled = True
                    txt_CRMPAR5.Enabled = True
                    txt_PERPAR5.Visible = True
                    txt_VALPAR5.Enabled = False
                    txt_PERPAR5.Text = "20"
                Case 5
                    txt_PERPAR5.Enabled = True
                    cbo_CRGPAR5.Enabled = True
                    txt_CUFPAR5.Enabled = True
                    txt_CRMPAR5.Enabled = True
                    txt_PERPAR5.Visible = True
                    txt_VALPAR5.Enabled = False
                    txt_PERPAR5.Text = "10"
                ' Index -1 also lands here, because the outer test only singles out 0.
                Case Else
                    txt_PERPAR5.Enabled = False
                    txt_PERPAR5.Visible = False
                    cbo_CRGPAR5.Enabled = True
                    txt_CUFPAR5.Enabled = True
                    txt_CRMPAR5.Enabled = True
                    cbo_CRGPAR5.Enabled = True
                    txt_CUFPAR5.Enabled = True
                    txt_CRMPAR5.Enabled = True
                    ' The fee is opened for typing before both boxes are emptied, so the slot
                    ' starts this mode blank.
                    txt_VALPAR5.Enabled = True
                    txt_PERPAR5.Text = ""
                    txt_VALPAR5.Text = ""
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Keystroke filter repeated for the CUF, PER and VAL fields of every slot. Only typed
    ''' characters pass through KeyPress. Text set from code or pasted through the context menu
    ''' skips it, which is why the TextChanged handlers still test IsNumeric.
    ''' </summary>
    Private Sub txt_CUFPAR0_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_CUFPAR0.KeyPress
        ' The key's character code is passed to mdg_NumeroPositivo, and only whether the result is
        ' zero matters here. e.KeyChar itself is never changed, so an accepted key is inserted
        ' exactly as typed.
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        ' A zero result from mdg_NumeroPositivo rejects the key, and setting Handled stops the
        ' TextBox from inserting the character.
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' This is the slot 1 copy of the CUF filter, wired to txt_CUFPAR1 alone. The six CUF handlers
    ''' differ only in their Handles clause.
    ''' </summary>
    Private Sub txt_CUFPAR1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_CUFPAR1.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 2 copy of the same filter.
    ''' </summary>
    Private Sub txt_CUFPAR2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_CUFPAR2.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 3 copy of the same filter.
    ''' </summary>
    Private Sub txt_CUFPAR3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_CUFPAR3.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 4 copy of the same filter.
    ''' </summary>
    Private Sub txt_CUFPAR4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_CUFPAR4.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 5 copy of the same filter.
    ''' </summary>
    Private Sub txt_CUFPAR5_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_CUFPAR5.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Same keystroke filter as txt_CUFPAR0_KeyPress. Slots 1 to 5 repeat it.
    ''' </summary>
    Private Sub txt_PERPAR0_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_PERPAR0.KeyPress
        Dim iKeyAscii As Short

        ' The percentage uses the same positive-number filter as the CUF field. Text set by the
        ' type handler ("30", "20", "10") arrives through Text and never passes this filter.
        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        ' Handled is the only output. When the result is non-zero nothing is set, and the TextBox
        ' takes the key.
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 1 copy, wired only to txt_PERPAR1.
    ''' </summary>
    Private Sub txt_PERPAR1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_PERPAR1.KeyPress
        Dim iKeyAscii As Short

        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 2 copy, wired only to txt_PERPAR2.
    ''' </summary>
    Private Sub txt_PERPAR2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_PERPAR2.KeyPress
        Dim iKeyAscii As Short

        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 3 copy, wired only to txt_PERPAR3.
    ''' </summary>
    Private Sub txt_PERPAR3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_PERPAR3.KeyPress
        Dim iKeyAscii As Short

        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 4 copy, wired only to txt_PERPAR4.
    ''' </summary>
    Private Sub txt_PERPAR4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_PERPAR4.KeyPress
        Dim iKeyAscii As Short

        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 5 copy, wired only to txt_PERPAR5.
    ''' </summary>
    Private Sub txt_PERPAR5_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_PERPAR5.KeyPress
        Dim iKeyAscii As Short

        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Slot 0 counterpart of txt_PERPAR1_TextChanged. The range test reads cbo_TIPPAR0.
    ''' </summary>
    Private Sub txt_PERPAR0_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_PERPAR0.TextChanged
        ' Index -1 and index 0 also pass this test, so clearing the percentage in an empty or
        ' unselected slot empties the fee as well.
        If cbo_TIPPAR0.SelectedIndex < 6 Then
            If IsNumeric(txt_PERPAR0.Text) Then
                ' Same fee computation as slot 1. Whenever a percentage is present, writing this
                ' value is what keeps the fee in step with it.
                txt_VALPAR0.Text = Format(ValorHonorariosParticipantes * txt_PERPAR0.Text / 100, "#,###,##0.00")
            Else
                ' An empty or non-numeric percentage clears the fee instead of leaving an amount
                ' worked out from the previous value.
                txt_VALPAR0.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only while the type index is below 6, and txt_VALPAR1_TextChanged acts only above 5.
    ''' Because the two ranges never overlap, a handler writing into the other field cannot trigger
    ''' a write back, so the pair never loops.
    ''' </summary>
    Private Sub txt_PERPAR1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_PERPAR1.TextChanged
        ' The test is against the same combo that the type handler reads, so changing the type
        ' first and the percentage second always goes through the right branch.
        If cbo_TIPPAR1.SelectedIndex < 6 Then
            If IsNumeric(txt_PERPAR1.Text) Then
                ' The fee is the participants' base value times the percentage, divided by 100.
                ' With ValorHonorariosParticipantes = 1500 and "20" typed, the fee is 300, shown
                ' as 300.00, with group and decimal separators from the current culture. IsNumeric
                ' guards the implicit string-to-number conversion, so empty or non-numeric text
                ' clears the fee instead.
                txt_VALPAR1.Text = Format(ValorHonorariosParticipantes * txt_PERPAR1.Text / 100, "#,###,##0.00")
            Else
                ' Emptying the fee here raises txt_VALPAR1_TextChanged, which does nothing because
                ' the index is below 6.
                txt_VALPAR1.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Slot 2 counterpart of txt_PERPAR1_TextChanged.
    ''' </summary>
    Private Sub txt_PERPAR2_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_PERPAR2.TextChanged
        ' ValorHonorariosParticipantes is shared by every slot, so each slot's fee is a percentage
        ' of the same base.
        If cbo_TIPPAR2.SelectedIndex < 6 Then
            If IsNumeric(txt_PERPAR2.Text) Then
                ' A percentage worth 12.5 against a base of 1200 gives 150, shown as 150.00 with
                ' the culture's separators.
                txt_VALPAR2.Text = Format(ValorHonorariosParticipantes * txt_PERPAR2.Text / 100, "#,###,##0.00")
            Else
                txt_VALPAR2.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Slot 3 counterpart of txt_PERPAR1_TextChanged.
    ''' </summary>
    Private Sub txt_PERPAR3_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_PERPAR3.TextChanged
        If cbo_TIPPAR3.SelectedIndex < 6 Then
            If IsNumeric(txt_PERPAR3.Text) Then
                ' The pattern keeps at least one integer digit, so 0.5% of 100 shows 0.50 and not
                ' .50.
                txt_VALPAR3.Text = Format(ValorHonorariosParticipantes * txt_PERPAR3.Text / 100, "#,###,##0.00")
            Else
                txt_VALPAR3.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Slot 4 counterpart of txt_PERPAR1_TextChanged.
    ''' </summary>
    Private Sub txt_PERPAR4_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_PERPAR4.TextChanged
        If cbo_TIPPAR4.SelectedIndex < 6 Then
            If IsNumeric(txt_PERPAR4.Text) Then
                ' The group separator shows on large amounts, so 20% of 1000000 shows as
                ' 200,000.00 in a culture that groups with commas.
                txt_VALPAR4.Text = Format(ValorHonorariosParticipantes * txt_PERPAR4.Text / 100, "#,###,##0.00")
            Else
                txt_VALPAR4.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Slot 5 counterpart of txt_PERPAR1_TextChanged.
    ''' </summary>
    Private Sub txt_PERPAR5_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_PERPAR5.TextChanged
        If cbo_TIPPAR5.SelectedIndex < 6 Then
            If IsNumeric(txt_PERPAR5.Text) Then
                ' The percentage is not capped at 100 here: 150 against a base of 1000 gives
                ' 1,500.00.
                txt_VALPAR5.Text = Format(ValorHonorariosParticipantes * txt_PERPAR5.Text / 100, "#,###,##0.00")
            Else
                txt_VALPAR5.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same keystroke filter as txt_CUFPAR0_KeyPress. Slots 1 to 5 repeat it. It also serves the
    ''' unit values of the six expense rows, which are money like the fee.
    ''' </summary>
    Private Sub txt_VALPAR0_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_VALPAR0.KeyPress, txt_VLUDES0.KeyPress, txt_VLUDES1.KeyPress, txt_VLUDES2.KeyPress, txt_VLUDES3.KeyPress, txt_VLUDES4.KeyPress, txt_VLUDES5.KeyPress
        ' This one handler covers the slot 0 fee and all six expense unit values, so any change to
        ' it changes what can be typed in seven boxes.
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 1 fee copy. Slots 1 to 5 each have their own handler, unlike slot 0.
    ''' </summary>
    Private Sub txt_VALPAR1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_VALPAR1.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 2 fee copy of the same filter.
    ''' </summary>
    Private Sub txt_VALPAR2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_VALPAR2.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 3 fee copy of the same filter.
    ''' </summary>
    Private Sub txt_VALPAR3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_VALPAR3.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 4 fee copy of the same filter.
    ''' </summary>
    Private Sub txt_VALPAR4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_VALPAR4.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The slot 5 fee copy of the same filter.
    ''' </summary>
    Private Sub txt_VALPAR5_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_VALPAR5.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        iKeyAscii = mdg_NumeroPositivo(iKeyAscii)
        sender = Chr(iKeyAscii)
        If iKeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Slot 0 counterpart of txt_VALPAR1_TextChanged. The range test reads cbo_TIPPAR0.
    ''' </summary>
    Private Sub txt_VALPAR0_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_VALPAR0.TextChanged
        ' The test covers indexes 6 and above only, the types whose fee is typed by hand.
        If cbo_TIPPAR0.SelectedIndex > 5 Then
            ' Once the percentage is empty, assigning empty again raises no TextChanged, so later
            ' fee edits cause no further work.
            txt_PERPAR0.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' This runs on every fee change: typing, the percentage handler, the Leave handler and the
    ''' type handler. Only the index test decides whether it acts.
    ''' </summary>
    Private Sub txt_VALPAR1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_VALPAR1.TextChanged
        ' Above index 5 the fee is typed by hand, so any percentage still present is cleared and
        ' cannot contradict it. The percentage handler does nothing in this range, so the clear
        ' does not come back here.
        If cbo_TIPPAR1.SelectedIndex > 5 Then
            txt_PERPAR1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Slot 2 counterpart of txt_VALPAR1_TextChanged.
    ''' </summary>
    Private Sub txt_VALPAR2_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_VALPAR2.TextChanged
        ' The slot 2 counterpart, gated on cbo_TIPPAR2.
        If cbo_TIPPAR2.SelectedIndex > 5 Then
            txt_PERPAR2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Slot 3 counterpart of txt_VALPAR1_TextChanged.
    ''' </summary>
    Private Sub txt_VALPAR3_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_VALPAR3.TextChanged
        ' The slot 3 counterpart, gated on cbo_TIPPAR3.
        If cbo_TIPPAR3.SelectedIndex > 5 Then
            txt_PERPAR3.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Slot 4 counterpart of txt_VALPAR1_TextChanged.
    ''' </summary>
    Private Sub txt_VALPAR4_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_VALPAR4.TextChanged
        ' The slot 4 counterpart, gated on cbo_TIPPAR4.
        If cbo_TIPPAR4.SelectedIndex > 5 Then
            txt_PERPAR4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Slot 5 counterpart of txt_VALPAR1_TextChanged.
    ''' </summary>
    Private Sub txt_VALPAR5_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_VALPAR5.TextChanged
        ' The slot 5 counterpart, gated on cbo_TIPPAR5.
        If cbo_TIPPAR5.SelectedIndex > 5 Then
            txt_PERPAR5.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Applies the two-decimal pattern to the fee when focus leaves. The assignment fires
    ''' txt_VALPAR0_TextChanged, which at an index above 5 clears the percentage again. Slots 1 to 5
    ''' repeat this.
    ''' </summary>
    Private Sub txt_VALPAR0_Leave(sender As System.Object, e As System.EventArgs) Handles txt_VALPAR0.Leave
        txt_VALPAR0.Text = Format(txt_VALPAR0.Text, "###,##0.00")
    End Sub

    ''' <summary>
    ''' The reformatted text raises txt_VALPAR1_TextChanged. Below index 6 that handler does
    ''' nothing, so a fee derived from a percentage keeps its percentage.
    ''' </summary>
    Private Sub txt_VALPAR1_Leave(sender As System.Object, e As System.EventArgs) Handles txt_VALPAR1.Leave
        txt_VALPAR1.Text = Format(txt_VALPAR1.Text, "###,##0.00")
    End Sub

    ''' <summary>
    ''' The slot 2 copy of the Leave formatting.
    ''' </summary>
    Private Sub txt_VALPAR2_Leave(sender As System.Object, e As System.EventArgs) Handles txt_VALPAR2.Leave
        txt_VALPAR2.Text = Format(txt_VALPAR2.Text, "###,##0.00")
    End Sub

    ''' <summary>
    ''' The slot 3 copy of the Leave formatting.
    ''' </summary>
    Private Sub txt_VALPAR3_Leave(sender As System.Object, e As System.EventArgs) Handles txt_VALPAR3.Leave
        txt_VALPAR3.Text = Format(txt_VALPAR3.Text, "###,##0.00")
    End Sub

    ''' <summary>
    ''' The slot 4 copy of the Leave formatting.
    ''' </summary>
    Private Sub txt_VALPAR4_Leave(sender As System.Object, e As System.EventArgs) Handles txt_VALPAR4.Leave
        txt_VALPAR4.Text = Format(txt_VALPAR4.Text, "###,##0.00")
    End Sub

    ''' <summary>
    ''' The slot 5 copy of the Leave formatting.
    ''' </summary>
    Private Sub txt_VALPAR5_Leave(sender As System.Object, e As System.EventArgs) Handles txt_VALPAR5.Leave
        txt_VALPAR5.Text = Format(txt_VALPAR5.Text, "###,##0.00")
    End Sub

    ''' <summary>
    ''' Expense row 0 is switched by its nature combo. Index 0 means no expense, and every other
    ''' index, including -1 when nothing is selected, opens the row.
    ''' </summary>
    Private Sub cbo_NATDES0_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_NATDES0.SelectedIndexChanged
        If cbo_NATDES0.SelectedIndex = 0 Then
            ' The fields are locked before they are emptied. Clearing the quantity, percentage or
            ' unit value still raises TextChanged for any field that held text, and each of those
            ' events calls TotalDespesa.
            txt_DESDES0.Enabled = False
            cmd_LocalizaDespesas0.Enabled = False
            txt_QTDDES0.Enabled = False
            txt_PERDES0.Enabled = False
            txt_VLUDES0.Enabled = False
            txt_DESDES0.Text = ""
            txt_QTDDES0.Text = ""
            txt_PERDES0.Text = ""
            txt_VLUDES0.Text = ""
            ' The total is emptied directly because TotalDespesa runs only when one of its inputs
            ' changes. If those inputs were already blank, no event fires.
            txt_VLTDES0.Text = ""
        Else
            ' The description and its search button open together, as in the participant slots.
            txt_DESDES0.Enabled = True
            cmd_LocalizaDespesas0.Enabled = True
            txt_QTDDES0.Enabled = True
            txt_PERDES0.Enabled = True
            txt_VLUDES0.Enabled = True
            ' The defaults fill only blank fields, and whitespace-only text counts as blank. A
            ' quantity or percentage already typed therefore survives a move between two non-zero
            ' natures. A fresh line starts at quantity 1 and percentage 100.
            txt_QTDDES0.Text = IIf(Trim(txt_QTDDES0.Text) = "", "1", txt_QTDDES0.Text)
            ' Each default that is actually written raises TotalDespesa. With a unit value of 15
            ' already present, a fresh row totals 1 × 15 × 100 / 100 = 15.00. With no unit value
            ' the total stays empty.
            txt_PERDES0.Text = IIf(Trim(txt_PERDES0.Text) = "", "100", txt_PERDES0.Text)
        End If
    End Sub

    ''' <summary>
    ''' Row 1 follows the same rules, driven by cbo_NATDES1.
    ''' </summary>
    Private Sub cbo_NATDES1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_NATDES1.SelectedIndexChanged
        If cbo_NATDES1.SelectedIndex = 0 Then
            txt_DESDES1.Enabled = False
            cmd_LocalizaDespesas1.Enabled = False
            txt_QTDDES1.Enabled = False
            txt_PERDES1.Enabled = False
            txt_VLUDES1.Enabled = False
            txt_DESDES1.Text = ""
            txt_QTDDES1.Text = ""
            txt_PERDES1.Text = ""
            txt_VLUDES1.Text = ""
            txt_VLTDES1.Text = ""
        Else
            txt_DESDES1.Enabled = True
            cmd_LocalizaDespesas1.Enabled = True
            txt_QTDDES1.Enabled = True
            txt_PERDES1.Enabled = True
            txt_VLUDES1.Enabled = True
            ' Writing back an unchanged quantity raises no TextChanged, so a field that is not
            ' blank keeps both its text and the current total.
            txt_QTDDES1.Text = IIf(Trim(txt_QTDDES1.Text) = "", "1", txt_QTDDES1.Text)
            txt_PERDES1.Text = IIf(Trim(txt_PERDES1.Text) = "", "100", txt_PERDES1.Text)
        End If
    End Sub

    ''' <summary>
    ''' Row 2 follows the same rules, driven by cbo_NATDES2.
    ''' </summary>
    Private Sub cbo_NATDES2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_NATDES2.SelectedIndexChanged
        If cbo_NATDES2.SelectedIndex = 0 Then
            txt_DESDES2.Enabled = False
            cmd_LocalizaDespesas2.Enabled = False
            txt_QTDDES2.Enabled = False
            txt_PERDES2.Enabled = False
            txt_VLUDES2.Enabled = False
            txt_DESDES2.Text = ""
            txt_QTDDES2.Text = ""
            txt_PERDES2.Text = ""
            txt_VLUDES2.Text = ""
            txt_VLTDES2.Text = ""
        Else
            txt_DESDES2.Enabled = True
            cmd_LocalizaDespesas2.Enabled = True
            txt_QTDDES2.Enabled = True
            txt_PERDES2.Enabled = True
            txt_VLUDES2.Enabled = True
            txt_QTDDES2.Text = IIf(Trim(txt_QTDDES2.Text) = "", "1", txt_QTDDES2.Text)
            txt_PERDES2.Text = IIf(Trim(txt_PERDES2.Text) = "", "100", txt_PERDES2.Text)
        End If
    End Sub

    ''' <summary>
    ''' Row 3 follows the same rules, driven by cbo_NATDES3.
    ''' </summary>
    Private Sub cbo_NATDES3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_NATDES3.SelectedIndexChanged
        If cbo_NATDES3.SelectedIndex = 0 Then
            txt_DESDES3.Enabled = False
            cmd_LocalizaDespesas3.Enabled = False
            txt_QTDDES3.Enabled = False
            txt_PERDES3.Enabled = False
            txt_VLUDES3.Enabled = False
            txt_DESDES3.Text = ""
            txt_QTDDES3.Text = ""
            txt_PERDES3.Text = ""
            txt_VLUDES3.Text = ""
            txt_VLTDES3.Text = ""
        Else
            txt_DESDES3.Enabled = True
            cmd_LocalizaDespesas3.Enabled = True
            txt_QTDDES3.Enabled = True
            txt_PERDES3.Enabled = True
            txt_VLUDES3.Enabled = True
            txt_QTDDES3.Text = IIf(Trim(txt_QTDDES3.Text) = "", "1", txt_QTDDES3.Text)
            txt_PERDES3.Text = IIf(Trim(txt_PERDES3.Text) = "", "100", txt_PERDES3.Text)
        End If
    End Sub

    ''' <summary>
    ''' Row 4 follows the same rules, driven by cbo_NATDES4.
    ''' </summary>
    Private Sub cbo_NATDES4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_NATDES4.SelectedIndexChanged
        If cbo_NATDES4.SelectedIndex = 0 Then
            txt_DESDES4.Enabled = False
            cmd_LocalizaDespesas4.Enabled = False
            txt_QTDDES4.Enabled = False
            txt_PERDES4.Enabled = False
            txt_VLUDES4.Enabled = False
            txt_DESDES4.Text = ""
            txt_QTDDES4.Text = ""
            txt_PERDES4.Text = ""
            txt_VLUDES4.Text = ""
            txt_VLTDES4.Text = ""
        Else
            txt_DESDES4.Enabled = True
            cmd_LocalizaDespesas4.Enabled = True
            txt_QTDDES4.Enabled = True
            txt_PERDES4.Enabled = True
            txt_VLUDES4.Enabled = True
            txt_QTDDES4.Text = IIf(Trim(txt_QTDDES4.Text) = "", "1", txt_QTDDES4.Text)
            txt_PERDES4.Text = IIf(Trim(txt_PERDES4.Text) = "", "100", txt_PERDES4.Text)
        End If
    End Sub

    ''' <summary>
    ''' Row 5 follows the same rules, driven by cbo_NATDES5.
    ''' </summary>
    Private Sub cbo_NATDES5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_NATDES5.SelectedIndexChanged
        If cbo_NATDES5.SelectedIndex = 0 Then
            txt_DESDES5.Enabled = False
            cmd_LocalizaDespesas5.Enabled = False
            txt_QTDDES5.Enabled = False
            txt_PERDES5.Enabled = False
            txt_VLUDES5.Enabled = False
            txt_DESDES5.Text = ""
            txt_QTDDES5.Text = ""
            txt_PERDES5.Text = ""
            txt_VLUDES5.Text = ""
            txt_VLTDES5.Text = ""
        Else
            txt_DESDES5.Enabled = True
            cmd_LocalizaDespesas5.Enabled = True
            txt_QTDDES5.Enabled = True
            txt_PERDES5.Enabled = True
            txt_VLUDES5.Enabled = True
            txt_QTDDES5.Text = IIf(Trim(txt_QTDDES5.Text) = "", "1", txt_QTDDES5.Text)
            txt_PERDES5.Text = IIf(Trim(txt_PERDES5.Text) = "", "100", txt_PERDES5.Text)
        End If
    End Sub

    ''' <summary>
    ''' Any change to the quantity, percentage or unit value of an expense row recomputes that
    ''' row's total. Each row passes its own four fields, 0 to 5.
    ''' </summary>
    Private Sub txt_QTDDES0_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_QTDDES0.TextChanged, txt_PERDES0.TextChanged, txt_VLUDES0.TextChanged
        ' The handler is wired to three TextChanged events, so every keystroke in any of the row's
        ' inputs recomputes txt_VLTDES0 at once.
        TotalDespesa(txt_QTDDES0, txt_PERDES0, txt_VLUDES0, txt_VLTDES0)
    End Sub

    ''' <summary>
    ''' The row 1 wiring. It passes only row 1 boxes, so the rows never share totals.
    ''' </summary>
    Private Sub txt_QTDDES1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_QTDDES1.TextChanged, txt_PERDES1.TextChanged, txt_VLUDES1.TextChanged
        TotalDespesa(txt_QTDDES1, txt_PERDES1, txt_VLUDES1, txt_VLTDES1)
    End Sub

    ''' <summary>
    ''' The row 2 wiring, with row 2 boxes only.
    ''' </summary>
    Private Sub txt_QTDDES2_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_QTDDES2.TextChanged, txt_PERDES2.TextChanged, txt_VLUDES2.TextChanged
        TotalDespesa(txt_QTDDES2, txt_PERDES2, txt_VLUDES2, txt_VLTDES2)
    End Sub

    ''' <summary>
    ''' The row 3 wiring, with row 3 boxes only.
    ''' </summary>
    Private Sub txt_QTDDES3_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_QTDDES3.TextChanged, txt_PERDES3.TextChanged, txt_VLUDES3.TextChanged
        TotalDespesa(txt_QTDDES3, txt_PERDES3, txt_VLUDES3, txt_VLTDES3)
    End Sub

    ''' <summary>
    ''' The row 4 wiring, with row 4 boxes only.
    ''' </summary>
    Private Sub txt_QTDDES4_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_QTDDES4.TextChanged, txt_PERDES4.TextChanged, txt_VLUDES4.TextChanged
        TotalDespesa(txt_QTDDES4, txt_PERDES4, txt_VLUDES4, txt_VLTDES4)
    End Sub

    ''' <summary>
    ''' The row 5 wiring, with row 5 boxes only.
    ''' </summary>
    Private Sub txt_QTDDES5_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_QTDDES5.TextChanged, txt_PERDES5.TextChanged, txt_VLUDES5.TextChanged
        TotalDespesa(txt_QTDDES5, txt_PERDES5, txt_VLUDES5, txt_VLTDES5)
    End Sub

    ''' <summary>
    ''' The row total is quantity times unit value times the percentage, divided by 100. For example,
    ''' 2 at 15,00 and 100% gives 30,00, shown with the current culture's separators like the
    ''' participant fees. Until all three read as numbers the total stays empty.
    ''' </summary>
    Private Sub TotalDespesa(ByVal Qtd As TextBox, ByVal Per As TextBox, ByVal Vlu As TextBox, ByVal Vlt As TextBox)
        ' All three inputs must be numeric before anything is computed, and IsNumeric follows the
        ' current culture, like the conversion that follows. For example, 3 units at 12.5 with 50%
        ' give 18.75.
        If IsNumeric(Qtd.Text) And IsNumeric(Per.Text) And IsNumeric(Vlu.Text) Then
            ' The text values are converted for the arithmetic: quantity times unit value, then
            ' times the percentage, then divided by 100. A quantity of 0 gives 0.00 rather than an
            ' empty total.
            Vlt.Text = Format(Qtd.Text * Vlu.Text * Per.Text / 100, "#,###,##0.00")
        Else
            ' An empty total here marks an incomplete row, and that state changes only when one of
            ' the three inputs changes again.
            Vlt.Text = ""
        End If
    End Sub

End Class
