''' <summary>グループ枠</summary>
Public Class ExGroupBox
    Inherits GroupBox
End Class
