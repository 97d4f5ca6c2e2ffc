' Maintains the AgendaTelefonica contact table through DAO, one contact on screen at a time, with
' browsing, inclusion, modification, deletion, search, a postal-code address lookup and a
' prefilled e-mail. tbm_AgTelefonica is reopened by almost every action as a one-row query built
' from SelectGer, the doctor filter FiltroMed, a condition relative to the values on screen and
' OrderBy. tbc_AgTelefonica stays open over the whole table for duplicate checks and the next
' number. The operacao field ("", "inclusão" or "alteração") decides which controls are enabled.
' Incluir or Modificar leave an AddNew or Edit pending on tbm_AgTelefonica until Salvar calls
' Update or Cancelar calls CancelUpdate.
Option Strict Off
Option Explicit On
Imports DAO
Friend Class frm_AgendaTelefonica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Working recordset, replaced on each navigation. Because SelectGer uses "top 1" it holds at
    ''' most one row, and it also carries the pending AddNew or Edit while operacao is not empty.
    ''' </summary>
    Dim tbm_AgTelefonica As Recordset
    ''' <summary>
    ''' Read-only recordset over the whole table, not limited by FiltroMed. It serves the Seek-based
    ''' duplicate checks, ProximoNumero and the emptiness test before a search.
    ''' </summary>
    Dim tbc_AgTelefonica As Recordset
    ''' <summary>
    ''' Result of the last postal-code lookup. An empty result is detected through BOF.
    ''' </summary>
    Dim tbc_CEP As Recordset
    ''' <summary>
    ''' Base query for every reopen of tbm_AgTelefonica. Callers always append " where ..." and "
    ''' order by ...".
    ''' </summary>
    Dim SelectGer As String
    Dim SelectMan As String
    ''' <summary>
    ''' Either "NUMAGT" or "NOMAGT". It decides which field the previous, next and delete moves
    ''' compare against and which order button is disabled.
    ''' </summary>
    Dim OrderBy As String
    ''' <summary>
    ''' Doctor restriction included in every query on tbm_AgTelefonica and in the search form.
    ''' </summary>
    Dim FiltroMed As String
    ''' <summary>
    ''' Extra condition for the current move. In LocalizaRegistro it begins with " and "; elsewhere
    ''' it already contains FiltroMed.
    ''' </summary>
    Dim FiltroMan As String
    ''' <summary>
    ''' Number and name on screen when inclusion or modification began. VerificaNumero and
    ''' VerificaNome skip their lookup during "alteração" when the value still equals these.
    ''' </summary>
    Dim NUMANT As Integer
    Dim NOMANT As String
    ''' <summary>
    ''' Bookmark of the row shown before an edit, kept as a string. EditarCancelarCadastro turns it
    ''' back into bytes to return to that row.
    ''' </summary>
    Dim BOOKMA As String
    ''' <summary>
    ''' "" while browsing, "inclusão" or "alteração" while a record is pending. Several handlers
    ''' test it, and it is passed to mdg_ObjetosEdicaoHabilita.
    ''' </summary>
    Public operacao As String
    ''' <summary>
    ''' Table name, also used as the context text given to mdg_TrataErro.
    ''' </summary>
    Const Tabela As String = "AgendaTelefonica"

    ''' <summary>
    ''' Attaches the form as a child of frmMDI_Sistema and shows that parent window first.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.MdiParent = frmMDI_Sistema
        frmMDI_Sistema.Show()
    End Sub

    Private Sub frm_AgendaTelefonica_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        mdg_CentralizaFormulario(Me, 0)

        ' With vag_MEDUSU = 0 every row with a non-negative MEDICO is listed. Otherwise only
        ' practice-wide rows (MEDICO = 0) and that doctor's rows are listed; for example, 3 gives
        ' "(MEDICO = 0 or MEDICO = 3)".
        If vag_MEDUSU = 0 Then
            FiltroMed = "MEDICO > -1 "
        Else
            FiltroMed = "(MEDICO = 0 or MEDICO = " & vag_MEDUSU & ")"
        End If
        OrderBy = "NUMAGT"

        ' TabelaMedicos must fill the combo before VariaveisRecupera, because ProcuraMedico looks
        ' the row's doctor up among the combo items. AbrirTabelas orders descending, so the first
        ' contact shown is the one with the highest NUMAGT.
        If AbrirTabelas() Then
            TabelaMedicos()
            ConfiguraToolTipText()
            tbm_AgTelefonica.Requery()
            ' With no matching row the form shows a blank contact carrying the next free number.
            If tbm_AgTelefonica.RecordCount > 0 Then
                VariaveisRecupera()
            Else
                VariaveisLimpa()
            End If
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)
            operacao = ""
            ' vag_SITFRM tells the opener whether the recordsets could be opened. On failure none
            ' of the controls are set up.
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If

    End Sub

    ''' <summary>
    ''' Each time the window gets focus it sets the help keyword and passes the current access level
    ''' and operacao to mdg_ObjetosEdicaoHabilita. Deactivate and FormClosing call
    ''' mdg_ObjetosEdicaoDesabilita.
    ''' </summary>
    Private Sub frm_AgendaTelefonica_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Agenda Telefônica")
        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEAGT, operacao)
    End Sub

    Private Sub frm_AgendaTelefonica_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Resp As Short
        If operacao <> "" Then
            ' OkCancel (1) Or AbortRetryIgnore (2) gives 3, the YesNoCancel style. The three
            ' answers therefore are Yes to save, No to close without saving, and Cancel to stay.
            Resp = MsgBox("Salva " & operacao & " do cadastro da agenda telefônica ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "ATENÇÃO")
            Select Case Resp
                Case MsgBoxResult.Cancel
                    ' Keeping the form open also clears vag_JanelasFechadas, so the caller knows
                    ' the close did not complete.
                    vag_JanelasFechadas = False
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    ' A save that fails validation or raises an error keeps the form open with the
                    ' record still pending.
                    If EditarSalvarCadastro() Then
                        mdg_ObjetosEdicaoDesabilita()
                    Else
                        vag_JanelasFechadas = False
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No
                    mdg_ObjetosEdicaoDesabilita()
            End Select
        Else
            mdg_ObjetosEdicaoDesabilita()
        End If

    End Sub

    Private Sub frm_AgendaTelefonica_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        mdg_ObjetosEdicaoDesabilita()
    End Sub

    ''' <summary>
    ''' Opens the shared search form on the CEP table of the "Tabelas" database and filters by the
    ''' typed street name. Picking a row fills the address boxes the same way the postal-code button
    ''' does.
    ''' </summary>
    Private Sub cmd_Endereco_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Endereco.Click
        Dim Localiza As String
        'Pesquisa endereço simulando busca por CEP, porem considerando somente o logradouro
        ReDim vag_ORDPES(1, 3)
        ReDim vag_CAMPES(3)
        vag_BDAPES = "Tabelas"
        vag_TABPES = "CEP"
        vag_TXTPES = Trim(txt_ENDAGT.Text)
        vag_FILPES = ""
        'logradouro/bairro/cidade
        vag_ORDPES(0, 1) = "CEP" : vag_ORDPES(0, 2) = "CEP" : vag_ORDPES(0, 3) = "CN"
        vag_ORDPES(1, 1) = "Logradouro" : vag_ORDPES(1, 2) = "Logradouro" : vag_ORDPES(1, 3) = "A"
        vag_CAMPES(0) = "Logradouro"
        vag_CAMPES(1) = "Bairro"
        vag_CAMPES(2) = "Cidade"
        vag_CAMPES(3) = "CEP"
        vag_MULPES = False
        ' Preset to -1, so a search closed without a choice leaves it negative and nothing is
        ' filled.
        vag_RETPES(0) = -1
        mdg_LerFormulario(frm_Localizar, 1, 9)
        If vag_RETPES(0) >= 0 Then
            ' The chosen value is converted to text and looked up with the same mode 2 call that
            ' cmd_CEP_Click uses.
            Localiza = Str(vag_RETPES(0))
            tbc_CEP = mdg_Localiza_CEP_Endereco(2, Localiza)
            If tbc_CEP.BOF Then
                MsgBox("CEP inexistente ou inválido, verifique!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            Else
                ' Each value is cut to its box width: 40 characters for the street, 20 for city
                ' and neighbourhood, 2 for the state. The postal code is formatted, so 1310100
                ' shows as "01310-100".
                txt_ENDAGT.Text = Trim(Mid(tbc_CEP.Fields("Logradouro").Value, 1, 40))
                txt_CIDAGT.Text = Trim(Mid(tbc_CEP.Fields("Cidade").Value, 1, 20))
                txt_BAIAGT.Text = Trim(Mid(tbc_CEP.Fields("Bairro").Value, 1, 20))
                txt_ESTAGT.Text = Trim(Mid(tbc_CEP.Fields("Estado").Value, 1, 2))
                txt_CEPAGT.Text = Format(tbc_CEP.Fields("CEP").Value, "00000-000")
            End If
        End If
        ' Restored so that later searches opened from other forms do not point at the "Tabelas"
        ' database.
        vag_BDAPES = "Sistema"

    End Sub

    Private Sub cmd_CEP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_CEP.Click
        Dim Localiza As String
        Dim Traco As Integer
        ' Removes the first hyphen before the lookup. For example, "01310-100" becomes "01310100";
        ' text without a hyphen is passed as typed.
        Traco = InStr(1, txt_CEPAGT.Text, "-")
        If Traco > 0 Then
            Localiza = Mid(txt_CEPAGT.Text, 1, Traco - 1) & Mid(txt_CEPAGT.Text, Traco + 1, Len(txt_CEPAGT.Text) - Traco)
        Else
            Localiza = txt_CEPAGT.Text
        End If
        tbc_CEP = mdg_Localiza_CEP_Endereco(2, Localiza)
        ' BOF on the returned recordset means no postal code matched, and the boxes are then left
        ' unchanged.
        If tbc_CEP.BOF Then
            MsgBox("CEP inexistente ou inválido, verifique!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        Else
            txt_ENDAGT.Text = Trim(Mid(tbc_CEP.Fields("Logradouro").Value, 1, 40))
            txt_CIDAGT.Text = Trim(Mid(tbc_CEP.Fields("Cidade").Value, 1, 20))
            txt_BAIAGT.Text = Trim(Mid(tbc_CEP.Fields("Bairro").Value, 1, 20))
            txt_ESTAGT.Text = Trim(Mid(tbc_CEP.Fields("Estado").Value, 1, 2))
            txt_CEPAGT.Text = Format(tbc_CEP.Fields("CEP").Value, "00000-000")
        End If

    End Sub

    ''' <summary>
    ''' Builds a letter to the contact's e-mail with a greeting, three blank body lines, a signature
    ''' and the practice's address and phones, then hands it to mdg_EnvioEmail. No attachment, no
    ''' copy, confirmation requested.
    ''' </summary>
    Private Sub cmd_Email_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Email.Click

        On Error GoTo TrataErro
        Dim Para As String
        Dim Destino As String
        Dim Assunto As String
        Dim Texto As String
        Dim Anexo As String
        Dim Copia As Boolean
        Dim Confirma As Boolean

        If Not IsDbNull(txt_EMAAGT.Text) Then
            If mdg_ValidEMail(txt_EMAAGT.Text) Then
                Para = Trim(txt_NOMAGT.Text)
                Destino = Trim(txt_EMAAGT.Text)
                'Assunto
                Assunto = "Aviso " & vag_USULIC
                'Texto
                Texto = "Prezado(a) " & txt_NOMAGT.Text & "," & vbNewLine & vbNewLine
                Texto = Texto & " " & vbNewLine & vbNewLine
                Texto = Texto & " " & vbNewLine & vbNewLine
                Texto = Texto & " " & vbNewLine & vbNewLine
                Texto = Texto & "Atenciosamente, " & vbNewLine & vbNewLine
                ' Index 0, the practice-wide entry, signs with vag_USULIC. Any other selection
                ' signs with the selected doctor's name.
                If cbo_MEDAGT.SelectedIndex <> 0 Then
                    Texto = Texto & NomeMedicoSelecionado() & vbNewLine
                Else
                    Texto = Texto & vag_USULIC & vbNewLine
                End If
                ' Address line assembly: street and number, then " - complement" and " -
                ' neighbourhood" only when they are not blank. A blank complement with
                ' neighbourhood "CENTRO" gives "street num - CENTRO".
                Texto = Texto & Trim(vag_ENDLIC) & " "
                Texto = Texto & Trim(vag_ENDNUM)
                If Trim(vag_ENDCOM) <> "" Then
                    Texto = Texto & " - " & Trim(vag_ENDCOM)
                End If
                If Trim(vag_BAILIC) <> "" Then
                    Texto = Texto & " - " & Trim(vag_BAILIC)
                End If
                Texto = Texto & vbNewLine
                Texto = Texto & Trim(vag_CEPLIC) & " - " & Trim(vag_CIDLIC) & " - " & Trim(vag_ESTLIC)
                Texto = Texto & vbNewLine
                Texto = Texto & Trim(vag_TE1LIC)
                ' The second phone is appended after " / " only when present.
                If Trim(vag_TE2LIC) <> "" Then
                    Texto = Texto & " / " & Trim(vag_TE2LIC)
                End If
                'Anexo
                Anexo = ""
                Copia = False
                Confirma = True
                If mdg_EnvioEmail(Para, Destino, Assunto, Texto, Anexo, Copia, Confirma) Then
                End If
            End If
        End If

        Exit Sub
TrataErro:
        ' When mdg_TrataErro returns True, Resume retries the statement that failed. Otherwise the
        ' handler ends quietly.
        If mdg_TrataErro(Err.Number, Err.Description, "Agenda Telefônica") Then
            Resume
        End If

    End Sub

    Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click
        EditarAnteriorCadastro()
    End Sub

    Private Sub cmd_Primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Primeiro.Click
        EditarPrimeiroCadastro()
    End Sub

    Private Sub cmd_Proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Proximo.Click
        EditarProximoCadastro()
    End Sub

    Private Sub cmd_Ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ultimo.Click
        EditarUltimoCadastro()
    End Sub

    ''' <summary>
    ''' Switches to name order and reopens on the row whose name equals the one shown, so the same
    ''' contact stays on screen. Apostrophes are doubled for the SQL literal, so O'NEIL becomes
    ''' 'O''NEIL'.
    ''' </summary>
    Private Sub cmd_OrdNome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdNome.Click
        OrderBy = "NOMAGT"
        FiltroMan = FiltroMed & " and NOMAGT = '" & Replace(txt_NOMAGT.Text, "'", "''") & "'"
        SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
        tbm_AgTelefonica = dbg_Sistema.OpenRecordset(SelectMan)
        VariaveisRecupera()
        cmd_OrdCodigo.Enabled = True
        cmd_OrdNome.Enabled = False
    End Sub

    ''' <summary>
    ''' Switches to number order and reopens on the number shown. Val turns an empty box into 0.
    ''' </summary>
    Private Sub cmd_OrdCodigo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdCodigo.Click
        OrderBy = "NUMAGT"
        FiltroMan = FiltroMed & " and NUMAGT = " & Val(txt_NUMAGT.Text)
        SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
        tbm_AgTelefonica = dbg_Sistema.OpenRecordset(SelectMan)
        VariaveisRecupera()
        cmd_OrdCodigo.Enabled = False
        cmd_OrdNome.Enabled = True
    End Sub

    Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click
        EditarIncluirCadastro()
    End Sub

    Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
        EditarExcluirCadastro()
    End Sub

    Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click
        EditarModificarCadastro()
    End Sub

    Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
        EditarLocalizarCadastro()
    End Sub

    Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
        EditarSalvarCadastro()
    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        EditarCancelarCadastro()
    End Sub

    ''' <summary>
    ''' Refreshes the Cancel tooltip with the current operation, for example "Cancela inclusão do
    ''' cadastro atual". While browsing it reads "Cancela  do cadastro atual".
    ''' </summary>
    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = mdg_PixelsToTwips(eventArgs.X)
        Dim Y As Single = mdg_PixelsToTwips(eventArgs.Y)
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        EditarFecharCadastro()
    End Sub

    ''' <summary>
    ''' mdg_NumeroInteiro returns 0 for a key it refuses. Setting Handled drops that key, and the
    ''' same pattern is used by every KeyPress handler below.
    ''' </summary>
    Private Sub txt_NUMAGT_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NUMAGT.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_NOMAGT_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMAGT.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' The apostrophe (code 39) is refused with a message, because names are placed inside
        ' quoted SQL literals by the navigation queries. Every other key is upper-cased.
        If KeyAscii = 39 Then
            mdg_MensagemApostrofo()
            KeyAscii = 0
        Else
            KeyAscii = Asc(UCase(Chr(KeyAscii)))
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_CATAGT_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CATAGT.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_ENDAGT_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_ENDAGT.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The street search button is usable only during inclusion or modification and only with some
    ''' street text typed.
    ''' </summary>
    Private Sub txt_ENDAGT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_ENDAGT.TextChanged
        If Len(Trim(txt_ENDAGT.Text)) > 0 And operacao <> "" Then
            cmd_Endereco.Enabled = True
        Else
            cmd_Endereco.Enabled = False
        End If
    End Sub

    Private Sub txt_BAIAGT_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_BAIAGT.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_CIDAGT_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CIDAGT.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_ESTAGT_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_ESTAGT.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_CEPAGT_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CEPAGT.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The postal-code button follows the same rule: text present and an operation in progress.
    ''' </summary>
    Private Sub txt_CEPAGT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_CEPAGT.TextChanged
        If Len(Trim(txt_CEPAGT.Text)) > 0 And operacao <> "" Then
            cmd_CEP.Enabled = True
        Else
            cmd_CEP.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' E-mail and home page keys are lower-cased as typed.
    ''' </summary>
    Private Sub txt_EMAAGT_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_EMAAGT.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(LCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the address buttons, the e-mail button depends only on mdg_VerificaEmail. It can
    ''' therefore be used while browsing.
    ''' </summary>
    Private Sub txt_EMAAGT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_EMAAGT.TextChanged
        If mdg_VerificaEmail(txt_EMAAGT.Text) Then
            cmd_Email.Enabled = True
        Else
            cmd_Email.Enabled = False
        End If
    End Sub

    Private Sub txt_HPGAGT_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_HPGAGT.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(LCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Blank contact for inclusion or an empty view: the next free number, the practice-wide combo
    ''' entry (index 0), and city and state defaulted to the practice's own, upper-cased.
    ''' </summary>
    Sub VariaveisLimpa()
        txt_NUMAGT.Text = ProximoNumero()
        cbo_MEDAGT.SelectedIndex = 0
        txt_NOMAGT.Text = ""
        txt_CATAGT.Text = ""
        txt_ENDAGT.Text = ""
        txt_BAIAGT.Text = ""
        txt_CIDAGT.Text = UCase(vag_CIDLIC)
        txt_ESTAGT.Text = UCase(vag_ESTLIC)
        txt_CEPAGT.Text = ""
        txt_CONAGT.Text = ""
        txt_TE1AGT.Text = ""
        txt_TE2AGT.Text = ""
        txt_FAXAGT.Text = ""
        txt_EMAAGT.Text = ""
        txt_HPGAGT.Text = ""
        txt_OBSAGT.Text = ""

    End Sub

    ''' <summary>
    ''' Copies the current row of tbm_AgTelefonica into the controls, so the recordset must be on a
    ''' row. Null optional fields become empty boxes, while NUMAGT, MEDICO and NOMAGT are read
    ''' without a Null check.
    ''' </summary>
    Function VariaveisRecupera() As Boolean

        On Error GoTo TrataErro
        txt_NUMAGT.Text = tbm_AgTelefonica.Fields("NUMAGT").Value
        ' A MEDICO value not present in the combo falls back to index 0 through ProcuraMedico.
        cbo_MEDAGT.SelectedIndex = ProcuraMedico(tbm_AgTelefonica.Fields("MEDICO").Value)
        txt_NOMAGT.Text = Trim(tbm_AgTelefonica.Fields("NOMAGT").Value)
        If IsDbNull(tbm_AgTelefonica.Fields("CATAGT").Value) Then
            txt_CATAGT.Text = ""
        Else
            txt_CATAGT.Text = Trim(tbm_AgTelefonica.Fields("CATAGT").Value)
        End If
        If IsDbNull(tbm_AgTelefonica.Fields("ENDAGT").Value) Then
            txt_ENDAGT.Text = ""
        Else
            txt_ENDAGT.Text = Trim(tbm_AgTelefonica.Fields("ENDAGT").Value)
        End If
        If IsDbNull(tbm_AgTelefonica.Fields("BAIAGT").Value) Then
            txt_BAIAGT.Text = ""
        Else
            txt_BAIAGT.Text = Trim(tbm_AgTelefonica.Fields("BAIAGT").Value)
        End If
        If IsDbNull(tbm_AgTelefonica.Fields("CIDAGT").Value) Then
            txt_CIDAGT.Text = ""
        Else
            txt_CIDAGT.Text = Trim(tbm_AgTelefonica.Fields("CIDAGT").Value)
        End If
        If IsDbNull(tbm_AgTelefonica.Fields("ESTAGT").Value) Then
            txt_ESTAGT.Text = ""
        Else
            txt_ESTAGT.Text = Trim(tbm_AgTelefonica.Fields("ESTAGT").Value)
        End If
        If IsDbNull(tbm_AgTelefonica.Fields("CEPAGT").Value) Then
            txt_CEPAGT.Text = ""
        Else
            txt_CEPAGT.Text = Trim(tbm_AgTelefonica.Fields("CEPAGT").Value)
        End If
        If IsDbNull(tbm_AgTelefonica.Fields("CONAGT").Value) Then
            txt_CONAGT.Text = ""
        Else
            txt_CONAGT.Text = Trim(tbm_AgTelefonica.Fields("CONAGT").Value)
        End If
        If IsDbNull(tbm_AgTelefonica.Fields("TE1AGT").Value) Then
            txt_TE1AGT.Text = ""
        Else
            txt_TE1AGT.Text = Trim(tbm_AgTelefonica.Fields("TE1AGT").Value)
        End If
        If IsDbNull(tbm_AgTelefonica.Fields("TE2AGT").Value) Then
            txt_TE2AGT.Text = ""
        Else
            txt_TE2AGT.Text = Trim(tbm_AgTelefonica.Fields("TE2AGT").Value)
        End If
        If IsDbNull(tbm_AgTelefonica.Fields("FAXAGT").Value) Then
            txt_FAXAGT.Text = ""
        Else
            txt_FAXAGT.Text = Trim(tbm_AgTelefonica.Fields("FAXAGT").Value)
        End If
        If IsDbNull(tbm_AgTelefonica.Fields("EMAAGT").Value) Then
            txt_EMAAGT.Text = ""
        Else
            txt_EMAAGT.Text = Trim(tbm_AgTelefonica.Fields("EMAAGT").Value)
        End If
        If IsDbNull(tbm_AgTelefonica.Fields("HPGAGT").Value) Then
            txt_HPGAGT.Text = ""
        Else
            txt_HPGAGT.Text = Trim(tbm_AgTelefonica.Fields("HPGAGT").Value)
        End If
        If IsDbNull(tbm_AgTelefonica.Fields("OBSAGT").Value) Then
            txt_OBSAGT.Text = ""
        Else
            txt_OBSAGT.Text = Trim(tbm_AgTelefonica.Fields("OBSAGT").Value)
        End If
        VariaveisRecupera = True

        Exit Function
TrataErro:
        ' A True answer retries the failed statement. Otherwise the function returns False and
        ' warns the user.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        VariaveisRecupera = False
        MsgBox("Agenda Telefônica não foi recuperada.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")

    End Function

    ''' <summary>
    ''' Writes every control into the current row. It only works between AddNew or Edit and Update,
    ''' and EditarSalvarCadastro keeps that order. Empty boxes are stored as empty strings, not
    ''' Null.
    ''' </summary>
    Function VariaveisSalva() As Boolean

        On Error GoTo TrataErro

        tbm_AgTelefonica.Fields("NUMAGT").Value = txt_NUMAGT.Text
        ' The doctor is stored as the item data of the selected combo entry, which is 0 for the
        ' practice-wide entry.
        tbm_AgTelefonica.Fields("MEDICO").Value = GetItemDataCbox(cbo_MEDAGT, cbo_MEDAGT.SelectedIndex)
        tbm_AgTelefonica.Fields("NOMAGT").Value = txt_NOMAGT.Text
        tbm_AgTelefonica.Fields("CATAGT").Value = txt_CATAGT.Text
        tbm_AgTelefonica.Fields("ENDAGT").Value = txt_ENDAGT.Text
        tbm_AgTelefonica.Fields("BAIAGT").Value = txt_BAIAGT.Text
        tbm_AgTelefonica.Fields("CIDAGT").Value = txt_CIDAGT.Text
        tbm_AgTelefonica.Fields("ESTAGT").Value = txt_ESTAGT.Text
        tbm_AgTelefonica.Fields("CEPAGT").Value = txt_CEPAGT.Text
        tbm_AgTelefonica.Fields("CONAGT").Value = txt_CONAGT.Text
        tbm_AgTelefonica.Fields("TE1AGT").Value = txt_TE1AGT.Text
        tbm_AgTelefonica.Fields("TE2AGT").Value = txt_TE2AGT.Text
        tbm_AgTelefonica.Fields("FAXAGT").Value = txt_FAXAGT.Text
        tbm_AgTelefonica.Fields("EMAAGT").Value = txt_EMAAGT.Text
        tbm_AgTelefonica.Fields("HPGAGT").Value = txt_HPGAGT.Text
        tbm_AgTelefonica.Fields("OBSAGT").Value = txt_OBSAGT.Text
        VariaveisSalva = True

        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        VariaveisSalva = False
        MsgBox("Agenda Telefônica não foi salva.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")

    End Function

    ''' <summary>
    ''' Rejects numbers of zero or less. During "alteração" with the number unchanged it accepts
    ''' without a lookup, so the record does not clash with itself. Otherwise a Seek on the whole
    ''' table rejects any number already used, even by another doctor's contact. Example: inclusion
    ''' of 12 when 12 exists returns False.
    ''' </summary>
    Function VerificaNumero(ByRef Num As Integer) As Boolean

        If Num > 0 Then
            If operacao = "inclusão" Or Num <> NUMANT Then
                tbc_AgTelefonica.Index = "NUMAGT"
                tbc_AgTelefonica.Seek("=", Num)
                If tbc_AgTelefonica.NoMatch Then
                    VerificaNumero = True
                Else
                    Dim NomeAgenda As String
                    Dim NomeMedico As String
                    NomeAgenda = RTrim(tbc_AgTelefonica.Fields("NOMAGT").Value)
                    ' The message shows the raw MEDICO value stored on the clashing row.
                    NomeMedico = RTrim(tbc_AgTelefonica.Fields("MEDICO").Value)
                    MsgBox("Agenda Telefônica (" & NomeAgenda & " / Med. " & NomeMedico & ") já cadastrada com este número !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                    VerificaNumero = False
                End If
            Else
                VerificaNumero = True
            End If
        Else
            MsgBox("Número inválido !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            VerificaNumero = False
        End If

    End Function

    ''' <summary>
    ''' Requires at least three non-blank characters, so "AB" is refused. The duplicate rule mirrors
    ''' VerificaNumero: the name is looked up by exact match on the NOMAGT index over the whole
    ''' table.
    ''' </summary>
    Function VerificaNome(ByRef NOM As String) As Boolean

        If Trim(NOM) <> "" And Len(Trim(NOM)) > 2 Then
            If operacao = "inclusão" Or NOM <> NOMANT Then
                tbc_AgTelefonica.Index = "NOMAGT"
                tbc_AgTelefonica.Seek("=", NOM)
                If tbc_AgTelefonica.NoMatch Then
                    VerificaNome = True
                Else
                    Dim NUMMED As Integer
                    Dim NomeMedico As String
                    NUMMED = tbc_AgTelefonica.Fields("NUMAGT").Value
                    NomeMedico = RTrim(tbc_AgTelefonica.Fields("MEDICO").Value)
                    MsgBox("Agenda Telefônica (No. " & NUMMED & " / Med. " & NomeMedico & ") já cadastrada com este nome !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                    VerificaNome = False
                End If
            Else
                VerificaNome = True
            End If
        Else
            MsgBox("Nome inválido !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            VerificaNome = False
        End If

    End Function

    ''' <summary>
    ''' Sets the base query and opens both recordsets. The working one starts on the last row in
    ''' OrderBy because of "desc". Any error not retried returns False, and Load then leaves the
    ''' form unset.
    ''' </summary>
    Function AbrirTabelas() As Boolean

        On Error GoTo TrataErro
        SelectGer = "select top 1 * from AgendaTelefonica"
        SelectMan = SelectGer & " where " & FiltroMed & " order by " & OrderBy & " desc"
        tbm_AgTelefonica = dbg_Sistema.OpenRecordset(SelectMan)
        tbc_AgTelefonica = dbg_Sistema.OpenRecordset(Tabela, , RecordsetOptionEnum.dbReadOnly)
        AbrirTabelas = True

        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        AbrirTabelas = False

    End Function

    ''' <summary>
    ''' Rebuilds the doctor list while keeping the current choice. It reads the selected item data
    ''' first, and after the rebuild ProcuraMedico falls back to index 0 if that doctor is gone.
    ''' </summary>
    Sub AtualizaMedicos()

        Dim med As Short
        If IsNumeric(cbo_MEDAGT.SelectedIndex) And cbo_MEDAGT.SelectedIndex >= 0 Then
            med = GetItemDataCbox(cbo_MEDAGT, cbo_MEDAGT.SelectedIndex)
        Else
            med = 0
        End If
        TabelaMedicos()
        cbo_MEDAGT.SelectedIndex = ProcuraMedico(med)

    End Sub

    ''' <summary>
    ''' Index 0 is always the practice-wide entry with data 0. A user tied to one doctor (vag_MEDUSU
    ''' not 0) gets only that doctor. Otherwise doctors 1 to vag_QTDMED are added, with those
    ''' flagged in vag_CANMED left out only during "inclusão". Each item keeps vag_NUMMED as data
    ''' and vag_SIGMED as text.
    ''' </summary>
    Sub TabelaMedicos()

        Dim Itens As Short
        cbo_MEDAGT.Items.Clear()
        cbo_MEDAGT.Items.Add(New MeuItemData(0, "Consultório(todos)"))
        If vag_MEDUSU <> 0 Then
            cbo_MEDAGT.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            For Itens = 1 To vag_QTDMED
                If operacao = "inclusão" Then
                    If Not vag_CANMED(Itens) Then
                        cbo_MEDAGT.Items.Add(New MeuItemData(vag_NUMMED(Itens), vag_SIGMED(Itens)))
                    End If
                Else
                    cbo_MEDAGT.Items.Add(New MeuItemData(vag_NUMMED(Itens), vag_SIGMED(Itens)))
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Two states: while editing only Save and Cancel work, and while browsing everything except
    ''' those two works.
    ''' </summary>
    Sub HabilitaObjetosComandos()

        Select Case operacao
            Case "inclusão", "alteração"
                cmd_Anterior.Enabled = False
                cmd_Proximo.Enabled = False
                cmd_Primeiro.Enabled = False
                cmd_Ultimo.Enabled = False
                cmd_Incluir.Enabled = False
                cmd_Modificar.Enabled = False
                cmd_Excluir.Enabled = False
                cmd_Localizar.Enabled = False
                cmd_Salvar.Enabled = True
                cmd_Cancelar.Enabled = True
            Case Else
                cmd_Salvar.Enabled = False
                cmd_Anterior.Enabled = True
                cmd_Proximo.Enabled = True
                cmd_Primeiro.Enabled = True
                cmd_Ultimo.Enabled = True
                cmd_Incluir.Enabled = True
                cmd_Modificar.Enabled = True
                cmd_Excluir.Enabled = True
                cmd_Localizar.Enabled = True
                cmd_Cancelar.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' All data inputs follow CON. The address and postal-code buttons are always switched off
    ''' here, and the TextChanged handlers turn them back on once text is present during editing.
    ''' </summary>
    Sub HabilitaObjetosdeDados(ByRef CON As String)

        txt_NUMAGT.Enabled = CON
        cbo_MEDAGT.Enabled = CON
        txt_NOMAGT.Enabled = CON
        txt_CATAGT.Enabled = CON
        txt_ENDAGT.Enabled = CON
        cmd_Endereco.Enabled = False
        txt_BAIAGT.Enabled = CON
        txt_CIDAGT.Enabled = CON
        txt_ESTAGT.Enabled = CON
        txt_CEPAGT.Enabled = CON
        cmd_CEP.Enabled = False
        txt_CONAGT.Enabled = CON
        txt_TE1AGT.Enabled = CON
        txt_TE2AGT.Enabled = CON
        txt_FAXAGT.Enabled = CON
        txt_EMAAGT.Enabled = CON
        txt_HPGAGT.Enabled = CON
        txt_OBSAGT.Enabled = CON

    End Sub

    ''' <summary>
    ''' When CON is true, the button for the order already in use is disabled and the other one
    ''' enabled. When CON is false, both are disabled, as they are during inclusion and
    ''' modification.
    ''' </summary>
    Sub HabilitaObjetosOrdem(ByRef CON As String)
        If CON Then
            Select Case OrderBy
                Case "NUMAGT"
                    cmd_OrdCodigo.Enabled = False
                    cmd_OrdNome.Enabled = True
                Case "NOMAGT"
                    cmd_OrdCodigo.Enabled = True
                    cmd_OrdNome.Enabled = False
                Case Else
                    cmd_OrdCodigo.Enabled = True
                    cmd_OrdNome.Enabled = True
            End Select
        Else
            cmd_OrdCodigo.Enabled = CON
            cmd_OrdNome.Enabled = CON
        End If

    End Sub

    ''' <summary>
    ''' An empty table starts numbering at 1.
    ''' </summary>
    Function ProximoNumero() As Integer
        ' The check and the highest number both use the whole table's NUMAGT index. New numbers
        ' are therefore unique across all doctors. For
        ' example, a highest NUMAGT of 41 gives 42.
        If tbc_AgTelefonica.RecordCount > 0 Then
            tbc_AgTelefonica.Index = "NUMAGT"
            tbc_AgTelefonica.MoveLast()
            ProximoNumero = tbc_AgTelefonica.Fields("NUMAGT").Value + 1
        Else
            ProximoNumero = 1
        End If
    End Function

    ''' <summary>
    ''' Linear search over the combo item data. It returns the index of the first match, or 0 when
    ''' none matches. With data 0, 5, 7, CON = 7 gives 2 and CON = 9 gives 0.
    ''' </summary>
    Function ProcuraMedico(ByVal CON As Short) As Short
        Dim achei As Boolean : Dim i As Short
        achei = False
        For i = 0 To cbo_MEDAGT.Items.Count - 1
            If GetItemDataCbox(cbo_MEDAGT, i) = CON Then
                achei = True
                Exit For
            End If
        Next
        ProcuraMedico = IIf(achei, i, 0)
    End Function

    ''' <summary>
    ''' Maps the selected item data to a position in the doctor arrays through mdg_IndiceMedico. A
    ''' position that is not above 0 gives an empty name.
    ''' </summary>
    Private Function NomeMedicoSelecionado() As String
        Dim Med As Short = mdg_IndiceMedico(GetItemDataCbox(cbo_MEDAGT, cbo_MEDAGT.SelectedIndex))
        Return If(Med > 0, vag_NOMMED(Med), "")
    End Function

    ''' <summary>
    ''' Opens the nearest row before the one shown: "&lt;" plus descending order with top 1. In
    ''' number order with 10 shown, the result is the highest NUMAGT below 10. If none exists, the
    ''' warning is followed by "&gt;= 10" ascending, which normally reopens the same contact.
    ''' </summary>
    Sub EditarAnteriorCadastro()

        If tbm_AgTelefonica.RecordCount > 0 Then
            Select Case OrderBy
                Case "NUMAGT"
                    FiltroMan = FiltroMed & " and NUMAGT < " & Val(txt_NUMAGT.Text)
                Case "NOMAGT"
                    FiltroMan = FiltroMed & " and NOMAGT < '" & Replace(Trim(txt_NOMAGT.Text), "'", "''") & "'"
            End Select
            SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy & " desc"
            tbm_AgTelefonica = dbg_Sistema.OpenRecordset(SelectMan)
            If tbm_AgTelefonica.RecordCount = 0 Then
                MsgBox("Não existe Agenda Telefônica anterior a atual !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                Select Case OrderBy
                    Case "NUMAGT"
                        FiltroMan = FiltroMed & " and NUMAGT >= " & Val(txt_NUMAGT.Text)
                    Case "NOMAGT"
                        FiltroMan = FiltroMed & " and NOMAGT >= '" & Replace(Trim(txt_NOMAGT.Text), "'", "''") & "'"
                End Select
                SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
                tbm_AgTelefonica = dbg_Sistema.OpenRecordset(SelectMan)
            End If
            ' Empty only when even the fallback finds nothing, for example when the shown contact
            ' no longer exists and nothing follows it. The form then goes blank with the next
            ' number.
            If tbm_AgTelefonica.RecordCount > 0 Then
                VariaveisRecupera()
            Else
                MsgBox("Não há mais Agenda Telefônica cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                VariaveisLimpa()
            End If
        Else
            MsgBox("Não há nenhuma Agenda Telefônica cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Mirror of EditarAnteriorCadastro: "&gt;" ascending for the next row, and "&lt;=" descending
    ''' as the fallback that keeps the current contact.
    ''' </summary>
    Sub EditarProximoCadastro()

        If tbm_AgTelefonica.RecordCount > 0 Then
            Select Case OrderBy
                Case "NUMAGT"
                    FiltroMan = FiltroMed & " and NUMAGT > " & Val(txt_NUMAGT.Text)
                Case "NOMAGT"
                    FiltroMan = FiltroMed & " and NOMAGT > '" & Replace(Trim(txt_NOMAGT.Text), "'", "''") & "'"
            End Select
            SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
            tbm_AgTelefonica = dbg_Sistema.OpenRecordset(SelectMan)
            If tbm_AgTelefonica.RecordCount = 0 Then
                MsgBox("Não existe Agenda Telefônica próxima a atual !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                Select Case OrderBy
                    Case "NUMAGT"
                        FiltroMan = FiltroMed & " and NUMAGT <= " & Val(txt_NUMAGT.Text)
                    Case "NOMAGT"
                        FiltroMan = FiltroMed & " and NOMAGT <= '" & Replace(Trim(txt_NOMAGT.Text), "'", "''") & "'"
                End Select
                SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy & " desc"
                tbm_AgTelefonica = dbg_Sistema.OpenRecordset(SelectMan)
            End If
            If tbm_AgTelefonica.RecordCount > 0 Then
                VariaveisRecupera()
            Else
                MsgBox("Não há mais Agenda Telefônica cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                VariaveisLimpa()
            End If
        Else
            MsgBox("Não há nenhuma Agenda Telefônica cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' First row in the current order, within the doctor filter. With no rows the form is cleared
    ''' before the warning.
    ''' </summary>
    Sub EditarPrimeiroCadastro()

        SelectMan = SelectGer & " where " & FiltroMed & " order by " & OrderBy & " asc"
        tbm_AgTelefonica = dbg_Sistema.OpenRecordset(SelectMan)
        If tbm_AgTelefonica.RecordCount > 0 Then
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Agenda Telefônica cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Last row in the current order, through descending order with top 1. EditarPrimeiroCadastro
    ''' mirrors it.
    ''' </summary>
    Sub EditarUltimoCadastro()
        SelectMan = SelectGer & " where " & FiltroMed & " order by " & OrderBy & " desc"
        tbm_AgTelefonica = dbg_Sistema.OpenRecordset(SelectMan)
        If tbm_AgTelefonica.RecordCount > 0 Then
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Agenda Telefônica cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If

    End Sub

    Sub EditarIncluirCadastro()

        On Error GoTo TrataErro
        ' Access levels below 2 cannot include, modify or delete.
        If vag_ACEAGT < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        Else
            'guarda valores iniciais
            NUMANT = txt_NUMAGT.Text
            NOMANT = txt_NOMAGT.Text
            ' A bookmark is saved only when a row is current. EditarCancelarCadastro tests
            ' RecordCount before using it.
            If tbm_AgTelefonica.RecordCount Then
                BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_AgTelefonica.Bookmark)
            End If
            'cria registro vazio no recordset
            tbm_AgTelefonica.AddNew()
            'recarrega variáveis com valores padrão
            operacao = "inclusão"
            ' operacao is set before TabelaMedicos because that method reads it to leave doctors
            ' flagged in vag_CANMED out of the list.
            TabelaMedicos()
            VariaveisLimpa()
            HabilitaObjetosdeDados(True)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(False)
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEAGT, operacao)
            txt_NUMAGT.Focus()
        End If

        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If

    End Sub

    ''' <summary>
    ''' Deletes the contact on screen after confirmation, which defaults to No. LocalizaRegistro
    ''' first reopens it as an editable dynaset and reloads the boxes; when it is gone, nothing is
    ''' deleted.
    ''' </summary>
    Sub EditarExcluirCadastro()

        On Error GoTo TrataErro
        Dim NUMERO
        If vag_ACEAGT < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        Else
            If tbm_AgTelefonica.RecordCount > 0 Then
                NUMERO = txt_NUMAGT.Text
                If LocalizaRegistro(NUMERO) Then
                    If MsgBox("Confirma exclusão do cadastro da Agenda Telefônica ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                        tbm_AgTelefonica.Delete()
                        ' The boxes still hold the deleted contact's values. The move therefore
                        ' goes to the previous contact, then to the next, and finally to a blank
                        ' form, just as EditarAnteriorCadastro does.
                        Select Case OrderBy
                            Case "NUMAGT"
                                FiltroMan = FiltroMed & " and NUMAGT < " & Val(txt_NUMAGT.Text)
                            Case "NOMAGT"
                                FiltroMan = FiltroMed & " and NOMAGT < '" & Replace(Trim(txt_NOMAGT.Text), "'", "''") & "'"
                        End Select
                        SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy & " desc"
                        tbm_AgTelefonica = dbg_Sistema.OpenRecordset(SelectMan)
                        If tbm_AgTelefonica.RecordCount = 0 Then
                            Select Case OrderBy
                                Case "NUMAGT"
                                    FiltroMan = FiltroMed & " and NUMAGT >= " & Val(txt_NUMAGT.Text)
                                Case "NOMAGT"
                                    FiltroMan = FiltroMed & " and NOMAGT >= '" & Replace(Trim(txt_NOMAGT.Text), "'", "''") & "'"
                            End Select
                            SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
                            tbm_AgTelefonica = dbg_Sistema.OpenRecordset(SelectMan)
                        End If
                        If tbm_AgTelefonica.RecordCount > 0 Then
                            VariaveisRecupera()
                        Else
                            MsgBox("Não há mais Agenda Telefônica cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                            VariaveisLimpa()
                        End If
                    End If
                End If
            Else
                MsgBox("Não há nenhuma Agenda Telefônica cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            End If
        End If

        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If

    End Sub

    ''' <summary>
    ''' Reopens the shown contact through LocalizaRegistro, keeps the number, name and bookmark for
    ''' the duplicate checks and cancel, then starts Edit. The number box stays locked, so a
    ''' modified contact keeps its NUMAGT.
    ''' </summary>
    Sub EditarModificarCadastro()

        On Error GoTo TrataErro
        If vag_ACEAGT < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        Else
            If tbm_AgTelefonica.RecordCount > 0 Then
                If LocalizaRegistro(txt_NUMAGT.Text) Then
                    'guarda valores iniciais
                    NUMANT = txt_NUMAGT.Text
                    NOMANT = txt_NOMAGT.Text
                    BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_AgTelefonica.Bookmark)
                    tbm_AgTelefonica.Edit()
                    operacao = "alteração"
                    HabilitaObjetosdeDados(True)
                    HabilitaObjetosComandos()
                    HabilitaObjetosOrdem(False)
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEAGT, operacao)
                    txt_NUMAGT.Enabled = False
                    cbo_MEDAGT.Focus()
                End If
            Else
                MsgBox("Não há nenhuma Agenda Telefônica cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            End If
        End If

        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If

    End Sub

    Function EditarSalvarCadastro() As Boolean

        On Error GoTo TrataErro
        Dim NUMERO As Integer
        EditarSalvarCadastro = False
        ' Each check shows its own message. The AddNew or Edit stays pending, so the user can
        ' correct the field or cancel.
        NUMERO = Val(txt_NUMAGT.Text)
        ' NUMERO is passed by reference, and the same value is later used to reopen the saved
        ' contact.
        If Not VerificaNumero(NUMERO) Then
            txt_NUMAGT.Focus()
            Exit Function
        End If
        If Not VerificaNome(txt_NOMAGT.Text) Then
            txt_NOMAGT.Focus()
            Exit Function
        End If
        ' If VariaveisSalva fails, Update is not called. The function returns False and operacao
        ' stays set.
        If VariaveisSalva() Then
            tbm_AgTelefonica.Update()
            EditarSalvarCadastro = True
            operacao = ""
            ' Browsing lists every doctor again, inclusion had left the cancelled ones out.
            TabelaMedicos()
            ' The one-row recordset is reopened on the saved contact, which also shows it.
            LocalizaRegistro(NUMERO)
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEAGT, operacao)
        End If

        Exit Function
TrataErro:
        ' Without a retry the function returns False and the record stays pending.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If

    End Function

    ''' <summary>
    ''' Does nothing while browsing.
    ''' </summary>
    Sub EditarCancelarCadastro()

        On Error GoTo TrataErro
        If operacao <> "" Then
            ' Drops the pending AddNew or Edit and goes back to the contact shown before it
            ' began.
            tbm_AgTelefonica.CancelUpdate()
            operacao = ""
            TabelaMedicos()
            ' After an inclusion begun on an empty recordset no bookmark was stored, so the form
            ' is cleared instead. Otherwise the saved string is turned back into bytes to
            ' reposition the recordset.
            If tbm_AgTelefonica.RecordCount > 0 Then
                tbm_AgTelefonica.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
                VariaveisRecupera()
            Else
                VariaveisLimpa()
            End If
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEAGT, operacao)
        End If

        Exit Sub
TrataErro:
        ' Without a retry the next statement runs, so the form still returns to browsing.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        Resume Next

    End Sub

    ''' <summary>
    ''' Opens the shared search form on AgendaTelefonica, limited by FiltroMed, with orders by
    ''' number, name and category. The chosen value is treated as NUMAGT by LocalizaRegistro.
    ''' </summary>
    Sub EditarLocalizarCadastro()

        ReDim vag_CAMPES(2)
        ReDim vag_ORDPES(2, 3)

        Dim tem_registro As Boolean
        ' The emptiness test uses the whole table, not only the doctor's filtered rows.
        tem_registro = tbc_AgTelefonica.RecordCount > 0
        If tem_registro Then
            vag_TABPES = Tabela
            vag_FILPES = FiltroMed
            vag_ORDPES(0, 1) = "Código da Agenda Telefônica"
            vag_ORDPES(0, 2) = "NUMAGT"
            vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Nome da Agenda Telefônica"
            vag_ORDPES(1, 2) = "NOMAGT"
            vag_ORDPES(1, 3) = "A"
            vag_ORDPES(2, 1) = "Categoria da Agenda Telefônica"
            vag_ORDPES(2, 2) = "CATAGT"
            vag_ORDPES(2, 3) = "A"
            vag_CAMPES(0) = "NUMAGT"
            vag_CAMPES(1) = "NOMAGT"
            vag_CAMPES(2) = "CATAGT"
            vag_MULPES = False
            vag_RETPES(0) = -1
            mdg_LerFormulario(frm_Localizar, 1, 9)
            If vag_RETPES(0) >= 0 Then
                LocalizaRegistro(vag_RETPES(0))
            End If
        Else
            MsgBox("Não há nenhuma Agenda Telefônica cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Lists only the contact on screen, by its number. The header name is the selected doctor, or
    ''' "Consultório" for the practice-wide entry. Nothing is listed when the number box is blank.
    ''' </summary>
    Sub EditarImprimirCadastro()

        Dim SQL As String
        Dim NOMMED As String
        If cbo_MEDAGT.SelectedIndex <> 0 Then
            NOMMED = NomeMedicoSelecionado()
        Else
            NOMMED = "Consultório"
        End If
        If Trim(txt_NUMAGT.Text) <> "" Then
            SQL = "select * from AgendaTelefonica where NUMAGT = " & Val(txt_NUMAGT.Text)
            mdg_ListaAgTelefonicas(SQL, NOMMED)
        End If

    End Sub

    ''' <summary>
    ''' Closing goes through FormClosing, which asks about any pending inclusion or modification.
    ''' </summary>
    Sub EditarFecharCadastro()
        Me.Close()
    End Sub

    Function LocalizaRegistro(ByRef Num As Object) As Boolean

        ' Val converts the argument, so "42" and 42 both give "NUMAGT = 42".
        FiltroMan = " and NUMAGT = " & Val(Num)
        SelectMan = SelectGer & " where " & FiltroMed & FiltroMan & " order by " & OrderBy
        ' Modify and delete first reopen the row here as an optimistic dynaset so that Edit and
        ' Delete run on it. FiltroMan starts with " and " because it is appended straight
        ' after FiltroMed.
        tbm_AgTelefonica = dbg_Sistema.OpenRecordset(SelectMan, RecordsetTypeEnum.dbOpenDynaset, RecordsetOptionEnum.dbSeeChanges, LockTypeEnum.dbOptimistic)
        ' Any empty result, including a number outside the doctor filter, shows the
        ' deleted-by-another-user message and moves to the last contact. It returns False, so
        ' callers skip their edit or delete.
        If tbm_AgTelefonica.RecordCount > 0 Then
            LocalizaRegistro = True
            VariaveisRecupera()
        Else
            LocalizaRegistro = False
            MsgBox("Agenda Telefônica excluída por outro usuário !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            EditarUltimoCadastro()
        End If

    End Function

    ''' <summary>
    ''' Fixed tooltips for every control. The Cancel text set here is later replaced by
    ''' cmd_Cancelar_MouseMove with one naming the current operation.
    ''' </summary>
    Sub ConfiguraToolTipText()

        ToolTip1.SetToolTip(cmd_Anterior, "Move para o cadastro anterior")
        ToolTip1.SetToolTip(cmd_Proximo, "Move para o próximo cadastro")
        ToolTip1.SetToolTip(cmd_Primeiro, "Move para o primeiro cadastro")
        ToolTip1.SetToolTip(cmd_Ultimo, "Move para o último cadastro")
        ToolTip1.SetToolTip(cmd_OrdNome, "Ordena cadastro por nome")
        ToolTip1.SetToolTip(cmd_OrdCodigo, "Ordena cadastro por código")
        ToolTip1.SetToolTip(cmd_Incluir, "Inclui novo cadastro")
        ToolTip1.SetToolTip(cmd_Modificar, "Modifica cadastro atual")
        ToolTip1.SetToolTip(cmd_Excluir, "Exclui cadastro atual")
        ToolTip1.SetToolTip(cmd_Localizar, "Localiza cadastro")
        ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")
        ToolTip1.SetToolTip(txt_NUMAGT, "Digite o número da Agenda Telefônica")
        ToolTip1.SetToolTip(cbo_MEDAGT, "Escolha o Médico ou Profissional o qual a Agenda Telefônica pertence")
        ToolTip1.SetToolTip(txt_NOMAGT, "Digite o nome da Agenda Telefônica")
        ToolTip1.SetToolTip(txt_CATAGT, "Digite a categoria da Agenda Telefônica")
        ToolTip1.SetToolTip(txt_ENDAGT, "Digite o endereço da Agenda Telefônica")
        ToolTip1.SetToolTip(cmd_Endereco, "Localiza endereço pelo logradouro digitado ao lado, digitar somente logradouro para esta pesquisa (sem Rua, Avenida,..,etc.)")
        ToolTip1.SetToolTip(txt_BAIAGT, "Digite o nome do bairro onde reside a Agenda Telefônica")
        ToolTip1.SetToolTip(txt_CIDAGT, "Digite o nome da cidade onde reside a Agenda Telefônica")
        ToolTip1.SetToolTip(txt_ESTAGT, "Digite a sigla do estado onde reside a Agenda Telefônica")
        ToolTip1.SetToolTip(txt_CEPAGT, "Digite o número do CEP do local onde reside a Agenda Telefônica")
        ToolTip1.SetToolTip(cmd_CEP, "Localiza endereço pelo CEP digitado ao lado")
        ToolTip1.SetToolTip(txt_CONAGT, "Digite o nome do contato da Agenda Telefônica")
        ToolTip1.SetToolTip(txt_TE1AGT, "Digite o número do telefone(1) da Agenda Telefônica")
        ToolTip1.SetToolTip(txt_TE2AGT, "Digite o número do telefone(2) da Agenda Telefônica")
        ToolTip1.SetToolTip(txt_FAXAGT, "Digite o número do fax da Agenda Telefônica")
        ToolTip1.SetToolTip(txt_EMAAGT, "Digite o E-Mail (endereço eletrônico para correspondência) da Agenda Telefônica")
        ToolTip1.SetToolTip(cmd_Email, "Enviar e-mail para a Agenda Telefônica")
        ToolTip1.SetToolTip(txt_HPGAGT, "Digite a Home Page (endereço eletrônico) da Agenda Telefônica")
        ToolTip1.SetToolTip(txt_OBSAGT, "Digite as observações refente à Agenda Telefônica")

    End Sub

End Class
