''' <summary>一覧・明細のグリッド（FpSpread に色とキー項目の設定を足したもの）</summary>
Public Class ExSpread
    Inherits FarPoint.Win.Spread.FpSpread
    Implements IExColor, IExControl

    ''' <summary>
    ''' These are auto-properties only. Unlike ExText and ExRadioButton, this class has no OnEnter,
    ''' OnLeave or setter that repaints, so setting them changes nothing within this class.
    ''' </summary>
    Public Property AutoColor As Boolean Implements IExColor.AutoColor
    Public Property DefaultColor As Color = Color.Empty Implements IExColor.DefaultColor
    Public Property FocusColor As Color = Color.Empty Implements IExColor.FocusColor
    Public Property IsKey As Boolean Implements IExControl.IsKey
    Public Property IsKeyEnabled As Boolean Implements IExControl.IsKeyEnabled
End Class
