<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.txtPassWord = New CommonControl.ExText()
        Me.txtLoginCode = New CommonControl.ExText()
        CType(Me.txtPassWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoginCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLogin
        '
        Me.btnLogin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLogin.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLogin.Location = New System.Drawing.Point(122, 227)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(148, 29)
        Me.btnLogin.TabIndex = 2
        Me.btnLogin.Text = "ログイン"
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'txtPassWord
        '
        Me.txtPassWord.AutoColor = True
        CType(Me.txtPassWord, GrapeCity.Win.Editors.GcTextBox).BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPassWord.DefaultColor = System.Drawing.Color.Empty
        CType(Me.txtPassWord, GrapeCity.Win.Editors.GcTextBox).DropDown.AllowDrop = False
        Me.txtPassWord.FocusColor = System.Drawing.Color.Empty
        CType(Me.txtPassWord, GrapeCity.Win.Editors.GcTextBox).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(Me.txtPassWord, GrapeCity.Win.Editors.GcTextBox).HighlightText = True
        Me.txtPassWord.IsKey = False
        Me.txtPassWord.IsKeyEnabled = True
        Me.txtPassWord.IsZeroSupplement = False
        Me.txtPassWord.Location = New System.Drawing.Point(92, 183)
        Me.txtPassWord.Name = "txtPassWord"
        CType(Me.txtPassWord, GrapeCity.Win.Editors.GcTextBox).PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassWord.Size = New System.Drawing.Size(215, 19)
        Me.txtPassWord.TabIndex = 1
        '
        'txtLoginCode
        '
        Me.txtLoginCode.AutoColor = True
        CType(Me.txtLoginCode, GrapeCity.Win.Editors.GcTextBox).BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLoginCode.DefaultColor = System.Drawing.Color.Empty
        CType(Me.txtLoginCode, GrapeCity.Win.Editors.GcTextBox).DropDown.AllowDrop = False
        Me.txtLoginCode.FocusColor = System.Drawing.Color.Empty
        CType(Me.txtLoginCode, GrapeCity.Win.Editors.GcTextBox).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(Me.txtLoginCode, GrapeCity.Win.Editors.GcTextBox).HighlightText = True
        Me.txtLoginCode.IsKey = False
        Me.txtLoginCode.IsKeyEnabled = True
        Me.txtLoginCode.IsZeroSupplement = False
        Me.txtLoginCode.Location = New System.Drawing.Point(92, 126)
        Me.txtLoginCode.Name = "txtLoginCode"
        Me.txtLoginCode.Size = New System.Drawing.Size(215, 19)
        Me.txtLoginCode.TabIndex = 0
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(400, 300)
        Me.Controls.Add(Me.txtPassWord)
        Me.Controls.Add(Me.txtLoginCode)
        Me.Controls.Add(Me.btnLogin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ログイン"
        CType(Me.txtPassWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoginCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents txtLoginCode As CommonControl.ExText
    Friend WithEvents GcShortcut1 As GrapeCity.Win.Editors.GcShortcut
    Friend WithEvents txtPassWord As CommonControl.ExText
End Class
