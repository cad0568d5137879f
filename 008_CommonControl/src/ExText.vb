''' <summary>テキスト入力（InValue で値を入れ、OutValue で文字列を返す）</summary>
Public Class ExText
    Inherits GrapeCity.Win.Editors.GcTextBox
    Implements IExColor, IExControl

    Private _defaultColor As Color = Color.Empty
    Private _savedColor As Color = Color.Empty
    ''' <summary>
    ''' Counts LostFocus events. OnKeyDown compares the count before and after the base handler to
    ''' tell whether a KeyDown handler moved focus away, for example by showing a message box.
    ''' </summary>
    Private _lostFocus As Integer

    ''' <summary>
    ''' Raised for Enter only in a single-line box where focus stayed put. AfterEnter then receives
    ''' the same args object the handlers filled in.
    ''' </summary>
    Public Event EnterKeyDown(ByVal e As CustomKeyEventArgs)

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

    ''' <summary>数字だけの値を最大文字数までゼロ補完する</summary>
    Public Property IsZeroSupplement As Boolean

    ''' <summary>入力できる文字の種類（Format.SetTextFormat が設定）</summary>
    Friend Property TextType As Format.TextType = Format.TextType.[Nothing]

    ''' <summary>値を表示する（Nothing・DBNull は空）</summary>
    Public WriteOnly Property InValue As Object
        Set(ByVal value As Object)
            ' Nothing and DBNull become "", which Supplement leaves empty because padding needs at
            ' least one character.
            Text = Supplement(If(value Is Nothing OrElse IsDBNull(value), "", value.ToString()))
        End Set
    End Property

    ''' <summary>入力値（未入力は ""）</summary>
    Public ReadOnly Property OutValue As String
        Get
            ' Only the returned string is padded; Text itself is padded on Leave. Example: with
            ' MaxLength 5 and IsZeroSupplement on, Text "77" gives "00077".
            Return Supplement(Text)
        End Get
    End Property

    ''' <summary>未入力（空白のみを含む）</summary>
    Public ReadOnly Property IsEmpty As Boolean
        Get
            Return Text.Trim().Length = 0
        End Get
    End Property

    ''' <summary>未入力または数値のゼロ</summary>
    Public ReadOnly Property IsZeroEmpty As Boolean
        Get
            Dim d As Decimal
            ' The trimmed text is parsed as a Decimal, so "0", "0.00" and " 0 " count as
            ' zero-empty while "abc" does not.
            Return IsEmpty OrElse (Decimal.TryParse(Text.Trim(), d) AndAlso d = 0)
        End Get
    End Property

    Private Function Supplement(ByVal s As String) As String
        ' Padding needs a non-empty value shorter than MaxLength made only of digits. "7-7", "" or
        ' a value already at full length come back unchanged.
        If IsZeroSupplement AndAlso s.Length > 0 AndAlso s.Length < MaxLength AndAlso s.All(Function(c) Char.IsDigit(c)) Then
            Return s.PadLeft(MaxLength, "0"c)
        End If
        Return s
    End Function

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) Then
            Dim c As Char = Format.Accept(TextType, e.KeyChar)
            ' ChrW(0) is the reject marker from Format.Accept, and marking the event handled drops
            ' the keystroke. Otherwise the possibly converted character replaces the typed one.
            If c = ChrW(0) Then
                e.Handled = True
                Return
            End If
            e.KeyChar = c
        End If
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        ' Returning True for Enter lets it reach OnKeyDown as an input key instead of being taken
        ' by the form's key preprocessing.
        Return keyData = Keys.Enter OrElse MyBase.IsInputKey(keyData)
    End Function

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        _lostFocus += 1
        MyBase.OnLostFocus(e)
    End Sub

    ''' <summary>Enter：KeyDown の処理でフォーカスが動いた（メッセージ表示を含む）ときは移動しない</summary>
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        Dim lost As Integer = _lostFocus
        MyBase.OnKeyDown(e)
        ' Multiline boxes keep Enter for a new line. When lost equals _lostFocus, no LostFocus
        ' fired during the base KeyDown.
        If Not Multiline AndAlso lost = _lostFocus AndAlso IsEnter(Me, e) Then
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
        ' The padding is written back before repainting, so the shown text matches OutValue after
        ' leaving.
        Text = Supplement(Text)
        PaintColor(Me, False, _savedColor)
        MyBase.OnLeave(e)
    End Sub

End Class
