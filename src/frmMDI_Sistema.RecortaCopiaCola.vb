' Cuts, copies and pastes text in the focused TextBox of the active MDI child form through the
' system clipboard. Each routine acts only when a child form is active and its active control is a
' TextBox. Cut and copy need a non-empty selection, and they enable the paste menu item and
' toolbar button. The form's KeyDown handler calls only the cut routine.
Partial Friend Class frmMDI_Sistema
    Inherits System.Windows.Forms.Form

    Private Sub frmMDI_Sistema_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.KeyCode Or Keys.Modifiers
                Recorta()

        End Select
    End Sub
    ''' <summary>
    ''' Mid is 1-based while SelectionStart is 0-based. For example, "abcdef" with start 2 and
    ''' length 3 puts "cde" on the clipboard and leaves "abf", with the caret back at 2.
    ''' </summary>
    Private Sub Recorta()
        If Me.ActiveMdiChild IsNot Nothing AndAlso TypeOf Me.ActiveMdiChild.ActiveControl Is TextBox Then
            Dim txt = CType(Me.ActiveMdiChild.ActiveControl, TextBox)
            Dim cursorPosition As Integer = txt.SelectionStart
            Dim lenChar As Integer = txt.SelectionLength
            If lenChar > 0 Then
                My.Computer.Clipboard.SetText(Mid(txt.Text, cursorPosition + 1, lenChar))
                txt.Text = Mid(txt.Text, 1, cursorPosition) & Mid(txt.Text, cursorPosition + lenChar + 1, Len(txt.Text))
                txt.SelectionStart = cursorPosition
                Me.ActiveMdiChild.ActiveControl.Text = txt.Text
                mnu_EdiCol.Enabled = True

                ToolStripButtonCola.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' The text is left unchanged and only the selected span is copied.
    ''' </summary>
    Private Sub Copia()
        If Me.ActiveMdiChild IsNot Nothing AndAlso TypeOf Me.ActiveMdiChild.ActiveControl Is TextBox Then
            Dim txt = CType(Me.ActiveMdiChild.ActiveControl, TextBox)

            Dim cursorPosition As Integer = txt.SelectionStart
            Dim lenChar As Integer = txt.SelectionLength

            If lenChar > 0 Then
                txt.SelectionStart = cursorPosition
                txt.SelectionLength = lenChar
                Me.ActiveMdiChild.ActiveControl.Text = txt.Text

                My.Computer.Clipboard.SetText(Mid(txt.Text, cursorPosition + 1, lenChar))
                mnu_EdiCol.Enabled = True

                ToolStripButtonCola.Enabled = True
            End If
        End If
    End Sub

    Private Sub Cola()
        If Me.ActiveMdiChild IsNot Nothing AndAlso TypeOf Me.ActiveMdiChild.ActiveControl Is TextBox Then
            Dim txt = CType(Me.ActiveMdiChild.ActiveControl, TextBox)
            Dim strt As Integer
            strt = txt.SelectionStart
            ' Remove then Insert replaces the selection. With no selection this is a plain insert,
            ' and the caret lands after the pasted text.
            txt.Text = txt.Text.Remove(strt, txt.SelectionLength).Insert(strt, My.Computer.Clipboard.GetText)
            txt.SelectionStart = strt + Len(My.Computer.Clipboard.GetText)
            Me.ActiveMdiChild.ActiveControl.Text = txt.Text
        End If
    End Sub

End Class
