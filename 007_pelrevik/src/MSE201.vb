' Declares the designer half of a partial form built on CommonForm.MasterForm, holding its
' WithEvents control fields, constants for an xlsx report (template path, sheet name, detail and
' row limits) and state flags for the splash, edits and initialization. The constructor runs
' InitializeComponent, which fills these control fields, and Dispose releases the component
' container before the base form.
Imports CommonControl
Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Imports MyInfo
Imports MyUtility

''' <summary>
''' 売上一覧
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MSE201
    Inherits CommonForm.MasterForm

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents GcShortcut1 As GrapeCity.Win.Editors.GcShortcut
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' spdList and spdPrint are separate spreads, each paired with its own SheetView field.
    ''' </summary>
    Friend WithEvents spdList As CommonControl.ExSpread
    Friend WithEvents spdSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents ImageList48 As System.Windows.Forms.ImageList
    Friend WithEvents ExLabel5 As CommonControl.ExLabel
    Friend WithEvents dte_SyoriYmdStart As CommonControl.ExDate
    Friend WithEvents ExLabel1 As CommonControl.ExLabel
    Friend WithEvents MenuAction As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuAction1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAction2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuActionBar1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuAction3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAction4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents repCtrl As AdvanceSoftware.VBReport7.Xlsx.XlsxReport
    Friend WithEvents spdPrint As CommonControl.ExSpread
    Friend WithEvents spdPrint_Sheet1 As FarPoint.Win.Spread.SheetView

    ' 定数
    'データ設定シート行高
    Private Const _SheetHeight As Integer = 23

    ' 定数
    Private Const _REPORTTITLE As String = "本社用データ生成"
    Private Const _MAXDETAIL As Integer = 1000
    Private Const _ROWRANGE As Integer = 1

    '帳票先情報
    Private Const _REPORTPATH As String = "\xlsx\本社売上データ.xlsx"
    Private Const _REPORTSHEET As String = "本社データ"

    ' 定数
    'ファイル出力管理先
    Const _PreviewSaveKind As Integer = 2

#Region " メンバー変数"
    '項目 ▲=必須 [省略可] ※=条件付必須

    Private _frmSplash As CommonForm.SplashForm

    Private _showSplash As Boolean = True

    Private _yomiConv As MyUtility.ImeComposition.ImeYomiConversion

    Private _bIsChanged As Boolean

    ''' <summary>
    ''' Starts True so code can tell the form is still being set up; nothing shown here clears it.
    ''' </summary>
    Private _Initializing As Boolean = True                     '初期処理中

    ''' <summary>
    ''' Vi is created along with each form instance, so every form holds its own viewer dialog
    ''' object.
    ''' </summary>
    Private Vi As New MyPrintMaster.ViewerDialog      '管理者モード(CODE)
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form は Dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        ' The Nothing check covers a form with no component container, and components are released
        ' only on an explicit dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs on both paths, so MasterForm cleanup happens even when disposing is
        ' False.
        MyBase.Dispose(disposing)

    End Sub

End Class
