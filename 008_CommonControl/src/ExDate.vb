Imports System.ComponentModel
Imports System.Globalization

''' <summary>日付入力（InValue は yyyyMMdd の文字列・数値か日付、YMDValue は yyyyMMdd の数値で未入力は 0）</summary>
Public Class ExDate
    Inherits GrapeCity.Win.Editors.GcDate
    Implements IExColor, IExControl

    Private _defaultColor As Color = Color.Empty
    Private _savedColor As Color = Color.Empty

    Public Event EnterKeyDown(ByVal e As CustomKeyEventArgs)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Adding itself to the container ties its disposal to the container's disposal.
    ''' </summary>
    Public Sub New(ByVal container As IContainer)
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

    ''' <summary>日付を表示する：Date、yyyyMMdd の文字列・数値、日付の文字列。Nothing・DBNull・""・0 は空</summary>
    Public WriteOnly Property InValue As Object
        Set(ByVal value As Object)
            Dim d As Date
            ' A Date value is assigned directly, without any parsing.
            If TypeOf value Is Date Then
                Me.Value = CDate(value)
            ElseIf value Is Nothing OrElse IsDBNull(value) Then
                Me.Value = Nothing
            ElseIf Date.TryParseExact(value.ToString().Trim(), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) _
                OrElse Date.TryParse(value.ToString(), d) Then
                Me.Value = d
            Else
                ' Anything neither parse accepts clears the control instead of raising an error.
                Me.Value = Nothing
            End If
        End Set
    End Property

    ''' <summary>入力値（yyyyMMdd の文字列、未入力は ""）</summary>
    Public ReadOnly Property OutValue As Object
        Get
            ' Invariant culture keeps the output as Gregorian digits, whatever the user's regional
            ' settings are.
            Return If(Value.HasValue, Value.Value.ToString("yyyyMMdd", CultureInfo.InvariantCulture), "")
        End Get
    End Property

    ''' <summary>入力値（yyyyMMdd の数値、未入力は 0）</summary>
    Public ReadOnly Property YMDValue As Integer
        Get
            ' Same 8-digit text converted to Integer. Year, month and day order makes larger
            ' numbers later dates, and 0 stands for no input.
            Return If(Value.HasValue, CInt(Value.Value.ToString("yyyyMMdd", CultureInfo.InvariantCulture)), 0)
        End Get
    End Property

    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        ' Enter is claimed as an input key so OnKeyDown sees it.
        Return keyData = Keys.Enter OrElse MyBase.IsInputKey(keyData)
    End Function

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        ' Base handling runs first, so a handler that sets Handled prevents the event and the
        ' focus move.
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
