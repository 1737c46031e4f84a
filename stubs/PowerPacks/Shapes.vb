' Stand-in for Microsoft.VisualBasic.PowerPacks (ShapeContainer, Shape, OvalShape), which is not to be had here:
' only the members the program's designers and code use. The container paints its shapes; a change of
' FillColor or Visible repaints it.

Public Enum FillStyle
    Transparent
    Solid
End Enum

Public Enum FillGradientStyle
    None
    Horizontal
    Vertical
    Central
End Enum

Public Class ShapeContainer
    Inherits Control

    Public ReadOnly Property Shapes As New ShapeCollection(Me)

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        BackColor = Color.Transparent
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        For Each s As Shape In Shapes
            If s.Visible Then s.Draw(e.Graphics)
        Next
    End Sub
End Class

Public Class ShapeCollection
    Inherits Collections.ObjectModel.Collection(Of Shape)

    Private ReadOnly owner As ShapeContainer

    Public Sub New(ByVal owner As ShapeContainer)
        Me.owner = owner
    End Sub

    Public Sub AddRange(ByVal shapes As Shape())
        For Each s As Shape In shapes
            Add(s)
        Next
    End Sub

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Shape)
        item.Parent = owner
        MyBase.InsertItem(index, item)
        owner.Invalidate()
    End Sub
End Class

Public MustInherit Class Shape
    Private _visible As Boolean = True
    Private _borderColor As Color = Color.Black

    Public Property Name As String
    Public Property Parent As ShapeContainer
    Public Property BorderWidth As Integer = 1
    Public Property BackColor As Color = Color.Transparent
    Public Property SelectionColor As Color = Color.Transparent

    Public Property Visible As Boolean
        Get
            Return _visible
        End Get
        Set(ByVal value As Boolean)
            _visible = value
            Repaint()
        End Set
    End Property

    Public Property BorderColor As Color
        Get
            Return _borderColor
        End Get
        Set(ByVal value As Color)
            _borderColor = value
            Repaint()
        End Set
    End Property

    Protected Sub Repaint()
        If Parent IsNot Nothing Then Parent.Invalidate()
    End Sub

    Friend MustOverride Sub Draw(ByVal g As Graphics)
End Class

Public Class OvalShape
    Inherits Shape

    Private _fillColor As Color = Color.Transparent

    Public Property Location As Point
    Public Property Size As Size = New Size(75, 23)
    Public Property FillStyle As FillStyle = FillStyle.Transparent
    Public Property FillGradientStyle As FillGradientStyle = FillGradientStyle.None
    Public Property FillGradientColor As Color = Color.White

    Public Property FillColor As Color
        Get
            Return _fillColor
        End Get
        Set(ByVal value As Color)
            _fillColor = value
            Repaint()
        End Set
    End Property

    Friend Overrides Sub Draw(ByVal g As Graphics)
        Dim r As New Rectangle(Location, Size)
        ' In the real PowerPacks OvalShape, a FillGradientStyle other than None fills with a blend
        ' from FillColor to FillGradientColor; this stub ignores both gradient properties and only
        ' ever fills with plain FillColor when FillStyle is Solid.
        If FillStyle = FillStyle.Solid Then
            Using b As New SolidBrush(FillColor)
                g.FillEllipse(b, r)
            End Using
        End If
        If BorderWidth > 0 Then
            Using p As New Pen(BorderColor, BorderWidth)
                g.DrawEllipse(p, r)
            End Using
        End If
    End Sub
End Class
