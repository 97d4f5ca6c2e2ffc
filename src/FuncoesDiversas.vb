' Shared helpers for the Windows Forms screens: opening and placing forms relative to the main MDI
' window, status-bar messages, help, Enter-as-Tab navigation, date and age text, font building,
' and reading list items. Sizes are turned into twips with mdg_PixelsToTwips, offsets are applied
' in twips, and the result goes back through mdg_TwipsToPixels. The e-mail helpers build a message
' through Outlook interop. mdg_EnviaEmailSolNovoPacote fills in the module-level vag_ license
' fields and hands the text to mdg_EnvioEmail.
Imports System.Windows.Forms
Imports Microsoft.Office.Interop

Module FuncoesDiversas

	''' <summary>
	''' Opens a form after two gates. The named record and print forms also need vag_ACTCTD to be
	''' True, and every form needs Acesso to be nonzero. Metodo 0 shows the form modelessly, or
	''' activates it if it is already visible, and then runs mdg_VerificaSituacaoFrm on it. Any
	''' other Metodo shows it modally.
	''' </summary>
	Sub mdg_LerFormulario(Formulario As Form, Metodo As Short, Acesso As Short)

	' Chama tela ... 
		If Formulario.Name = "frm_Prontuarios1" Or Formulario.Name = "frm_Prontuarios2" Or Formulario.Name = "frm_ImpProntuario" Or
			Formulario.Name = "frm_ImpSolExame" Or Formulario.Name = "frm_ImpReceita" Or Formulario.Name = "frm_ImpDieta" Or Formulario.Name = "frm_ImpOrientacao" Or
			Formulario.Name = "frm_ImpLaudo" Then

			If vag_ACTCTD = False Then
				MsgBox("Operação não autorizada em função da LGPD !", MsgBoxStyle.Exclamation, "ATENÇÃO")

				' The cursor is reset here because Exit Sub skips the reset at the end.
				Cursor.Current = Cursors.Default

				Exit Sub
			End If

		End If

	' Verifica acesso ...
		If Acesso <> 0 Then

			' M‚todo de inicializa‡Æo do formul rio ...
			If Metodo = 0 Then
				mdg_MostraMensagem(" Lendo formulário")

				Cursor.Current = Cursors.WaitCursor

				If Formulario.Visible = True Then
					Formulario.Activate()
				Else
					Formulario.Show()
				End If

				mdg_VerificaSituacaoFrm(Formulario)

				mdg_MostraMensagem(" ")

			Else

				Cursor.Current = Cursors.WaitCursor

				' ShowDialog blocks until the form closes, so the wait cursor stays set until the
				' final line runs.
				Formulario.ShowDialog()
			End If

		Else
			MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If

		Cursor.Current = Cursors.Default

	End Sub

	''' <summary>
	''' Centers a form. Metodo 0 centers it inside frmMDI_Sistema, less 1500 twips of height and 170
	''' of width. Other values center it on the primary screen. Example: an 800 px MDI height gives
	''' 12000 twips, minus 1500 is 10500, and half is 5250. A 300 px form is 4500 twips, and half is
	''' 2250. So Top = 3000 twips = 200 px.
	''' </summary>
	Sub mdg_CentralizaFormulario(ByRef Formulario As Form, ByRef Metodo As Short)

		Dim FormularioAlt As Integer
		Dim FormularioLar As Integer
	' C lculo de Altura e Lagura em Pixel ...
		FormularioAlt = mdg_PixelsToTwips(Formulario.Height)
		FormularioLar = mdg_PixelsToTwips(Formulario.Width)

	' Verifica formas de Alinhamento ...
		If Metodo = 0 Then
		' Mdi Child ...
			Formulario.Top = mdg_TwipsToPixels((mdg_PixelsToTwips(frmMDI_Sistema.Height) - 1500) / 2 - FormularioAlt / 2)
			Formulario.Left = mdg_TwipsToPixels((mdg_PixelsToTwips(frmMDI_Sistema.Width) - 170) / 2 - FormularioLar / 2)
		Else
		' Form normal ...
			Formulario.Top = mdg_TwipsToPixels(mdg_PixelsToTwips(Screen.PrimaryScreen.Bounds.Height) / 2 - FormularioAlt / 2)
			Formulario.Left = mdg_TwipsToPixels(mdg_PixelsToTwips(Screen.PrimaryScreen.Bounds.Width) / 2 - FormularioLar / 2)
		End If

	End Sub
	''' <summary>
	''' Pixels times 15 gives twips.
	''' </summary>
	Function mdg_PixelsToTwips(ByRef Valor As Integer) As Integer
		mdg_PixelsToTwips = Valor * 15
	End Function

	''' <summary>
	''' The division yields a Double that VB rounds when it is stored in Integer. For example, 100
	''' twips is 6.67, which becomes 7 pixels.
	''' </summary>
	Function mdg_TwipsToPixels(ByRef Valor As Integer) As Integer
		mdg_TwipsToPixels = Valor / 15
	End Function

	''' <summary>
	''' Metodo 0 fills the MDI window with margins: Top 120 twips (8 px), Left 100 twips (7 px after
	''' rounding), and the height and width reduced by 2000 and 500 twips. Any other value covers
	''' the whole primary screen.
	''' </summary>
	Sub mdg_MaximizaFormulario(ByRef Formulario As Form, ByRef Metodo As Short)

	' Maximizar....
		If Metodo = 0 Then
			Formulario.Top = mdg_TwipsToPixels(120)
			Formulario.Left = mdg_TwipsToPixels(100)
			Formulario.Height = mdg_TwipsToPixels(mdg_PixelsToTwips(frmMDI_Sistema.Height) - 2000)
			Formulario.Width = mdg_TwipsToPixels(mdg_PixelsToTwips(frmMDI_Sistema.Width) - 500)
		Else
			Formulario.Top = 0
			Formulario.Left = 0
			Formulario.Height = Screen.PrimaryScreen.Bounds.Height
			Formulario.Width = Screen.PrimaryScreen.Bounds.Width
		End If

	End Sub
	''' <summary>
	''' Example: 135 minutes gives hora 2 and minuto 15. TimeSerial builds 02:15:00, and the first
	''' five characters of its string form are kept. With an hh:mm:ss time format that is "02:15".
	''' </summary>
	Public Function mdg_ConverteMinutosHorario(ByVal Minutos As Short) As String

		Dim hora As Object
		Dim minuto As Short

		hora = Int(Minutos / 60)
		minuto = Minutos - (hora * 60)

		mdg_ConverteMinutosHorario = Mid(TimeSerial(hora, minuto, 0), 1, 5)

	End Function

	''' <summary>
	''' Counts whole months between the dates and then splits them into years and months. Under 18
	''' years the text gives both parts; from 18 up it gives years only.
	''' </summary>
	Function mdg_CalculaIdade(DatNas As Date, DatAtu As Date) As String
		If Not IsDBNull(DatNas) Then

			Dim Idade As Short
			Dim Idade1 As Short
			Dim AnoTxt As String
			Dim MesTxt As String

			Idade = DateDiff(DateInterval.Month, DatNas, DatAtu)
			' DateDiff counts calendar-month boundaries, so a birthday later in the month than
			' DatAtu would add one month too many. Example: 168 boundaries with the birth day not
			' yet reached drops to 167, which gives 13 anos 11 meses.
			If DateAdd(DateInterval.Month, Idade, DatNas) > DatAtu Then
				Idade = Idade - 1
			End If
			Idade1 = Int(Idade / 12)
			Idade = Idade - (Idade1 * 12)

			If Idade1 = 1 Then
				AnoTxt = " ano "
			Else
				AnoTxt = " anos "
			End If

			If Idade = 1 Then
				MesTxt = " mês "
			Else
				MesTxt = " meses "
			End If

			If Idade1 < 18 Then
				mdg_CalculaIdade = Trim(CStr(Idade1) & AnoTxt & CStr(Idade) & MesTxt)
			Else
				mdg_CalculaIdade = Trim(CStr(Idade1) & AnoTxt)
			End If

		Else

			mdg_CalculaIdade = ""

		End If
	End Function

	''' <summary>
	''' Cuts to Comprimento characters before trimming, so the result can be shorter than
	''' Comprimento but never longer.
	''' </summary>
	Public Function mdg_TrataVariavelTexto(ByVal Texto As String, ByVal Comprimento As Integer) As String

	' Formata como precisa ...
		mdg_TrataVariavelTexto = Trim(Left(Texto, Comprimento))

	End Function

	''' <summary>
	''' Sets the MDI form's help keyword and then simulates F1, so the HelpProvider opens that
	''' topic. SendKeys goes to whichever window has focus.
	''' </summary>
	Sub mdg_AjudaConteudo()

	' Chama Help ...
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Apresentação")
		SendKeys.Send("{F1}")

	End Sub

	Sub mdg_AjudaContexto()

	' Chama Help ...
		SendKeys.Send("{F1}")

	End Sub
	Sub mdg_AjudaRegistro()

	' Chama Help ...
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Registrando o RALTAZA")
		SendKeys.Send("{F1}")

	End Sub

	''' <summary>
	''' Writes to the second panel of the main status strip (index 1), so that strip must have at
	''' least two items.
	''' </summary>
	Sub mdg_MostraMensagem(ByRef MsgAju As String)

	' Chama tela ...
		frmMDI_Sistema.stb_Sistema.Items(1).Text = MsgAju

	End Sub

	Sub mdg_MensagemLimiteDemo()

	' Chama tela ...
		MsgBox("Limite de cadastro esgotado para versão de Demonstração." + Chr(13) +
			"Para continuar utilizando o RaltaZa, com todos recursos," + Chr(13) +
			"registre-o." + Chr(13) + Chr(13) + IIf(Trim("+55 11 5555-0100") <> "", ("Telefone: +55 11 5555-0100" + Chr(13)), "") +
			IIf(Trim("www.sistema-clinico.example") <> "", ("Home-Page: www.sistema-clinico.example" + Chr(13)), "") +
			IIf(Trim("suporte@sistema-clinico.example") <> "", "e-mail: suporte@sistema-clinico.example", ""), MsgBoxStyle.Exclamation, "ATENÇÃO")

	End Sub
	Sub mdg_MensagemApostrofo()

		MsgBox("Apostrofo não deverá ser digitado, poderá causar erro no sistema, evite utiliza-lo em qualquer campo, insira espaço em branco no lugar do apostrofo !", MsgBoxStyle.Exclamation, "ATENÇÃO")

	End Sub

	''' <summary>
	''' Reads characters 1-2 as the day and 4-5 as the month of the date's string form. This relies
	''' on the current culture writing dates day first with two-digit fields. The year is ignored,
	''' so only these fixed day-month pairs match. Example: a date shown as 25/12/yyyy gives "2512",
	''' which is True.
	''' </summary>
	Function mdg_VerificaFeriado(ByRef DatVer As Date) As Boolean

		Dim DiaCon As String
		Dim MesDia As String
		Dim DatTem As String

		DatTem = DatVer

		DiaCon = Mid(DatTem, 1, 2)
		MesDia = Mid(DatTem, 4, 2)

		MesDia = DiaCon & MesDia

	' Fixos ...
		If MesDia = "0101" Or
				MesDia = "2104" Or
				MesDia = "0105" Or
				MesDia = "0709" Or
				MesDia = "1210" Or
				MesDia = "0211" Or
				MesDia = "1511" Or
				MesDia = "2512" Then

			mdg_VerificaFeriado = True

		Else

			mdg_VerificaFeriado = False

		End If

	End Function

	''' <summary>
	''' Returns the scale factor that fits the image inside ALT by Lar twips. Each ratio is floored
	''' at 1, so the result never exceeds 1. Example: 600x300 px is 9000x4500 twips. Against ALT
	''' 4500 and Lar 9000 the ratios are 2 and 1, so the result is 0.5.
	''' </summary>
	Function mdg_PercentualReducaoImagem(ByRef Img As PictureBox, ByRef ALT As Short, ByRef Lar As Short) As Double

		Dim ImgAltPix As Object
		Dim ImgLarPix As Integer
		Dim PctAlt As Object
		Dim PctLar As Double

		ImgAltPix = mdg_PixelsToTwips(Img.Height)
		ImgLarPix = mdg_PixelsToTwips(Img.Width)

		PctAlt = IIf(ImgAltPix / ALT > 1, ImgAltPix / ALT, 1)
		PctLar = IIf((ImgLarPix / Lar) > 1, ImgLarPix / Lar, 1)

		If PctAlt > PctLar Then

			mdg_PercentualReducaoImagem = 1 / PctAlt

		Else

			mdg_PercentualReducaoImagem = 1 / PctLar

		End If

	End Function

	''' <summary>
	''' Creates an Outlook application and mail item, attaches Anexo when it is not empty, and then
	''' either shows the item modally for the user to send or sends it at once. Before Sent is read,
	''' the handler moves to TrataErro2, so an error from that point on returns True.
	''' </summary>
	Function mdg_EnvioEmail(ByRef ParaNome As String, ByRef ParaEmail As String, ByRef Assunto As String, ByRef Mensagem As String, ByRef Anexo As String, ByRef Catalogo As Boolean, ByRef AbrirOutolook As Boolean) As Boolean

	' Tratamento de erro ...
		On Error GoTo TrataErro

    ' Mosta Cursor ....
        Cursor.Current = Cursors.WaitCursor

    ' Mensagem de progresso ...
        mdg_MostraMensagem("Enviando e-mail")

        mdg_EnvioEmail = False

    ' Cria aplicaÆo ...
        Dim Aplicacao As New Outlook.Application

    ' Cria mensagem ...
        Dim Correio As Outlook.MailItem = Aplicacao.CreateItem(Outlook.OlItemType.olMailItem)

    ' Indica o destinatÿrio ...
        Correio.To = ParaEmail
		Correio.Subject = Assunto
		Correio.Body = Mensagem

    ' Indica anexo ...
        Dim nomearquivo As String = Anexo

        Dim displaynome As String = ParaNome
        Dim tamanhoarquivo As Integer

		If Anexo <> "" Then
			tamanhoarquivo = Int(Mensagem.Length)
			Dim anexos As Outlook.Attachments = Correio.Attachments
			' Passes the message length as the position argument and ParaNome as the attachment's
			' display name.
			Dim anexoItem As Outlook.Attachment = anexos.Add(nomearquivo, , tamanhoarquivo, displaynome)
		End If

		If AbrirOutolook = True Then

        ' Visualiza o e-mail ...
            MsgBox("O email será aberto no Outlook." + Chr(13) + "Para enviar clique no botão Enviar.", MsgBoxStyle.Exclamation, "ATENÇÃO")

			Correio.Display(True)

		Else

        ' Coloca em modo de envio ....
			Correio.Send()

		End If

    ' Ativa janela ...
			Aplicacao.ActiveWindow()

    ' Tratamento de erro ...
			On Error GoTo TrataErro2

        If IsDBNull(Correio.Sent) Then
            mdg_EnvioEmail = True
        Else
            If Correio.Sent = True Then
                mdg_EnvioEmail = True
                MsgBox("Envio do e-mail realizado com sucesso !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Else
                MsgBox("E-mail não enviado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End If

    ' Mensagens do sistema ...
        mdg_MostraMensagem("")

    ' Mosta cursor padro ....
        Cursor.Current = Cursors.Default

    Exit Function

	TrataErro:

		MsgBox("Problema no envio de e-mail, verifique erro abaixo:" + Chr(13) + Chr(13) + "Erro: " + Err.Description + " (" & Err.Number & ")", MsgBoxStyle.Exclamation, "ATENÇÃO")

	' Mensagens do sistema ...
		mdg_MostraMensagem("")

	' Mosta cursor padro ....
		Cursor.Current = Cursors.Default

	TrataErro2:

		mdg_EnvioEmail = True

	' Mensagens do sistema ...
		mdg_MostraMensagem("")

	' Mosta cursor padro ....
		Cursor.Current = Cursors.Default

	End Function


	''' <summary>
	''' Shell raises an error when the executable is missing from the application folder, and
	''' TrataErro then shows the download message.
	''' </summary>
	Sub mdg_SuporteRemoto()

	' Tratamento de erro ...
		On Error GoTo TrataErro

	' Se est  rodando, encerra ...
		If mdg_VerificaPRGeFecha("TeamViewer") = True Then
		End If

		Shell(My.Application.Info.DirectoryPath + "\TeamViewerQS.exe", AppWinStyle.NormalFocus)

		Exit Sub

	TrataErro:

		MsgBox("Programa  de  acesso remoto (TeamViewerQS.exe) inexistente  ou  danificado." + Chr(13) +
				"Faça o download em nosso site (www.sistema-clinico.example) para a pasta instalada" + Chr(13) +
				"o sistema RaltaZa.", MsgBoxStyle.OkOnly, "ATENÇÃO")

	End Sub

	''' <summary>
	''' Suppressing the key press stops Enter from reaching the text box. The simulated Tab then
	''' moves focus to the next control in tab order.
	''' </summary>
	Private Sub mdg_TabEnter(ByVal sender As Object, ByVal e As KeyEventArgs)

		If e.KeyCode = Keys.Enter Then
			e.SuppressKeyPress = True
			SendKeys.Send("{TAB}")
		End If

	End Sub

	''' <summary>
	''' Walks the control tree recursively. Only controls whose runtime type name is exactly TextBox
	''' get the handler, and anything else is searched for children. Each call adds another handler,
	''' so calling it twice on one form sends two Tabs per Enter.
	''' </summary>
	Public Sub mdg_InsereEnter(ByVal controle As Control)

		Dim ctr As Control

		For Each ctr In controle.Controls
			If ctr.GetType.Name.ToString <> "TextBox" Then
				mdg_InsereEnter(ctr)
			Else
				AddHandler ctr.KeyDown, AddressOf mdg_TabEnter
			End If
		Next

	End Sub

	''' <summary>
	''' For Nothing, Trim already returns an empty string, so the result is never Nothing.
	''' </summary>
	Function mdg_Trim(Texto As String) As String

		If IsDBNull(Texto) Then
			mdg_Trim = ""
			Exit Function
		End If

		mdg_Trim = Trim(Texto)

	End Function

	Sub mdg_Ajuda()

	' Chama Help ...
		SendKeys.Send("{F1}")

	End Sub
	''' <summary>Closes a recordset that is open and leaves its variable empty.</summary>
	Public Sub FechaRecordset(ByRef Tabela As DAO.Recordset)
		If Not Tabela Is Nothing Then
			Tabela.Close()
			Tabela = Nothing
		End If
	End Sub
	''' <summary>The position in the vag_ doctor arrays of the doctor numbered NumMed, or 0 when none is.</summary>
	Public Function mdg_IndiceMedico(ByVal NumMed As Integer) As Short
		' The doctor arrays are read from index 1 to vag_QTDMED, so 0 can serve as the not-found
		' value. With duplicate numbers, the first match wins.
		Dim Med As Short
		For Med = 1 To vag_QTDMED
			If vag_NUMMED(Med) = NumMed Then Return Med
		Next Med
		Return 0
	End Function
	''' <summary>
	''' Copies the item into a temporary ComboBox and reads it there, so the caller's selection is
	''' not changed. The item must be a MeuItemData, or the cast fails.
	''' </summary>
	Public Function GetItemDataCbox(ByVal Combo As ComboBox, ByVal Indice As Integer) As Integer
		Dim cbox As New ComboBox
		cbox.Items.Add(Combo.Items(Indice))
		cbox.SelectedIndex = 0
		Return CType(cbox.SelectedItem, MeuItemData).Valor
	End Function
	Public Function GetItemDataLbox(ByVal List As ListBox, ByVal Indice As Integer) As Integer
		Dim Lbox As New ListBox
		Lbox.Items.Add(List.Items(Indice))
		Lbox.SelectedIndex = 0
		Return CType(Lbox.SelectedItem, MeuItemData).Valor
	End Function
	Public Function GetItemDataCLbox(ByVal List As CheckedListBox, ByVal Indice As Integer) As Integer
		Dim CList As New CheckedListBox
		CList.Items.Add(List.Items(Indice))
		CList.SelectedIndex = 0
		Return CType(CList.SelectedItem, MeuItemData).Valor
	End Function
	''' <summary>
	''' Unlike GetItemDataCbox, this sets SelectedIndex on the caller's control. That changes its
	''' selection and raises its selection-change events.
	''' </summary>
	Public Function GetItemStringCbox(ByVal Combo As ComboBox, ByVal Indice As Integer) As String
		Combo.SelectedIndex = Indice
		Return CType(Combo.SelectedItem, MeuItemData).Descricao
	End Function
	Public Function GetItemStringLbox(ByVal List As ListBox, ByVal Indice As Integer) As String
		List.SelectedIndex = Indice
		Return CType(List.SelectedItem, MeuItemData).Descricao
	End Function
	Public Function GetItemStringCLbox(ByVal List As CheckedListBox, ByVal Indice As Integer) As String
		List.SelectedIndex = Indice
		Return CType(List.SelectedItem, MeuItemData).Descricao
	End Function
	Function Day(ByVal Data As Date) As Integer
		Return Convert.ToDateTime(Data).Day.ToString
	End Function
	''' <summary>
	''' The FontStyle values are separate bit flags, so adding them combines them as Or would.
	''' Subscrito maps to Underline. Tamanho is taken in points.
	''' </summary>
	Public Function CFonte(ByVal Nome As String, ByVal Tamanho As Short, ByVal Negrito As Boolean, ByVal Italico As Boolean, ByVal Subscrito As Boolean, ByVal Riscado As Boolean) As System.Drawing.Font

		Dim Estilo As FontStyle = FontStyle.Regular

		If Negrito Then
			Estilo += FontStyle.Bold
		End If

		If Italico Then
			Estilo += FontStyle.Italic
		End If

		If Subscrito Then
			Estilo += FontStyle.Underline
		End If

		If Riscado Then
			Estilo += FontStyle.Strikeout
		End If

		Return New Font(Nome, Tamanho, Estilo)

	End Function

	''' <summary>
	''' Builds a renewal request from the vag_ license globals. The complement, district and second
	''' phone are added only when they are not blank. It sends without opening the mail window, and
	''' mdg_EnvioEmail shows its own result box before this one.
	''' </summary>
	Public Sub mdg_EnviaEmailSolNovoPacote()

    ' Email para vendas ...
		Dim ParaNome As String = "Equipe de Vendas"
		Dim ParaEmail As String = "vendas@sistema-clinico.example"
		Dim Assunto As String = "RaltaZa - Novo Pacote - " + vag_USULIC

		Dim Mensagem As String

		Mensagem = "Cara Equipe de Vendas," + vbCrLf + vbCrLf
		Mensagem += "Solicito informações para renovação do meu RaltaZa." + vbCrLf + vbCrLf
		Mensagem += "Licença no.: " + vag_REGLIC + vbCrLf
		Mensagem += "Versão / Revisão: 2021 / 4.0 (Dez/21)" + vbCrLf + vbCrLf
		Mensagem += "Atenciosamente, " + vbCrLf + vbCrLf
		Mensagem += vag_USULIC + vbCrLf
		Mensagem += Trim(vag_ENDLIC) + " "
		Mensagem += Trim(vag_ENDNUM)

		If Trim(vag_ENDCOM) <> "" Then
			Mensagem += " - " + Trim(vag_ENDCOM)
		End If

		If Trim(vag_BAILIC) <> "" Then
			Mensagem += " - " + Trim(vag_BAILIC)
		End If

		Mensagem += vbCrLf

		Mensagem += Trim(vag_CEPLIC) + " - " + Trim(vag_CIDLIC) + " - " + Trim(vag_ESTLIC)
		Mensagem += vbCrLf
		Mensagem += Trim(vag_TE1LIC)

		If Trim(vag_TE2LIC) <> "" Then
			Mensagem += " / " + Trim(vag_TE2LIC)
		End If

    ' Anexo ...
		Dim Anexo As String = ""

    ' Para ...
		Dim Catalogo As Boolean = False

    ' Para ...
		Dim AbrirOutolook As Boolean = False

		If mdg_EnvioEmail(ParaNome, ParaEmail, Assunto, Mensagem, Anexo, Catalogo, AbrirOutolook) = True Then
			MsgBox("Solicitação enviado com sucesso !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		Else
			MsgBox("Solicitação não enviado, certifique sua internet e/ou provedor de e-mails padrão!", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If

	End Sub

End Module
