' Designer half of an input form: it declares two label controls, constants naming an Excel report
' template and its two sheets with a detail-row limit for each, and releases the components
' container on disposal.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MSE103
    Inherits CommonForm.InputForm

    Dim components As System.ComponentModel.IContainer

    Friend WithEvents dspYoteiKanriNo As CommonControl.ExLabel
    Friend WithEvents lblSize12 As CommonControl.ExLabel

    Private Const _REPORTTITLE As String = "発注書パッキングリスト"
    ''' <summary>
    ''' Detail-row limit paired with _H_REPORTSHEET; _P_MAXDETAIL is the matching limit for
    ''' _P_REPORTSHEET.
    ''' </summary>
    Private Const _H_MAXDETAIL As Integer = 23
    Private Const _P_MAXDETAIL As Integer = 21
    Private Const _ROWRANGE As Integer = 1
    Private Const _REPORTPATH As String = "\xlsx\発注書パッキングリスト.xlsx"
    Private Const _H_REPORTSHEET As String = "発注書"
    Private Const _P_REPORTSHEET As String = "パッキングリスト"

    Private _Initializing As Boolean = True
    Private _HacchuData As System.Data.DataTable
    Private Vi As MyPrintMaster.ViewerDialog = New MyPrintMaster.ViewerDialog()
    Private _PreviewSaveKind As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components is released only on an explicit Dispose call, not during finalization, while
        ' the base form is disposed in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
