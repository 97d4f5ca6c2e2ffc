''' <summary>
''' Shows the XML file whose path is in DeclaraVariaveisGlobais.vag_ArquivoLoteCompleto in a browser
''' control that fills the form. The file loads when the form opens and again on each activation, so
''' a path changed elsewhere appears next time.
''' </summary>
Friend Class frm_XML_Visualiza

    Private Sub frm_XML_Visualiza_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call FuncoesDiversas.mdg_MaximizaFormulario(Me, 0)

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' New Uri needs an absolute path or URI. With no error handler here, an invalid value
        ' raises an exception out of Load.
        brwWebBrowser.Navigate(New Uri(DeclaraVariaveisGlobais.vag_ArquivoLoteCompleto))

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub frm_XML_Visualiza_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

        Me.brwWebBrowser.Width = Me.ClientRectangle.Width
        Me.brwWebBrowser.Height = Me.ClientRectangle.Height

    End Sub

    Private Sub Form_Initialize_Renamed()
        On Error Resume Next

    End Sub

    Private Sub frm_XML_Visualiza_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Guias TISS (XML)")
        ' From here on, errors are skipped silently, such as a bad path passed to New Uri below.
        On Error Resume Next

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        brwWebBrowser.Navigate(New Uri(DeclaraVariaveisGlobais.vag_ArquivoLoteCompleto))

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub brwWebBrowser_DownloadComplete()

        On Error Resume Next

        Me.Text = brwWebBrowser.DocumentTitle

    End Sub
End Class
