' Stand-in for Microsoft.VisualBasic.PowerPacks (line shapes on a form): a ShapeContainer control
' that draws its LineShapes and moves them with their anchors when it is resized.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Microsoft.VisualBasic.PowerPacks
    Public MustInherit Class Shape
        Inherits Component
        Public Property Name As String
        Public Property BorderColor As Color = SystemColors.ControlText
        Public Property Anchor As AnchorStyles = AnchorStyles.Top Or AnchorStyles.Left
        Friend Container As ShapeContainer
        Friend MustOverride Sub Draw(g As Graphics)
        Friend MustOverride Sub Move(dx As Integer, dy As Integer)
        Protected Sub Changed()
            If Container IsNot Nothing Then Container.Invalidate()
        End Sub
    End Class

    Public Class LineShape
        Inherits Shape
        Private p1, p2 As Point
        Public Property X1 As Integer
            Get
                Return p1.X
            End Get
            Set(value As Integer)
                p1.X = value : Changed()
            End Set
        End Property
        Public Property Y1 As Integer
            Get
                Return p1.Y
            End Get
            Set(value As Integer)
                p1.Y = value : Changed()
            End Set
        End Property
        Public Property X2 As Integer
            Get
                Return p2.X
            End Get
            Set(value As Integer)
                p2.X = value : Changed()
            End Set
        End Property
        Public Property Y2 As Integer
            Get
                Return p2.Y
            End Get
            Set(value As Integer)
                p2.Y = value : Changed()
            End Set
        End Property
        Friend Overrides Sub Draw(g As Graphics)
            ' The pen is always one pixel wide and solid. The PowerPacks LineShape draws with its
            ' BorderWidth and BorderStyle properties.
            Using pen As New Pen(BorderColor)
                g.DrawLine(pen, p1, p2)
            End Using
        End Sub
        ' Anchored to both sides: the line stretches; to the far side only: it moves.
        Friend Overrides Sub Move(dx As Integer, dy As Integer)
            Dim l = (Anchor And AnchorStyles.Left) <> 0, r = (Anchor And AnchorStyles.Right) <> 0
            Dim t = (Anchor And AnchorStyles.Top) <> 0, b = (Anchor And AnchorStyles.Bottom) <> 0
            If r Then
                If Not l Then p1.X += dx
                p2.X += dx
            End If
            If b Then
                If Not t Then p1.Y += dy
                p2.Y += dy
            End If
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)
        Private ReadOnly owner As ShapeContainer
        Friend Sub New(owner As ShapeContainer)
            Me.owner = owner
        End Sub
        Public Overloads Sub AddRange(shapes As Shape())
            For Each s In shapes
                s.Container = owner
                Add(s)
            Next
            owner.Invalidate()
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits UserControl
        Private lastSize As Size
        Public ReadOnly Property Shapes As ShapeCollection
        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
            BackColor = Color.Transparent
            Dock = DockStyle.Fill
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub
        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            ' Sizes set before the window exists (the designer's, the form's first layout) move nothing.
            If IsHandleCreated AndAlso Not lastSize.IsEmpty Then
                For Each s In Shapes
                    s.Move(Width - lastSize.Width, Height - lastSize.Height)
                Next
            End If
            lastSize = Size
            Invalidate()
        End Sub
    End Class
End Namespace
