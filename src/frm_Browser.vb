' Hosts an embedded web browser whose address combo box keeps recently used addresses, with
' toolbar buttons for back, forward, refresh, start page and search. Load places the combo, sets a
' fixed start address and navigates to it. Resize stretches the combo and browser to fill the
' client area, less a margin. Picking an address, or pressing Enter, navigates to it and moves a
' matching list entry to the top. mbDontNavigateNow stops that reordering from navigating a second
' time.
Option Strict Off
Option Explicit On
Friend Class frm_Browser
	Inherits System.Windows.Forms.Form
	
    Public StartingAddress As String
	
	'Used to specify the initial page to display.
	
	Private mbDontNavigateNow As Boolean

	Private Sub frm_Browser_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        FuncoesDiversas.mdg_MaximizaFormulario(Me, 0)

        With cboAddress
            ' BoundsSpecified.Location moves the combo without resizing it, so the zero width and
            ' height are ignored. It goes 50 twips from the left and 15 twips below the label's
            ' bottom edge.
            .SetBounds(FuncoesDiversas.mdg_TwipsToPixels(50), FuncoesDiversas.mdg_TwipsToPixels(FuncoesDiversas.mdg_PixelsToTwips(lblAddress.Top) + FuncoesDiversas.mdg_PixelsToTwips(lblAddress.Height) + 15), 0, 0, BoundsSpecified.Location)
        End With

        ' Replaces any value a caller assigned before Load, so the start button navigates here.
        StartingAddress = "www.consultorio.example/inicio.htm"

        If Len(StartingAddress) > 0 Then
            cboAddress.Text = StartingAddress
            cboAddress.Items.Add((cboAddress.Text))
            brwWebBrowser.Navigate(StartingAddress)
        End If
	End Sub

    Private Sub frm_Browser_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Internet")
    End Sub
	
    Private Sub frm_Browser_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

        ' Below 100 twips the margin would give a negative size. For example, a 1500-twip-wide
        ' client gives 1400-twip-wide controls.
        If FuncoesDiversas.mdg_PixelsToTwips(Me.ClientRectangle.Width) > 100 Then
            With cboAddress
                .Width = FuncoesDiversas.mdg_TwipsToPixels(FuncoesDiversas.mdg_PixelsToTwips(Me.ClientRectangle.Width) - 100)
            End With

            With Me.brwWebBrowser
                .Width = FuncoesDiversas.mdg_TwipsToPixels(FuncoesDiversas.mdg_PixelsToTwips(Me.ClientRectangle.Width) - 100)
                ' Fills the height below the bottom edge of picAddress, less the same 100-twip
                ' margin.
                .Height = FuncoesDiversas.mdg_TwipsToPixels(FuncoesDiversas.mdg_PixelsToTwips(Me.ClientRectangle.Height) - (FuncoesDiversas.mdg_PixelsToTwips(picAddress.Top) + FuncoesDiversas.mdg_PixelsToTwips(picAddress.Height)) - 100)
            End With
        End If
    End Sub
	
	
	Private Sub cboAddress_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboAddress.SelectedIndexChanged
		Dim Index As Short
		Dim Duplicate As Boolean
		Dim Address As String
		
		If mbDontNavigateNow Then Exit Sub
        Address = cboAddress.Text
        brwWebBrowser.Navigate(Address)
        ' Navigate returns before the page loads, so this title can be stale. DocumentCompleted
        ' later sets the real one.
        Me.Text = "Internet (" & brwWebBrowser.DocumentTitle & ")"

		' Exit For leaves Index at the first match.
		For Index = 0 To cboAddress.Items.Count - 1
			If FuncoesDiversas.GetItemStringCbox(cboAddress, Index) = Address Then
				Duplicate = True
				Exit For
			End If
		Next Index
		
		If Duplicate Then
			mbDontNavigateNow = True
			' For example, picking c from [a, b, c] gives [c, a, b].
			cboAddress.Items.RemoveAt(Index)
			cboAddress.Items.Insert(0, Address)
			cboAddress.SelectedIndex = 0
			mbDontNavigateNow = False
        End If


	End Sub
	
	Private Sub cboAddress_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboAddress.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        On Error Resume Next

		' Enter treats the typed text as a selection.
		If KeyAscii = 13 Then
			cboAddress_SelectedIndexChanged(cboAddress, New System.EventArgs())
		End If
        eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub brwWebBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles brwWebBrowser.DocumentCompleted
        On Error Resume Next
        Me.Text = brwWebBrowser.DocumentTitle
    End Sub
	
	Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
		brwWebBrowser.GoBack()
	End Sub
	
	Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
		brwWebBrowser.GoForward()
	End Sub
	
	Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
		brwWebBrowser.Refresh()
	End Sub
	
	Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
		cboAddress.SelectedIndex = 0
		brwWebBrowser.Navigate(StartingAddress)
	End Sub
	
	Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
		brwWebBrowser.GoSearch()
    End Sub

End Class
