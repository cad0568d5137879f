' Declares the designer half of a form derived from CommonForm.MasterForm, which owns its
' component container, its controls as WithEvents fields and some form-level state. The controls
' include a start and end date pair, a text box, radio buttons grouped on two panels, a spread
' grid with a sheet, copy and calculation buttons and a four-item context menu. The two
' code-length fields are filled by database lookups while each instance is built, before the
' constructor body runs.
Option Strict Off
Imports CommonForm
Imports CommonControl
Imports MyUtility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MSE102
    Inherits CommonForm.MasterForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only when called with disposing True is the container released; on the finalizer path,
        ' managed components are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base cleanup runs in every case, after the container, so MasterForm's own disposal is
        ' never skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents GcShortcut1 As GrapeCity.Win.Editors.GcShortcut
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ExLabel5 As CommonControl.ExLabel
    Friend WithEvents dte_SyoriYmdStart As CommonControl.ExDate
    Friend WithEvents spdList As CommonControl.ExSpread
    Friend WithEvents spdSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents ImageList48 As System.Windows.Forms.ImageList
    Friend WithEvents pnl_TorihikiKbn As CommonControl.ExPanel
    Friend WithEvents rdb0 As CommonControl.ExRadioButton
    Friend WithEvents rdb1 As CommonControl.ExRadioButton
    Friend WithEvents ExLabel35 As CommonControl.ExLabel
    Friend WithEvents ExLabel1 As CommonControl.ExLabel
    Friend WithEvents pnl_Joken As CommonControl.ExPanel
    Friend WithEvents rdbWhere0 As CommonControl.ExRadioButton
    Friend WithEvents rdbWhere1 As CommonControl.ExRadioButton
    Friend WithEvents dte_SyoriYmdEnd As CommonControl.ExDate
    Friend WithEvents ExLabel12 As CommonControl.ExLabel
    Friend WithEvents ExLabel2 As CommonControl.ExLabel
    Friend WithEvents txt_Hinban As CommonControl.ExText
    Friend WithEvents ExLabel3 As CommonControl.ExLabel
    Friend WithEvents ExLabel4 As CommonControl.ExLabel
    Friend WithEvents rdb2 As CommonControl.ExRadioButton
    Friend WithEvents btnCopy As CommonControl.ExCustomButton
    Friend WithEvents MenuAction As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuAction1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAction2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuActionBar1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuAction3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAction4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAsortKeisanSuryo As CommonControl.ExCustomButton

#Region " Windows フォーム デザイナで生成されたコード "

    Private Const _SheetHeight As Integer = 23 ' スプレッドシートヘッダー、１行当たりの高さ

    '起動中スプラッシュ
    Private _frmSplash As SplashForm
    ''' <summary>
    ''' Starts True, so a splash is wanted by default unless other code clears it.
    ''' </summary>
    Private _showSplash As Boolean = True

    Private _yomiConv As MyUtility.ImeComposition.ImeYomiConversion   ' 読み仮名用

    Private _bIsChanged As Boolean              ' データモデル読み込みからの変更有無
    ''' <summary>
    ''' Because this starts True, any handler that checks it ignores events raised while controls
    ''' are being set up.
    ''' </summary>
    Private _Initializing As Boolean = True     ' Form初期化中(ValueChanged等のイベントを無視する為)

    ''' <summary>
    ''' The same lookup is called with 103 here and 104 below, each with 0, once per form instance.
    ''' </summary>
    Private _CodeLenVendor As Integer = MySqlDB.SqlGet.名称設定桁数取得(103, 0)       ' コード長(仕入先)
    Private _CodeLenNohinsaki As Integer = MySqlDB.SqlGet.名称設定桁数取得(104, 0)    ' コード長(納品先)
    ''' <summary>
    ''' Unlike the two lengths above, this one is fixed at 5 rather than read from the database.
    ''' </summary>
    Private _CodeLenTokui As Integer = 5    ' コード長(得意先)
#End Region

    ''' <summary>
    ''' Field initializers above, including both database lookups, have already run when
    ''' InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
