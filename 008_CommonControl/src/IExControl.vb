''' <summary>キー項目の切り替え（BaseForm.SetKeyControlEnable）に加わるコントロール</summary>
Public Interface IExControl
    ''' <summary>キー項目（未表示状態でのみ入力可）</summary>
    Property IsKey As Boolean
    ''' <summary>キー／非キーの Enabled 切り替えの対象にする</summary>
    Property IsKeyEnabled As Boolean
End Interface
