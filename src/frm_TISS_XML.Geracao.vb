' Builds the screen that exports TISS guides as XML for a chosen doctor, insurer and date period.
' On load it fills the doctor and insurer combos from the global tables and a Convenios query,
' then resets the period and the guide-type checkboxes. The Activated, Deactivate and FormClosing
' handlers switch the shared editing objects on and off using the form-level `operacao` value. The
' XML button checks the period and that at least one guide type is ticked, then CriaXML runs the
' consultation export and/or the fee export.
Imports System.Data.Odbc
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.ComponentModel
Imports Word = Microsoft.Office.Interop.Word

Partial Friend Class frm_TISS_XML
    Inherits System.Windows.Forms.Form

    Public WithEvents txt_DataFim As System.Windows.Forms.DateTimePicker
    Public WithEvents txt_DataInicio As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Both combos must be filled before VariaveisLimpaGeracao, because it sets SelectedIndex 0 on
    ''' them. cbo_Medicos always gets at least one item, so that assignment cannot fall outside the
    ''' list.
    ''' </summary>
    Private Sub frm_TISS_XML_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call mdg_CentralizaFormulario(Me, 0)

        Call TabelaMedicos()
        Call TabelaConvenios()
        Call VariaveisLimpaGeracao()
        Call ConfiguraToolTipText()

        ' Activated reads this value each time the form gains focus, and FormClosing clears it.
        operacao = "impressão"

        SSTab.SelectedIndex = 0

        lbl_StatusLote.Text = ""

        vag_SITFRM = True

    End Sub
    Private Sub frm_TISS_XML_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Guias TISS (XML)")

        ' Runs on every activation, so the editing objects are re-enabled for this form after
        ' Deactivate has disabled them.
        Call mdg_ObjetosEdicaoHabilita("geral", vag_ACIMOV, operacao)

    End Sub
    Private Sub frm_TISS_XML_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        operacao = ""
        Call mdg_ObjetosEdicaoDesabilita()

    End Sub
    Private Sub frm_TISS_XML_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

        Call mdg_ObjetosEdicaoDesabilita()

    End Sub
    Sub TabelaMedicos()

        cbo_Medicos.Items.Clear()

        ' A nonzero vag_MEDUSU limits the list to that single doctor. Otherwise index 0 is
        ' "Consultório" with item data 0, followed by every doctor from 1 to vag_QTDMED whose
        ' vag_CANMED flag is False.
        If vag_MEDUSU <> 0 Then
            cbo_Medicos.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            cbo_Medicos.Items.Add(New MeuItemData(0, "Consultório"))
            Dim II As Short, Y As Short = 1
            For II = 1 To vag_QTDMED
                If Not vag_CANMED(II) Then
                    cbo_Medicos.Items.Add(New MeuItemData(vag_NUMMED(II), vag_SIGMED(II)))
                    Y = Y + 1
                End If
            Next
        End If

    End Sub
    Sub TabelaConvenios()

        On Error GoTo TrataErro

        ' NUMCON > 1 drops numbers 0 and 1. Ordering by SIGCON, PLACON is what keeps the combo
        ' sorted, since items are added in row order.
        SelConvenios = "select all NUMCON, SIGCON, PLACON, STATUS from Convenios where NUMCON > 1 order by SIGCON, PLACON"

        tbc_Convenios = dbg_Sistema.OpenRecordset(SelConvenios)
        ' DAO counts only the rows visited so far, so MoveLast makes RecordCount the full count.
        If Not tbc_Convenios.EOF Then tbc_Convenios.MoveLast()

        Dim vls_QtdConv As Short = tbc_Convenios.RecordCount

        Dim II As Short
        With Me
            .cbo_Convenios.Items.Clear()
            If vls_QtdConv > 0 Then
                .cbo_Convenios.Items.Clear()
                tbc_Convenios.MoveFirst()
                ' Walks exactly vls_QtdConv rows, starting from the first one after MoveFirst.
                For II = 0 To vls_QtdConv - 1
                    ' The label is the trimmed SIGCON, plus "-" and PLACON when PLACON is non-null
                    ' and non-blank, plus " (Inativo)" when STATUS is not True. For example,
                    ' SIGCON "ABC ", PLACON "X" and STATUS False give "ABC-X (Inativo)".
                    If tbc_Convenios.Fields("STATUS").Value = True Then
                        If Not IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                            .cbo_Convenios.Items.Add(
                        New MeuItemData(tbc_Convenios.Fields("NUMCON").Value,
                                        Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")))
                        Else
                            .cbo_Convenios.Items.Add(
                        New MeuItemData(tbc_Convenios.Fields("NUMCON").Value,
                                        Trim(tbc_Convenios.Fields("SIGCON").Value)))
                        End If
                    Else
                        If Not IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                            .cbo_Convenios.Items.Add(
                        New MeuItemData(tbc_Convenios.Fields("NUMCON").Value,
                                        Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "") & " (Inativo)"))
                        Else
                            .cbo_Convenios.Items.Add(
                        New MeuItemData(tbc_Convenios.Fields("NUMCON").Value,
                                        Trim(tbc_Convenios.Fields("SIGCON").Value) & " (Inativo)"))
                        End If
                    End If
                    tbc_Convenios.MoveNext()
                Next
            Else
                ' With no insurer rows, the inputs and the XML button are disabled.
                ' VariaveisLimpaGeracao then hides the empty insurer combo.
                .cbo_Medicos.Enabled = False
                .txt_DataInicio.Enabled = False
                .txt_DataFim.Enabled = False
                .chk_Consultas.Enabled = False
                .chk_Honorarios.Enabled = False
                .cmd_XML.Enabled = False
                MsgBox("Não existe convênio cadastrato !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End With


        Exit Sub

TrataErro:

        Dim vlErr As Short = Err.Number
        Dim DesErr As String = Err.Description
        Dim FunErr As String = "Convênios"
        ' When mdg_TrataErro returns True, Resume retries the statement that failed. Otherwise the
        ' sub ends with the combo only partly filled.
        If mdg_TrataErro(vlErr, DesErr, FunErr) Then
            Resume
        End If

    End Sub
    ''' <summary>
    ''' Linear search on each item's data value. After Exit For, III holds the matching index. When
    ''' nothing matches, 0 is returned, which is the same result as a match on the first item.
    ''' </summary>
    Function ProcuraConvenio(ByVal CON As Short) As Short

        Dim III As Short
        Dim ACHOU As Boolean = False

        For III = 0 To cbo_Convenios.Items.Count - 1
            If GetItemDataCbox(cbo_Convenios, III) = CON Then
                ACHOU = True
                Exit For
            End If
        Next

        Return IIf(ACHOU, III, 0)

    End Function
    Sub VariaveisLimpaGeracao()

        cbo_Medicos.SelectedIndex = 0
        ' Builds a day-first string such as "01/" & month & "/" & year, so CDate yields the first
        ' day of the current month only when the current culture reads dates as day/month/year.
        txt_DataInicio.Value = CDate("01/" & Month(Today) & "/" & Year(Today))
        txt_DataFim.Value = Today
        If cbo_Convenios.Items.Count <> 0 Then
            cbo_Convenios.SelectedIndex = 0
        Else
            cbo_Convenios.Visible = False
        End If

        chk_Consultas.CheckState = System.Windows.Forms.CheckState.Unchecked
        chk_Honorarios.CheckState = System.Windows.Forms.CheckState.Unchecked

    End Sub
    Private Sub cmd_Imprimir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Imprimir.Click

    End Sub
    Private Sub cmd_Visualizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Visualizar.Click

    End Sub
    Private Sub cmd_XML_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_XML.Click

        ' The period is checked first, so a bad period is reported even if no guide type is
        ' ticked.
        If Not VerificaDatasPeriodo() Then
            Exit Sub
        End If

        ' Both checkboxes must be unticked to block; ticking either one is enough to continue.
        If chk_Consultas.CheckState <> System.Windows.Forms.CheckState.Checked And chk_Honorarios.CheckState <> System.Windows.Forms.CheckState.Checked Then
            MsgBox("Selecione os tipos de Guias desejada (Consultas e/ou Honorários)!", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If

        Call CriaXML()

    End Sub
    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click

        Call EditarCancelarCadastro()

    End Sub
    Function VerificaDatasPeriodo() As Boolean

        VerificaDatasPeriodo = False
        'Verificacao do Periodo
        If txt_DataFim.Value < txt_DataInicio.Value Then
            MsgBox("Período inválido, data de início maior que data de término !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            txt_DataInicio.Focus()
        Else
            VerificaDatasPeriodo = True
        End If

    End Function
    Sub EditarImprimirCadastro()


    End Sub
    Sub VisualizaListagem()


    End Sub
    Sub CriaXML()

        ' When both boxes are ticked, consultations are exported before fees. Each export receives
        ' the argument 0.
        If chk_Consultas.CheckState = System.Windows.Forms.CheckState.Checked Then
            CriaXML_Consultas(0)
        End If

        If chk_Honorarios.CheckState = System.Windows.Forms.CheckState.Checked Then
            CriaXML_Honorarios(0)
        End If

    End Sub

End Class
