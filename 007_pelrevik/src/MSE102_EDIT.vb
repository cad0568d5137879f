' Declares part of an edit form built on the shared custom form, holding a search button and
' paired size code and name text boxes. It also keeps code-length settings and record state
' fields. The constructor builds the controls through InitializeComponent.
#Region "Imports"
Imports MySqlDB
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MSE102_EDIT
    Inherits CommonForm.CustomForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Owned components are released only on explicit disposal; on the finalizer path,
            ' where disposing is False, they are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Dispose still runs even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btn_SearchSize6 As CommonControl.ExSearchButton
    Friend WithEvents txt_Size5A As CommonControl.ExText
    Friend WithEvents txt_Size2A As CommonControl.ExText
    Friend WithEvents txt_Size6A As CommonControl.ExText
    Friend WithEvents txt_Size4A As CommonControl.ExText
    Friend WithEvents txt_Size3A As CommonControl.ExText
    Friend WithEvents txt_Size1A As CommonControl.ExText
    Friend WithEvents midashiSizeEnd As CommonControl.ExLabel
    Friend WithEvents txt_Size5Name As CommonControl.ExText
    Friend WithEvents txt_Size2Name As CommonControl.ExText
    Friend WithEvents txt_Size6Name As CommonControl.ExText
    Friend WithEvents txt_Size4Name As CommonControl.ExText
    Friend WithEvents txt_Size3Name As CommonControl.ExText
    Friend WithEvents txt_Size1Name As CommonControl.ExText

#Region "定数定義"
#End Region

    ''' <summary>
    ''' Field initializers run for each new instance before InitializeComponent, so these lengths
    ''' are read once per form, with 103 and 104 selecting the two settings.
    ''' </summary>
    Private _CodeLenVendor As Integer = SqlGet.名称設定桁数取得(103, 0)  'コード桁数
    Private _CodeLenNohinsaki As Integer = SqlGet.名称設定桁数取得(104, 0)  'コード桁数
    ''' <summary>
    ''' This length is fixed at 5 rather than read like the two above.
    ''' </summary>
    Private _CodeLenTokui As Integer = 5    '得意先コード桁数

    Private _KanriNo As Long = 0
    Private _EdaNo As Integer = 0
    Private _TorihikiKbn As Integer = 0
    Private _CloseValue As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
