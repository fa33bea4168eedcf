' Stand-in for Microsoft.VisualBasic.PowerPacks (not available on this machine),
' written for this program: only the shape members that GARVEVEL_APP uses.
Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D

Namespace Microsoft.VisualBasic.PowerPacks

    Public Enum BackStyle
        Transparent
        Opaque
    End Enum

    ''' <summary>
    ''' Only None and Central are defined here, while the PowerPacks enum also has Horizontal,
    ''' Vertical and two diagonal styles.
    ''' </summary>
    Public Enum FillGradientStyle
        None
        Central
    End Enum

    ''' <summary>Control that paints its shapes; it stays behind the other controls of its parent.</summary>
    Public Class ShapeContainer
        Inherits Control

        Private _host As Control
        Public ReadOnly Property Shapes As New ShapeCollection(Me)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If _host IsNot Nothing Then RemoveHandler _host.ControlAdded, AddressOf HostControlAdded
            _host = Parent
            If _host IsNot Nothing Then AddHandler _host.ControlAdded, AddressOf HostControlAdded
            HostControlAdded(Nothing, Nothing)
        End Sub

        ' A control added later would otherwise sit behind the container, so go to the back again.
        Private Sub HostControlAdded(sender As Object, e As ControlEventArgs)
            If _host IsNot Nothing AndAlso _host.Controls.Contains(Me) Then SendToBack()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            For Each s As Shape In Shapes
                If s.Visible Then s.Draw(e.Graphics)
            Next
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits Collection(Of Shape)

        Private ReadOnly _owner As ShapeContainer

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Sub AddRange(shapes As Shape())
            For Each s As Shape In shapes : Add(s) : Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Shape)
            MyBase.InsertItem(index, item)
            item.Container = _owner
            _owner.Invalidate()
        End Sub
    End Class

    Public MustInherit Class Shape
        Friend Container As ShapeContainer
        Private _visible As Boolean = True

        Public Property Name As String
        Public Property BorderColor As Color = Color.Black

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Repaint()
            End Set
        End Property

        Protected Sub Repaint()
            If Container IsNot Nothing Then Container.Invalidate()
        End Sub

        Friend MustOverride Sub Draw(g As Graphics)
    End Class

    Public Class LineShape
        Inherits Shape

        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Draw(g As Graphics)
            Using p As New Pen(BorderColor)
                g.DrawLine(p, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

    Public Class RectangleShape
        Inherits Shape

        Public Property Location As Point
        Public Property Size As Size

        Friend Overrides Sub Draw(g As Graphics)
            Using p As New Pen(BorderColor)
                g.DrawRectangle(p, New Rectangle(Location, Size))
            End Using
        End Sub
    End Class

    ''' <summary>Oval; when BackStyle is Opaque it is filled with BackColor (Fill* values are only kept).</summary>
    Public Class OvalShape
        Inherits Shape

        Private _backColor As Color = Color.White

        Public Property Location As Point
        Public Property Size As Size
        Public Property BackStyle As BackStyle = BackStyle.Transparent
        Public Property FillColor As Color
        Public Property FillGradientColor As Color
        Public Property FillGradientStyle As FillGradientStyle = FillGradientStyle.None

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                Repaint()
            End Set
        End Property

        Friend Overrides Sub Draw(g As Graphics)
            Dim r As New Rectangle(Location, Size)
            If BackStyle = BackStyle.Opaque Then
                Using b As New SolidBrush(BackColor)
                    g.FillEllipse(b, r)
                End Using
            End If
            Using p As New Pen(BorderColor)
                g.DrawEllipse(p, r)
            End Using
        End Sub
    End Class

End Namespace
