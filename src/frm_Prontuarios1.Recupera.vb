' Fills the patient-record form's controls from the current row of each table object (patients,
' histories, conducts, images) and resets the conduct and image entry areas. Each recovery
' function stores the row's record number in a form field, copies columns into controls, turns
' DBNull into empty text or index 0, and returns True. On error, control jumps to a local label
' that passes the error and a table name to mdg_TrataErro. If that returns True the failing
' statement is retried; otherwise the function returns False and shows a warning. Photo and image
' files are found by record number, either under configured paths or under a TEMP folder in the
' application directory, as vag_SISNOR decides. The callers must first place the table objects on
' the row to show, since only the current fields are read.
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb
Partial Public Class frm_Prontuarios1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the conduct entry area for a new entry and sets NumCon to -1 in place of a record
    ''' number read by VariaveisRecuperaConduta.
    ''' </summary>
    Public Sub VariaveisLimpaConduta()
        ''''''''''''''''''''''''''''''''''''
        'Rotina de Limpeza de Variaveis    '
        'da conduta                        '
        ''''''''''''''''''''''''''''''''''''


        NumCon = -1
        txt_DATCON.Value = Today
        ' Defaults the conduct physician to the patient's physician. The item data of the
        ' cbo_MEDPAC selection indexes vag_SIGMED. With no selection, SelectedIndex is -1 and goes
        ' to GetItemDataCbox unchanged.
        txt_MEDCON.Text = vag_SIGMED(GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex))
        txt_TIPCON.Text = ""
        txt_TEXCON.Text = ""

    End Sub

    ''' <summary>
    ''' Image counterpart of VariaveisLimpaConduta: sets NumImg to -1 and empties the caption and
    ''' the picture.
    ''' </summary>
    Public Sub VariaveisLimpaImagem()
        ''''''''''''''''''''''''''''''''''''
        'Rotina de Limpeza de Variaveis    '
        'da imagem                         '
        ''''''''''''''''''''''''''''''''''''


        NumImg = -1
        txt_TEXIMG.Text = ""
        img_IMAGEM.Image = Nothing

    End Sub

    ''' <summary>
    ''' Copies the current tbc_Pacientes row into the patient tab: personal data, address, referral,
    ''' agreement, last visit, status flags and photo. Returns True on success. Returns False, after
    ''' a warning, when mdg_TrataErro declines to retry.
    ''' </summary>
    Public Function VariaveisRecuperaPaciente() As Boolean
        '''''''''''''''''''''''''''''''''''''''
        'ROTINA DE RECUPERACAO DE VARIAVEIS   '
        'A PARTIR DOS DADOS DOS PACIENTES     '
        'EM ACESSO VIA TABELA                 '
        '''''''''''''''''''''''''''''''''''''''


        On Error GoTo mdg_TrataErro
        'Recupera o paciente em tela e desabilita as categorias'

        'Recupera dados pessoais do paciente
        NumPac = tbc_Pacientes.Fields("NUMPAC").Value
        txt_NOMPAC.Text = Trim(tbc_Pacientes.Fields("NOMPAC").Value)
        ' A null column selects item 0. Otherwise the stored text is trimmed and converted
        ' implicitly to an index: stored "2 " selects item 2. Text that does not convert raises an
        ' error that goes to the handler.
        If IsDBNull(tbc_Pacientes.Fields("ECIPAC").Value) Then
            cbo_ECIPAC.SelectedIndex = 0
        Else
            cbo_ECIPAC.SelectedIndex = Trim(tbc_Pacientes.Fields("ECIPAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("SEXPAC").Value) Then
            cbo_SEXPAC.SelectedIndex = 0
        Else
            cbo_SEXPAC.SelectedIndex = Trim(tbc_Pacientes.Fields("SEXPAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("CORPAC").Value) Then
            cbo_CORPAC.SelectedIndex = 0
        Else
            cbo_CORPAC.SelectedIndex = Trim(tbc_Pacientes.Fields("CORPAC").Value)
        End If
        ' IsDate, not IsDBNull, guards this field, so any value that is not a date blanks both the
        ' birth date and the age. The age is computed up to today by mdg_CalculaIdade.
        If IsDate(tbc_Pacientes.Fields("DTNPAC").Value) Then
            txt_DTNPAC.Text = tbc_Pacientes.Fields("DTNPAC").Value
            lbl_Idade.Text = mdg_CalculaIdade(tbc_Pacientes.Fields("DTNPAC").Value, Today)
        Else
            txt_DTNPAC.Text = ""
            lbl_Idade.Text = ""
        End If
        If IsDBNull(tbc_Pacientes.Fields("PROPAC").Value) Then
            txt_PROPAC.Text = ""
        Else
            txt_PROPAC.Text = Trim(tbc_Pacientes.Fields("PROPAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("CPFPAC").Value) Then
            txt_CPFPAC.Text = ""
        Else
            ' The trimmed CPF is passed through mdg_Limpa_CPF_CNPJ before display.
            txt_CPFPAC.Text = mdg_Limpa_CPF_CNPJ(Trim(tbc_Pacientes.Fields("CPFPAC").Value))
        End If
        If IsDBNull(tbc_Pacientes.Fields("RGGPAC").Value) Then
            txt_RGGPAC.Text = ""
        Else
            txt_RGGPAC.Text = Trim(tbc_Pacientes.Fields("RGGPAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("PAIPAC").Value) Then
            txt_PAIPAC.Text = ""
        Else
            txt_PAIPAC.Text = Trim(tbc_Pacientes.Fields("PAIPAC").Value)
        End If
        'Recupera dados pessoais do paciente

        'Recupera dados de endereco
        If IsDBNull(tbc_Pacientes.Fields("NACPAC").Value) Then
            txt_NACPAC.Text = ""
        Else
            txt_NACPAC.Text = Trim(tbc_Pacientes.Fields("NACPAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("ENDPAC").Value) Then
            txt_ENDPAC.Text = ""
        Else
            txt_ENDPAC.Text = Trim(tbc_Pacientes.Fields("ENDPAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("BAIPAC").Value) Then
            txt_BAIPAC.Text = ""
        Else
            txt_BAIPAC.Text = Trim(tbc_Pacientes.Fields("BAIPAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("CIDPAC").Value) Then
            txt_CIDPAC.Text = ""
        Else
            txt_CIDPAC.Text = Trim(tbc_Pacientes.Fields("CIDPAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("ESTPAC").Value) Then
            txt_ESTPAC.Text = ""
        Else
            txt_ESTPAC.Text = Trim(tbc_Pacientes.Fields("ESTPAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("CEPPAC").Value) Then
            txt_CEPPAC.Text = ""
        Else
            txt_CEPPAC.Text = Trim(tbc_Pacientes.Fields("CEPPAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("TE1PAC").Value) Then
            txt_TE1PAC.Text = ""
        Else
            txt_TE1PAC.Text = Trim(tbc_Pacientes.Fields("TE1PAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("TE2PAC").Value) Then
            txt_TE2PAC.Text = ""
        Else
            txt_TE2PAC.Text = Trim(tbc_Pacientes.Fields("TE2PAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("FAXPAC").Value) Then
            txt_FAXPAC.Text = ""
        Else
            txt_FAXPAC.Text = Trim(tbc_Pacientes.Fields("FAXPAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("EMAPAC").Value) Then
            txt_EMAPAC.Text = ""
        Else
            txt_EMAPAC.Text = Trim(tbc_Pacientes.Fields("EMAPAC").Value)
        End If
        'Recupera dados de endereco

        'Recupera dados de convenio
        If Not IsDBNull(tbc_Pacientes.Fields("NUMIND").Value) Then
            ' The referral number is turned into display text by LocalizaIndicacaoPaciente. With
            ' no referral, the fixed text "<Nenhuma>" is shown.
            txt_NOMIND.Text = LocalizaIndicacaoPaciente(tbc_Pacientes.Fields("NUMIND").Value)
        Else
            txt_NOMIND.Text = "<Nenhuma>"
        End If
        ' The agreement number is used twice: looked up for display and kept in CONPAC.
        txt_SIGCON.Text = LocalizaConvenioPaciente(tbc_Pacientes.Fields("NUMCON").Value)
        CONPAC = tbc_Pacientes.Fields("NUMCON").Value
        'Recupera dados de convenio

        'Recupera L/O do paciente
        If IsDBNull(tbc_Pacientes.Fields("OBSPAC").Value) Then
            txt_OBSPAC.Text = ""
        Else
            txt_OBSPAC.Text = Trim(tbc_Pacientes.Fields("OBSPAC").Value)
        End If
        ' The three last-visit fields below are read only when DUCPAC holds a date. TUCPAC is
        ' stored 1-based, so stored 1 selects item 0. A physician number of 0 or less leaves the
        ' physician blank. Without a date, all four controls are cleared and the combo gets -1,
        ' which means no selection.
        If IsDate(tbc_Pacientes.Fields("DUCPAC").Value) Then
            txt_DUCPAC.Text = tbc_Pacientes.Fields("DUCPAC").Value
            cbo_TUCPAC.SelectedIndex = Trim(tbc_Pacientes.Fields("TUCPAC").Value) - 1
            If tbc_Pacientes.Fields("MUCPAC").Value > 0 Then
                txt_MUCPAC.Text = vag_SIGMED(tbc_Pacientes.Fields("MUCPAC").Value)
            Else
                txt_MUCPAC.Text = ""
            End If
            If IsDate(tbc_Pacientes.Fields("DTRPAC").Value) Then
                txt_DTRPAC.Text = tbc_Pacientes.Fields("DTRPAC").Value
            Else
                txt_DTRPAC.Text = ""
            End If
        Else
            txt_DUCPAC.Text = ""
            cbo_TUCPAC.SelectedIndex = -1
            txt_MUCPAC.Text = ""
            txt_DTRPAC.Text = ""
        End If
        ' A TIPMOD of 2 ticks Excluído. OBTPAC and CANPAC are read as booleans. 1 and 0 are the
        ' Checked and Unchecked states. HabilitaObitoCanceladoExcluido runs after all three are
        ' set, so it sees the new values.
        chk_Excluido.CheckState = IIf(tbc_Pacientes.Fields("TIPMOD").Value = 2, 1, 0)
        Chk_Obito.CheckState = IIf(tbc_Pacientes.Fields("OBTPAC").Value, 1, 0)
        Chk_Cancela.CheckState = IIf(tbc_Pacientes.Fields("CANPAC").Value, 1, 0)
        HabilitaObitoCanceladoExcluido()

        'Recupera Fotografia
        If vag_SISNOR Then
            ' The photo name is "F" plus the patient number padded to six digits: patient 42 gives
            ' F000042.fot.
            NomFot = vag_PATHFO & "\" & "F" & Format(NumPac, "000000") & ".fot"
        Else
            NomFot = My.Application.Info.DirectoryPath & "\TEMP\FOTOS\F" & Format(NumPac, "000000") & ".fot"
        End If
        ' Dir returns an empty string when no file matches. Clearing the picture in that case
        ' keeps the previous patient's photo off screen.
        If Dir(NomFot, FileAttribute.Normal) <> "" Then
            'Atribui a foto ao paciente em tela
            img_FOTPAC.ImageLocation = NomFot
        Else
            img_FOTPAC.Image = Nothing
        End If

        VariaveisRecuperaPaciente = True

        Exit Function

mdg_TrataErro:

        ' Resume runs the failing statement again, so each True from mdg_TrataErro means one more
        ' attempt at the same line.
        If mdg_TrataErro(Err.Number, Err.Description, "Pacientes") Then
            Resume
        End If

        VariaveisRecuperaPaciente = False
        MsgBox("Paciente não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

    ''' <summary>
    ''' Copies the current tbm_Historicos row into the history tab: date, visit type, mode,
    ''' physician, agreement, three procedures with values, four diagnoses, return date, receipt,
    ''' total and guides.
    ''' </summary>
    Public Function VariaveisRecuperaHistorico() As Boolean
        '''''''''''''''''''''''''''''''''''''''''
        'ROTINA DE RECUPERACAO DE VARIAVEIS     '
        'A PARTIR DOS DADOS DO HISTÓRICOS       '
        'EM ACESSO VIA TABELA                   '
        '''''''''''''''''''''''''''''''''''''''''

        On Error GoTo mdg_TrataErro

        NumHis = tbm_Historicos.Fields("NUMHIS").Value
        txt_DATHIS.Value = tbm_Historicos.Fields("DATHIS").Value
        ' TIPCON is stored 1-based and shifted down by one. MODCON is used as the index unchanged.
        cbo_TIPCON.SelectedIndex = tbm_Historicos.Fields("TIPCON").Value - 1
        cbo_Modo.SelectedIndex = tbm_Historicos.Fields("MODCON").Value
        txt_MEDHIS.Text = vag_SIGMED(tbm_Historicos.Fields("MEDICO").Value)

        ' ProcuraConvenioHistorico turns the stored agreement number into a position in
        ' cbo_CONHIS.
        cbo_CONHIS.SelectedIndex = ProcuraConvenioHistorico(tbm_Historicos.Fields("NUMCON").Value)

        'Recupera Tipos de Procedimentos do Historico
        cbo_TIPPRO0.SelectedIndex = tbm_Historicos.Fields("TI1PRO").Value
        ' The procedure type columns are used directly as combo indexes. The three
        ' TabelaProcedimentos calls then fill each slot's procedure list for its type. They must
        ' run before ProcuraProcedimento, which searches those lists.
        cbo_TIPPRO1.SelectedIndex = tbm_Historicos.Fields("TI2PRO").Value
        cbo_TIPPRO2.SelectedIndex = tbm_Historicos.Fields("TI3PRO").Value

        'Tabela de Procdimentos
        TabelaProcedimentos(0, cbo_TIPPRO0.SelectedIndex)
        'Tabela de Procdimentos
        TabelaProcedimentos(1, cbo_TIPPRO1.SelectedIndex)
        'Tabela de Procdimentos
        TabelaProcedimentos(2, cbo_TIPPRO2.SelectedIndex)

        'Recupera Procedimentos
        If cbo_TIPPRO0.SelectedIndex > 1 And cbo_TIPPRO0.SelectedIndex < 5 Then
            ' A procedure number is looked up only for type indexes 2, 3 and 4. For other types
            ' the procedure combo stays as TabelaProcedimentos left it.
            cbo_NUMPRO0.SelectedIndex = ProcuraProcedimento(0, tbm_Historicos.Fields("NU1PRO").Value)
        End If
        If cbo_TIPPRO1.SelectedIndex > 1 And cbo_TIPPRO1.SelectedIndex < 5 Then
            cbo_NUMPRO1.SelectedIndex = ProcuraProcedimento(1, tbm_Historicos.Fields("NU2PRO").Value)
        End If
        If cbo_TIPPRO2.SelectedIndex > 1 And cbo_TIPPRO2.SelectedIndex < 5 Then
            cbo_NUMPRO2.SelectedIndex = ProcuraProcedimento(2, tbm_Historicos.Fields("NU3PRO").Value)
        End If

        ' The format groups thousands and keeps two decimals, with separators taken from the
        ' current culture: 1234.5 becomes 1,234.50 under en-US.
        txt_VALPRO0.Text = Format(tbm_Historicos.Fields("VL1PRO").Value, "###,###,##0.00")
        txt_VALPRO1.Text = Format(tbm_Historicos.Fields("VL2PRO").Value, "###,###,##0.00")
        txt_VALPRO2.Text = Format(tbm_Historicos.Fields("VL3PRO").Value, "###,###,##0.00")

        'Recupera diagnóstico
        txt_TEXHIS.Text = Trim(tbm_Historicos.Fields("TXTHIS").Value)
        ' A null diagnosis selects item 0. Otherwise ProcuraDiagnostico finds the stored number in
        ' that slot's list.
        If Not IsDBNull(tbm_Historicos.Fields("NU1DIA").Value) Then
            cbo_NUMDIA0.SelectedIndex = ProcuraDiagnostico(0, tbm_Historicos.Fields("NU1DIA").Value)
        Else
            cbo_NUMDIA0.SelectedIndex = 0
        End If
        If Not IsDBNull(tbm_Historicos.Fields("NU2DIA").Value) Then
            cbo_NUMDIA1.SelectedIndex = ProcuraDiagnostico(1, tbm_Historicos.Fields("NU2DIA").Value)
        Else
            cbo_NUMDIA1.SelectedIndex = 0
        End If
        If Not IsDBNull(tbm_Historicos.Fields("NU3DIA").Value) Then
            cbo_NUMDIA2.SelectedIndex = ProcuraDiagnostico(2, tbm_Historicos.Fields("NU3DIA").Value)
        Else
            cbo_NUMDIA2.SelectedIndex = 0
        End If
        If Not IsDBNull(tbm_Historicos.Fields("NU4DIA").Value) Then
            cbo_NUMDIA3.SelectedIndex = ProcuraDiagnostico(3, tbm_Historicos.Fields("NU4DIA").Value)
        Else
            cbo_NUMDIA3.SelectedIndex = 0
        End If

        'Recupera data do retorno
        If IsDate(tbm_Historicos.Fields("DATRET").Value) Then
            txt_DATRET.Text = tbm_Historicos.Fields("DATRET").Value
        Else
            ' The mask is removed before the text is emptied and then put back. This keeps the
            ' masked box from holding digits of the previous return date.
            txt_DATRET.Mask = ""
            txt_DATRET.Text = ""
            txt_DATRET.Mask = "99/99/9999"
        End If

        txt_NUMREC.Text = tbm_Historicos.Fields("NUMREC").Value

        ' The total is the sum of the three procedure values in the same format: 100 + 50.5 + 0
        ' shows 150.50.
        txt_VALTOT.Text = Format(tbm_Historicos.Fields("VL1PRO").Value + tbm_Historicos.Fields("VL2PRO").Value + tbm_Historicos.Fields("VL3PRO").Value, "###,###,##0.00")

        'Recupera Guias
        LocalizaGuias(NumHis)

        VariaveisRecuperaHistorico = True

        Exit Function
