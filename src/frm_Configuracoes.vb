' Settings form. On load it first rebuilds the path globals from the program folder, but only when
' vag_SISERR is set and the vag_PATHDB folder is missing. It then fills the option lists and sets
' up each group of controls. Closing re-enables the main MDI window, and Cancel asks before
' closing.
Option Strict Off
Option Explicit On
Imports System.IO

Partial Friend Class frm_Configuracoes
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    Private Sub frm_Configuracoes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        FuncoesDiversas.mdg_CentralizaFormulario(Me, 0)

        If vag_SISERR Then
            If (Not Directory.Exists(vag_PATHDB)) Then
                ' Splits the program folder: "C:\Sistema" gives drive "C:\" (first three
                ' characters) and folder "Sistema" (the rest), so vag_PATHDB rebuilds to
                ' "C:\Sistema" and the photo and image paths become subfolders of it.
                vag_SISDRV = Mid(My.Application.Info.DirectoryPath, 1, 3)
                vag_SISDIR = Mid(My.Application.Info.DirectoryPath, 4, Len(My.Application.Info.DirectoryPath) - 3)
                vag_SISFOT = vag_SISDIR & "\FOTOS"
                vag_SISIMG = vag_SISDIR & "\IMAGENS"
                vag_PATHDB = vag_SISDRV & vag_SISDIR
                vag_PATHFO = vag_SISDRV & vag_SISFOT
                vag_PATHIM = vag_SISDRV & vag_SISIMG
                vag_PATHFI = vag_PATHDB
                ' Makes the program folder the working directory, so relative file names resolve
                ' there.
                ChDrive(vag_SISDRV)
                ChDir(vag_PATHDB)
            End If
        End If

        OpcoesCopiaIntervalo()
        OpcoesTipoPapel()
        OpcoesCabecalhoRodape()
        OpcoesTipoWhatsAppSMS()

        ConfiguraObjetosBancoDados()
        ConfiguraObjetosMensagem()

        ConfiguraObjetosFotosImagens()
        ConfiguraObjetosImpressaoPagina()

        If Not vag_SEMBDD Then ConfiguraObjetosCabecalhoRodape()

        ConfiguraObjetosFonteCabecalho()
        ConfiguraObjetosLogotipo()
        ConfiguraObjetosFonteTitulosTextos()
        ConfiguraObjetosDiversosAvancados()

        ConfiguraObjetosMensagens_WhatsApp_SMS()
        ConfiguraToolTipText()

        SSTab1.SelectedIndex = 0
        ' The empty Then branch leaves the server/client options and database folder pickers
        ' enabled only when vag_SISNOR is true.
        If vag_SISNOR Then
        Else
            opt_VersaoTipoServidor.Enabled = False
            opt_VersaoTipoCliente.Enabled = False
            ComboDriveBD.Enabled = False
            DirListBoxBD.Enabled = False
        End If
    End Sub

    Private Sub frm_Configuracoes_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        My.Forms.frmMDI_Sistema.HelpProvider1.SetHelpKeyword(My.Forms.frmMDI_Sistema, "Configurações")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frm_Configuracoes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path, Cancel included, so the main window is never left disabled.
        My.Forms.frmMDI_Sistema.Enabled = True
    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        Dim vl_Resp As Short
        ' DefaultButton2 makes No the default, so pressing Enter keeps the form open.
        vl_Resp = MsgBox("Abandona alterações das configurações ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO")
        If vl_Resp = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

End Class
