Imports DAO
Friend Class frm_ImpLaudo
    Inherits System.Windows.Forms.Form

    Private tbm_Condutas As Recordset

    Private tbc_Indicacoes As Recordset                                    'Objeto Tabela Acessada

    Private tbc_Pacientes As Recordset                                     'Objeto Tabela Acessada

    Private tbc_Laudos As Recordset                                        'Objeto Tabela Aberta

    Private SelectGerInd As String
    Private SelectGerPac As String
    Private SelectGerLau As String
    Private SelectManInd As String
    Private SelectManPac As String
    Private SelectManLau As String

    Private FiltroMed As String
    Private FiltroEsp As String
    Private FiltroManInd As String
    Private FiltroManPac As String
    Private FiltroManLau As String

    Private NumPac As Integer
    Private QtdVia As Short

    ''' <summary>
    ''' While this is non-empty, closing the form asks whether to print. Every path that prints,
    ''' sends or abandons the report clears it first.
    ''' </summary>
    Public operacao As String
    Private Sub frm_ImpLaudo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call mdg_CentralizaFormulario(Me, 0)

        ' The name is cleared before the doctor list is filled and selected. This is so the
        ' SelectedIndexChanged handler sees an empty name and skips the patient lookup, instead of
        ' searching for the designer text "NOMPAC".
        txt_NOMPAC.Text = ""

        Call TabelaMedicos()                                               'Cria tabela de médicos

        Call VariaveisLimpa()

        ' The filters depend on the doctor that VariaveisLimpa just selected, so they are built
        ' after it.
        Call AtivarFiltros()

        If AbrirTabelas() = True Then

            Call ConfiguraToolTipText

            operacao = "impressão"

            Dim vaHabilita As String

            ' The flag is passed as the text "True". Each Enabled assignment converts it back to
            ' Boolean, and any other text would raise a conversion error.
            vaHabilita = CStr(True)

            Call HabilitaObjetosdeDados(vaHabilita)

            ' Records whether AbrirTabelas succeeded.
            vag_SITFRM = True

        Else

            vag_SITFRM = False

        End If
    End Sub

    Private Sub frm_ImpLaudo_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Call frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Impressão de Laudo e Relatório Médico")

        Dim vaAcao As String

        vaAcao = "geral"

        Call mdg_ObjetosEdicaoHabilita(vaAcao, vag_ACILAU, operacao)
    End Sub

    Private Sub frm_ImpLaudo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' F10 reaches this handler while another control has focus because KeyPreview is True.
        If KeyCode = System.Windows.Forms.Keys.F10 Then Call LocalizarLaudo()
    End Sub

    Private Sub frm_ImpLaudo_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        ' Undoes what Activated set through mdg_ObjetosEdicaoHabilita whenever the form loses
        ' focus.
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub

    Private Sub frm_ImpLaudo_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Resposta As Short

        If operacao <> "" Then

            ' The style flags add up to 35 (2 + 32 + 1), and the 2 + 1 part equals 3, which is the
            ' Yes/No/Cancel button set. So the three branches below test Cancel, Yes and No, and
            ' never Abort, Retry, Ignore or OK.
            Resposta = MsgBox("Imprime Laudo/Rel.Médico ?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "ATENÇÃO")

            'Cancelar
            If Resposta = MsgBoxResult.Cancel Then

                vag_JanelasFechadas = False

                e.Cancel = True

                'Sim
            ElseIf Resposta = MsgBoxResult.Yes Then

                ' Yes prints through the same path as the Imprimir button. If validation or
                ' printing fails, the close is cancelled so the user can correct the report.
                If EditarImprimirCadastro() = True Then
                    
                Else

                    vag_JanelasFechadas = False

                    e.Cancel = True

                End If

                'Não
            ElseIf Resposta = MsgBoxResult.No Then

                Call mdg_ObjetosEdicaoDesabilita()

            End If

        Else

            Call mdg_ObjetosEdicaoDesabilita()

        End If
    End Sub

    Private Sub cbo_Medico_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_MEDICO.SelectedIndexChanged

        Call AtivarFiltros()

        ' A non-zero length counts as True. An entered name is rechecked against the new doctor
        ' filter.
        If Len(Trim(txt_NOMPAC.Text)) Then
            Call VerificaPaciente(txt_NOMPAC.Text)
            txt_NOMPAC.Focus()
        End If
    End Sub

    Private Sub cmd_Indicacao_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Indicacao.Click
        Call LocalizarIndicacao()
    End Sub

    Private Sub txt_NOMPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMPAC.KeyPress
        ' Only typed keys pass through here, so pasted text keeps its case. A null character is
        ' swallowed.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cmd_Paciente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Paciente.Click
        Call LocalizarPaciente()
    End Sub

    Private Sub cmd_Laudos_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Laudos.Click
        Call LocalizarLaudo()
    End Sub

    Public Sub cmd_VerificarOrtografia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_VerificarOrtografia.Click
        ' The whole text is replaced by what the spell checker returns.
        txt_TEXTOO.Text = mdg_VerificadorOrtografico(txt_TEXTOO.Text)
    End Sub

    Private Sub cmd_Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Imprimir.Click
        Call EditarImprimirCadastro()
    End Sub

    Private Sub cmd_EnvioEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_EnvioEmail.Click
        Call EditarEmailCadastro()
    End Sub

    Private Sub cmd_EnvioWhatsAppSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_EnvioWhatsAppSMS.Click
        Call EditarWhatsAppCadastro()
    End Sub


    Private Sub cmd_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Cancelar.Click
        Call EditarCancelarCadastro()
    End Sub

    Public Sub TabelaMedicos()

        Dim ContMed As Short

        Call cbo_MEDICO.Items.Clear()

        'Se médico logado
        If vag_MEDUSU Then
            Call cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            ' The doctor arrays are read from index 1 to vag_QTDMED. Entries with vag_CANMED set
            ' are left out of the list.
            For ContMed = 0 To vag_QTDMED - 1
                If vag_CANMED(ContMed + 1) = False Then
                    Call cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(ContMed + 1), vag_SIGMED(ContMed + 1)))
                End If
            Next ContMed
        End If
    End Sub

    Public Function AbrirTabelas() As Boolean
        On Error GoTo TrataErro

        'Consultas Otimizadas

        SelectGerInd = "select top 1 * from Indicacoes"
        ' The base queries take only the first row. Where clauses are added to them later, so a
        ' query only tests for existence or fetches the single match.
        SelectGerPac = "select top 1 * from Pacientes"
        SelectGerLau = "select top 1 * from Laudos"

        ' Condutas is opened append-only and held for the life of the form. It is used only for
        ' AddNew and Update.
        tbm_Condutas = dbg_Sistema.OpenRecordset("Condutas",,RecordsetOptionEnum.dbAppendOnly)

        AbrirTabelas = True

        Exit Function

