Imports System.Drawing.Drawing2D

''' <summary>表示ラベル（InValue で表示し、OutValue で返す）。Radius* で角を丸める</summary>
Public Class ExLabel
    Inherits Label
    Implements IExColor, IExControl

    Private _defaultColor As Color = Color.Empty
    Private _savedColor As Color = Color.Empty
    ''' <summary>
    ''' Four corner radii, indexed 0 to 3: top-left, top-right, bottom-right, bottom-left.
    ''' </summary>
    Private _radius(3) As Integer

    Public Property AutoColor As Boolean Implements IExColor.AutoColor
    Public Property FocusColor As Color = Color.Empty Implements IExColor.FocusColor
    Public Property IsKey As Boolean Implements IExControl.IsKey
    Public Property IsKeyEnabled As Boolean Implements IExControl.IsKeyEnabled

    Public Property DefaultColor As Color Implements IExColor.DefaultColor
        Get
            Return _defaultColor
        End Get
        Set(ByVal value As Color)
            _defaultColor = value
            ' Repaints right away with no focus check, unlike the input controls.
            PaintColor(Me, False, _savedColor)
        End Set
    End Property

    ''' <summary>表示する値（Nothing・DBNull は空）</summary>
    Public WriteOnly Property InValue As Object
        Set(ByVal value As Object)
            ' Nothing and DBNull show as empty text. Anything else shows as its ToString.
            Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
        End Set
    End Property

    ''' <summary>表示中の文字列</summary>
    Public ReadOnly Property OutValue As String
        Get
            Return Text
        End Get
    End Property

    Public Property RadiusTopLeft As Integer
        Get
            Return _radius(0)
        End Get
        Set(ByVal value As Integer)
            _radius(0) = value
            ' Each radius setter rebuilds the region at once, so the shape follows each change.
            SetShape()
        End Set
    End Property

    Public Property RadiusTopRight As Integer
        Get
            Return _radius(1)
        End Get
        Set(ByVal value As Integer)
            _radius(1) = value
            SetShape()
        End Set
    End Property

    Public Property RadiusBottomRight As Integer
        Get
            Return _radius(2)
        End Get
        Set(ByVal value As Integer)
            _radius(2) = value
            SetShape()
        End Set
    End Property

    Public Property RadiusBottomLeft As Integer
        Get
            Return _radius(3)
        End Get
        Set(ByVal value As Integer)
            _radius(3) = value
            SetShape()
        End Set
    End Property

    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        MyBase.OnSizeChanged(e)
        ' The region is rebuilt after the base resize. Otherwise it would keep clipping to the old
        ' size.
        SetShape()
    End Sub

    ''' <summary>角丸の領域を作る（半径がすべて 0 なら四角）</summary>
    Private Sub SetShape()
        ' If every radius is 0 or less, or the size is zero, the Region is removed and the label
        ' draws as a plain rectangle.
        If _radius.All(Function(x) x <= 0) OrElse Width <= 0 OrElse Height <= 0 Then
            Region = Nothing
            Return
        End If
        Dim w As Integer = Width, h As Integer = Height
        Dim path As New GraphicsPath()
        ' Each radius is clamped to the range from 0 to half the shorter side, so arcs on opposite
        ' corners cannot overlap. For example, a 100x30 label with a radius of 20 uses 15.
        Dim r As Integer() = _radius.Select(Function(x) Math.Max(0, Math.Min(x, Math.Min(w, h) \ 2))).ToArray()
        ' Each arc sits in a 2r square at its corner, and the corners are added clockwise from the
        ' top-left at 180 degrees. A zero radius adds a zero-length line at the exact corner, so
        ' the outline still passes through that point.
        If r(0) > 0 Then path.AddArc(0, 0, r(0) * 2, r(0) * 2, 180, 90) Else path.AddLine(0, 0, 0, 0)
        If r(1) > 0 Then path.AddArc(w - r(1) * 2, 0, r(1) * 2, r(1) * 2, 270, 90) Else path.AddLine(w, 0, w, 0)
        If r(2) > 0 Then path.AddArc(w - r(2) * 2, h - r(2) * 2, r(2) * 2, r(2) * 2, 0, 90) Else path.AddLine(w, h, w, h)
        If r(3) > 0 Then path.AddArc(0, h - r(3) * 2, r(3) * 2, r(3) * 2, 90, 90) Else path.AddLine(0, h, 0, h)
        ' CloseFigure adds the final edge from the bottom-left back to the starting point.
        path.CloseFigure()
        Region = New Region(path)
    End Sub

End Class
