Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Friend Class frm_VisualizaImagens
	Inherits System.Windows.Forms.Form
	
	Dim Altura As Object, Largura As Short
	
	Dim Status As Boolean 'True = Ok, False = Erro
	
	Dim PerRedInicial As Single
	Dim PerRed As Single
	
    Private Sub frm_VisualizaImagens_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo Erro

        Dim AlturaVisualizacao, LarguraVisualizacao As Integer
        Dim PerRedAltura, PerRedLargura As Single

        'Modo de Apresentação
        img_ImagemTMP.SizeMode = PictureBoxSizeMode.AutoSize
        'Imagem
        ' Load reads the file through GDI+, which takes the name as it is, so "\" becomes the
        ' system's separator.
        img_ImagemTMP.ImageLocation = vag_IMAGEM.Replace("\", IO.Path.DirectorySeparatorChar)
        img_ImagemTMP.Load()
        ' Mono sizes an AutoSize picture box through its parent's layout, which skips this hidden
        ' box, so it is given the image's size here as AutoSize does on Windows.
        img_ImagemTMP.Size = img_ImagemTMP.Image.Size
        '*** CALCULO DA REDUÇÃO NECESSÁRIA PARA CENTRALIZAR A IMAGEM
        'Página é dividida em duas (Menu e Rodapé) que ocupam 20% do formulário
        'Cálculo iniciado da parte da cima com as medidas em Twips
        AlturaVisualizacao = mdg_PixelsToTwips(img_ImagemTMP.Height)
        'Calcula a área necessária para o Menu e o Rodapé da página
        If AlturaVisualizacao + ((290 + 50 + 60) * 15) + ((120 + 240) * 15) > (frmMDI_Sistema.Height * 15) Then
            ' The *15 factors treat one pixel as 15 twips, and 11400 twips (760 px) are kept for
            ' menu and footer. With a 1000 px window and a 600 px image, (15000 - 11400) / 9000 =
            ' 0.4.
            PerRedAltura = (frmMDI_Sistema.Height * 15 - ((290 + 50 + 60) * 15) - ((120 + 240) * 15)) / mdg_PixelsToTwips(img_ImagemTMP.Height) 'Redução necessária
        Else
            PerRedAltura = 1
        End If

        'Calcula o tamanho horizontal do form
        LarguraVisualizacao = mdg_PixelsToTwips(img_ImagemTMP.Width)
        If LarguraVisualizacao + (40 * 15) + (20 * 15) > (frmMDI_Sistema.Width * 15) Then
            ' 900 twips (60 px) of width are kept free beside the image.
            PerRedLargura = (frmMDI_Sistema.Width * 15 - (40 * 15) - (20 * 15)) / mdg_PixelsToTwips(img_ImagemTMP.Width)  'Redução necessária
        Else
            PerRedLargura = 1
        End If

        'Verifica qual é a menor redução das duas (altura x largura)
        'Esta porcentagem será a referência inicial da redução
        If PerRedLargura < PerRedAltura Then
            ' Truncating to one decimal rounds down (0.87 becomes 0.8), so the fitted image never
            ' exceeds the free space; index 5 then shows it at exactly this fit.
            PerRedInicial = Int(PerRedLargura * 10) / 10
            ReduzirImagem(5)
        Else
            PerRedInicial = Int(PerRedAltura * 10) / 10
            ReduzirImagem(5)
        End If

        Status = True

        Exit Sub

' Any error leaves Status False, so the Activated handler closes the window; only error 53 (file
' not found) shows a message.
Erro:
        If Err.Number = 53 Then
            MsgBox("Arquivo de fotografia/imagem inexistente !" & vbCr & "Erro: " & Err.Description & " (" & Err.Number & ")", vbExclamation, "ATENÇÃO")
            Status = False
        Else

        End If

    End Sub
	
	Private Sub frm_VisualizaImagens_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Visualização em Tamanho Real")
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		If Not Status Then
			Me.Close()
		End If
	End Sub
	
	Private Sub frm_VisualizaImagens_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		img_ImagemTMP.ImageLocation = My.Application.Info.DirectoryPath & "\Medical.bmp"
		img_ImagemTMP.Refresh()
		img_Imagem.ImageLocation = My.Application.Info.DirectoryPath & "\Medical.bmp"
		img_Imagem.Refresh()
	End Sub
	
    Public Sub mnu_copiar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_copiar.Click
        ' Image holds the full-resolution bitmap, because StretchImage only changes how it is
        ' drawn. SetImage throws if no image was loaded.
        My.Computer.Clipboard.Clear()
        'Somente as imagens são enviadas para a área de transferência
        My.Computer.Clipboard.SetImage(img_Imagem.Image)
    End Sub
	
    Public Sub mnu_imprimir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_imprimir.Click
        Dim Carro_Img As New VB6.Printer

        ' Inicializa Variavel da Margem de Impressão
        mdg_InicializaImpressora(vag_IPTIPO, vag_IORETR, vag_IMSUPE, vag_IMINFE, vag_IMESQU, vag_IMDIRE)

        Dim Imagem As Image
        Dim Pos_X, Pos_Y As Integer

        ' The image prints at its own pixel size, not at the chosen zoom.
        Imagem = img_Imagem.Image
        'Definie a Posição da impressão no papel do usuario
        Pos_Y = Carro_Img.CurrentY

        'Posição inicial da esquerda para a direita (X)
        'Y=INICIO+(TAMANHO DO PAPEL/2)-(COMPRIMENTO DA IMAGEM/2)
        Pos_X = (vag_IMESQU * 56.7) + ((vag_LARPAG / 14.4 - Imagem.Width) / 2 * 14.4) + 1
        'Posição inicial de cima para baixo (Y)
        Pos_Y = vag_IMSUPE * 56.7

        Carro_Img.PaintPicture(Imagem, Pos_X, Pos_Y)
        Carro_Img.EndDoc()
    End Sub
	
    Public Sub mnu_Tamanho_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ReduzirImagem(PerRed)
    End Sub
	
    Public Sub mnu_fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_fechar.Click
        Me.Close()
    End Sub
	
	Private Sub ReduzirImagem(ByRef IndPerRed As Single)
		Dim mnuConf As New System.Windows.Forms.MenuStrip
		Dim Largura As Integer
		
		' Index 0 gives 1.5 times the fitted size, 5 gives 1.0 and 10 gives 0.5. With
		' PerRedInicial 0.8 and index 3, PerRed is 0.8 × 1.2 = 0.96, so the title shows 96%
		' although the menu item reads 120%.
		PerRed = PerRedInicial * (1.5 - (0.1 * IndPerRed))
		
		' The box is sized in Normal mode, then switched to StretchImage so the loaded image is
		' drawn scaled to that size.
		img_Imagem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
		img_Imagem.Height = mdg_TwipsToPixels(mdg_PixelsToTwips(img_ImagemTMP.Height) * PerRed)
		img_Imagem.Width = mdg_TwipsToPixels(mdg_PixelsToTwips(img_ImagemTMP.Width) * PerRed)
		img_Imagem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		
		img_Imagem.ImageLocation = vag_IMAGEM.Replace("\", IO.Path.DirectorySeparatorChar)
		img_Imagem.Load()
		
		Altura = mdg_PixelsToTwips(img_Imagem.Height) + (20 * 19) + (13 * 20)
		' Largura is a local Integer here, so wide zoomed images fit in it.
		Largura = mdg_PixelsToTwips(img_Imagem.Width) + (20 * 4)
		
		' The window never shrinks below 1000 by 4000 twips, whatever the zoom.
		Me.Height = Int(mdg_TwipsToPixels(VB.IIf(Altura < 1000, 1000, Altura)))
		Me.Width = Int(mdg_TwipsToPixels(VB.IIf(Largura < 4000, 4000, Largura)))
		' Top 25 places the image just below the 24-pixel menu strip.
		img_Imagem.Top = 25
		img_Imagem.Left = 3
		Text = "Visualização em Tamanho " & (PerRed * 100) & "%"
		mdg_CentralizaFormulario(Me, 1)
	End Sub
	
	Private Sub _mnu_Tamanho_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnu_Tamanho_0.Click
		ReduzirImagem(0)
	End Sub
	
	Private Sub _mnu_Tamanho_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnu_Tamanho_1.Click
		ReduzirImagem(1)
	End Sub
	
	Private Sub _mnu_Tamanho_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnu_Tamanho_2.Click
		ReduzirImagem(2)
	End Sub
	
	Private Sub _mnu_Tamanho_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnu_Tamanho_3.Click
		ReduzirImagem(3)
	End Sub
	
	Private Sub _mnu_Tamanho_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnu_Tamanho_4.Click
		ReduzirImagem(4)
	End Sub
	
	Private Sub _mnu_Tamanho_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnu_Tamanho_5.Click
		ReduzirImagem(5)
	End Sub
	
	Private Sub _mnu_Tamanho_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnu_Tamanho_6.Click
		ReduzirImagem(6)
	End Sub
	
	Private Sub _mnu_Tamanho_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnu_Tamanho_7.Click
		ReduzirImagem(7)
	End Sub
	
	Private Sub _mnu_Tamanho_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnu_Tamanho_8.Click
		ReduzirImagem(8)
	End Sub
	
	Private Sub _mnu_Tamanho_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnu_Tamanho_9.Click
		ReduzirImagem(9)
	End Sub
	
	Private Sub _mnu_Tamanho_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnu_Tamanho_10.Click
		ReduzirImagem(10)
	End Sub
End Class