mdg_TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, "Históricos") Then
            Resume
        End If

        VariaveisRecuperaHistorico = False
        MsgBox("Histórico não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

    ''' <summary>
    ''' Copies the current tbm_Condutas row into the conduct area. It sets the same fields
    ''' VariaveisLimpaConduta resets.
    ''' </summary>
    Public Function VariaveisRecuperaConduta() As Boolean
        '''''''''''''''''''''''''''''''''''''''''
        'ROTINA DE RECUPERACAO DE VARIAVEIS     '
        'A PARTIR DOS DADOS DA CONDUTA          '
        'EM ACESSO VIA TABELA                   '
        '''''''''''''''''''''''''''''''''''''''''

        On Error GoTo mdg_TrataErro

        NumCon = tbm_Condutas.Fields("NUMCON").Value
        txt_DATCON.Value = tbm_Condutas.Fields("DATCON").Value
        txt_MEDCON.Text = vag_SIGMED(tbm_Condutas.Fields("MEDICO").Value)
        txt_TIPCON.Text = tbm_Condutas.Fields("TIPCON").Value
        txt_TEXCON.Text = tbm_Condutas.Fields("TEXCON").Value

        VariaveisRecuperaConduta = True

        Exit Function
mdg_TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, "Condutas") Then
            Resume
        End If

        VariaveisRecuperaConduta = False
        MsgBox("Conduta não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

    ''' <summary>
    ''' Loads the current tbm_Imagens row: caption, and picture file found by image number. A
    ''' missing file is reported, but the function still returns True.
    ''' </summary>
    Public Function VariaveisRecuperaImagem() As Boolean
        '''''''''''''''''''''''''''''''''''''''''
        'ROTINA DE RECUPERACAO DE VARIAVEIS     '
        'A PARTIR DOS DADOS DAS IMAGENS         '
        'EM ACESSO VIA TABELA                   '
        '''''''''''''''''''''''''''''''''''''''''

        On Error GoTo mdg_TrataErro

        NumImg = tbm_Imagens.Fields("NUMIMG").Value
        txt_TEXIMG.Text = tbm_Imagens.Fields("TEXIMG").Value

        If vag_SISNOR Then
            ' The file name is "I" plus the image number padded to six digits: image 7 gives
            ' I000007.ima.
            NomImg = vag_PATHIM & "\" & "I" & Format(tbm_Imagens.Fields("NUMIMG").Value, "000000") & ".ima"
        Else
            NomImg = My.Application.Info.DirectoryPath & "\TEMP\IMAGENS\I" & Format(tbm_Imagens.Fields("NUMIMG").Value, "000000") & ".ima"
        End If
        ' When no file is found, the picture is cleared and a warning is shown. Processing then
        ' continues to the True result.
        If Dir(NomImg, FileAttribute.Normal) <> "" Then
            img_IMAGEM.ImageLocation = NomImg
        Else
            img_IMAGEM.Image = Nothing
            MsgBox("Arquivo de imagem inexistente !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        VariaveisRecuperaImagem = True

        Exit Function
mdg_TrataErro:

        ' Error 53 is "file not found". It is handled here, without mdg_TrataErro: the picture is
        ' cleared, the error is shown, and Resume Next continues after the failing statement. The
        ' function can therefore still return True.
        If Err.Number = 53 Then
            img_IMAGEM.Image = Nothing
            MsgBox("Arquivo de imagem inexistente !" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Resume Next
        End If

        If mdg_TrataErro(Err.Number, Err.Description, "Imagens") Then
            Resume
        End If

        VariaveisRecuperaImagem = False
        MsgBox("Imagem não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

End Class
