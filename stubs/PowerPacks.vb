' Stand-in for Microsoft.VisualBasic.PowerPacks (ShapeContainer, Shape, RectangleShape), which no
' package registry serves. Only the members the form calls: the container stays hidden and draws the
' border of each visible rectangle on its parent form, so it covers no control.
Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Private _visible As Boolean = True
        Friend Container As ShapeContainer
        Public Property Name As String

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Container IsNot Nothing AndAlso Container.Parent IsNot Nothing Then Container.Parent.Invalidate()
            End Set
        End Property

        Friend MustOverride Sub Draw(g As System.Drawing.Graphics)
    End Class

    Public Class RectangleShape
        Inherits Shape
        Public Property BorderColor As System.Drawing.Color = System.Drawing.SystemColors.ControlText
        Public Property Location As System.Drawing.Point
        Public Property Size As System.Drawing.Size

        Friend Overrides Sub Draw(g As System.Drawing.Graphics)
            Using p As New System.Drawing.Pen(BorderColor)
                ' Draws only a one-pixel outline in BorderColor; the library's RectangleShape also
                ' offers fill colour, border width and rounded corners, which this stub leaves
                ' out.
                g.DrawRectangle(p, New System.Drawing.Rectangle(Location, Size))
            End Using
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits System.Windows.Forms.Control
        Private ReadOnly _shapes As New ShapeCollection(Me)
        Private _host As System.Windows.Forms.Control

        Public Sub New()
            MyBase.Visible = False
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return _shapes
            End Get
        End Property

        ' The form's AutoScale moves and sizes its controls; the shapes follow like them.
        Protected Overrides Sub ScaleControl(factor As System.Drawing.SizeF, specified As System.Windows.Forms.BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            For Each s As RectangleShape In _shapes
                s.Location = New System.Drawing.Point(CInt(s.Location.X * factor.Width), CInt(s.Location.Y * factor.Height))
                s.Size = New System.Drawing.Size(CInt(s.Size.Width * factor.Width), CInt(s.Size.Height * factor.Height))
            Next
        End Sub

        Protected Overrides Sub OnParentChanged(e As System.EventArgs)
            MyBase.OnParentChanged(e)
            If _host IsNot Nothing Then RemoveHandler _host.Paint, AddressOf PaintShapes
            _host = Parent
            If _host IsNot Nothing Then AddHandler _host.Paint, AddressOf PaintShapes
        End Sub

        Private Sub PaintShapes(sender As Object, e As System.Windows.Forms.PaintEventArgs)
            For Each s As Shape In _shapes
                If s.Visible Then s.Draw(e.Graphics)
            Next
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
                s.Container = _owner
                Add(s)
            Next
        End Sub
    End Class

End Namespace
