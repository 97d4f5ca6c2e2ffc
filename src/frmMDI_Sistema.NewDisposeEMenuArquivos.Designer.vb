Partial Class frmMDI_Sistema
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents mnu_ArqPac As ToolStripMenuItem
    Public WithEvents tra_arq0 As ToolStripSeparator
    Public WithEvents mnu_ArqPro As ToolStripMenuItem
    Public WithEvents tra_arq1 As ToolStripSeparator
    Public WithEvents mnu_ArqAgeCon As ToolStripMenuItem
    Public WithEvents mnu_ArqAgeCom As ToolStripMenuItem
    Public WithEvents mnu_ArqAgeRec As ToolStripMenuItem
    Public WithEvents mnu_ArqAgeEsp As ToolStripMenuItem
    Public WithEvents tra_age0 As ToolStripSeparator
    Public WithEvents mnu_ArqAgeSec As ToolStripMenuItem
    Public WithEvents tra_age1 As ToolStripSeparator
    Public WithEvents mnu_ArqAgeTel As ToolStripMenuItem
    Public WithEvents mnu_ArqAge As ToolStripMenuItem
    Public WithEvents tra_arq2 As ToolStripSeparator
    Public WithEvents mnu_ArqImg As ToolStripMenuItem
    Public WithEvents tra_arq3 As ToolStripSeparator
    Public WithEvents mnu_ArqTabCon As ToolStripMenuItem
    Public WithEvents mnu_ArqTabInd As ToolStripMenuItem
    Public WithEvents tra_tab0 As ToolStripSeparator
    Public WithEvents mnu_ArqTabEsp As ToolStripMenuItem
    Public WithEvents tra_tab2 As ToolStripSeparator
    Public WithEvents mnu_ArqTabDia As ToolStripMenuItem
    Public WithEvents tra_tab1 As ToolStripSeparator
    Public WithEvents mnu_ArqTabCli As ToolStripMenuItem
    Public WithEvents mnu_ArqTabCir As ToolStripMenuItem
    Public WithEvents mnu_ArqTabExa As ToolStripMenuItem
    Public WithEvents tra_tab3 As ToolStripSeparator
    Public WithEvents mnu_ArqTabRem As ToolStripMenuItem
    Public WithEvents tra_tab4 As ToolStripSeparator
    Public WithEvents mnu_ArqTabDie As ToolStripMenuItem
    Public WithEvents mnu_ArqTabOri As ToolStripMenuItem
    Public WithEvents mnu_ArqTabLau As ToolStripMenuItem
    Public WithEvents mnu_ArqTabAna As ToolStripMenuItem
    Public WithEvents tra_tab5 As ToolStripSeparator
    Public WithEvents mnu_ArqTabAno As ToolStripMenuItem
    Public WithEvents mnu_ArqTab As ToolStripMenuItem
    Public WithEvents tra_arq4 As ToolStripSeparator
    Public WithEvents mnu_ArqLic As ToolStripMenuItem
    Public WithEvents mnu_ArqMed As ToolStripMenuItem
    Public WithEvents mnu_ArqUsuMan As ToolStripMenuItem
    Public WithEvents mnu_ArqUsuSen As ToolStripMenuItem
    Public WithEvents mnu_ArqUsuUsu As ToolStripMenuItem
    Public WithEvents mnu_ArqUsu As ToolStripMenuItem
    Public WithEvents tra_arq5 As ToolStripSeparator
    Public WithEvents mnu_ArqImpCID As ToolStripMenuItem
    Public WithEvents mnu_ArqImpCli As ToolStripMenuItem
    Public WithEvents mnu_ArqImpCir As ToolStripMenuItem
    Public WithEvents mnu_ArqImpExa As ToolStripMenuItem
    Public WithEvents mnu_ArqImpRem As ToolStripMenuItem
End Class
