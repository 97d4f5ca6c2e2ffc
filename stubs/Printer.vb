' Stand-in for the VB6 Printer object of the Visual Basic Power Packs
' (Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer). A printer is a device
' that is not here: text is measured for real with System.Drawing, every page is drawn into a
' bitmap of the paper size, and EndDoc writes the pages as PNG files into the folder named by
' the environment variable RALTAZA_IMPRESSORA (else the system temp folder).
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO

Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

    Public Class Printer

        ' Pages are drawn at this many dots per inch.
        Private Const Dpi As Single = 150

        Private vPaginas As New List(Of Bitmap)
        Private vPagina As Bitmap
        Private vGrafico As Graphics
        ' Text is measured on a 1x1 bitmap of the same resolution as the pages.
        Private vMedida As Graphics
        Private vFonte As Font
        Private vNome As String = "Arial"
        Private vTamanho As Single = 10
        Private vEstilo As FontStyle = FontStyle.Regular
        Private vScaleMode As Short = 1
        ' Twips per scale unit.
        Private vUnidade As Single = 1
        Private vPage As Short = 1
        Private Shared vFormato As StringFormat
        ' The text written on the page in progress, and on the pages of the document in progress.
        Private vTextoPagina As String = ""
        Private vTextos As New List(Of String)

        ''' <summary>
        ''' The text of each page of the last document ended, one string a page, each Print ending
        ''' a line with vbLf: what the PNG pages show, to be read back.
        ''' </summary>
        Public Property Textos As String() = {}

        Public Property CurrentX As Single
        Public Property CurrentY As Single
        Public Property ScaleLeft As Single
        Public Property ScaleTop As Single
        ' VB6 colour value, as RGB() returns it.
        Public Property ForeColor As Integer = 0
        ' VB6 paper constants: 1 is Letter, 9 is A4.
        Public Property PaperSize As Short = 9
        ' 1 is portrait, 2 is landscape.
        Public Property Orientation As Short = 1

        Public Sub New()
            Dim vBmp As New Bitmap(1, 1)
            vBmp.SetResolution(Dpi, Dpi)
            vMedida = Graphics.FromImage(vBmp)
            vMedida.PageUnit = GraphicsUnit.Pixel
            vMedida.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            If vFormato Is Nothing Then
                ' Typographic format with trailing spaces, so TextWidth(" ") and the drawn text
                ' agree to the pixel.
                vFormato = CType(StringFormat.GenericTypographic.Clone(), StringFormat)
                vFormato.FormatFlags = vFormato.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
            End If
            NovaFonte()
        End Sub

        ' Sized in page pixels, because Mono's graphics keep 96 dpi whatever the bitmap's
        ' resolution.
        Private Sub NovaFonte()
            vFonte = New Font(vNome, vTamanho * Dpi / 72, vEstilo, GraphicsUnit.Pixel)
        End Sub

        Private Sub Estilo(ByVal vParte As FontStyle, ByVal vLiga As Boolean)
            vEstilo = IIf(vLiga, vEstilo Or vParte, vEstilo And Not vParte)
            NovaFonte()
        End Sub

        Public Property FontName As String
            Get
                Return vNome
            End Get
            Set(value As String)
                vNome = value
                NovaFonte()
            End Set
        End Property

        Public Property FontSize As Single
            Get
                Return vTamanho
            End Get
            Set(value As Single)
                vTamanho = value
                NovaFonte()
            End Set
        End Property

        Public Property FontBold As Boolean
            Get
                Return (vEstilo And FontStyle.Bold) <> 0
            End Get
            Set(value As Boolean)
                Estilo(FontStyle.Bold, value)
            End Set
        End Property

        Public Property FontItalic As Boolean
            Get
                Return (vEstilo And FontStyle.Italic) <> 0
            End Get
            Set(value As Boolean)
                Estilo(FontStyle.Italic, value)
            End Set
        End Property

        Public Property FontUnderline As Boolean
            Get
                Return (vEstilo And FontStyle.Underline) <> 0
            End Get
            Set(value As Boolean)
                Estilo(FontStyle.Underline, value)
            End Set
        End Property

        Public Property FontStrikethru As Boolean
            Get
                Return (vEstilo And FontStyle.Strikeout) <> 0
            End Get
            Set(value As Boolean)
                Estilo(FontStyle.Strikeout, value)
            End Set
        End Property

        ''' <summary>
        ''' VB6 ScaleMode constants: 1 twips, 2 points, 3 pixels, 5 inches, 6 millimetres,
        ''' 7 centimetres. Setting it puts the origin back at the page's top-left corner.
        ''' </summary>
        Public Property ScaleMode As Short
            Get
                Return vScaleMode
            End Get
            Set(value As Short)
                Select Case value
                    Case 1 : vUnidade = 1
                    Case 2 : vUnidade = 20
                    Case 3 : vUnidade = 1440 / Dpi
                    Case 5 : vUnidade = 1440
                    Case 6 : vUnidade = 1440 / 25.4
                    Case 7 : vUnidade = 1440 / 2.54
                    Case Else : Throw New ArgumentException("ScaleMode " & value & " não suportado")
                End Select
                vScaleMode = value
                ScaleLeft = 0
                ScaleTop = 0
            End Set
        End Property

        ' Paper size in twips, turned by the orientation.
        Private Function Papel() As SizeF
            Dim vPapel As SizeF = IIf(PaperSize = 1, New SizeF(12240, 15840), New SizeF(11906, 16838))
            If Orientation = 2 Then vPapel = New SizeF(vPapel.Height, vPapel.Width)
            Return vPapel
        End Function

        ' The whole sheet is the printable area.
        Public ReadOnly Property ScaleWidth As Single
            Get
                Return Papel().Width / vUnidade
            End Get
        End Property

        Public ReadOnly Property ScaleHeight As Single
            Get
                Return Papel().Height / vUnidade
            End Get
        End Property

        Public ReadOnly Property Page As Short
            Get
                Return vPage
            End Get
        End Property

        ' Scale units to page pixels, and back for lengths.
        Private Function PX(ByVal x As Single) As Single
            Return (x - ScaleLeft) * vUnidade * Dpi / 1440
        End Function

        Private Function PY(ByVal y As Single) As Single
            Return (y - ScaleTop) * vUnidade * Dpi / 1440
        End Function

        Private Function Unidades(ByVal vPixels As Single) As Single
            Return vPixels * 1440 / Dpi / vUnidade
        End Function

        ' The page in progress is started at its first drawing, with the paper set at that time.
        Private Function Grafico() As Graphics
            If vPagina Is Nothing Then
                Dim vPapel As SizeF = Papel()
                vPagina = New Bitmap(CInt(vPapel.Width * Dpi / 1440), CInt(vPapel.Height * Dpi / 1440))
                vPagina.SetResolution(Dpi, Dpi)
                vGrafico = Graphics.FromImage(vPagina)
                vGrafico.PageUnit = GraphicsUnit.Pixel
                vGrafico.Clear(Color.White)
                vGrafico.SmoothingMode = SmoothingMode.AntiAlias
                vGrafico.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            End If
            Return vGrafico
        End Function

        Private Function Cor(ByVal vCor As Integer) As Color
            Return ColorTranslator.FromOle(vCor)
        End Function

        Public Function TextWidth(ByVal text As String) As Single
            Return Unidades(vMedida.MeasureString(text, vFonte, PointF.Empty, vFormato).Width)
        End Function

        ' Height of one line of the current font, leading included.
        Public Function TextHeight(ByVal text As String) As Single
            Return Unidades(vFonte.GetHeight(vMedida))
        End Function

        ''' <summary>
        ''' Prints the arguments one after another at CurrentX, CurrentY and leaves the position
        ''' just after the text, on the same line.
        ''' </summary>
        Public Sub Write(ByVal ParamArray args() As Object)
            Dim vTexto As String = ""
            For Each vArg As Object In args
                ' A date prints as VB's CStr gives it: without the time at midnight.
                vTexto &= If(TypeOf vArg Is Date, CStr(vArg), Convert.ToString(vArg))
            Next
            Using vPincel As New SolidBrush(Cor(ForeColor))
                Grafico().DrawString(vTexto, vFonte, vPincel, PX(CurrentX), PY(CurrentY), vFormato)
            End Using
            vTextoPagina &= vTexto
            CurrentX += TextWidth(vTexto)
        End Sub

        ''' <summary>
        ''' Like Write, then moves to the next line: CurrentX goes back to 0 (the left margin once
        ''' ScaleLeft moved the origin) and CurrentY down by one line of the current font.
        ''' </summary>
        Public Sub Print(ByVal ParamArray args() As Object)
            Write(args)
            vTextoPagina &= vbLf
            CurrentX = 0
            CurrentY += TextHeight("X")
        End Sub

        Public Sub Line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, Optional ByVal color As Integer = -1, Optional ByVal box As Boolean = False, Optional ByVal fill As Boolean = False)
            Dim vCor As Color = Cor(IIf(color = -1, ForeColor, color))
            Dim vRet As RectangleF = RectangleF.FromLTRB(Math.Min(PX(x1), PX(x2)), Math.Min(PY(y1), PY(y2)), Math.Max(PX(x1), PX(x2)), Math.Max(PY(y1), PY(y2)))
            If box And fill Then
                Using vPincel As New SolidBrush(vCor)
                    Grafico().FillRectangle(vPincel, vRet)
                End Using
            Else
                Using vCaneta As New Pen(vCor, 1)
                    If box Then
                        Grafico().DrawRectangle(vCaneta, vRet.X, vRet.Y, vRet.Width, vRet.Height)
                    Else
                        Grafico().DrawLine(vCaneta, PX(x1), PY(y1), PX(x2), PY(y2))
                    End If
                End Using
            End If
            CurrentX = x2
            CurrentY = y2
        End Sub

        ''' <summary>
        ''' Draws the picture with its top-left corner at x1, y1. Without width1/height1 it takes
        ''' its own size at 15 twips per pixel (96 dpi), as the callers reckon it. The callers never
        ''' pass the source rectangle (x2, y2, width2, height2): the whole picture is drawn.
        ''' </summary>
        Public Sub PaintPicture(ByVal picture As Image, ByVal x1 As Single, ByVal y1 As Single, Optional ByVal width1 As Object = Nothing, Optional ByVal height1 As Object = Nothing, Optional ByVal x2 As Object = Nothing, Optional ByVal y2 As Object = Nothing, Optional ByVal width2 As Object = Nothing, Optional ByVal height2 As Object = Nothing)
            Dim vLargura As Single = IIf(width1 Is Nothing, picture.Width * 15 / vUnidade, width1)
            Dim vAltura As Single = IIf(height1 Is Nothing, picture.Height * 15 / vUnidade, height1)
            Grafico().DrawImage(picture, PX(x1), PY(y1), vLargura * vUnidade * Dpi / 1440, vAltura * vUnidade * Dpi / 1440)
        End Sub

        Public Sub NewPage()
            Grafico()
            vPaginas.Add(vPagina)
            vTextos.Add(vTextoPagina)
            vTextoPagina = ""
            vGrafico.Dispose()
            vPagina = Nothing
            vPage += 1
            CurrentX = 0
            CurrentY = 0
        End Sub

        ''' <summary>Drops the document in progress: none of its pages is written.</summary>
        Public Sub KillDoc()
            If vPagina IsNot Nothing Then
                vGrafico.Dispose()
                vPagina.Dispose()
                vPagina = Nothing
            End If
            For Each vFolha In vPaginas
                vFolha.Dispose()
            Next
            vPaginas.Clear()
            vTextos.Clear()
            vTextoPagina = ""
            vPage = 1
            CurrentX = 0
            CurrentY = 0
        End Sub

        ''' <summary>
        ''' Ends the document: each page becomes raltaza_(time)_p(n).png in the printer folder, and
        ''' the object starts afresh for the next document (fonts and scale are kept).
        ''' </summary>
        Public Sub EndDoc()
            If vPagina IsNot Nothing Then
                vPaginas.Add(vPagina)
                vTextos.Add(vTextoPagina)
                vGrafico.Dispose()
                vPagina = Nothing
            End If
            Dim vPasta As String = Environment.GetEnvironmentVariable("RALTAZA_IMPRESSORA")
            If String.IsNullOrEmpty(vPasta) Then vPasta = Path.GetTempPath()
            Directory.CreateDirectory(vPasta)
            Dim vNomeDoc As String = "raltaza_" & DateTime.Now.ToString("yyyyMMdd_HHmmss_fff")
            For i As Integer = 0 To vPaginas.Count - 1
                vPaginas(i).Save(Path.Combine(vPasta, vNomeDoc & "_p" & (i + 1) & ".png"), ImageFormat.Png)
                vPaginas(i).Dispose()
            Next
            vPaginas.Clear()
            Textos = vTextos.ToArray()
            vTextos.Clear()
            vTextoPagina = ""
            vPage = 1
            CurrentX = 0
            CurrentY = 0
        End Sub

    End Class

End Namespace