TrataErro:
        ' When mdg_TrataErro returns True, Resume retries the failing statement. Otherwise the
        ' function reports failure.
        If mdg_TrataErro(Err.Number, Err.Description, "Laudos") Then Resume

        AbrirTabelas = False
    End Function

    Public Sub VariaveisLimpa()

        ' A non-zero vag_NUMPAC preloads that patient and the patient's doctor.
        If vag_NUMPAC Then
            NumPac = vag_NUMPAC
            cbo_MEDICO.SelectedIndex = ProcuraMedico(vag_MEDNUM)
            txt_NOMPAC.Text = vag_NOMPAC
        Else
            NumPac = 0
            cbo_MEDICO.SelectedIndex = 0
            txt_NOMPAC.Text = ""
        End If
        txt_DATCON.Value = Today()                                             'Atribui a data de hoje
        txt_NOMMED.Text = ""
        txt_TITLAU.Text = ""
        txt_TEXTOO.Text = ""

        'Definindo Quantidade de Vias 
        Cbo_Vias.Items.Clear()
        Call Cbo_Vias.Items.Add((New MeuItemData(1, "1 via")))
        Call Cbo_Vias.Items.Add((New MeuItemData(2, "2 vias")))
        Call Cbo_Vias.Items.Add((New MeuItemData(3, "3 vias")))

        ' The number of copies is the item data, 1 to 3. The first entry, 1 copy, is the default.
        Cbo_Vias.SelectedIndex = 0

    End Sub
    '- Formato que será salvo os dados Condutas 
    Public Function VariaveisSalvar(ByVal MeioEnvio As String) As Boolean
        On Error GoTo TrataRetorno
        tbm_Condutas.Fields("NUMPAC").Value = NumPac                                'Salva no banco de dados
        tbm_Condutas.Fields("MEDICO").Value = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)    'Salva no banco de dados

        If IsDate(txt_DATCON.Value) Then
            tbm_Condutas.Fields("DATCON").Value = txt_DATCON.Value
        Else
            tbm_Condutas.Fields("DATCON").Value = System.DBNull.Value
        End If                                                                      'Salva no banco de dados

        tbm_Condutas.Fields("TIPCON").Value = "Laudo/Rel.Médico"                                     'Salva no banco de dados

        ' A print has no OBS line. For a sent report, "OBS: Enviado por e-mail" or "... WhatsApp"
        ' is added as the last line.
        If Trim(MeioEnvio) = "" Then
            tbm_Condutas.Fields("TEXCON").Value = "Título: " & txt_TITLAU.Text & vbNewLine & _
        "A/C: " & txt_NOMMED.Text & vbNewLine & _
        txt_TEXTOO.Text                                 'Salva no banco de dados
        Else
            tbm_Condutas.Fields("TEXCON").Value = "Título: " & txt_TITLAU.Text & vbNewLine & _
            "A/C: " & txt_NOMMED.Text & vbNewLine & _
            txt_TEXTOO.Text & vbNewLine & _
            "OBS: Enviado por " & MeioEnvio               'Salva no banco de dados
        End If

        tbm_Condutas.Fields("TIPMOD").Value = 0                                     'Salva no banco de dados
        tbm_Condutas.Fields("USUCRI").Value = vag_NOMUSU                                'Salva no banco de dados
        tbm_Condutas.Fields("DATCRI").Value = Now()                                    'Salva no banco de dados
        tbm_Condutas.Fields("CRIPTO").Value = 0

        VariaveisSalvar = True
        Exit Function

