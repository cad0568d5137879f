''' <summary>値付きの選択リスト（AddValue で値と表示を足し、InValue / OutValue は値で扱う）</summary>
Public Class ExComboBox
    Inherits ComboBox
    Implements IExColor, IExControl

    ''' <summary>リストの一項目（表示は Text）</summary>
    Private Class ValueItem
        ''' <summary>
        ''' Value is what InValue matches and OutValue returns. Text is only what the list shows.
        ''' </summary>
        Public ReadOnly Value As String
        Public ReadOnly Text As String
        Public Sub New(ByVal value As String, ByVal text As String)
            Me.Value = value
            Me.Text = text
        End Sub
        ''' <summary>
        ''' ComboBox displays an item through its ToString, so the list shows Text and keeps Value
        ''' hidden.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Private _defaultColor As Color = Color.Empty
    Private _savedColor As Color = Color.Empty
    ''' <summary>
    ''' Colors shown when the control was last disabled, kept so that enabling it again can put them
    ''' back.
    ''' </summary>
    Private _enabledBack As Color = Color.Empty
    Private _enabledFore As Color = Color.Empty

    ''' <summary>
    ''' Raised on a plain Enter while the list is closed. A handler can set MoveCancel to keep focus
    ''' on this control.
    ''' </summary>
    Public Event EnterKeyDown(ByVal e As CustomKeyEventArgs)

    Public Property AutoColor As Boolean Implements IExColor.AutoColor
    Public Property FocusColor As Color = Color.Empty Implements IExColor.FocusColor
    Public Property IsKey As Boolean Implements IExControl.IsKey
    Public Property IsKeyEnabled As Boolean Implements IExControl.IsKeyEnabled
    ''' <summary>使用不可のときの背景色・文字色（Empty は変えない）</summary>
    Public Property DisabledBackColor As Color = Color.Empty
    Public Property DisabledForeColor As Color = Color.Empty

    Public Property DefaultColor As Color Implements IExColor.DefaultColor
        Get
            Return _defaultColor
        End Get
        Set(ByVal value As Color)
            _defaultColor = value
            If Not Focused Then PaintColor(Me, False, _savedColor)
        End Set
    End Property

    ''' <summary>値と表示文字列の項目を足す</summary>
    Public Sub AddValue(ByVal value As String, ByVal text As String)
        Items.Add(New ValueItem(value, text))
    End Sub

    ''' <summary>項目をすべて消す</summary>
    Public Sub ClearValue()
        Items.Clear()
    End Sub

    ''' <summary>値が一致する項目を選ぶ（無ければ未選択）</summary>
    Public WriteOnly Property InValue As Object
        Set(ByVal value As Object)
            ' Nothing and DBNull both become "", so they select an item whose value is "" if there
            ' is one.
            Dim s As String = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
            ' Cleared first, so an unmatched value leaves nothing selected. If several items share
            ' a value, the first one wins.
            SelectedIndex = -1
            For i As Integer = 0 To Items.Count - 1
                If ItemValue(Items(i)) = s Then
                    SelectedIndex = i
                    Exit For
                End If
            Next
        End Set
    End Property

    ''' <summary>選択中の項目の値（未選択は ""）</summary>
    Public ReadOnly Property OutValue As String
        Get
            Return If(SelectedItem Is Nothing, "", ItemValue(SelectedItem))
        End Get
    End Property

    Private Shared Function ItemValue(ByVal item As Object) As String
        Dim v As ValueItem = TryCast(item, ValueItem)
        ' Items added through Items directly instead of AddValue are compared by their ToString.
        Return If(v IsNot Nothing, v.Value, item.ToString())
    End Function

    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        If Not Enabled Then
            ' Saved before the disabled colors are applied, so re-enabling restores what was shown
            ' before.
            _enabledBack = BackColor
            _enabledFore = ForeColor
            If Not DisabledBackColor.IsEmpty Then BackColor = DisabledBackColor
            If Not DisabledForeColor.IsEmpty Then ForeColor = DisabledForeColor
        Else
            ' Restores only the colors that were overridden. If DisabledBackColor is Empty, the
            ' back color was never changed and is left as it is.
            If Not DisabledBackColor.IsEmpty Then BackColor = _enabledBack
            If Not DisabledForeColor.IsEmpty Then ForeColor = _enabledFore
        End If
        MyBase.OnEnabledChanged(e)
    End Sub

    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        ' Treating Enter as an input key lets it reach OnKeyDown instead of being taken by the
        ' form's dialog-key handling, such as an AcceptButton.
        Return keyData = Keys.Enter OrElse MyBase.IsInputKey(keyData)
    End Function

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        ' Base handling runs first, so other KeyDown handlers can set Handled, which IsEnter then
        ' respects.
        MyBase.OnKeyDown(e)
        ' While the dropdown is open, Enter is left to the list, so no event is raised and focus
        ' stays here.
        If Not DroppedDown AndAlso IsEnter(Me, e) Then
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
