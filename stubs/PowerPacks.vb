' Stand-in for the line shapes of the Visual Basic Power Packs (Microsoft.VisualBasic.PowerPacks:
' ShapeContainer, Shape, LineShape), as the VB upgrade's designer code uses them: a
' ShapeContainer is a plain control that hosts its shapes (Shapes.AddRange, or a shape's Parent)
' and draws each visible LineShape from (X1, Y1) to (X2, Y2) in its own coordinates.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Inherits Component

        Private vParent As ShapeContainer
        Private vVisible As Boolean = True

        Public Property Name As String

        Public Property Visible As Boolean
            Get
                Return vVisible
            End Get
            Set(value As Boolean)
                vVisible = value
                Redesenha()
            End Set
        End Property

        Public Property Parent As ShapeContainer
            Get
                Return vParent
            End Get
            Set(value As ShapeContainer)
                If vParent Is value Then Return
                If vParent IsNot Nothing Then vParent.Shapes.Remove(Me)
                vParent = value
                If value IsNot Nothing AndAlso Not value.Shapes.Contains(Me) Then value.Shapes.Add(Me)
                Redesenha()
            End Set
        End Property

        Friend Sub Redesenha()
            If vParent IsNot Nothing Then vParent.Invalidate()
        End Sub

        Friend Sub DefinePai(ByVal vPai As ShapeContainer)
            vParent = vPai
        End Sub

        Friend MustOverride Sub Desenha(ByVal g As Graphics)

    End Class

    Public Class LineShape
        Inherits Shape

        Private vX1, vY1, vX2, vY2 As Integer
        Private vCor As Color = SystemColors.WindowText
        Private vLargura As Integer = 1

        Public Property X1 As Integer
            Get
                Return vX1
            End Get
            Set(value As Integer)
                vX1 = value
                Redesenha()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return vY1
            End Get
            Set(value As Integer)
                vY1 = value
                Redesenha()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return vX2
            End Get
            Set(value As Integer)
                vX2 = value
                Redesenha()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return vY2
            End Get
            Set(value As Integer)
                vY2 = value
                Redesenha()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return vCor
            End Get
            Set(value As Color)
                vCor = value
                Redesenha()
            End Set
        End Property

        Public Property BorderWidth As Integer
            Get
                Return vLargura
            End Get
            Set(value As Integer)
                vLargura = value
                Redesenha()
            End Set
        End Property

        Friend Overrides Sub Desenha(ByVal g As Graphics)
            ' Each line is drawn solid with a plain pen of BorderColor and BorderWidth, unlike the
            ' Power Packs LineShape, whose BorderStyle can also give dashed or dotted lines.
            Using vCaneta As New Pen(vCor, vLargura)
                g.DrawLine(vCaneta, vX1, vY1, vX2, vY2)
            End Using
        End Sub

    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)

        Private vDono As ShapeContainer

        Friend Sub New(ByVal vContainer As ShapeContainer)
            vDono = vContainer
        End Sub

        Public Sub AddRange(ByVal shapes() As Shape)
            For Each vShape As Shape In shapes
                Add(vShape)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Shape)
            MyBase.InsertItem(index, item)
            item.DefinePai(vDono)
            vDono.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).DefinePai(Nothing)
            MyBase.RemoveItem(index)
            vDono.Invalidate()
        End Sub

    End Class

    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each vShape As Shape In Shapes
                ' Shapes are only painted here and get no mouse input, unlike Power Packs shapes,
                ' which raise Click and other mouse events of their own.
                If vShape.Visible Then vShape.Desenha(e.Graphics)
            Next
        End Sub

    End Class

End Namespace
