' Shows a report's name, its design paper and its current printer, and lets the user pick one of
' the printers installed on the machine or leave it unset. The caller sets RptName, Paper and
' Driver before the form loads, because Form_Load copies them into the labels. After an OK result,
' TargetDriver holds the chosen printer name. It is an empty string when the unset entry is
' chosen. F3 and F9 run the apply and back handlers, but only while those buttons are visible and
' enabled.
Imports System.Drawing.Printing

Public Class MSE990_ITEM
    Inherits CommonForm.CustomForm

#Region "定義（宣言）"

    ''' <summary>帳票名称</summary>
    Private _rptName As String = String.Empty

    ''' <summary>デザイン用紙</summary>
    Private _paper As String = String.Empty

    ''' <summary>現在のプリンタ</summary>
    Private _driver As String = String.Empty

    ''' <summary>変更後</summary>
    Private _targetDriver As String = String.Empty

#End Region

#Region "プロパティ"

    ''' <summary>帳票名称</summary>
    Public WriteOnly Property RptName() As String
        Set(ByVal value As String)
            Me._rptName = value
        End Set
    End Property

    ''' <summary>デザインの用紙</summary>
    Public WriteOnly Property Paper() As String
        Set(ByVal value As String)
            Me._paper = value
        End Set
    End Property

    ''' <summary>現在のデバイス</summary>
    Public WriteOnly Property Driver() As String
        Set(ByVal value As String)
            Me._driver = value
        End Set
    End Property

    ''' <summary>変更後のデバイス</summary>
    Public ReadOnly Property TargetDriver() As String
        Get
            Return Me._targetDriver
        End Get
    End Property

#End Region

#Region "フォームイベント"

    ''' <summary>
    ''' ファンクションキー制御
    ''' </summary>
    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                With Me.btnAdd
                    If .Visible AndAlso .Enabled Then
                        ' Both handlers ignore sender and e, so passing Nothing for them is
                        ' harmless.
                        Me.btnAdd_Click(Nothing, Nothing)
                    End If
                End With
            Case Keys.F9
                With Me.btnClose
                    If .Visible AndAlso .Enabled Then
                        Me.btnClose_Click(Nothing, Nothing)
                    End If
                End With
        End Select
    End Sub

    ''' <summary>
    ''' 起動時処理
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.ColorInfo = FormLauncher.Launcher.ColorInfo
            Me.MySystem = FormLauncher.Launcher.MySystem
            Me.InitializeForm()
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        End Try

        ' These lines run even if initialization above threw, because the catch only reports the
        ' exception.
        Me.lbl_RPTNAME.InValue = Me._rptName
        Me.lbl_PAPER.InValue = Me._paper
        Me.lbl_DRIVER.InValue = Me._driver

        With Me.cmb_DRIVER
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ClearValue()
            ' The leading entry has an empty value, and SelectedIndex 0 below preselects it.
            ' Applying without a change therefore yields an empty TargetDriver.
            .AddValue(String.Empty, "(未設定)")
            For Each driverName As String In PrinterSettings.InstalledPrinters
                .AddValue(driverName, driverName)
            Next
            .SelectedIndex = 0
        End With

    End Sub

#End Region

#Region "ボタンイベント"

    ''' <summary>
    ''' 戻るクリック
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Cancel does not touch _targetDriver, so the caller must check DialogResult to tell
        ' cancel apart from applying the unset entry.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' 適用クリック
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' The value is stored before Close so the caller can read it through TargetDriver once the
        ' dialog returns.
        Me._targetDriver = Me.cmb_DRIVER.OutValue
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


#End Region

End Class
