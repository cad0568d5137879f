''' <summary>ラジオボタン（Value は ExPanel の InValue / OutValue で使う値）</summary>
Public Class ExRadioButton
    Inherits RadioButton
    Implements IExColor, IExControl

    ''' <summary>
    ''' Backing field for DefaultColor. The setter repaints through PaintColor only while the button
    ''' is not focused, so a new normal color never replaces the focus color.
    ''' </summary>
    Private _defaultColor As Color = Color.Empty
    ''' <summary>
    ''' This same field is passed to every PaintColor call, whether on enter, on leave or on a
    ''' DefaultColor change, so all three calls share one slot per button.
    ''' </summary>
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
            If Not Focused Then PaintColor(Me, False, _savedColor)
        End Set
    End Property

    ''' <summary>このボタンが選ばれているときのパネルの値</summary>
    Public Property Value As String = String.Empty

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        ' The focus color is painted before the base OnEnter runs, so Enter handlers already see
        ' it.
        PaintColor(Me, True, _savedColor)
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        PaintColor(Me, False, _savedColor)
        MyBase.OnLeave(e)
    End Sub

End Class
