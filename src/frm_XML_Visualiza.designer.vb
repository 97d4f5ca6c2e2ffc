<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_XML_Visualiza
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Adiciona qualquer inicialização após a chamada InitializeComponent()
        Me.MdiParent = frmMDI_Sistema
        frmMDI_Sistema.Show()
        Form_Initialize_Renamed()

    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents brwWebBrowser As System.Windows.Forms.WebBrowser
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.brwWebBrowser = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'brwWebBrowser
        '
        Me.brwWebBrowser.AllowWebBrowserDrop = False
        Me.brwWebBrowser.CausesValidation = False
        Me.brwWebBrowser.Location = New System.Drawing.Point(0, -1)
        Me.brwWebBrowser.Name = "brwWebBrowser"
        Me.brwWebBrowser.Size = New System.Drawing.Size(528, 475)
        Me.brwWebBrowser.TabIndex = 0
        '
        'frm_XML_Visualiza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(560, 506)
        Me.Controls.Add(Me.brwWebBrowser)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MinimizeBox = False
        Me.Name = "frm_XML_Visualiza"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Visualiza XML"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
