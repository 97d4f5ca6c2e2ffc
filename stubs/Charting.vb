' Stand-in for the Chart control of System.Windows.Forms.DataVisualization (Microsoft Chart
' Controls). Mono ships that assembly with its initialisation and collections not implemented, so
' the members the program's one chart uses (frm_ResultadoLevantamento: a pie with its legend below)
' are here, and the chart draws its pie and legend with System.Drawing.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Linq

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum Docking
        Top = 0
        Right = 1
        Bottom = 2
        Left = 3
    End Enum

    Public Enum LegendStyle
        Column = 0
        Row = 1
        Table = 2
    End Enum

    Public Enum SeriesChartType
        Pie = 17
    End Enum

    Public MustInherit Class ChartNamedElement
        Public Property Name As String = ""
        Friend Grafico As Chart
    End Class

    ''' <summary>The chart's areas, legends and series, also found by name.</summary>
    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Private ReadOnly Grafico As Chart

        Friend Sub New(Grafico As Chart)
            Me.Grafico = Grafico
        End Sub

        Default Public Overloads ReadOnly Property Item(Name As String) As T
            Get
                Dim Achado As T = Me.FirstOrDefault(Function(E) E.Name = Name)
                If Achado Is Nothing Then Throw New ArgumentException("A chart element with the name '" & Name & "' could not be found.")
                Return Achado
            End Get
        End Property

        Protected Overrides Sub InsertItem(Index As Integer, Elemento As T)
            Elemento.Grafico = Grafico
            MyBase.InsertItem(Index, Elemento)
            Grafico.Invalidate()
        End Sub
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property ShadowColor As Color
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property BackColor As Color
        Public Property Docking As Docking = Docking.Right
        Public Property IsDockedInsideChartArea As Boolean = True
        Public Property IsTextAutoFit As Boolean = True
        Public Property ItemColumnSpacing As Integer = 50
        Public Property LegendStyle As LegendStyle = LegendStyle.Table
        Public Property MaximumAutoSize As Single = 50
        Public Property TextWrapThreshold As Integer = 25
        Public Property Title As String = ""
        Public Property TitleAlignment As StringAlignment = StringAlignment.Center
    End Class

    Public Class SmartLabelStyle
        Public Property CalloutBackColor As Color
    End Class

    Public Class DataPoint
        Public Property LegendText As String = ""
        Friend Valor As Double
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Private ReadOnly Serie As Series

        Friend Sub New(Serie As Series)
            Me.Serie = Serie
        End Sub

        ''' <summary>Adds a point with its Y value and returns it.</summary>
        Public Overloads Function Add(ParamArray y() As Double) As DataPoint
            Dim Ponto As New DataPoint With {.Valor = y(0)}
            Add(Ponto)
            If Serie.Grafico IsNot Nothing Then Serie.Grafico.Invalidate()
            Return Ponto
        End Function
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType
        Public Property CustomProperties As String = ""
        Public Property LabelBackColor As Color
        Public Property LabelBorderColor As Color
        Public Property Legend As String = ""
        Public Property MarkerBorderColor As Color
        Public Property MarkerColor As Color
        Public ReadOnly Property SmartLabelStyle As New SmartLabelStyle
        Public ReadOnly Property Points As DataPointCollection

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        ' The chart's default palette (BrightPastel), one colour per point in turn.
        Private Shared ReadOnly Paleta As Color() = {Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65), Color.FromArgb(224, 64, 10),
                                                    Color.FromArgb(5, 100, 146), Color.FromArgb(191, 191, 191), Color.FromArgb(26, 59, 105)}

        Public Property BackSecondaryColor As Color
        Public ReadOnly Property ChartAreas As ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Series As ChartNamedElementCollection(Of Series)

        Public Sub New()
            ChartAreas = New ChartNamedElementCollection(Of ChartArea)(Me)
            Legends = New ChartNamedElementCollection(Of Legend)(Me)
            Series = New ChartNamedElementCollection(Of Series)(Me)
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>The pie of the points' values, from 3 o'clock clockwise, and below it the legend:
        ''' its title, then each point's colour and legend text.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim G As Graphics = e.Graphics
            G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            ' All series' points are pooled into one pie here, whatever each series' ChartType,
            ' ChartArea or Legend says, where the library draws each series as its own chart type
            ' in its own chart area.
            Dim Pontos As List(Of DataPoint) = Series.SelectMany(Function(S) S.Points).ToList()
            ' Only the first legend is drawn, always below the pie with one line per point; its
            ' Docking (Right by default), LegendStyle, spacing and sizing properties are kept but
            ' never read, whereas the library places and lays out the legend by them.
            Dim Legenda As Legend = Legends.FirstOrDefault()
            Dim Linha As Single = Font.GetHeight(G) + 2
            Dim AlturaLegenda As Single = If(Legenda Is Nothing, 0, Linha * (Pontos.Count + 1) + 4)
            Dim Lado As Single = Math.Min(Width, Height - AlturaLegenda) - 10
            Dim Total As Double = Pontos.Sum(Function(P) Math.Max(0, P.Valor))
            If Lado > 0 AndAlso Total > 0 Then
                Dim Angulo As Single = 0
                For I As Integer = 0 To Pontos.Count - 1
                    Dim Fatia As Single = CSng(360 * Math.Max(0, Pontos(I).Valor) / Total)
                    Using Pincel As New SolidBrush(Paleta(I Mod Paleta.Length))
                        G.FillPie(Pincel, (Width - Lado) / 2, 5, Lado, Lado, Angulo, Fatia)
                    End Using
                    Angulo += Fatia
                Next
            End If
            If Legenda Is Nothing Then Return
            Dim Y As Single = Height - AlturaLegenda + 2
            Using Texto As New SolidBrush(ForeColor)
                G.DrawString(Legenda.Title, Font, Texto, 4, Y)
                For I As Integer = 0 To Pontos.Count - 1
                    Y += Linha
                    Using Pincel As New SolidBrush(Paleta(I Mod Paleta.Length))
                        G.FillRectangle(Pincel, 6, Y + 2, Linha - 6, Linha - 6)
                    End Using
                    G.DrawString(Pontos(I).LegendText, Font, Texto, Linha + 4, Y)
                Next
            End Using
        End Sub
    End Class

End Namespace
