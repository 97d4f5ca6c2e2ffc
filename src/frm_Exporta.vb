''' <summary>
''' Windows form that exports selected clinic records to text files in an EXPORTA folder under the
''' application directory. On load it fills the doctor combo and sets the period from today to
''' fourteen days later; on each activation it disables the checkbox of any export whose access flag
''' is zero. The Export button runs EditarExportarCadastro, which validates the period and the
''' selection, builds a doctor filter shared by every export plus a per-table date filter for the
''' three agenda exports, and hands one SQL string to each checked Exporta function in turn. Each
''' Exporta function opens that query as a read-only DAO recordset, walks it writing one block or
''' line per record with WriteLine, looks up plan or patient names by Seek on a table-type
''' recordset, and closes its recordsets on both the success and the error path. The form closes
''' once all checked exports have run.
''' </summary>
Friend Class frm_Exporta
    '
    ' Rotina responsável pela geração dos arquivos TXT
    '
    Private SelCon As String
    ''' <summary>
    ''' Read by EditarCancelarCadastro: when it is not empty, Cancel asks for confirmation before
    ''' closing. Load and a finished export both set it back to empty.
    ''' </summary>
    Public operacao As String
    '
    Private Sub frm_Exporta_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call mdg_CentralizaFormulario(Me, 0)
        ' TabelaMedicos has to run before VariaveisLimpa, which sets SelectedIndex = 0 on
        ' cbo_Medicos; setting that index on a still-empty list would raise an exception.
        Call TabelaMedicos()
        Call VariaveisLimpa()
        Call ConfiguraToolTipText()
        operacao = "" ' Atribui uma condicao inicial (sem operacao corrente)
        vag_SITFRM = True
    End Sub
    '
    '
    Private Sub frm_Exporta_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Exportar")
        mdg_ObjetosEdicaoDesabilita()
        ' Each checkbox is disabled when its matching vag_ACE flag is 0. Nothing in this form
        ' enables them again, so a box disabled on one activation stays disabled while the form is
        ' open.
        If vag_ACEPAC = 0 Then
            chk_ListagensPaciente0.Enabled = False
        End If
        If vag_ACEPRH = 0 Then
            chk_ListagensPacienteProntuario1.Enabled = False
        End If
        If vag_ACEAGE = 0 Then
            chk_ListagensConsulta2.Enabled = False
        End If
        If vag_ACEAGR = 0 Then
            chk_ListagensRecados3.Enabled = False
        End If
        If vag_ACEAGC = 0 Then
            chk_ListagensCompromissos4.Enabled = False
        End If
    End Sub
    '
    Private Sub frm_Exporta_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        ' Same call as in Activated, so it also runs whenever this form loses focus.
        mdg_ObjetosEdicaoDesabilita()
    End Sub
    '
    '
    Private Sub frm_Exporta_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Same call again, so it also runs when the form closes.
        mdg_ObjetosEdicaoDesabilita()
    End Sub
    '
    Private Sub cmd_Exportar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Exportar.Click
        EditarExportarCadastro() ' Botao Exportar cadastro clicado
    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        EditarCancelarCadastro() ' Botao Cancelar cadastro clicado
    End Sub
    '
    Private Sub TabelaMedicos()
        cbo_Medicos.Items.Clear()
        If vag_MEDUSU <> 0 Then
            ' Se Medico, escolhe automaticamente o medico
            cbo_Medicos.Items.Add(New MeuItemData(-1, "<Todos>")) ' Inclui item de retorno caso seja Medico
            cbo_Medicos.Items.Add(New MeuItemData(0, "<Consultório>")) ' Inclui item de retorno caso seja Medico
            ' A logged-in doctor (vag_MEDUSU not 0) gets only their own entry, taken from position
            ' vag_MEDUSU of the vag_NUMMED and vag_SIGMED arrays.
            cbo_Medicos.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU))) ' [medico] or [secretaria]
        Else
            ' Se Secretaria, ve todos que nao estao cancelados
            cbo_Medicos.Items.Add(New MeuItemData(-1, "<Todos>")) ' Inclui item de retorno caso seja Medico
            cbo_Medicos.Items.Add(New MeuItemData(0, "<Consultório>")) ' Inclui item de retorno caso seja Medico
            Dim indice As Short
            ' Any other user gets every entry from 1 to vag_QTDMED whose vag_CANMED flag is False.
            ' When vag_QTDMED is 0 the loop does not run and only the two fixed entries remain.
            For indice = 1 To vag_QTDMED
                If vag_CANMED(indice) = False Then
                    cbo_Medicos.Items.Add(New MeuItemData(vag_NUMMED(indice), vag_SIGMED(indice)))
                End If
            Next
        End If
    End Sub
    '
    Private Sub VariaveisLimpa()
        cbo_Medicos.SelectedIndex = 0
        txt_PeriodoInicio.Value = Today
        ' ToOADate counts whole days as the integer part of a Double, so adding 14 moves the date
        ' exactly two weeks. For example, an OA value of 45000 becomes 45014. Today carries no
        ' time part, so the result is also midnight.
        txt_PeriodoFim.Value = DateTime.FromOADate(Today.ToOADate + 14)
    End Sub
    '
    '
    Private Sub EditarExportarCadastro()
        ' Builds one WHERE clause per checked export and calls the matching Exporta function with
        ' the finished SELECT. SelFilGeral (the doctor filter) is shared by all exports. SelPer
        ' (the date filter) is set only by the agenda sections. The Boolean each Exporta function
        ' returns is not checked, so every checked export runs even if an earlier one failed.
        Dim SelOrd As String = ""
        Dim SelFil As String = ""
        Dim SelFilGeral As String = ""
        Dim SelPer As String = ""
        Dim SelTab As String = ""
        Dim qtd As Short = 0
        '
        If txt_PeriodoFim.Value < txt_PeriodoInicio.Value Then
            MsgBox("Período inválido, data término do período menor que a de início !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            txt_PeriodoFim.Focus()
            Exit Sub
        End If
        If cbo_Medicos.SelectedIndex = 0 Then
            If vag_MEDUSU = 0 Then
                SelFilGeral = "MEDICO > -1" ' Filtro para médico de todos
            Else
                ' With vag_MEDUSU = 3 this yields "(MEDICO = 0 or MEDICO = 3)". The number used is
                ' vag_MEDUSU itself, not the vag_NUMMED entry shown in the combo. The parentheses
                ' keep the OR grouped when a date filter is appended with AND.
                SelFilGeral = "(MEDICO = 0 or MEDICO = " & vag_MEDUSU & ")" ' Filtro para médico ver dados do consultório mais do médico logado
            End If
        Else
            If cbo_Medicos.SelectedIndex = 1 Then
                SelFilGeral = "MEDICO = 0"
            Else
                SelFilGeral = "MEDICO = " & GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex)
            End If
        End If
        '
        qtd += chk_ListagensPaciente0.CheckState
        qtd += chk_ListagensPacienteProntuario1.CheckState
        qtd += chk_ListagensConsulta2.CheckState
        qtd += chk_ListagensRecados3.CheckState
        qtd += chk_ListagensCompromissos4.CheckState
        If qtd = 0 Then
            MsgBox("Não há nenhum cadastro selecionado para exportação !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        '
        ' Pacientes
        '
        If chk_ListagensPaciente0.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' SelPer is still empty here, because the patient and prontuário sections run before
            ' any agenda section sets it. Moving these sections below the agenda ones would attach
            ' a date-column condition to the Pacientes query.
            SelFil = SelFilGeral & SelPer

            SelOrd = "NOMPAC"
            ' For index 1 this builds "select * from Pacientes where MEDICO = 0 order by NOMPAC
            ' asc".
            SelTab = "select * " & _
                     "from Pacientes " & _
                     "where " & SelFil & " " & _
                     "order by " & SelOrd & " asc"
            Call ExportaPacientes(SelTab)
        End If
        '
        ' Prontuário
        '
        If chk_ListagensPacienteProntuario1.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Uses the same filter, table and order as the Pacientes export. Only the writer
            ' differs.
            SelFil = SelFilGeral & SelPer

            SelOrd = "NOMPAC"
            SelTab = "select * " & _
                     "from Pacientes " & _
                     "where " & SelFil & " " & _
                     "order by " & SelOrd & " asc"
            Call ExportaProntuario(SelTab)
        End If
        '
        ' Agenda Consultas
        '
        If chk_ListagensConsulta2.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' SelPer is assigned fresh here, not appended to, so each agenda's date condition
            ' replaces the previous one instead of piling up. Both sides compare as yyyyMMdd,
            ' which ignores the time of day. A period of the 3rd to the 17th of the same month
            ' keeps rows on both end days.
            SelPer = " AND FORMAT(DATCON,'yyyyMMdd') >= " & Format(txt_PeriodoInicio.Value, "yyyyMMdd")
            SelPer = SelPer & " AND FORMAT(DATCON,'yyyyMMdd') <= " & Format(txt_PeriodoFim.Value, "yyyyMMdd")
            SelFil = SelFilGeral & SelPer

            ' Ordering by date first is required: ExportaAgendaConsultas writes a date header each
            ' time DATCON changes, so unsorted rows would repeat headers.
            SelOrd = "DATCON, HORCON"
            SelTab = "select * " & _
                     "from AgendaConsultas " & _
                     "where " & SelFil & " " & _
                     "order by " & SelOrd & " asc"
            Call ExportaAgendaConsultas(SelTab)
        End If
        '
        ' Agenda Recados
        '
        If chk_ListagensRecados3.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Same pattern as the consultation filter, applied to the DATREC column.
            SelPer = " AND FORMAT(DATREC,'yyyyMMdd') >= " & Format(txt_PeriodoInicio.Value, "yyyyMMdd")
            SelPer = SelPer & " AND FORMAT(DATREC,'yyyyMMdd') <= " & Format(txt_PeriodoFim.Value, "yyyyMMdd")
            SelFil = SelFilGeral & SelPer

            SelOrd = "DATREC, HORREC"
            SelTab = "select * " & _
                     "from AgendaRecados " & _
                     "where " & SelFil & " " & _
                     "order by " & SelOrd & " asc"
            Call ExportaAgendaRecados(SelTab)
        End If
        '
        ' Agenda Compromissos
        '
        If chk_ListagensCompromissos4.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Same pattern again, applied to the DATCOM column. The ordering by DATCOM feeds the
            ' date grouping in ExportaAgendaCompromissos.
            SelPer = " AND FORMAT(DATCOM,'yyyyMMdd') >= " & Format(txt_PeriodoInicio.Value, "yyyyMMdd")
            SelPer = SelPer & " AND FORMAT(DATCOM,'yyyyMMdd') <= " & Format(txt_PeriodoFim.Value, "yyyyMMdd")
            SelFil = SelFilGeral & SelPer

            SelOrd = "DATCOM, HORCOM"
            SelTab = "select * " & _
                     "from AgendaCompromissos " & _
                     "where " & SelFil & " " & _
                     "order by " & SelOrd & " asc"
            Call ExportaAgendaCompromissos(SelTab)
        End If
        '
        operacao = ""
        Me.Close()
    End Sub
    '
    '
    Private Sub EditarCancelarCadastro()
        ' With operacao empty the form closes at once. Otherwise a Yes/No box appears with No as
        ' the default button. Only Yes clears operacao and closes; No leaves the form open
        ' unchanged.
        If operacao <> "" Then ' acesso direto, nao precisa cancelar
            If MsgBox("Abandona exportação ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                operacao = ""
                Me.Close()
                Exit Sub
            End If
            Exit Sub
        End If
        Me.Close()
    End Sub
    '
    ' Exporta Paciente
    '
    Private Function ExportaPacientes(ByRef SelTab As String) As Boolean
        ' Writes one block per patient to Pacientes.txt. Each block is a blank line, a "name
        ' (number)" line, then one line per non-null contact and personal field in a fixed order.
        ' After those come the civil status/sex/color line, the plan abbreviation, the
        ' registration fields and the observations. The function returns True when it finishes
        ' normally, including when no rows match, and False when the error handler gives up.
        Dim NomDir As String
        Dim NumArq As Short
        Dim NomArq As String
        Dim Tab1 As DAO.Recordset
        Dim TabCon As DAO.Recordset
        Dim mensagem As String
        '
        On Error GoTo ExportaPacientes_Error
        '
        Cursor.Current = Cursors.WaitCursor
        mensagem = " Exportando Pacientes"
        Call mdg_MostraMensagem(mensagem)
        ' Adds a separator only when the application path does not already end in a backslash.
        ' "C:\App" becomes "C:\App\EXPORTA\" and a drive root "C:\" becomes "C:\EXPORTA\". The
        ' EXPORTA folder is not created here.
        NomDir = IIf(Mid(My.Application.Info.DirectoryPath, Len(My.Application.Info.DirectoryPath), 1) = "\", "EXPORTA\", "\EXPORTA\")
        NomArq = My.Application.Info.DirectoryPath & NomDir & "Pacientes.txt"
        ' FreeFile returns the next unused VB file number. It is taken before any file is opened
        ' so the error handler can close it by number.
        NumArq = FreeFile()
        '
        Tab1 = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)
        '
        TabCon = dbg_Sistema.OpenRecordset("Convenios", , DAO.RecordsetOptionEnum.dbReadOnly)
        ' Opening Convenios by table name gives a table-type recordset. Seek works only on that
        ' type and only after Index is set, so this line must stay ahead of the loop.
        TabCon.Index = "NUMCON"
        '
        If Tab1.RecordCount <> 0 Then
            Tab1.MoveFirst()
            '
            FileOpen(NumArq, NomArq, OpenMode.Output)
            Do Until Tab1.EOF
                'Escrevendo em um arquivo...
                WriteLine(NumArq)
                WriteLine(NumArq, Trim(Tab1.Fields("NOMPAC").Value) & " (" & Tab1.Fields("NUMPAC").Value & ")")
                ' Null columns are skipped entirely instead of written as empty lines. Because of
                ' this, the number of lines per block varies from patient to patient.
                If IsDBNull(Tab1.Fields("ENDPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("ENDPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("BAIPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("BAIPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("CIDPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("CIDPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("ESTPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("ESTPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("CEPPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("CEPPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("TE1PAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("TE1PAC").Value))
                End If
                If IsDBNull(Tab1.Fields("TE2PAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("TE2PAC").Value))
                End If
                If IsDBNull(Tab1.Fields("FAXPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("FAXPAC").Value))
                End If
                ' Written for every patient. The codes in ECIPAC, SEXPAC and CORPAC are used as
                ' indexes into the vag_ESTCIV, vag_SEXOOO and vag_CORRRR text arrays, joined with
                ' " / ".
                WriteLine(NumArq, vag_ESTCIV(Tab1.Fields("ECIPAC").Value) & " / " & _
                                  vag_SEXOOO(Tab1.Fields("SEXPAC").Value) & " / " & _
                                  vag_CORRRR(Tab1.Fields("CORPAC").Value))
                If IsDBNull(Tab1.Fields("DTNPAC").Value) = False Then
                    WriteLine(NumArq, Tab1.Fields("DTNPAC").Value)
                End If
                If IsDBNull(Tab1.Fields("PAIPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("PAIPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("NACPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("NACPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("PROPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("PROPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("EMAPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("EMAPAC").Value))
                End If
                ' Finds the patient's plan by NUMCON in the Convenios index. When there is no
                ' match the block gets the literal "Inexistente" in place of the plan
                ' abbreviation.
                TabCon.Seek("=", Tab1.Fields("NUMCON"))
                If TabCon.NoMatch = True Then
                    WriteLine(NumArq, "Inexistente")
                Else
                    WriteLine(NumArq, Trim(TabCon.Fields("SIGCON").Value))
                End If
                If IsDBNull(Tab1.Fields("RGCPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("RGCPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("DVCPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("DVCPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("OBSPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("OBSPAC").Value))
                End If
                ' Moving forward until EOF visits each selected patient exactly once, in NOMPAC
                ' order.
                Tab1.MoveNext()
            Loop
            FileClose(NumArq)
        Else
            MsgBox("Não há nenhum Paciente cadastro nas condições impostas !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        '
        mensagem = ""
        Call mdg_MostraMensagem(mensagem)
        Cursor.Current = Cursors.Default
        '
        Tab1.Close()
        TabCon.Close()
        ExportaPacientes = True
        Exit Function
        '
        ' ------------------------------------------------------------------------------------
        '
ExportaPacientes_Error:
        '
        If mdg_TrataErro(Err.Number, Err.Description, "Pacientes") Then
            Resume
        End If
        If NumArq <> 0 Then FileClose(NumArq)
        If Not Tab1 Is Nothing Then Tab1.Close()
        If Not TabCon Is Nothing Then TabCon.Close()
        ExportaPacientes = False
        Call mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
    End Function
    ''' <summary>
    ''' Writes the same patient block as ExportaPacientes to Prontuario.txt. After each block it
    ''' appends the patient's history text under "Prontuário:" and conduct text under "Condutas:".
    ''' Both texts come from mdg_ListaHistoricos and mdg_ListaCondutas, called with the patient
    ''' number.
    ''' </summary>
    Private Function ExportaProntuario(ByRef SelTab As String) As Boolean
        Dim NomDir As String
        Dim NumArq As Short
        Dim NomArq As String
        Dim Tab1 As DAO.Recordset
        Dim TabCon As DAO.Recordset
        Dim mensagem As String
        Dim numpac As Integer
        Dim TxtPrt As String
        Dim TxtCdt As String
        '
        On Error GoTo ExportaProntuario_Error
        '
        Cursor.Current = Cursors.WaitCursor
        mensagem = " Exportando Prontuarios"
        Call mdg_MostraMensagem(mensagem)
        ' Same directory rule as the Pacientes export; only the file name differs.
        NomDir = IIf(Mid(My.Application.Info.DirectoryPath, Len(My.Application.Info.DirectoryPath), 1) = "\", "EXPORTA\", "\EXPORTA\")
        NomArq = My.Application.Info.DirectoryPath & NomDir & "Prontuario.txt"
        NumArq = FreeFile()
        '
        Tab1 = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)
        '
        TabCon = dbg_Sistema.OpenRecordset("Convenios", , DAO.RecordsetOptionEnum.dbReadOnly)
        TabCon.Index = "NUMCON"
        '
        If Tab1.RecordCount <> 0 Then
            Tab1.MoveFirst()
            '
            FileOpen(NumArq, NomArq, OpenMode.Output)
            Do Until Tab1.EOF
                'Escrevendo em um arquivo...
                WriteLine(NumArq)
                WriteLine(NumArq, Trim(Tab1.Fields("NOMPAC").Value) & " (" & Tab1.Fields("NUMPAC").Value & ")")
                If IsDBNull(Tab1.Fields("ENDPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("ENDPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("BAIPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("BAIPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("CIDPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("CIDPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("ESTPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("ESTPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("CEPPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("CEPPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("TE1PAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("TE1PAC").Value))
                End If
                If IsDBNull(Tab1.Fields("TE2PAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("TE2PAC").Value))
                End If
                If IsDBNull(Tab1.Fields("FAXPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("FAXPAC").Value))
                End If
                WriteLine(NumArq, vag_ESTCIV(Tab1.Fields("ECIPAC").Value) & " / " & _
                                  vag_SEXOOO(Tab1.Fields("SEXPAC").Value) & " / " & _
                                  vag_CORRRR(Tab1.Fields("CORPAC").Value))
                If IsDBNull(Tab1.Fields("DTNPAC").Value) = False Then
                    WriteLine(NumArq, Tab1.Fields("DTNPAC").Value)
                End If
                If IsDBNull(Tab1.Fields("PAIPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("PAIPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("NACPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("NACPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("PROPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("PROPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("EMAPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("EMAPAC").Value))
                End If

                TabCon.Seek("=", Tab1.Fields("NUMCON"))
                If TabCon.NoMatch = True Then
                    WriteLine(NumArq, "Inexistente")
                Else
                    WriteLine(NumArq, Trim(TabCon.Fields("SIGCON").Value))
                End If
                If IsDBNull(Tab1.Fields("RGCPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("RGCPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("DVCPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("DVCPAC").Value))
                End If
                If IsDBNull(Tab1.Fields("OBSPAC").Value) = False Then
                    WriteLine(NumArq, Trim(Tab1.Fields("OBSPAC").Value))
                End If
                '
                numpac = Tab1.Fields("NUMPAC").Value
                TxtPrt = mdg_ListaHistoricos(numpac, Nothing, Nothing, True)
                If Not IsDBNull(TxtPrt) Then
                    WriteLine(NumArq, "Prontuário:")
                    WriteLine(NumArq, TxtPrt)
                End If
                numpac = Tab1.Fields("NUMPAC").Value
                TxtCdt = mdg_ListaCondutas(numpac, Nothing, Nothing, True)
                If Not IsDBNull(TxtCdt) Then
                    WriteLine(NumArq, "Condutas:")
                    WriteLine(NumArq, TxtCdt)
                End If
                Tab1.MoveNext()
            Loop
            FileClose(NumArq)
        Else
            MsgBox("Não há nenhum Paciente cadastro nas condições impostas !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        '
        mensagem = ""
        Call mdg_MostraMensagem(mensagem)
        Cursor.Current = Cursors.Default
        '
        Tab1.Close()
        TabCon.Close()
        ExportaProntuario = True
        Exit Function
        '
        ' ------------------------------------------------------------------------------------
        '
ExportaProntuario_Error:
        '
        If mdg_TrataErro(Err.Number, Err.Description, "Pacientes") Then
            Resume
        End If
        If NumArq <> 0 Then FileClose(NumArq)
        If Not Tab1 Is Nothing Then Tab1.Close()
        If Not TabCon Is Nothing Then TabCon.Close()
        ExportaProntuario = False
        Call mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
    End Function
    '
    ' Exporta Agenda de Consultas
    '
    Private Function ExportaAgendaConsultas(ByRef SelTab As String) As Boolean
        ' Writes AgendaConsultas.txt grouped by day. A blank line and a short date header open
        ' each new DATCON, and each appointment follows as one line. A line holds the time, type
        ' text, patient name and number, phone, plan abbreviation and status text.
        Dim NomDir As String
        Dim NumArq As Short
        Dim NomArq As String
        Dim Tab1 As DAO.Recordset
        Dim TabCon As DAO.Recordset
        Dim mensagem As String
        '
        Dim DatCon As Date
        Dim TxtLin As String
        '
        On Error GoTo ExportaAgendaConsultas_Error
        '
        Cursor.Current = Cursors.WaitCursor
        mensagem = " Exportando Agenda Consultas"
        Call mdg_MostraMensagem(mensagem)
        NomDir = IIf(Mid(My.Application.Info.DirectoryPath, Len(My.Application.Info.DirectoryPath), 1) = "\", "EXPORTA\", "\EXPORTA\")
        NomArq = My.Application.Info.DirectoryPath & NomDir & "AgendaConsultas.txt"
        NumArq = FreeFile()
        '
        Tab1 = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)
        '
        TabCon = dbg_Sistema.OpenRecordset("Convenios", , DAO.RecordsetOptionEnum.dbReadOnly)
        ' Set before the loop for the same reason as in ExportaPacientes: Seek on CONNUM needs an
        ' active index on this table-type recordset.
        TabCon.Index = "NUMCON"
        '
        If Tab1.RecordCount <> 0 Then
            Tab1.MoveFirst()
            '
            DatCon = "01/01/1900"
            FileOpen(NumArq, NomArq, OpenMode.Output)
            Do Until Tab1.EOF
                ' With rows on the 5th, 5th and 6th this writes the header for the 5th, two
                ' appointment lines, then the header for the 6th. Headers stay unique only because
                ' the query sorts by DATCON.
                If DatCon <> Tab1.Fields("DATCON").Value Then
                    WriteLine(NumArq)
                    WriteLine(NumArq, FormatDateTime(Tab1.Fields("DATCON").Value, DateFormat.ShortDate))
                    DatCon = Tab1.Fields("DATCON").Value
                End If
                ' Rows of type 8 are written only as their time followed by "Bloqueado", with no
                ' patient, plan or status.
                If Tab1.Fields("TIPCON").Value <> 8 Then
                    TxtLin = mdg_ConverteMinutosHorario(Tab1.Fields("HORCON").Value) & " " & _
                             vag_TPCONR(Tab1.Fields("TIPCON").Value) & " " & _
                             Trim(Tab1.Fields("NOMPAC").Value) & " (" & Tab1.Fields("NUMPAC").Value & ")" & _
                             " " & Trim(Tab1.Fields("TELPAC").Value)
                    ' The plan comes from CONNUM here, not NUMCON as in the patient exports.
                    ' CONNUM = -1 with no matching plan is written as "<Nenhum ou outro>"; any
                    ' other missing plan is written as "Inexistente".
                    TabCon.Seek("=", Tab1.Fields("CONNUM"))
                    If TabCon.NoMatch = False Then
                        TxtLin = TxtLin & " " & Trim(TabCon.Fields("SIGCON").Value)
                    Else
                        If Tab1.Fields("CONNUM").Value = -1 Then
                            TxtLin = TxtLin & " <Nenhum ou outro>"
                        Else
                            TxtLin = TxtLin & " Inexistente"
                        End If
                    End If
                    ' STATUS is an index into the vag_STACON text array, so a status code outside
                    ' that array's bounds raises an error and goes to the handler.
                    TxtLin = TxtLin & " " & vag_STACON(Tab1.Fields("STATUS").Value)
                    WriteLine(NumArq, TxtLin)
                Else
                    TxtLin = mdg_ConverteMinutosHorario(Tab1.Fields("HORCON").Value) & " Bloqueado"
                    WriteLine(NumArq, TxtLin)
                End If
                Tab1.MoveNext()
            Loop
            FileClose(NumArq)
        Else
            MsgBox("Não há nenhuma consulta agendada para o período selecionado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        '
        mensagem = ""
        Call mdg_MostraMensagem(mensagem)
        Cursor.Current = Cursors.Default
        '
        Tab1.Close()
        TabCon.Close()
        ExportaAgendaConsultas = True
        Exit Function
        '
        ' ------------------------------------------------------------------------------------
        '
ExportaAgendaConsultas_Error:
        '
        If mdg_TrataErro(Err.Number, Err.Description, "Agendas") Then
            Resume
        End If
        If NumArq <> 0 Then FileClose(NumArq)
        If Not Tab1 Is Nothing Then Tab1.Close()
        If Not TabCon Is Nothing Then TabCon.Close()
        ExportaAgendaConsultas = False
        Call mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
    End Function
    '
    ' Exporta Agenda de Recados
    '
    Private Function ExportaAgendaRecados(ByRef SelTab As String) As Boolean
        ' Writes AgendaRecados.txt grouped by day in the same way as the consultation export. It
        ' uses DATREC for grouping and needs no lookup table, so there is only one recordset to
        ' close.
        Dim NomDir As String
        Dim NumArq As Short
        Dim NomArq As String
        Dim Tab1 As DAO.Recordset
        Dim mensagem As String
        '
        Dim DatRec As Date
        Dim TxtLin As String
        '
        On Error GoTo ExportaAgendaRecados_Error
        '
        Cursor.Current = Cursors.WaitCursor
        mensagem = " Exportando Agenda Recados"
        Call mdg_MostraMensagem(mensagem)
        NomDir = IIf(Mid(My.Application.Info.DirectoryPath, Len(My.Application.Info.DirectoryPath), 1) = "\", "EXPORTA\", "\EXPORTA\")
        NomArq = My.Application.Info.DirectoryPath & NomDir & "AgendaRecados.txt"
        NumArq = FreeFile()
        '
        Tab1 = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)
        '
        If Tab1.RecordCount <> 0 Then
            Tab1.MoveFirst()
            '
            DatRec = "01/01/1900"
            FileOpen(NumArq, NomArq, OpenMode.Output)
            Do Until Tab1.EOF
                If DatRec <> Tab1.Fields("DATREC").Value Then
                    WriteLine(NumArq)
                    WriteLine(NumArq, FormatDateTime(Tab1.Fields("DATREC").Value, DateFormat.ShortDate))
                    DatRec = Tab1.Fields("DATrec").Value
                End If
                ' Each message line holds DEEREC, the trimmed TXTREC, the vag_STAREC status text,
                ' DATORI and the HORREC value converted by mdg_ConverteMinutosHorario, in that
                ' order and separated by spaces.
                TxtLin = Tab1.Fields("DEEREC").Value & " " & _
                         Trim(Tab1.Fields("TXTREC").Value) & " " & _
                         vag_STAREC(Tab1.Fields("STATUS").Value) & " " & Tab1.Fields("DATORI").Value & " " & _
                         mdg_ConverteMinutosHorario(Tab1.Fields("HORREC").Value)
                WriteLine(NumArq, TxtLin)
                Tab1.MoveNext()
            Loop
            FileClose(NumArq)
        Else
            MsgBox("Não há nenhum recado agendado para o período selecionado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        '
        mensagem = ""
        Call mdg_MostraMensagem(mensagem)
        Cursor.Current = Cursors.Default
        '
        Tab1.Close()
        ExportaAgendaRecados = True
        Exit Function
        '
        ' ------------------------------------------------------------------------------------
        '
ExportaAgendaRecados_Error:
        '
        If mdg_TrataErro(Err.Number, Err.Description, "Agendas") Then
            Resume
        End If
        If NumArq <> 0 Then FileClose(NumArq)
        If Not Tab1 Is Nothing Then Tab1.Close()
        ExportaAgendaRecados = False
        Call mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
    End Function
    '
    ' Exporta Agenda de Compromissos
    '
    Private Function ExportaAgendaCompromissos(ByRef SelTab As String) As Boolean
        ' Writes AgendaCompromissos.txt grouped by DATCOM. Each commitment becomes two lines: a
        ' summary line, then a "Detalhe:" line holding DETCOM. The patient name and phone come
        ' from a second recordset on Pacientes rather than from the commitment row.
        Dim NomDir As String
        Dim NumArq As Short
        Dim NomArq As String
        Dim Tab1 As DAO.Recordset
        Dim TabPac As DAO.Recordset
        Dim mensagem As String
        '
        Dim DatCon As Date
        Dim TxtLin As String
        '
        On Error GoTo ExportaAgendaCompromissos_Error
        '
        Cursor.Current = Cursors.WaitCursor
        mensagem = " Exportando Agenda Compromissos"
        Call mdg_MostraMensagem(mensagem)
        NomDir = IIf(Mid(My.Application.Info.DirectoryPath, Len(My.Application.Info.DirectoryPath), 1) = "\", "EXPORTA\", "\EXPORTA\")
        NomArq = My.Application.Info.DirectoryPath & NomDir & "AgendaCompromissos.txt"
        NumArq = FreeFile()
        '
        Tab1 = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)
        '
        TabPac = dbg_Sistema.OpenRecordset("Pacientes", , DAO.RecordsetOptionEnum.dbReadOnly)
        ' Pacientes is opened by table name so it is table-type and can be searched by Seek on the
        ' NUMPAC index.
        TabPac.Index = "NUMPAC"
        '
        If Tab1.RecordCount <> 0 Then
            Tab1.MoveFirst()
            '
            DatCon = "01/01/1900"
            FileOpen(NumArq, NomArq, OpenMode.Output)
            Do Until Tab1.EOF
                If DatCon <> Tab1.Fields("DATCOM").Value Then
                    WriteLine(NumArq)
                    WriteLine(NumArq, FormatDateTime(Tab1.Fields("DATCOM").Value, DateFormat.ShortDate))
                    DatCon = Tab1.Fields("DATCOM").Value
                End If
                TxtLin = mdg_ConverteMinutosHorario(Tab1.Fields("HORCOM").Value) & " " & _
                         vag_TPCOMP(Tab1.Fields("TIPCOM").Value) & " "
                ' When the patient number is found, the summary line gets "name (number)" and, if
                ' present, the first phone. When it is not found, the literal "Inexistente" takes
                ' their place.
                TabPac.Seek("=", Tab1.Fields("NUMPAC"))
                If TabPac.NoMatch = False Then
                    TxtLin = TxtLin & Trim(TabPac.Fields("NOMPAC").Value) & " (" & TabPac.Fields("NUMPAC").Value & ")"
                    If IsDBNull(TabPac.Fields("TE1PAC").Value) = False Then
                        TxtLin = TxtLin & " " & Trim(TabPac.Fields("TE1PAC").Value)
                    End If
                Else
                    TxtLin = TxtLin & "Inexistente"
                End If
                TxtLin = TxtLin & vag_STACOM(Tab1.Fields("STATUS").Value)
                WriteLine(NumArq, TxtLin)
                ' Written for every commitment, directly after its summary line, so the pairs stay
                ' together in DATCOM, HORCOM order.
                WriteLine(NumArq, "Detalhe: " & Tab1.Fields("DETCOM").Value)
                Tab1.MoveNext()
            Loop
            FileClose(NumArq)
        Else
            MsgBox("Não há nenhum compromisso agendado para o período selecionado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        '
        mensagem = ""
        Call mdg_MostraMensagem(mensagem)
        Cursor.Current = Cursors.Default
        '
        Tab1.Close()
        TabPac.Close()
        ExportaAgendaCompromissos = True
        Exit Function
        '
        ' ------------------------------------------------------------------------------------
        '
ExportaAgendaCompromissos_Error:
        '
        If mdg_TrataErro(Err.Number, Err.Description, "Agendas") Then
            Resume
        End If
        If NumArq <> 0 Then FileClose(NumArq)
        If Not Tab1 Is Nothing Then Tab1.Close()
        If Not TabPac Is Nothing Then TabPac.Close()
        ExportaAgendaCompromissos = False
        Call mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
    End Function
    '
    '
    Private Sub ConfiguraToolTipText()
        ' Hover texts for the form controls. Changing them affects only what the user sees, not
        ' any export.
        Call ToolTip1.SetToolTip(lbl_tabela, "Defina quais cadastros deseja imprimir etiquetas")
        Call ToolTip1.SetToolTip(chk_ListagensPaciente0, "Escolha esta opção para exportar cadastro dos Pacientes")
        Call ToolTip1.SetToolTip(chk_ListagensPacienteProntuario1, "Escolha esta opção para exportar cadastro de Prontuário (Historias e Condutas)")
        Call ToolTip1.SetToolTip(chk_ListagensConsulta2, "Escolha esta opção para exportar agenda de consultas")
        Call ToolTip1.SetToolTip(chk_ListagensRecados3, "Escolha esta opção para exportar agenda de recados")
        Call ToolTip1.SetToolTip(chk_ListagensCompromissos4, "Escolha esta opção para exportar agenda de compromissos")
        Call ToolTip1.SetToolTip(txt_PeriodoInicio, "Escolha a data de início do período para exportação da(s) agenda(s)")
        Call ToolTip1.SetToolTip(txt_PeriodoFim, "Escolha a data de término do período para exportação da(s) agenda(s)")
        Call ToolTip1.SetToolTip(lbl_filtro, "Defina quais filtros deseja aplicar no respectivo cadastro ao lado")
        Call ToolTip1.SetToolTip(lbl_filtrogeral, "Defina de qual medico dos cadastros ao lado que se deseja exportar")
        Call ToolTip1.SetToolTip(cbo_Medicos, "Escolha o Médico ou Profissional do(s) cadastro(s) ao lado que se deseja exportar")
        Call ToolTip1.SetToolTip(cmd_Exportar, "Exporta o(s) Cadastro(s) Selecionado(s) para arquivo TXT")
        Call ToolTip1.SetToolTip(cmd_Cancelar, "Cancela exportação")
    End Sub
End Class
