Imports System.ComponentModel

''' <summary>数値入力（InValue で値を入れ、OutValue で Decimal を返す。未入力は Nothing）</summary>
Public Class ExNumber
    Inherits GrapeCity.Win.Editors.GcNumber
    Implements IExColor, IExControl

    Private _defaultColor As Color = Color.Empty
    Private _savedColor As Color = Color.Empty

    Public Event EnterKeyDown(ByVal e As CustomKeyEventArgs)

    Public Sub New()
    End Sub

    Public Sub New(ByVal container As IContainer)
        ' Adding itself to the container ties its disposal to the container's disposal.
        container.Add(Me)
    End Sub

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

    ''' <summary>値を表示する（Nothing・DBNull・数値でないものは空）</summary>
    Public WriteOnly Property InValue As Object
        Set(ByVal value As Object)
            ' IsNumeric also accepts numeric strings, which CDec then converts. Nothing, DBNull
            ' and non-numeric input clear the editor instead of throwing.
            If value Is Nothing OrElse IsDBNull(value) OrElse Not IsNumeric(value) Then
                Me.Value = Nothing
            Else
                Me.Value = CDec(value)
            End If
        End Set
    End Property

    ''' <summary>入力値（Decimal、未入力は Nothing）</summary>
    Public ReadOnly Property OutValue As Object
        Get
            ' The nullable Value is boxed as Object, so an empty editor returns Nothing rather
            ' than 0.
            Return Value
        End Get
    End Property

    ''' <summary>未入力</summary>
    Public ReadOnly Property IsEmpty As Boolean
        Get
            ' Only a missing value counts as empty. Zero is a real input here.
            Return Not Value.HasValue
        End Get
    End Property

    ''' <summary>未入力またはゼロ</summary>
    Public ReadOnly Property IsZeroEmpty As Boolean
        Get
            ' GetValueOrDefault turns a missing value into 0, so both empty and 0 return True.
            Return Value.GetValueOrDefault() = 0
        End Get
    End Property

    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        ' Enter is claimed as an input key so OnKeyDown sees it instead of the form.
        Return keyData = Keys.Enter OrElse MyBase.IsInputKey(keyData)
    End Function

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        ' Base handling runs first. If a handler sets Handled, IsEnter is False, and no event is
        ' raised and focus does not move.
        MyBase.OnKeyDown(e)
        If IsEnter(Me, e) Then
            Dim ce As New CustomKeyEventArgs()
            RaiseEvent EnterKeyDown(ce)
            AfterEnter(Me, ce, e)
        End If
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        PaintColor(Me, True, _savedColor)
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        PaintColor(Me, False, _savedColor)
        MyBase.OnLeave(e)
    End Sub

End Class
