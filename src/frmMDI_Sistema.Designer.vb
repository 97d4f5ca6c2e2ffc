<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDI_Sistema
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetupDialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents ToolStripButtonNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonExclui As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSalva As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonModifica As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonImprime As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonCancela As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonPrimeiro As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonAnterior As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonLocaliza As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonProximo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonUltimo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonRecorta As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonCopia As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonCola As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonPaciente As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonProntuario As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonAgendaConsulta As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonAgendaCompromisso As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonAgendaRecado As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonAgendaRecadoMedico As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonAgendaSecretaria As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonAgendaTelefonica As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonEnvioMsg As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonCalculadora As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonInternet As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator36 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonSuporteRemoto As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonAjuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnu_SolPac As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tra_soc1a As System.Windows.Forms.ToolStripSeparator
End Class
