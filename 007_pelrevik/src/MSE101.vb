' Declares the controls and state fields of a form built on CommonForm.MasterForm, releases the
' designer's component container when the form is disposed, and builds the controls in the
' constructor through InitializeComponent.
Imports MyUtility
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MSE101
    Inherits CommonForm.MasterForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose; when disposing is False the
        ' finalizer path must not touch other managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the base form always gets its own cleanup.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents GcShortcut1 As GrapeCity.Win.Editors.GcShortcut
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach to this control when the field is
    ''' assigned.
    ''' </summary>
    Friend WithEvents spdList As CommonControl.ExSpread
    Friend WithEvents spdSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents ImageList48 As System.Windows.Forms.ImageList
    Friend WithEvents pnl_TorihikiKbn As CommonControl.ExPanel
    Friend WithEvents rdb0 As CommonControl.ExRadioButton
    Friend WithEvents rdb1 As CommonControl.ExRadioButton
    Friend WithEvents ExLabel35 As CommonControl.ExLabel
    Friend WithEvents txt_CsvFileName As CommonControl.ExText
    Friend WithEvents ExLabel1 As CommonControl.ExLabel
    Friend WithEvents btnImgList As System.Windows.Forms.ImageList
    Friend WithEvents btnSearch_Folder As CommonControl.ExSearchButton
    Friend WithEvents lbl_DONE As CommonControl.ExLabel
    Friend WithEvents rdb2 As CommonControl.ExRadioButton
    Friend WithEvents ExLabel4 As CommonControl.ExLabel
    Friend WithEvents ExLabel2 As CommonControl.ExLabel
    Friend WithEvents num_KeisanRitsu As CommonControl.ExNumber
    Friend WithEvents cbxHasu As CommonControl.ExComboBox

#Region "メンバー"

    '行の高さ

    Dim _frmSplash As CommonForm.SplashForm
    Dim _showSplash As Boolean = True
    Dim _yomiConv As ImeComposition.ImeYomiConversion
    Dim _bIsChanged As Boolean
    Dim _Initializing As Boolean = True

#End Region

    ''' <summary>
    ''' WithEvents fields stay Nothing until InitializeComponent assigns them, so no control can be
    ''' used before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
