' Finds a record in the DAO table tbm_Medicos by its number and converts schedule times between
' minute counts and "HH:MM" text. It also assigns tooltip texts to the form's controls.
' LocalizaRegistro always seeks on the NUMMED index. If the table was previously ordered by
' SIGMED, it seeks again on that index, so navigation keeps the order the user had. On success it
' loads the record with VariaveisRecupera; when the number is not found it warns and calls
' EditarUltimoCadastro. ConMinHor and ConHorMin share one convention: a blank time string and zero
' minutes stand for each other.
Imports DAO

Partial Friend Class frm_Medicos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Num is untyped, so any value the caller passes goes straight to Seek. The result is True
    ''' only when the record is found and the earlier index was NUMMED or SIGMED. Under any other
    ''' earlier index, a found record gives False with no message and leaves the index on NUMMED.
    ''' </summary>
    Public Function LocalizaRegistro(ByVal Num) As Boolean

        Dim INDANT As String

        ' Saves the active index so the navigation order can be kept or restored after the number
        ' lookup.
        INDANT = tbm_Medicos.Index
        ' A table-type DAO Seek searches only the current index, so the key is looked up through
        ' NUMMED.
        tbm_Medicos.Index = "NUMMED"

        ' Seek "=" makes the matching record current, or sets NoMatch when there is none.
        tbm_Medicos.Seek("=", Num)
        If Not tbm_Medicos.NoMatch Then
            ' The table was already in NUMMED order, so the found record is current under the
            ' right index and can be loaded directly.
            If INDANT = "NUMMED" Then
                LocalizaRegistro = True
                VariaveisRecupera()
            ElseIf INDANT = "SIGMED" Then
                ' The sigla is read while the found record is current, so the SIGMED seek lands on
                ' this same person.
                Dim SIGLA As String = CType(tbm_Medicos.Fields("SIGMED").Value, String)
                ' Switching back to SIGMED keeps later MoveNext/MovePrevious calls in sigla order.
                tbm_Medicos.Index = "SIGMED"
                tbm_Medicos.Seek("=", SIGLA)
                If Not tbm_Medicos.NoMatch Then
                    LocalizaRegistro = True
                    VariaveisRecupera()
                Else
                    ' Here the number was found but the sigla seek failed. The result is False,
                    ' and the index is left on SIGMED, not on NUMMED.
                    LocalizaRegistro = False
                    MsgBox("Médico(a) ou Profissional excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If
            End If
        Else
            ' Puts back the earlier index so the failed lookup does not change the browsing order.
            tbm_Medicos.Index = INDANT
            LocalizaRegistro = False
            MsgBox("Médico(a) ou Profissional excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            ' After the warning, control passes to EditarUltimoCadastro, which runs only on this
            ' not-found branch.
            EditarUltimoCadastro()
        End If

    End Function
    ''' <summary>
    ''' Formats a minute count as zero-padded "HH:MM". For 125: hor = Int(125/60) = 2 and min =
    ''' Int(125 - 120) = 5, giving "02:05". Hours are not capped at 23, so 1500 gives "25:00". Zero
    ''' or negative input returns "", which marks an empty time field.
    ''' </summary>
    Public Function ConMinHor(ByVal qtm As Short) As String

        If qtm > 0 Then
            ' hor and min are declared as String, but the arithmetic and comparisons below rely on
            ' implicit conversion back to numbers. Int drops the fraction of the division.
            Dim hor As String = Int(qtm / 60)
            Dim min As String = Int(qtm - (hor * 60))
            ' The numeric comparison decides on padding, so 9 becomes "09" while 10 stays "10".
            If hor < 10 Then hor = "0" & hor
            If min < 10 Then min = "0" & min
            ConMinHor = hor & ":" & min
        Else
            ConMinHor = ""
        End If

    End Function
    ''' <summary>
    ''' Turns "HH:MM" text into minutes after midnight. For "08:30": Mid(1,2) = "08" → 8 and
    ''' Mid(4,2) = "30" → 30, so 8*60 + 30 = 510. The fixed positions assume the two-digit layout
    ''' that ConMinHor produces.
    ''' </summary>
    Public Function ConHorMin(ByVal Hor As String) As Short

        ' IsDate rejects blank or non-time text before the Mid slicing. Such text gives 0, which
        ' ConMinHor turns back into "".
        If IsDate(Hor) Then
            Dim HH As Short = Mid(Hor, 1, 2)
            Dim MM As Short = Mid(Hor, 4, 2)
            ConHorMin = (HH * 60) + MM
        Else
            ConHorMin = 0
        End If

    End Function
    ''' <summary>
    ''' Only sets tooltip texts, so the call order does not matter except when the same control is
    ''' set twice.
    ''' </summary>
    Public Sub ConfiguraToolTipText()

        ToolTip1.SetToolTip(Me.cmd_Anterior, "Move para o cadastro anterior")
        ToolTip1.SetToolTip(Me.cmd_Proximo, "Move para o próximo cadastro")
        ToolTip1.SetToolTip(Me.cmd_Primeiro, "Move para o primeiro cadastro")
        ToolTip1.SetToolTip(Me.cmd_Ultimo, "Move para o último cadastro")
        ToolTip1.SetToolTip(Me.cmd_OrdNome, "Ordena cadastro por nome")
        ToolTip1.SetToolTip(Me.cmd_OrdCodigo, "Ordena cadastro por código")
        ToolTip1.SetToolTip(Me.cmd_Incluir, "Inclui novo cadastro")
        ToolTip1.SetToolTip(Me.cmd_Modificar, "Modifica cadastro atual")
        ToolTip1.SetToolTip(Me.cmd_Excluir, "Exclui cadastro atual")
        ToolTip1.SetToolTip(Me.cmd_Localizar, "Localiza cadastro")
        ToolTip1.SetToolTip(Me.cmd_Salvar, "Salva cadastro atual")
        ToolTip1.SetToolTip(Me.cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(Me.cmd_Fechar, "Fecha cadastro")

        ' These fields are the record's data fields; each control name carries the suffix of its
        ' column, such as NUMMED or SIGMED.
        ToolTip1.SetToolTip(Me.txt_NUMMED, "Digite o código do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.txt_SIGMED, "Digite a sigla(apelido) de identificação do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.txt_NOMMED, "Digite o nome do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.cbo_CRGMED, "Escolha o Conselho Regional do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.txt_CUFMED, "Digite a UF do Conselho Regional do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.txt_CRMMED, "Digite o número de registro no Conselho Regional do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.cbo_ESPECI, "Escolha a especialidade do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.txt_CNEMED, "Digite o CNES do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.cbo_SEXMED, "Digite o sexo do Médico(a) ou Profissional")
        ' SetToolTip on a control that already has a tooltip replaces the text. txt_CRMMED
        ' therefore ends up showing this text, not the one set above.
        ToolTip1.SetToolTip(Me.txt_CRMMED, "Digite o Conselho Regional do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.txt_CPFMED, "Digite o C.P.F. do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.txt_TREMED, "Digite o telefone residencial Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.txt_TCEMED, "Digite o telefone celular do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.txt_TBIMED, "Digite o telefone do Bip/Pager do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.txt_CBIMED, "Digite o código do Bip/Pager do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.txt_TITMED_1, "Digite a titularidade(1) do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.txt_TITMED_2, "Digite a titularidade(2) do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.txt_TITMED_3, "Digite a titularidade(3) do Médico(a) ou Profissional")
        ' The 10 to 90 minute range appears only in the tooltip text; nothing here enforces it.
        ToolTip1.SetToolTip(Me.nud_INTMED, "Defina o intervaldo entre as consultas do  Médico(a) ou Profissional (10 a 90 minutos)")
        ToolTip1.SetToolTip(Me.txt_EMAMED, "Digite o E-Mail (endereço eletrônico) do Médico(a) ou Profissional")
        ToolTip1.SetToolTip(Me.cbo_CTPMED, "Escolha qual tipo de cabeçalho/rodapé deverá ser impresso para o Médico(a) ou Profissional")

        'Dias/Horários Utilizados
        ToolTip1.SetToolTip(Me.chk_UTIMED_1, "Escolha SIM quando houver consultas no domingo")
        ' The suffixes 1 to 7 run from Sunday to Saturday. Every per-day group below uses the same
        ' numbering.
        ToolTip1.SetToolTip(Me.chk_UTIMED_2, "Escolha SIM quando houver consultas na segunda")
        ToolTip1.SetToolTip(Me.chk_UTIMED_3, "Escolha SIM quando houver consultas na terça")
        ToolTip1.SetToolTip(Me.chk_UTIMED_4, "Escolha SIM quando houver consultas na quarta")
        ToolTip1.SetToolTip(Me.chk_UTIMED_5, "Escolha SIM quando houver consultas na quinta")
        ToolTip1.SetToolTip(Me.chk_UTIMED_6, "Escolha SIM quando houver consultas na sexta")
        ToolTip1.SetToolTip(Me.chk_UTIMED_7, "Escolha SIM quando houver consultas no sábado")

        'Horários de Início / Término das Consultas
        ToolTip1.SetToolTip(Me.txt_ICOMED_1, "Digite o horário de início das consultas no domingo (formato HH:MM)")
        ' Start times use the "HH:MM" form that ConHorMin and ConMinHor convert.
        ToolTip1.SetToolTip(Me.txt_ICOMED_2, "Digite o horário de início das consultas na segunda (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_ICOMED_3, "Digite o horário de início das consultas na terça (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_ICOMED_4, "Digite o horário de início das consultas na quarta (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_ICOMED_5, "Digite o horário de início das consultas na quinta (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_ICOMED_6, "Digite o horário de início das consultas na sexta (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_ICOMED_7, "Digite o horário de início das consultas no sábado (formato HH:MM)")

        ' End times share the day numbering of the start-time boxes with the same suffix.
        ToolTip1.SetToolTip(Me.txt_TCOMED_1, "Digite o horário de término das consultas no domingo (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_TCOMED_2, "Digite o horário de término das consultas na segunda (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_TCOMED_3, "Digite o horário de término das consultas na terça (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_TCOMED_4, "Digite o horário de término das consultas na quarta (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_TCOMED_5, "Digite o horário de término das consultas na quinta (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_TCOMED_6, "Digite o horário de término das consultas na sexta (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_TCOMED_7, "Digite o horário de término das consultas no sábado (formato HH:MM)")

        'Pausas / Horários de Início / Término das Pausas
        ToolTip1.SetToolTip(Me.chk_PAUMED_1, "Escolha SIM se houver pausa no domingo")
        ' Each pause checkbox pairs with the start and end boxes of the same suffix.
        ToolTip1.SetToolTip(Me.chk_PAUMED_2, "Escolha SIM se houver pausa na segunda")
        ToolTip1.SetToolTip(Me.chk_PAUMED_3, "Escolha SIM se houver pausa na terça")
        ToolTip1.SetToolTip(Me.chk_PAUMED_4, "Escolha SIM se houver pausa na quarta")
        ToolTip1.SetToolTip(Me.chk_PAUMED_5, "Escolha SIM se houver pausa na quinta")
        ToolTip1.SetToolTip(Me.chk_PAUMED_6, "Escolha SIM se houver pausa na sexta")
        ToolTip1.SetToolTip(Me.chk_PAUMED_7, "Escolha SIM se houver pausa no sábado")

        ' Pause start times follow the same "HH:MM" layout.
        ToolTip1.SetToolTip(Me.txt_IPAMED_1, "Digite o horário de início da pausa no domingo (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_IPAMED_2, "Digite o horário de início da pausa na segunda (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_IPAMED_3, "Digite o horário de início da pausa na terça (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_IPAMED_4, "Digite o horário de início da pausa na quarta (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_IPAMED_5, "Digite o horário de início da pausa na quinta (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_IPAMED_6, "Digite o horário de início da pausa na sexta (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_IPAMED_7, "Digite o horário de início da pausa no sábado (formato HH:MM)")

        ' Pause end times, per day, in the same layout.
        ToolTip1.SetToolTip(Me.txt_TPAMED_1, "Digite o horário de término da pausa no domingo (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_TPAMED_2, "Digite o horário de término da pausa na segunda (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_TPAMED_3, "Digite o horário de término da pausa na terça (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_TPAMED_4, "Digite o horário de término da pausa na quarta (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_TPAMED_5, "Digite o horário de término da pausa na quinta (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_TPAMED_6, "Digite o horário de término da pausa na sexta (formato HH:MM)")
        ToolTip1.SetToolTip(Me.txt_TPAMED_7, "Digite o horário de término da pausa no sábado (formato HH:MM)")

        'Participação (Particulares / Convenios)
        ToolTip1.SetToolTip(Me.frm_Participacao, "Digite os %´s de participação do Médico(a) ou Profissional em procedimentos particulares ou conveniados")
        ' Percentages are stated as 0 to 100 in the tooltip only; this method sets no range.
        ToolTip1.SetToolTip(Me.txt_PPAMED, "Digite o % de participação do Médico(a) ou Profissional em procedimentos particulares (0 a 100%)")
        ToolTip1.SetToolTip(Me.txt_PCOMED, "Digite o % de participação do Médico(a) ou Profissional em procedimentos conveniados (0 a 100%)")

        'Cancelado
        ToolTip1.SetToolTip(Me.chk_CANMED, "Cancela (inativa) o Médico(a) ou Profissional")

    End Sub

End Class
