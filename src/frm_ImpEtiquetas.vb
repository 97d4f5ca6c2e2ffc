' Collects choices for printing address or envelope labels and turns them into one SELECT per
' checked registry over the tables Pacientes, AgendaTelefonica, Convenios and Indicacoes. Each
' query goes to its mdg_Etiqueta routine with a label model code and a starting row and column.
' Load fills the combo boxes before VariaveisLimpa selects their defaults, and those selections
' fire the change handlers that set up the interval boxes and the row and column lists. The index
' of cbo_FiltroOutros is the key that the change handler, both KeyPress handlers and
' EditarImprimirCadastro all switch on, and operacao carries the form's state between Load,
' activation and cancel.
Option Strict Off
Option Explicit On
Friend Class frm_ImpEtiquetas
	Inherits System.Windows.Forms.Form
	Dim SelCon As String
	''' <summary>
	''' Holds "impressão" from Load until printing ends. It is passed to mdg_ObjetosEdicaoHabilita
	''' on activation, and EditarCancelarCadastro checks it to decide whether to ask before closing.
	''' </summary>
	Public operacao As String

	''' <summary>
	''' Makes the form a child of frmMDI_Sistema and shows that parent, so the form opens inside the
	''' main window.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = frmMDI_Sistema
		frmMDI_Sistema.Show
	End Sub

    Private Sub frm_ImpEtiquetas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call mdg_CentralizaFormulario(Me, 0)

        ' The lists are filled first because VariaveisLimpa selects indices in them, and selecting
        ' an index in an empty combo box throws.
        Call TabelaMedicos()
        Call TabelaFiltroOutros()
        Call TabelaEtiquetas()
        ' Setting the combo indices raises their SelectedIndexChanged handlers. These build the
        ' row and column lists and put the interval boxes in the no-filter state.
        Call VariaveisLimpa()
        Call ConfiguraToolTipText()
        ' Marks a print as open, so Cancel asks for confirmation before closing.
        operacao = "impressão"
        vag_SITFRM = True

    End Sub
    Private Sub frm_ImpEtiquetas_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        ' Points the parent's help provider at this form's topic each time the form comes to the
        ' front.
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Impressão de Etiquetas de Endereçamento ou Envelope")
        ' Enables the shared edit controls for the current operacao. Deactivate and FormClosing
        ' disable them again, so they follow whichever child is active.
        Call mdg_ObjetosEdicaoHabilita("geral", vag_ACIMOV, operacao)

    End Sub

    Private Sub frm_ImpEtiquetas_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub

    Private Sub frm_ImpEtiquetas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub

    ''' <summary>
    ''' Envelope output applies only to the patient list, the one place EditarImprimirCadastro reads
    ''' it. Unchecking patients therefore disables the envelope box and clears it.
    ''' </summary>
    Private Sub chk_ListagensPacientes_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_ListagensPacientes.CheckedChanged

        If chk_ListagensPacientes.Checked = True Then
            chk_Envelope.Enabled = True
        Else
            chk_Envelope.Enabled = False
            chk_Envelope.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Keeps the two order options opposite. Setting the other option raises its handler, which
    ''' finds the pair already consistent, so the calls stop after one round.
    ''' </summary>
    Private Sub opt_OrdemCodigo_CheckedChanged(sender As Object, e As EventArgs) Handles opt_OrdemCodigo.CheckedChanged

        If opt_OrdemCodigo.Checked = True Then
            opt_OrdemNome.Checked = False
        Else
            opt_OrdemNome.Checked = True
        End If

    End Sub

    Private Sub opt_OrdemNome_CheckedChanged(sender As Object, e As EventArgs) Handles opt_OrdemNome.CheckedChanged

        If opt_OrdemNome.Checked = True Then
            opt_OrdemCodigo.Checked = False
        Else
            opt_OrdemCodigo.Checked = True
        End If

    End Sub

    Private Sub cmd_Imprimir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Imprimir.Click

        Call EditarImprimirCadastro()

    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        Call EditarCancelarCadastro()
    End Sub


    Sub TabelaMedicos()
        cbo_Medicos.Items.Clear()

        If vag_MEDUSU <> 0 Then
            cbo_Medicos.Items.Add(New MeuItemData(-1, "<Todos>"))
            cbo_Medicos.Items.Add(New MeuItemData(0, "<Consultório>"))
            cbo_Medicos.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            Dim Contador As Int16
            cbo_Medicos.Items.Add(New MeuItemData(-1, "<Todos>"))
            cbo_Medicos.Items.Add(New MeuItemData(0, "<Consultório>"))
            For Contador = 1 To vag_QTDMED
                If Not vag_CANMED(Contador) Then
                    cbo_Medicos.Items.Add(New MeuItemData(vag_NUMMED(Contador), vag_SIGMED(Contador)))
                End If
            Next Contador
        End If

    End Sub
    ''' <summary>
    ''' Positions 0 to 5 are the filter codes switched on throughout the form, so inserting or
    ''' reordering items changes which branch handles each filter.
    ''' </summary>
    Private Sub TabelaFiltroOutros()

        cbo_FiltroOutros.Items.Clear()

        cbo_FiltroOutros.Items.Insert(0, "<Nenhum>")
        cbo_FiltroOutros.Items.Insert(1, "Código(Número)")
        cbo_FiltroOutros.Items.Insert(2, "Nome")
        cbo_FiltroOutros.Items.Insert(3, "Mês Nascimento (paciente e/ou indicação)")
        cbo_FiltroOutros.Items.Insert(4, "Data Nascimento (paciente e/ou indicação)")
        cbo_FiltroOutros.Items.Insert(5, "Indicação (só para paciente)")

    End Sub

    ''' <summary>
    ''' Indices 0, 1 and 2 map to the codes "6X80", "6X81" and "6X87" in EditarImprimirCadastro.
    ''' They also map to the 10x3, 10x2 and 20x4 row and column lists in
    ''' cbo_Etiquetas_SelectedIndexChanged, so all three places must change together.
    ''' </summary>
    Private Sub TabelaEtiquetas()

        cbo_Etiquetas.Items.Clear()

        cbo_Etiquetas.Items.Insert(0, "Pimaco 6x80/Carta - 25,4 x 66,7 mm - 10x3 etiquetas")
        cbo_Etiquetas.Items.Insert(1, "Pimaco 6x81/Carta - 25,4 x 101,6 mm - 10x2 etiquetas")
        cbo_Etiquetas.Items.Insert(2, "Pimaco 6x87/Carta - 12,7 x 44,45 mm - 20x4 etiquetas")


    End Sub

    ''' <summary>
    ''' Sets the defaults: all professionals, the second label model, no filter and order by code.
    ''' </summary>
    Sub VariaveisLimpa()

        cbo_Medicos.SelectedIndex = 0
        cbo_Etiquetas.SelectedIndex = 1
        cbo_FiltroOutros.SelectedIndex = 0
        opt_OrdemCodigo.Checked = True
        opt_OrdemNome.Checked = False

    End Sub
    Private Sub cbo_FiltroOutros_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_FiltroOutros.SelectedIndexChanged

        ' Restores every interval control to enabled, visible and default labels before the branch
        ' below. A previous choice may have hidden the end box (index 5) or relabelled both boxes
        ' (index 4).
        txt_IntervaloInicio.Enabled = True
        txt_IntervaloFim.Enabled = True
        txt_IntervaloFim.Visible = True
        lbl_a.Visible = True
        lbl_De.Enabled = True
        lbl_a.Enabled = True
        lbl_De.Text = "De:"
        lbl_a.Text = "à"

        Select Case cbo_FiltroOutros.SelectedIndex
            Case 0
                ' With no filter, both boxes are emptied and disabled, and EditarImprimirCadastro
                ' adds no condition.
                txt_IntervaloInicio.Enabled = False
                txt_IntervaloFim.Enabled = False
                lbl_De.Enabled = False
                lbl_a.Enabled = False
                txt_IntervaloInicio.Text = ""
                txt_IntervaloFim.Text = ""
                ToolTip1.SetToolTip(txt_IntervaloInicio, "")
                ToolTip1.SetToolTip(txt_IntervaloFim, "")
            Case 1
                ' Six characters with digit-only keys cap each bound at 999999, which is why the
                ' end value gets no upper check later.
                txt_IntervaloInicio.MaxLength = 6
                txt_IntervaloFim.MaxLength = 6
                txt_IntervaloInicio.Text = "1"
                txt_IntervaloFim.Text = "999999"
                ToolTip1.SetToolTip(txt_IntervaloInicio, "Defina o número (1 à 999999) do início do intervalo que se deseja filtrar os cadastros ao lado")
                ToolTip1.SetToolTip(txt_IntervaloFim, "Defina o número (1 à 999999) do fim do intervalo que se deseja filtrar os cadastros ao lado")
            Case 2
                txt_IntervaloInicio.MaxLength = 1
                txt_IntervaloFim.MaxLength = 1
                ' Defaults to the full alphabet, one letter per box.
                txt_IntervaloInicio.Text = "A"
                txt_IntervaloFim.Text = "Z"
                ToolTip1.SetToolTip(txt_IntervaloInicio, "Defina a letra (A à Z) do início do intervalo que se deseja filtrar os cadastros ao lado")
                ToolTip1.SetToolTip(txt_IntervaloFim, "Defina a letra (A à Z) do fim do intervalo que se deseja filtrar os cadastros ao lado")
            Case 3
                txt_IntervaloInicio.MaxLength = 2
                txt_IntervaloFim.MaxLength = 2
                ' Both ends default to the current month, so the filter starts as a single month.
                txt_IntervaloInicio.Text = Today.Month
                txt_IntervaloFim.Text = Today.Month
                ToolTip1.SetToolTip(txt_IntervaloInicio, "Defina o mês de nascimento (1 à 12) do início do intervalo que se deseja filtrar os pacientes e/ou indicações")
                ToolTip1.SetToolTip(txt_IntervaloFim, "Defina o mês de nascimento (1 à 12) do fim do intervalo que se deseja filtrar os os pacientes e/ou indicações")
            Case 4
                ' Here the two boxes are not a range: the start holds the day and the end holds
                ' the month of one birth date. For example, on 15 March they are filled with 15
                ' and 3.
                lbl_De.Text = "Dia:"
                txt_IntervaloInicio.MaxLength = 2
                txt_IntervaloFim.MaxLength = 2
                txt_IntervaloInicio.Text = Today.Day
                txt_IntervaloFim.Text = Today.Month
                lbl_a.Text = "Mês:"
                ToolTip1.SetToolTip(txt_IntervaloInicio, "Defina o dia de nascimento (1 a 31) que se deseja filtrar os pacientes e/ou indicações")
                ToolTip1.SetToolTip(txt_IntervaloFim, "Defina o mês de nascimento (1 a 12) que se deseja filtrar os pacientes e/ou indicações")
            Case 5
                ' Only one referral number is entered, so the end box and its label are hidden.
                txt_IntervaloInicio.MaxLength = 5
                txt_IntervaloFim.Enabled = False
                txt_IntervaloInicio.Text = ""
                txt_IntervaloFim.Text = ""
                txt_IntervaloFim.Visible = False
                lbl_a.Visible = False
                lbl_De.Text = "Número:"
                ToolTip1.SetToolTip(txt_IntervaloInicio, "Defina a código da indicação que se deseja filtrar os pacientes")
                ToolTip1.SetToolTip(txt_IntervaloFim, "")

        End Select

    End Sub

    ''' <summary>
    ''' Converts the key to its code and passes it through the filter for the current filter type. A
    ''' returned 0 counts as a rejected key, and Handled is set so the character is not typed.
    ''' </summary>
    Private Sub txt_IntervaloInicio_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_IntervaloInicio.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Select Case cbo_FiltroOutros.SelectedIndex
            Case 1
                KeyAscii = mdg_NumeroInteiro(KeyAscii)
            Case 2
                ' Name letters are uppercased, so a typed "c" enters as "C", the same case as the
                ' A and Z defaults it is compared against.
                KeyAscii = Asc(UCase(Chr(mdg_Letra(KeyAscii))))
                KeyAscii = mdg_Letra(KeyAscii)
            Case 3
                KeyAscii = mdg_NumeroInteiro(KeyAscii)
            Case 4
                KeyAscii = mdg_NumeroInteiro(KeyAscii)
            Case 5
                KeyAscii = mdg_NumeroInteiro(KeyAscii)

        End Select

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Applies the same key filtering to the end box. There is no branch for index 5, where this
    ''' box is hidden and disabled.
    ''' </summary>
    Private Sub txt_IntervaloFim_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_IntervaloFim.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Select Case cbo_FiltroOutros.SelectedIndex
            Case 1
                KeyAscii = mdg_NumeroInteiro(KeyAscii)
            Case 2
                KeyAscii = Asc(UCase(Chr(mdg_Letra(KeyAscii))))
            Case 3
                KeyAscii = mdg_NumeroInteiro(KeyAscii)
            Case 4
                KeyAscii = mdg_NumeroInteiro(KeyAscii)
        End Select

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub cbo_Etiquetas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Etiquetas.SelectedIndexChanged

        ' Clears both lists before refilling, so switching models never mixes counts. For example,
        ' index 2 gives rows 1 to 20 and columns 1 to 4.
        cbo_LinhaInicial.Items.Clear()
        cbo_ColunaInicial.Items.Clear()
        Select Case cbo_Etiquetas.SelectedIndex
            Case 0
                For i As Int16 = 1 To 10
                    cbo_LinhaInicial.Items.Insert(i - 1, CStr(i))
                Next
                For i As Int16 = 1 To 3
                    cbo_ColunaInicial.Items.Insert(i - 1, CStr(i))
                Next
            Case 1
                For i As Int16 = 1 To 10
                    cbo_LinhaInicial.Items.Insert(i - 1, CStr(i))
                Next
                For i As Int16 = 1 To 2
                    cbo_ColunaInicial.Items.Insert(i - 1, CStr(i))
                Next
            Case 2
                For i As Int16 = 1 To 20
                    cbo_LinhaInicial.Items.Insert(i - 1, CStr(i))
                Next
                For i As Int16 = 1 To 4
                    cbo_ColunaInicial.Items.Insert(i - 1, CStr(i))
                Next
        End Select
        ' Preselects the first row and column, so EditarImprimirCadastro always reads a valid
        ' index.
        cbo_LinhaInicial.SelectedIndex = 0
        cbo_ColunaInicial.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Validates the interval for the chosen filter, builds the professional condition, and picks
    ''' the label model and start position. It then builds and prints one query per checked registry
    ''' in a fixed order: Pacientes, AgendaTelefonica, Convenios, Indicacoes. A failed check shows a
    ''' message, focuses the box and exits before anything prints. After the last list the form
    ''' closes.
    ''' </summary>
    Sub EditarImprimirCadastro()

        Dim NumLst As String = ""
        Dim CodMed As String = ""
        Dim FilMed As String = ""
        Dim FilOut As String = ""
        Dim CmdSql As String = ""
        Dim Ordem As String = ""
        Dim EtiquetaModelo As String = ""
        Dim ContadorListagem As Int16 = 0
        Dim LinhaInicial As Int16
        Dim ColunaInicial As Int16
        ' These Int16 copies of the code interval are used only by the AgendaTelefonica, Convenios
        ' and Indicacoes filters. Pacientes reads the text boxes as Integer directly.
        Dim IntervaloInicio As Int16
        Dim IntervaloFim As Int16

        '=================================================================================
        '== Análisa a seleção dos dados para filtro
        '=================================================================================
        Select Case cbo_FiltroOutros.SelectedIndex
            ' No filter, so there is nothing to validate.
            Case 0
            Case 1
                If Trim(txt_IntervaloInicio.Text) = "" Then
                    MsgBox("Código inválido, digite valor de 1 à 999999 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloInicio.Focus()
                    Exit Sub
                End If
                If CType(txt_IntervaloInicio.Text, Integer) < 1 Or CType(txt_IntervaloInicio.Text, Integer) > 999999 Then
                    MsgBox("Código inválido, digite valor de 1 à 999999 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloInicio.Focus()
                    Exit Sub
                End If
                ' Values above 32700 are clamped to fit Int16. For example, a start of 40000 gives
                ' IntervaloInicio 32700, while the Pacientes filter still uses 40000.
                If CType(txt_IntervaloInicio.Text, Integer) > 32700 Then
                    IntervaloInicio = "32700"
                Else
                    IntervaloInicio = CType(txt_IntervaloInicio.Text, Int16)
                End If
                If Trim(txt_IntervaloFim.Text) = "" Then
                    MsgBox("Código inválido, digite valor de 1 à 999999 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloFim.Focus()
                    Exit Sub
                End If
                ' The bounds are compared as numbers, not text, so a start of 100 and an end of 20
                ' is refused with a message naming 100.
                If CType(txt_IntervaloFim.Text, Int32) < CType(txt_IntervaloInicio.Text, Int32) Then
                    MsgBox("Código inválido, digite valor de " & CType(txt_IntervaloInicio.Text, Integer) & " à 999999 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloFim.Focus()
                    Exit Sub
                End If
                If CType(txt_IntervaloFim.Text, Integer) > 32700 Then
                    IntervaloFim = "32700"
                Else
                    IntervaloFim = CType(txt_IntervaloFim.Text, Int16)
                End If
            Case 2
                If Trim(txt_IntervaloInicio.Text) = "" Then
                    MsgBox("Letra inválido, digite valor de A à Z !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloInicio.Focus()
                    Exit Sub
                End If
                If Trim(txt_IntervaloFim.Text) = "" Then
                    MsgBox("Letra inválido, digite valor de A à Z !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloFim.Focus()
                    Exit Sub
                End If

                ' The letters compare as strings, so a start of "M" with an end of "C" is refused.
                If Trim(txt_IntervaloFim.Text) < Trim(txt_IntervaloInicio.Text) Then
                    MsgBox("Letra inválido, digite valor de " & UCase(Trim(txt_IntervaloInicio.Text)) & " e Z !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloFim.Focus()
                    Exit Sub
                End If
                ' Appends "ZZ" to the end letter so the upper bound takes in names that begin with
                ' it. For example, "C" becomes "CZZ", and "CARLOS" sorts below it. MaxLength is
                ' raised to 3 to match the longer text.
                txt_IntervaloFim.MaxLength = 3
                txt_IntervaloFim.Text = txt_IntervaloFim.Text & "ZZ"
            Case 3
                If Trim(txt_IntervaloInicio.Text) = "" Then
                    MsgBox("Mês inválido, digite valor de 1 à 12 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloInicio.Focus()
                    Exit Sub
                End If
                If CType(txt_IntervaloInicio.Text, Int16) < 1 Or CType(txt_IntervaloInicio.Text, Int16) > 12 Then
                    MsgBox("Mês inválido, digite valor de 1 à 12 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloInicio.Focus()
                    Exit Sub
                End If
                If Trim(txt_IntervaloFim.Text) = "" Then
                    MsgBox("Mês inválido, digite valor de 1 à 12 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloFim.Focus()
                    Exit Sub
                End If
                ' The end month must be at least the start month and no more than 12, so the range
                ' never wraps past December; 11 to 2 is refused.
                If CType(txt_IntervaloFim.Text, Int16) < CType(txt_IntervaloInicio.Text, Int16) Or CType(txt_IntervaloFim.Text, Int16) > 12 Then
                    MsgBox("Mês inválido, digite valor de " & CType(txt_IntervaloInicio.Text, Int16) & " à 12 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloFim.Focus()
                    Exit Sub
                End If
            Case 4
                ' The start is the day (1 to 31) and the end is the month (1 to 12) of one birth
                ' date, checked separately.
                If Trim(txt_IntervaloInicio.Text) = "" Then
                    MsgBox("Dia inválido, digite valor de 1 à 31 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloInicio.Focus()
                    Exit Sub
                End If
                If CType(txt_IntervaloInicio.Text, Int16) < 1 Or CType(txt_IntervaloInicio.Text, Int16) > 31 Then
                    MsgBox("Dia inválido, digite valor de 1 à 31 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloInicio.Focus()
                    Exit Sub
                End If
                If Trim(txt_IntervaloFim.Text) = "" Then
                    MsgBox("Mês inválido, digite valor de 1 à 12 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloFim.Focus()
                    Exit Sub
                End If
                If CType(txt_IntervaloFim.Text, Int16) < 1 Or CType(txt_IntervaloFim.Text, Int16) > 12 Then
                    MsgBox("Mês inválido, digite valor de 1 à 12 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloFim.Focus()
                    Exit Sub
                End If
            Case 5
                ' Only the start is used: a referral number from 1 to 99999, matching MaxLength 5.
                If Trim(txt_IntervaloInicio.Text) = "" Then
                    MsgBox("Número inválido, digite valor de 1 à 99999 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloInicio.Focus()
                    Exit Sub
                End If
                If CType(txt_IntervaloInicio.Text, Integer) < 1 Or CType(txt_IntervaloInicio.Text, Integer) > 99999 Then
                    MsgBox("Número inválido, digite valor de 1 à 99999 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    txt_IntervaloInicio.Focus()
                    Exit Sub
                End If
        End Select


        '=================================================================================
        '== Análisa a seleção dos dados para staff
        '=================================================================================
        If cbo_Medicos.SelectedIndex = 0 Then
            If vag_MEDUSU = 0 Then
                CodMed = "MEDICO > -1"
            Else
                CodMed = "(MEDICO = 0 or MEDICO = " & vag_MEDUSU & ")"
            End If
            NumLst = "Todos"
        Else
            ' Index 1 is "<Consultório>", meaning MEDICO 0. Any later index uses the number read
            ' back from the selected item, which also indexes vag_NOMMED.
            If cbo_Medicos.SelectedIndex = 1 Then
                CodMed = "MEDICO = 0"
                NumLst = "Consultório"
            Else
                CodMed = "MEDICO = " & GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex)
                NumLst = vag_NOMMED(GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex))
            End If
        End If


        '=================================================================================
        '== Análisa a seleção dos dados da etiqueta
        '=================================================================================
        Select Case cbo_Etiquetas.SelectedIndex
            Case 0
                EtiquetaModelo = "6X80"
            Case 1
                EtiquetaModelo = "6X81"
            Case 2
                EtiquetaModelo = "6X87"
        End Select
        ' The combo indices are zero-based, so adding 1 gives the row and column; index 3 means
        ' row 4.
        LinhaInicial = cbo_LinhaInicial.SelectedIndex + 1
        ColunaInicial = cbo_ColunaInicial.SelectedIndex + 1

        '=================================================================================
        '== Analisa se existe alguma listagem para finalizar editar
        '=================================================================================
        ContadorListagem = ContadorListagem + chk_ListagensPacientes.CheckState
        ContadorListagem = ContadorListagem + chk_ListagensAgTelefonica.CheckState
        ContadorListagem = ContadorListagem + chk_ListagensConvenios.CheckState
        ContadorListagem = ContadorListagem + chk_ListagensIndicacoes.CheckState
        ' The CheckState values are summed, with Checked counting as 1, so the total is 0 only
        ' when none of the four boxes is checked. For example, patients and referrals checked give
        ' 2.
        If ContadorListagem = 0 Then
            MsgBox("Não há nenhum cadastro selecionado para impressão !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If

        '=================================================================================
        '== Prepara o Sql para consulta dos pacientes (conforme análise de seleção)
        '=================================================================================


        If chk_ListagensPacientes.CheckState = CheckState.Checked Then


            ' Each registry block assigns FilOut in every case from 0 to 5, so no condition
            ' carries over from an earlier block.
            Select Case cbo_FiltroOutros.SelectedIndex
                Case 0
                    FilOut = ""
                Case 1
                    ' Pacientes uses the full Integer interval rather than the clamped Int16
                    ' copies.
                    FilOut = " AND  NUMPAC >= " & CType(txt_IntervaloInicio.Text, Integer) & " AND  NUMPAC <= " & CType(txt_IntervaloFim.Text, Integer)
                Case 2
                    ' Single quotes in the typed text are doubled so they stay inside the SQL
                    ' string literal.
                    FilOut = " AND  NOMPAC >= '" & Replace(Trim(txt_IntervaloInicio.Text), "'", "''") & "*' AND  NOMPAC <= '" & Replace(Trim(txt_IntervaloFim.Text), "'", "''") & "*'"
                Case 3
                    FilOut = " AND  Month (DTNPAC) >= " & CType(txt_IntervaloInicio.Text, Int16) & " AND  Month(DTNPAC) <= " & CType(txt_IntervaloFim.Text, Int16)
                Case 4
                    ' Matches one birth day and month in any year.
                    FilOut = " AND  Day(DTNPAC) = " & CType(txt_IntervaloInicio.Text, Int16) & " AND  Month(DTNPAC) = " & CType(txt_IntervaloFim.Text, Int16)
                Case 5
                    FilOut = " AND  NUMIND = " & CType(txt_IntervaloInicio.Text, Integer)
            End Select


            ' Only the patient query appends vag_FilPacExcObtCan. For example, "<Consultório>"
            ' with no filter and code order gives "select * from Pacientes where MEDICO = 0", then
            ' vag_FilPacExcObtCan, then " order by NUMPAC asc".
            FilMed = CodMed & FilOut & vag_FilPacExcObtCan
            Ordem = IIf(opt_OrdemCodigo.Checked, "NUMPAC", "NOMPAC")
            CmdSql = "select * from Pacientes where " & FilMed & " order by " & Ordem & " asc"

            ' Unchecked prints address labels; checked prints envelope labels.
            If chk_Envelope.CheckState = CheckState.Unchecked Then
                Call mdg_EtiquetaPacientes(CmdSql, EtiquetaModelo, LinhaInicial, ColunaInicial)
            Else
                Call mdg_EtiquetaPacientesEnvelope(CmdSql, EtiquetaModelo, LinhaInicial, ColunaInicial)
            End If
            ' The chosen start position applies only to the first list printed. Every later list
            ' starts at row 1, column 1.
            LinhaInicial = 1
            ColunaInicial = 1

        End If

        If chk_ListagensAgTelefonica.CheckState = CheckState.Checked Then
            Select Case cbo_FiltroOutros.SelectedIndex
                ' Filters 3, 4 and 5 add no condition here, so this list is limited only by
                ' professional.
                Case 0, 3, 4, 5
                    FilOut = ""
                Case 1
                    ' Uses the clamped bounds, so a typed range of 1 to 999999 becomes 1 to 32700
                    ' here.
                    FilOut = " AND  NUMAGT >= " & IntervaloInicio & " AND  NUMAGT <= " & IntervaloFim
                Case 2
                    FilOut = " AND  NOMAGT >= '" & Replace(Trim(txt_IntervaloInicio.Text), "'", "''") & "' AND  NOMAGT <= '" & Replace(Trim(txt_IntervaloFim.Text), "'", "''") & "*'"
            End Select

            FilMed = CodMed & FilOut
            Ordem = IIf(opt_OrdemCodigo.Checked, "NUMAGT", "NOMAGT")
            CmdSql = "select * from AgendaTelefonica where " & FilMed & " order by " & Ordem & " asc"
            Call mdg_EtiquetaAgTelefonica(CmdSql, EtiquetaModelo, LinhaInicial, ColunaInicial)
            LinhaInicial = 1
            ColunaInicial = 1
        End If

        If chk_ListagensConvenios.CheckState = CheckState.Checked Then
            Select Case cbo_FiltroOutros.SelectedIndex
                Case 0, 3, 4, 5
                    FilOut = ""
                Case 1
                    ' Convenios uses SIGCON, not a name column, for both the letter filter and the
                    ' name order.
                    FilOut = " AND  NUMCON >= " & IntervaloInicio & " AND  NUMCON <= " & IntervaloFim
                Case 2
                    FilOut = " AND  SIGCON >= '" & Replace(Trim(txt_IntervaloInicio.Text), "'", "''") & "' AND  SIGCON <= '" & Replace(Trim(txt_IntervaloFim.Text), "'", "''") & "*'"
            End Select

            FilMed = CodMed & FilOut
            Ordem = IIf(opt_OrdemCodigo.Checked, "NUMCON", "SIGCON")
            CmdSql = "select * from Convenios where " & FilMed & " order by " & Ordem & " asc"
            Call mdg_EtiquetaConvenios(CmdSql, EtiquetaModelo, LinhaInicial, ColunaInicial)
            LinhaInicial = 1
            ColunaInicial = 1
        End If

        If chk_ListagensIndicacoes.CheckState = CheckState.Checked Then
            Select Case cbo_FiltroOutros.SelectedIndex
                ' Indicacoes applies the birth-date filters to DTNIND, while filter 5 adds
                ' nothing.
                Case 0, 5
                    FilOut = ""
                Case 1
                    FilOut = " AND  NUMIND >= " & IntervaloInicio & " AND  NUMIND <= " & IntervaloFim
                Case 2
                    FilOut = " AND  NOMIND >= '" & Replace(Trim(txt_IntervaloInicio.Text), "'", "''") & "' AND  NOMIND <= '" & Replace(Trim(txt_IntervaloFim.Text), "'", "''") & "*'"
                Case 3
                    FilOut = " AND  Month (DTNIND) >= " & CType(txt_IntervaloInicio.Text, Int16) & " AND  Month(DTNIND) <= " & CType(txt_IntervaloFim.Text, Int16)
                Case 4
                    FilOut = " AND  Day(DTNIND) = " & CType(txt_IntervaloInicio.Text, Int16) & " AND  Month(DTNIND) = " & CType(txt_IntervaloFim.Text, Int16)
            End Select
            FilMed = CodMed & FilOut
            Ordem = IIf(opt_OrdemCodigo.Checked, "NUMIND", "NOMIND")
            CmdSql = "select * from Indicacoes where " & FilMed & " order by " & Ordem & " asc"
            Call mdg_EtiquetaIndicacoes(CmdSql, EtiquetaModelo, LinhaInicial, ColunaInicial)
            LinhaInicial = 1
            ColunaInicial = 1
        End If


        ' Clears operacao before closing, marking the print as finished.
        operacao = ""
        Me.Close()

    End Sub

    ''' <summary>
    ''' While a print is marked open, asks for confirmation with No as the default button, and
    ''' answering No leaves the form open. With operacao empty it closes at once.
    ''' </summary>
    Sub EditarCancelarCadastro()

        If operacao <> "" Then
            If MsgBox("Abandona impressão das etiquetas ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                operacao = ""
                Me.Close()
            End If
        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Sets the tooltips for all controls. The interval boxes start empty and get their text from
    ''' cbo_FiltroOutros_SelectedIndexChanged.
    ''' </summary>
    Sub ConfiguraToolTipText()

        ToolTip1.SetToolTip(lbl_tabela, "Defina quais cadastros deseja imprimir etiquetas")
        ToolTip1.SetToolTip(chk_ListagensPacientes, "Escolha esta opção para imprimir etiquetas de endereçamento/envelope dos Pacientes")
        ToolTip1.SetToolTip(chk_Envelope, "Escolha esta opção para imprimir etiquetas para envelopes dos Pacientes (somente número, nome e data de cadastro)")
        ToolTip1.SetToolTip(chk_ListagensAgTelefonica, "Escolha esta opção para imprimir etiquetas de endereçamento das Agendas Telefônicas")
        ToolTip1.SetToolTip(chk_ListagensConvenios, "Escolha esta opção para imprimir etiquetas de endereçamento dos Convênios")
        ToolTip1.SetToolTip(chk_ListagensIndicacoes, "Escolha esta opção para imprimir etiquetas de endereçamento das Indicações")
        ToolTip1.SetToolTip(lbl_filtro, "Defina de qual Médico/Profissional dos cadastros ao lado que se deseja imprimir as etiquetas")
        ToolTip1.SetToolTip(cbo_Medicos, "Escolha o Médico/Profissional dos cadastros ao lado que se deseja imprimir as etiquetas")
        ToolTip1.SetToolTip(lbl_FiltroOutros, "Defina qual campo dos cadastros ao lado que se deseja filtrar na impressão das etiquetas")
        ToolTip1.SetToolTip(cbo_FiltroOutros, "Escolha o campo dos cadastros ao lado que se deseja filtrar na impressão das etiquetas")
        ToolTip1.SetToolTip(txt_IntervaloInicio, "")
        ToolTip1.SetToolTip(txt_IntervaloFim, "")
        ToolTip1.SetToolTip(lbl_ordem, "Defina a ordem dos cadastros ao lado que se deseja imprimir as etiquetas")
        ToolTip1.SetToolTip(opt_OrdemCodigo, "Escolha esta opção para imprimir as etiquetas ao lado em ordem numérica(código)")
        ToolTip1.SetToolTip(opt_OrdemNome, "Escolha esta opção para imprimir as etiquetas ao lado em ordem alfabética(nome)")
        ToolTip1.SetToolTip(cbo_Etiquetas, "Escolha o modelo da etiqueta a qual deseja imprimir")
        ToolTip1.SetToolTip(lbl_LinhaInicial, "Defina a linha de etiqueta que se deseja iniciar a impressão")
        ToolTip1.SetToolTip(cbo_LinhaInicial, "Escolha a linha de etiqueta que deverá iniciar a impressão")
        ToolTip1.SetToolTip(lbl_ColunaInicial, "Defina a coluna de etiqueta que se deseja iniciar a impressão")
        ToolTip1.SetToolTip(cbo_ColunaInicial, "Escolha a coluna de etiqueta que deverá iniciar a impressão")
        ToolTip1.SetToolTip(cmd_Imprimir, "Imprime etiquetas")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela impressão das etiquetas")

    End Sub

End Class