TrataRetorno:
        If mdg_TrataErro(Err.Number, Err.Description, "Laudos") Then Resume

        VariaveisSalvar = False

        MsgBox("Laudo/Rel.Médico não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function
    '- Verifica integridade da data de emissão
    Public Function Verificadata(ByRef DAT As String) As Boolean

        ' An empty date passes. Only non-empty text that is not a date is rejected.
        If IsDate(DAT) = False And DAT <> "" Then
            MsgBox("Data inválida, digite no formato dia/mês/ano !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Verificadata = False
            Exit Function
        End If

        Verificadata = True

    End Function
    '- Verifica integridade do nome do médico ou profissional que está solicitando o laudo/relatório médico
    Public Function VerificaNomeMedico(ByRef TEX As String) As Boolean

        ' Fewer than 4 non-space characters are rejected.
        If Len(Trim(TEX)) < 4 Then
            MsgBox("Nome do Médico ou Profissional inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaNomeMedico = False
            Exit Function
        End If

        VerificaNomeMedico = True

    End Function
    '- Verifica integridade do nome do paciente que será emitido o laudo/relatório médico
    Public Function VerificaPaciente(ByRef NOM As String) As Boolean

        If Trim(NOM) <> "" Then

            ' Single quotes in the name are doubled for the SQL literal, so A'B becomes 'A''B'.
            ' The match is exact on the trimmed name.
            FiltroManPac = " and NOMPAC = '" & Replace(Trim(NOM), "'", "''") & "'"

            SelectManPac = SelectGerPac & " where " & FiltroMed & vag_FilPacExcObtCan & FiltroManPac

            tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)

            ' The base query is "top 1", so RecordCount is 0 or 1 and only tells whether a match
            ' exists.
            If tbc_Pacientes.RecordCount > 0 Then
                VerificaPaciente = True
                NumPac = tbc_Pacientes.Fields("NUMPAC").Value
            Else

                ' The filtered query found nothing. An unfiltered lookup by name tells a name that
                ' does not exist apart from one that the doctor and vag_FilPacExcObtCan filters
                ' leave out.
                If mdg_LocalizaBDNome("Pacientes", NOM).RecordCount = 0 Then
                    MsgBox("Paciente inexistente !" & vbCr & _
                                    "Digite parcialmente o nome paciente e clique" & vbCr & _
                                    "na Lupa ao lado para localizá-lo", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Else
                    MsgBox("Paciente excluído, óbito ou cancelado !" & vbCr & _
                    "Emissão de laudo bloqueada para este paciente," & vbCr & _
                    "escolha outro paciente ou modifique o cadastro deste" & vbCr & _
                    "paciente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

                VerificaPaciente = False

                ' After a failed match, tbc_Pacientes is reopened on a doctor-filtered row instead
                ' of being left on an empty result.
                SelectManPac = SelectGerPac & " where " & FiltroMed
                tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac,,RecordsetOptionEnum.dbAppendOnly)

            End If
        Else

            ' An empty name reaches End Function without an assignment, so the function returns
            ' False.
            MsgBox("Digite nome do Paciente !", MsgBoxStyle.Exclamation, "ATENÇÃO")

        End If

    End Function
    '- Verifica integridade do título do Laudo/Relatório Médico
    Public Function VerificaTitulo(ByRef TEX As String) As Boolean

        ' Fewer than 5 non-space characters are rejected.
        If Len(Trim(TEX)) < 5 Then
            MsgBox("Título inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaTitulo = False
            Exit Function
        End If

        VerificaTitulo = True

    End Function
    '- Verifica integridade do texto do Laudo/Relatório Médico
    Public Function VerificaTexto(ByRef TEX As String) As Boolean

        ' Fewer than 5 non-space characters are rejected.
        If Len(Trim(TEX)) < 5 Then
            MsgBox("Texto inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaTexto = False
            Exit Function
        End If

        VerificaTexto = True

    End Function
    '- Função de procura do codigo na combobox
    Public Function ProcuraMedico(ByRef CON As Short) As Short
        Dim Cont As Short
        Dim Achou As Boolean

        Achou = False

        For Cont = 0 To cbo_MEDICO.Items.Count - 1
            If GetItemDataCbox(cbo_MEDICO, Cont) = CON Then
                Achou = True
                Exit For
            End If
        Next Cont

        ' If no item carries the code, index 0 is returned and the first doctor in the list gets
        ' selected. When a match is found, Exit For leaves Cont on the matching index.
        ProcuraMedico = IIf(Achou, Cont, 0)

    End Function

    Public Sub HabilitaObjetosdeDados(ByRef CON As String)

        ' CON arrives as "True" or "False" and is converted to Boolean on each assignment.
        txt_DATCON.Enabled = CON
        cbo_MEDICO.Enabled = CON
        cmd_Paciente.Enabled = CON
        txt_NOMPAC.Enabled = CON
        cmd_Laudos.Enabled = CON
        txt_NOMMED.Enabled = CON
        txt_TITLAU.Enabled = CON
        txt_TEXTOO.Enabled = CON

        ' The WhatsApp button depends only on vag_yourTipMessage, not on CON.
        If vag_yourTipMessage Then
            cmd_EnvioWhatsAppSMS.Enabled = True
        Else
            cmd_EnvioWhatsAppSMS.Enabled = False
        End If

    End Sub
    '- Função de impressão do Laudo/Relatório Médico
    Public Function EditarImprimirCadastro() As Boolean
        On Error GoTo TrataErro

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        EditarImprimirCadastro = False

        'Definindo Quantidade de Vias 
        QtdVia = GetItemDataCbox(Cbo_Vias, Cbo_Vias.SelectedIndex)


        If VerificaNomeMedico(txt_NOMMED.Text) = False Then                    'Verifica Nome do Medico
            txt_NOMMED.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If

        ' On success VerificaPaciente leaves tbc_Pacientes on the matching patient row. MontaTexto
        ' reads SEXPAC from that row, so this check must run before the text is built.
        If VerificaPaciente(txt_NOMPAC.Text) = False Then                           'Verifica Nome do Paciente
            txt_NOMPAC.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If

        If VerificaTitulo(txt_TITLAU.Text) = False Then                           'Verifica Título
            txt_TITLAU.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If

        If VerificaTexto(txt_TEXTOO.Text) = False Then                              'Verifica Texto
            txt_TEXTOO.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default


        'Imprime com a quantidade de vias
        If mdg_ImprimirRelatorio(txt_TITLAU.Text, MontaTexto, txt_DATCON.Value, GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex), QtdVia) Then

            If MsgBox("Salva laudo/rel.médico no cadastro de condutas do Paciente ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then

                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                ' AddNew opens the buffer that VariaveisSalvar fills. Update runs only if every
                ' field was assigned. On failure the new record is never written.
                tbm_Condutas.AddNew()                                                   'Adiciona novo registro ao Recordset

                If VariaveisSalvar("") Then tbm_Condutas.Update(1)

                System.Windows.Forms.Cursor.Current = Cursors.Default

            End If

            ' operacao is cleared before Me.Close. That way the FormClosing handler this Close
            ' raises takes its empty-operacao branch and does not ask about printing a second
            ' time.
            operacao = ""

            Call HabilitaObjetosdeDados(CStr(False))

            Me.Close()

            EditarImprimirCadastro = True

        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

        Exit Function

TrataErro:   '// TRATAMENTO DE ERROS //

        ' If there is no retry, the return value stays False, as set at the start.
        If mdg_TrataErro(Err.Number, Err.Description, "Laudos") Then Resume

    End Function
    '- Função de enviar laudo/relatório médico para o e-mail do paciente ou outro a ser definido
    Public Function EditarEmailCadastro() As Boolean
        On Error GoTo TrataErro

        Dim ENO As String = ""
        Dim EMA As String = ""
        Dim TEX As String = ""

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        EditarEmailCadastro = False

        If VerificaNomeMedico(txt_NOMMED.Text) = False Then                    'Verifica Nome do Medico
            txt_NOMMED.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If

        ' tbc_Pacientes is read right after this check. It must stay ahead of the NOMPAC and
        ' EMAPAC reads below.
        If VerificaPaciente(txt_NOMPAC.Text) = False Then                           'Verifica Nome do Paciente
            txt_NOMPAC.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If

        ENO = Trim(tbc_Pacientes.Fields("NOMPAC").Value)   ' Verifica o nome dos pacientes

        If IsDBNull(tbc_Pacientes.Fields("EMAPAC").Value) Then
            EMA = ""
        Else
            EMA = Trim(tbc_Pacientes.Fields("EMAPAC").Value)      ' Verifica o e-mail 
        End If

        If VerificaTitulo(txt_TITLAU.Text) = False Then                        ' Verifica titulo do email
            txt_TITLAU.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If

        If VerificaTexto(txt_TEXTOO.Text) = False Then                              'Verifica Texto
            txt_TEXTOO.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If

        TEX = MontaTextoEmailWhats()

        System.Windows.Forms.Cursor.Current = Cursors.Default

        If mdg_EnvioEmail(ENO, EMA, "LAUDO / RELATÓRIO MÉDICO", TEX, "", False, True) Then

            If MsgBox("Salva laudo/rel.médico no cadastro de condutas do Paciente ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then

                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                tbm_Condutas.AddNew()                                                   'Adiciona novo registro ao Recordset

                If VariaveisSalvar("e-mail") Then tbm_Condutas.Update(1)

                System.Windows.Forms.Cursor.Current = Cursors.Default

            End If

            operacao = ""

            Call HabilitaObjetosdeDados(CStr(False))

            Me.Close()

            EditarEmailCadastro = True

        End If

        Exit Function
TrataErro:  '// TRATAMENTO DE ERROS //

        If mdg_TrataErro(Err.Number, Err.Description, "Laudos") Then Resume

    End Function
    '- Função de enviar laudo/relatório médico para o Whatsapp 
    Public Function EditarWhatsAppCadastro() As Boolean
        On Error GoTo TrataErro

        Dim Nom As String = ""
        Dim Tel1 As String = ""
        Dim Tel2 As String = ""
        Dim Fone As String = ""
        Dim Texto As String = ""

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        EditarWhatsAppCadastro = False

        If VerificaNomeMedico(txt_NOMMED.Text) = False Then                    'Verifica Nome do Medico
            txt_NOMMED.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If

        If VerificaPaciente(txt_NOMPAC.Text) = False Then                           'Verifica Nome do Paciente
            txt_NOMPAC.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If

        Nom = Trim(tbc_Pacientes.Fields("NOMPAC").Value)   ' Verifica o nome dos pacientes

        If IsDBNull(tbc_Pacientes.Fields("TE1PAC").Value) Then
            Tel1 = ""
        Else
            Tel1 = Trim(tbc_Pacientes.Fields("TE1PAC").Value)   ' Verifica o telefone 1
        End If

        If IsDBNull(tbc_Pacientes.Fields("TE2PAC").Value) Then
            Tel2 = ""
        Else
            Tel2 = Trim(tbc_Pacientes.Fields("TE2PAC").Value)   ' Verifica o telefone 2
        End If

        If VerificaTitulo(txt_TITLAU.Text) = False Then                        ' Verifica titulo
            txt_TITLAU.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If

        If VerificaTexto(txt_TEXTOO.Text) = False Then                              'Verifica Texto
            txt_TEXTOO.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If

        Texto = MontaTextoEmailWhats()
        ' The footer points the reader to the phone numbers in the signature above, instead of a
        ' reply.
        Texto += vbNewLine & vbNewLine
        Texto += "Não responda esta mensagem, caso queira manter contato utilize os telefones acima"

        System.Windows.Forms.Cursor.Current = Cursors.Default

        Fone = mdg_SoNumero(Tel1)

        ' The number needs at least 11 digits after non-digits are stripped, with "9" as the third
        ' digit. For example "(11) 98765-4321" becomes "11987654321", which passes. If telefone 1
        ' fails, telefone 2 is tried.
        If Len(Fone) < 11 Or Mid(Fone, 3, 1) <> "9" Then

            Fone = mdg_SoNumero(Tel2)

        End If

        ' The test is repeated on whichever number survived. If both phones fail, nothing is sent
        ' and nothing is saved.
        If Len(Fone) > 10 And Mid(Fone, 3, 1) = "9" Then

            ' vag_yourDDIPhone is put in front of the digits as they stand, with no separator.
            WhatsAppSMS.SendMessageWhatsAPPorSMS(vag_yourTipMessage, vag_yourDDIPhone & Trim(Fone), Texto)

            If MsgBox("Salva laudo/rel.médico no cadastro de condutas do Paciente ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then

                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                tbm_Condutas.AddNew()                                                   'Adiciona novo registro ao Recordset

                If VariaveisSalvar("WhatsApp") Then tbm_Condutas.Update(1)

                System.Windows.Forms.Cursor.Current = Cursors.Default

            End If

            operacao = ""

            Call HabilitaObjetosdeDados(CStr(False))

            Me.Close()

            EditarWhatsAppCadastro = True

        Else
            MsgBox("Telefone inválido, regularize o telefone no cadastro do paciente, lembre que para este recurso é necessario DDD + telefone !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        Exit Function
TrataErro:  '// TRATAMENTO DE ERROS //

        If mdg_TrataErro(Err.Number, Err.Description, "Laudos") Then Resume

    End Function

    '- Função de cancelamento de edição do Laudo/Relatório Médico
    Public Sub EditarCancelarCadastro()

        ' DefaultButton2 makes No the default, so pressing Enter keeps the report open.
        If MsgBox("Abandona emissão do Laudo/Rel.Médico ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then

            ' With operacao empty, FormClosing does not ask about printing.
            operacao = ""

            Me.Close()

        Else

            txt_DATCON.Focus()

        End If

    End Sub
    '- Define os filtros de pesquisa por médico e especialidade
    Public Sub AtivarFiltros()

        Dim Med As Short
        Dim Esp As Short

        Med = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
        ' Code 0 means every doctor. Otherwise rows of the chosen doctor and rows with MEDICO = 0
        ' are both kept. For doctor 3 the filter is "(MEDICO = 0 or MEDICO = 3)".
        If Med = 0 Then
            FiltroMed = "MEDICO > -1 "
        Else
            FiltroMed = "(MEDICO = 0 or MEDICO = " + CStr(Med) + ")"
        End If

        ' The specialty comes from the chosen doctor's code. It follows the same 0-means-all rule
        ' for ESPECI.
        Esp = vag_ESPMED(Med)
        If Esp = 0 Then
            FiltroEsp = "ESPECI > -1 "
        Else
            FiltroEsp = "(ESPECI = 0 or ESPECI = " + CStr(Esp) + ")"
        End If

    End Sub

    '- Função de Chamada da Limpa Indicação
    Public Sub LocalizarIndicacao()

        ' Rows 0 to 2 hold the sort options. Columns 1 to 3 hold label, field and type, and column
        ' 0 is unused.
        ReDim vag_ORDPES(2, 3)                                                  'Redimensionando a quantidade de regras de ordenação da pesquisa
        ReDim vag_CAMPES(1)                                                     'Redimensionando a quantidade de campos da pesquisa

        vag_TABPES = "Indicacoes"                                              'Trabalhado Indicações
        vag_FILPES = FiltroMed                                                 'Static no lado geral, interfere apenas ai
        vag_TXTPES = Trim(txt_NOMMED.Text)                     'Argumento informado na tela

        ' Define Ordenações da Pesquisa
        vag_ORDPES(0, 1) = "Código da Indicação"                          'Atribui à primeira linha da coluna de Ordenações o rótulo Código da Indicação"
        vag_ORDPES(0, 2) = "NUMIND"                                       'Atribui à primeira linha da coluna de Ordenações o campo código dos Indicações
        vag_ORDPES(0, 3) = "CN"                                           'Atribui à primeira linha da coluna de ordenações o tipo numérico "N"
        vag_ORDPES(1, 1) = "Nome da Indicação"                            'Idem primeira linha
        vag_ORDPES(1, 2) = "NOMIND"                                       'Idem primeira linha
        vag_ORDPES(1, 3) = "A"                                            'Idem primeira linha
        vag_ORDPES(2, 1) = "Sobrenome da Indicação"                       'Idem primeira linha
        vag_ORDPES(2, 2) = "NOMIND"                                       'Idem primeira linha
        vag_ORDPES(2, 3) = "S"                                            'Atribui o tipo sobrenome "S"

        ' Define Campos de Pesquisa
        vag_CAMPES(0) = "NUMIND"                                    'Atribui à primeira linha de campos o código das Indicações
        vag_CAMPES(1) = "NOMIND"                                    'Idem primeira linha

        vag_MULPES = False                                                    'Define como pesquisa de único documento 
        ' -1 is the "nothing chosen" mark. It stays negative if the search screen is closed
        ' without a choice.
        vag_RETPES(0) = -1

        Call mdg_LerFormulario(frm_Localizar, 1, 9)                              'Chamada a tela de pesquisa

        'Caso alguma indicação seja selecionada
        If Not vag_RETPES(0) < 0 Then
            Call LocalizaIndicacao(vag_RETPES(0))
        End If
    End Sub

    '- Função de Procura da Limpa Indicação
    Public Sub LocalizaIndicacao(ByRef Num)
        ' The code is compared as a number, without quotes.
        FiltroManInd = " and NUMIND = " & Trim(Num)

        SelectManInd = SelectGerInd & " where " & FiltroMed & FiltroManInd

        tbc_Indicacoes = dbg_Sistema.OpenRecordset(SelectManInd)
        If tbc_Indicacoes.RecordCount > 0 Then
            ' The referral name chosen in the search goes into the A/C field.
            txt_NOMMED.Text = tbc_Indicacoes.Fields("NOMIND").Value
        Else
            MsgBox("Indicação excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub
    '- Função de Chamada da Limpa Paciente
    Public Sub LocalizarPaciente()

        ReDim vag_ORDPES(2, 3)                                                  'Redimensionando a quantidade de regras de ordenação da pesquisa
        ReDim vag_CAMPES(2)                                                     'Redimensionando a quantidade de campos da pesquisa

        vag_TABPES = "Pacientes"                                               'Trabalhado Pacientes
        vag_FILPES = FiltroMed                                                 'Static no lado geral, interfere apenas ai
        vag_TXTPES = Trim(txt_NOMPAC.Text)                     'Argumento informado na tela

        ' Define Ordenações da Pesquisa
        vag_ORDPES(0, 1) = "Código do Paciente"                           'Atribui à primeira linha da coluna de Ordenações o rótulo Código do Paciente"
        vag_ORDPES(0, 2) = "NUMPAC"                                       'Atribui à primeira linha da coluna de Ordenações o campo código dos Pacientes
        vag_ORDPES(0, 3) = "CN"                                           'Atribui à primeira linha da coluna de ordenações o tipo numérico "N"
        vag_ORDPES(1, 1) = "Nome do Paciente"                             'Idem primeira linha
        vag_ORDPES(1, 2) = "NOMPAC"                                       'Idem primeira linha
        vag_ORDPES(1, 3) = "A"                                            'Idem primeira linha
        vag_ORDPES(2, 1) = "Sobrenome do Paciente"                        'Idem primeira linha
        vag_ORDPES(2, 2) = "NOMPAC"                                       'Idem primeira linha
        vag_ORDPES(2, 3) = "S"                                            'Atribui o tipo sobrenome "S"

        ' Define Campos de Pesquisa
        vag_CAMPES(0) = "NUMPAC"                                    'Atribui à primeira linha de campos o codigo do Paciente
        vag_CAMPES(1) = "NOMPAC"                                    'Atribui à segunda linha de campos o nome do Paciente
        vag_CAMPES(2) = "DTNPAC"                                    'Atribui à terceira linha de campos a data de nascimento do Paciente

        vag_MULPES = False                                                    'Define como pesquisa de único documento 
        vag_RETPES(0) = -1

        Call mdg_LerFormulario(frm_Localizar, 1, 9)                              'Chamada a tela de pesquisa

        'Caso algum paciente seja selecionado
        If Not vag_RETPES(0) < 0 Then
            Call LocalizaPaciente(vag_RETPES(0))
        End If
    End Sub
    '- Função de Procura da Limpa Paciente 
    Public Sub LocalizaPaciente(ByRef Num)
        FiltroManPac = " and NUMPAC = " & Trim(Num)

        SelectManPac = SelectGerPac & " where " & FiltroMed & FiltroManPac

        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)
        If tbc_Pacientes.RecordCount > 0 Then
            txt_NOMPAC.Text = tbc_Pacientes.Fields("NOMPAC").Value
            NumPac = tbc_Pacientes.Fields("NUMPAC").Value
        Else
            MsgBox("Paciente excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub

    '- Função de Chamada da Limpa Laudo
    Public Sub LocalizarLaudo()

        Dim Cont As Short

        SelectManLau = SelectGerLau & " where " & FiltroEsp
        tbc_Laudos = dbg_Sistema.OpenRecordset(SelectManLau)


        ReDim vag_CAMPES(1)                                                         'Redimensionando para que a quantidade de colunas que serão ocultas da tela de pesquisa
        ReDim vag_ORDPES(1, 3)                                                      'Redimensionando para que a quantidade de regras de ordenação da pesquisa

        'Caso exista a tabela de laudos
        If tbc_Laudos.RecordCount > 0 Then

            vag_TABPES = "Laudos"                                                    'Trabalhado Laudos
            vag_FILPES = FiltroEsp                                                    'Static no lado geral, interfere apenas ai

            ' Define Ordenações da Pesquisa
            vag_ORDPES(0, 1) = "Número da Laudo/Rel.Médico"                         'Atribui à primeira linha da coluna de Ordenações o rótulo Código da Laudo/Rel.Médico"
            vag_ORDPES(0, 2) = "NUMLAU"                                             'Atribui à primeira linha da coluna de Ordenações o campo código dos Laudos
            vag_ORDPES(0, 3) = "CN"                                                 'Atribui à primeira linha da coluna de ordenações o tipo numérico "N"
            vag_ORDPES(1, 1) = "Título da Laudo/Rel.Médico"                         'Idem primeira linha
            vag_ORDPES(1, 2) = "TITLAU"                                             'Idem primeira linha
            vag_ORDPES(1, 3) = "A"                                                  'Idem primeira linha

            ' Define Campos de Pesquisa
            vag_CAMPES(0) = "NUMLAU"                                             'Atribui à primeira linha de campos o código dos Laudos
            vag_CAMPES(1) = "TITLAU"                                             'Atribui à segunda linha de campos o Título

            ' Several templates can be chosen. Each one returned in vag_RETPES is inserted in
            ' order.
            vag_MULPES = True                                                     'Define como pesquisa de múltiplos documentos 
            vag_RETPES(0) = -1

            Call mdg_LerFormulario(frm_Localizar, 1, 9)                              'Chamada a tela de pesquisa

            'Caso algum laudo seja selecionado
            If Not vag_RETPES(0) < 0 Then

                For Cont = 0 To UBound(vag_RETPES)                                        'Após a seleção de laudos, preenchimento do recordset

                    Call LocalizaLaudo(vag_RETPES(Cont))
                    ' Together with the CRLF that LocalizaLaudo appends, this leaves a blank line
                    ' between templates.
                    txt_TEXTOO.SelectedText = vbNewLine                                         'Salta linha

                Next Cont

            End If

        Else

            MsgBox("Não há nenhum Laudo/Rel.Médico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")

        End If
    End Sub
    '- Função de Procura da Limpa Laudo
    Public Sub LocalizaLaudo(ByRef Num)
        FiltroManLau = " and NUMLAU = " & Trim(Num)

        SelectManLau = SelectGerLau & " where " & FiltroEsp & FiltroManLau

        tbc_Laudos = dbg_Sistema.OpenRecordset(SelectManLau)
        If tbc_Laudos.RecordCount > 0 Then
            ' Coloca o Cabeçalho novo da Laudos no texto do Relatório
            If Not Trim(tbc_Laudos.Fields("CABLAU").Value) = "" And Trim(txt_TITLAU.Text) = "" Then
                txt_TITLAU.Text = Trim(tbc_Laudos.Fields("CABLAU").Value)
            End If

            txt_TEXTOO.Focus()
            ' The text goes in at the caret and replaces any selected text, rather than being
            ' added at the end.
            txt_TEXTOO.SelectedText = tbc_Laudos.Fields("TEXLAU").Value + Chr(13) + Chr(10)

        Else

            MsgBox("Laudo/Rel.Médico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub
    '- Function para formatação do texto da carta a ser impressa
    Public Function MontaTexto() As String

        Dim Texto As String

        Texto = "A/C : " & Trim(txt_NOMMED.Text) & vbNewLine
        Texto += vbNewLine

        ' SEXPAC 1 gives "Sr.", 2 gives "Sra.", and any other value gives "Sr(a).". The name comes
        ' from the text box, not from the record.
        Select Case tbc_Pacientes.Fields("SEXPAC").Value                        'Define Ref. da(o) paciente
            Case 1 : Texto += "Ref.: Sr. " & Trim(txt_NOMPAC.Text) & vbNewLine
            Case 2 : Texto += "Ref.: Sra. " & Trim(txt_NOMPAC.Text) & vbNewLine
            Case Else : Texto += "Ref.: Sr(a). " & Trim(txt_NOMPAC.Text) & vbNewLine
        End Select

        Texto += vbNewLine
        Texto += txt_TEXTOO.Text

        MontaTexto = Texto

    End Function
    '- Function para formatação do texto a ser enviado por e-mail ou WhatsApp
    Public Function MontaTextoEmailWhats() As String

        Dim Local As String
        Dim CodigoMed As Integer

        CodigoMed = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)

        Local = "A/C : " & Trim(txt_NOMMED.Text) & vbNewLine
        Local += vbNewLine

        Select Case tbc_Pacientes.Fields("SEXPAC").Value                        'Define Ref. da(o) paciente
            Case 1 : Local += "Ref.: Sr. " & Trim(txt_NOMPAC.Text) & vbNewLine
            Case 2 : Local += "Ref.: Sra. " & Trim(txt_NOMPAC.Text) & vbNewLine
            Case Else : Local += "Ref.: Sr(a). " & Trim(txt_NOMPAC.Text) & vbNewLine
        End Select

        Local += vbNewLine
        Local += "Assunto: Laudo / Relatório Médico - " & txt_TITLAU.Text

        Local += vbNewLine & vbNewLine

        Local += txt_TEXTOO.Text

        Local += vbNewLine

        ' The day has no leading zero, and the month name follows the current culture, so day 5
        ' gives ", 5 de ".
        Local += Trim(vag_CIDLIC) & ", " & Now.Day & " de " & _
        Format(Now, "MMMM") & " de " & Format(Now, "yyyy")

        Local += vbNewLine & vbNewLine

        ' 2 gives "Dra.". Any other value, including 1, gives "Dr.".
        Select Case vag_SEXMED(CodigoMed)
            Case 1 : Local += "Dr. " & vag_NOMMED(CodigoMed)
            Case 2 : Local += "Dra. " & vag_NOMMED(CodigoMed)
            Case Else : Local += "Dr. " & vag_NOMMED(CodigoMed)
        End Select

        Local += vbNewLine

        ' The line is the vag_CONREG entry chosen by vag_CRGMED, a hyphen, vag_CUFMED, a space,
        ' then vag_CRMMED.
        Local += vag_CONREG(vag_CRGMED(CodigoMed)) & "-" & vag_CUFMED(CodigoMed) & " " & vag_CRMMED(CodigoMed)

        Local += vbNewLine

        ' Each doctor phone line appears only when it is not blank.
        If Len(Trim(vag_TREMED(CodigoMed))) > 0 Then
            Local += "Tel.Res.: " & vag_TREMED(CodigoMed)
            Local += vbNewLine
        End If
        If Len(Trim(vag_TCEMED(CodigoMed))) > 0 Then
            Local += "Tel.Cel.: " & vag_TCEMED(CodigoMed)
            Local += vbNewLine
        End If


        Local += vbNewLine


        Local += Trim(vag_ENDLIC) & " "
        Local += Trim(vag_ENDNUM)
        ' The complement and district are added only when not blank. The second clinic phone
        ' follows after " / ".
        If Trim(vag_ENDCOM) <> "" Then Local += " - " & Trim(vag_ENDCOM)
        If Trim(vag_BAILIC) <> "" Then Local += " - " & Trim(vag_BAILIC)
        Local += vbNewLine
        Local += Trim(vag_TE1LIC)
        If Trim(vag_TE2LIC) <> "" Then Local += " / " & Trim(vag_TE2LIC)

        MontaTextoEmailWhats = Local

    End Function
    '-Função para configurar as tooltip do Laudos/Relatorio 
    Public Sub ConfiguraToolTipText()


        'Date
        ToolTip1.SetToolTip(txt_DATCON, "Digite a data de emissão do laudo/relatório médico")

        'Medico
        ToolTip1.SetToolTip(cbo_MEDICO, "Escolha o Médico ou Profissional que está emitindo o laudo/relatório médico")

        'Indicação/Médico
        ToolTip1.SetToolTip(txt_NOMMED, "Digite o nome do Médico ou Profissional a ser encaminhado o laudo/relatório médico")

        'Paciente
        ToolTip1.SetToolTip(txt_NOMPAC, "Digite o nome do Paciente o qual será emitido a laudo/relatório médico")

        'Botão da indicação/médico
        ToolTip1.SetToolTip(cmd_Indicacao, "Localiza Indicação cadastrada, para agilizar consulta digite parte do nome ao lado")

        'Botão do paciente
        ToolTip1.SetToolTip(cmd_Paciente, "Localiza Paciente cadastrado, para agilizar consulta digite parte do nome ao lado")

        'Botão do laudo
        ToolTip1.SetToolTip(cmd_Laudos, "Localiza e insere laudos/relatórios médicos (modelo) cadastrados")

        'Txt do Titulo
        ToolTip1.SetToolTip(txt_TITLAU, "Digite o título do laudo/relatório médico")

        'Texto do laudo/relatorio
        ToolTip1.SetToolTip(txt_TEXTOO, "Digite o texto do laudo/relatório médico ou insira laudos/relatórios médicos (modelo) cadastrados")

        ToolTip1.SetToolTip(cmd_VerificarOrtografia, "Clique aqui para iniciar a verificação ortográfica do texto acima")

        'Quantidade de vias
        ToolTip1.SetToolTip(Cbo_Vias, "Selecione a quantidade de vias para impressão")

        'Botão imprimir
        ToolTip1.SetToolTip(cmd_Imprimir, "Imprime laudo/relatório médico")

        ToolTip1.SetToolTip(cmd_EnvioEmail, "Envia laudo/relatório médico para o e-mail do paciente ou outro a ser definido")

        ToolTip1.SetToolTip(cmd_EnvioWhatsAppSMS, "Envia laudo/relatório médico para WhatsApp do telefone registrado no cadastro do paciente")

        'Botão cancelar
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela a emissão do laudo/relatório médico")


    End Sub


End Class
