''' <summary>画像ボタン：ポインタが乗っている間は ImageOnKey、離れたら ImageOffKey の画像を出す</summary>
Public Class ExCustomButton
    Inherits Button
    Implements IExColor, IExControl

    ''' <summary>
    ''' Same shared focus-color state as the other Ex controls. _savedColor is written by PaintColor
    ''' through ByRef.
    ''' </summary>
    Private _defaultColor As Color = Color.Empty
    Private _savedColor As Color = Color.Empty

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
            ' Repaints only while unfocused, so FocusColor is not overwritten during focus.
            If Not Focused Then PaintColor(Me, False, _savedColor)
        End Set
    End Property

    ''' <summary>ポインタが乗っているときの ImageList のキー</summary>
    Public Property ImageOnKey As String = String.Empty
    ''' <summary>通常時の ImageList のキー</summary>
    Public Property ImageOffKey As String = String.Empty

    ''' <summary>FlatAppearance.BorderColor</summary>
    Public Property FlatAppearanceBorderColor As Color
        Get
            ' Exposes the nested FlatAppearance.BorderColor as a property of the button itself, so
            ' it can be read and set in one step.
            Return FlatAppearance.BorderColor
        End Get
        Set(ByVal value As Color)
            FlatAppearance.BorderColor = value
        End Set
    End Property

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        ' An empty key means no hover image, and ImageKey is left untouched. A non-empty key is
        ' looked up in the button's ImageList.
        If ImageOnKey.Length > 0 Then ImageKey = ImageOnKey
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        ' Mirrors the enter case. With ImageOffKey empty, the hover image stays after the pointer
        ' leaves.
        If ImageOffKey.Length > 0 Then ImageKey = ImageOffKey
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        ' Focus coloring follows the same PaintColor rules as the other Ex controls, including
        ' restoring the pre-focus color on leave.
        PaintColor(Me, True, _savedColor)
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        PaintColor(Me, False, _savedColor)
        MyBase.OnLeave(e)
    End Sub

End Class
