' Stand-in for Microsoft.VisualBasic.PowerPacks (Visual Basic Power Packs shapes): a ShapeContainer
' control that paints its line, oval and rectangle shapes and raises a shape's Click, with only the
' members Forms1 uses.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks
    Public Enum BackStyle
        Transparent
        Opaque
    End Enum

    Public MustInherit Class Shape
        Public Property Name As String
        Public Event Click As EventHandler
        Friend Parent As ShapeContainer

        Friend MustOverride Sub Paint(ByVal g As Graphics)

        Friend Overridable Function HitTest(ByVal p As Point) As Boolean
            Return False
        End Function

        Friend Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Protected Sub Redraw()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Paint(ByVal g As Graphics)
            g.DrawLine(Pens.Black, X1, Y1, X2, Y2)
        End Sub
    End Class

    ' Oval and rectangle: an outline in Location/Size, filled with BackColor when Opaque.
    Public MustInherit Class SimpleShape
        Inherits Shape
        Private back As Color
        Public Property Location As Point
        Public Property Size As Size
        Public Property BackStyle As BackStyle

        Public Property BackColor As Color
            Get
                Return back
            End Get
            Set(ByVal value As Color)
                back = value
                Redraw()
            End Set
        End Property

        Friend MustOverride Function Outline() As GraphicsPath

        Friend Overrides Sub Paint(ByVal g As Graphics)
            Using path As GraphicsPath = Outline()
                If BackStyle = BackStyle.Opaque Then
                    Using b As New SolidBrush(back)
                        g.FillPath(b, path)
                    End Using
                End If
                g.DrawPath(Pens.Black, path)
            End Using
        End Sub

        Friend Overrides Function HitTest(ByVal p As Point) As Boolean
            Using path As GraphicsPath = Outline()
                Return path.IsVisible(p)
            End Using
        End Function
    End Class

    Public Class OvalShape
        Inherits SimpleShape

        Friend Overrides Function Outline() As GraphicsPath
            Dim path As New GraphicsPath()
            path.AddEllipse(New Rectangle(Location, Size))
            Return path
        End Function
    End Class

    Public Class RectangleShape
        Inherits SimpleShape

        Friend Overrides Function Outline() As GraphicsPath
            Dim path As New GraphicsPath()
            path.AddRectangle(New Rectangle(Location, Size))
            Return path
        End Function
    End Class

    Public Class ShapeCollection
        Private ReadOnly owner As ShapeContainer
        Friend ReadOnly Items As New List(Of Shape)

        Friend Sub New(ByVal owner As ShapeContainer)
            Me.owner = owner
        End Sub

        Public Sub AddRange(ByVal shapes As Shape())
            For Each s As Shape In shapes
                s.Parent = owner
                Items.Add(s)
            Next
            owner.Invalidate()
        End Sub
    End Class

    ' Shows its parent through its background, like the shapes' own drawing surface.
    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes.Items
                s.Paint(e.Graphics)
            Next
        End Sub

        ' The topmost (last added) shape under the pointer gets the click.
        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For i As Integer = Shapes.Items.Count - 1 To 0 Step -1
                If Shapes.Items(i).HitTest(e.Location) Then
                    Shapes.Items(i).RaiseClick()
                    Exit For
                End If
            Next
        End Sub
    End Class
End Namespace
