' Stand-in for Microsoft.VisualBasic.PowerPacks (ShapeContainer, Shape, LineShape, RectangleShape),
' which no registry serves: a control that draws its shapes, with the members k_tr45 and k_tr5 use.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Private _borderColor As Color = SystemColors.WindowText
        Private _borderWidth As Integer = 1
        Private _visible As Boolean = True
        Public Property Name As String
        Friend Container As ShapeContainer

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value
                Redraw()
            End Set
        End Property

        Public Property BorderWidth As Integer
            Get
                Return _borderWidth
            End Get
            Set(value As Integer)
                _borderWidth = value
                Redraw()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Redraw()
            End Set
        End Property

        Protected Sub Redraw()
            If Container IsNot Nothing Then Container.Invalidate()
        End Sub

        Friend MustOverride Sub Draw(g As Graphics, pen As Pen)
    End Class

    Public Class LineShape
        Inherits Shape
        Private _x1, _y1, _x2, _y2 As Integer

        Public Property X1 As Integer
            Get
                Return _x1
            End Get
            Set(value As Integer)
                _x1 = value
                Redraw()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return _y1
            End Get
            Set(value As Integer)
                _y1 = value
                Redraw()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return _x2
            End Get
            Set(value As Integer)
                _x2 = value
                Redraw()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return _y2
            End Get
            Set(value As Integer)
                _y2 = value
                Redraw()
            End Set
        End Property

        Friend Overrides Sub Draw(g As Graphics, pen As Pen)
            g.DrawLine(pen, _x1, _y1, _x2, _y2)
        End Sub
    End Class

    Public Class RectangleShape
        Inherits Shape
        Private _bounds As Rectangle

        Public Property Location As Point
            Get
                Return _bounds.Location
            End Get
            Set(value As Point)
                _bounds.Location = value
                Redraw()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _bounds.Size
            End Get
            Set(value As Size)
                _bounds.Size = value
                Redraw()
            End Set
        End Property

        Public Property Left As Integer
            Get
                Return _bounds.X
            End Get
            Set(value As Integer)
                _bounds.X = value
                Redraw()
            End Set
        End Property

        Public Property Top As Integer
            Get
                Return _bounds.Y
            End Get
            Set(value As Integer)
                _bounds.Y = value
                Redraw()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _bounds.Width
            End Get
            Set(value As Integer)
                _bounds.Width = value
                Redraw()
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return _bounds.Height
            End Get
            Set(value As Integer)
                _bounds.Height = value
                Redraw()
            End Set
        End Property

        Friend Overrides Sub Draw(g As Graphics, pen As Pen)
            g.DrawRectangle(pen, _bounds)
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)
        Private ReadOnly _owner As ShapeContainer

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Sub AddRange(shapes As Shape())
            For Each s As Shape In shapes
                ' Only shapes added through AddRange get their container here. A shape added with
                ' the inherited Add keeps Container as Nothing, so its setters repaint nothing; in
                ' PowerPacks, adding a shape to the collection makes the container its parent.
                s.Container = _owner
                Add(s)
            Next
            _owner.Invalidate()
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits UserControl
        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Draws only the outline of each visible shape, in collection order, with a solid pen;
            ' a RectangleShape here has no fill, corner radius or border style, unlike PowerPacks.
            For Each s As Shape In Shapes
                If s.Visible Then
                    Using pen As New Pen(s.BorderColor, s.BorderWidth)
                        s.Draw(e.Graphics, pen)
                    End Using
                End If
            Next
        End Sub
    End Class

End Namespace
