' Opens application forms after giving each one the shared system, color and user settings from
' this class's shared properties and an icon read from the startup folder. ShowFormMenu either
' embeds a form in a main panel and closes the other forms there, or opens it as its own window
' tracked by name so that a visible one is reused. ShowForm, ShowSearchForm and ShowPrintForm open
' modal or modeless windows. Set the shared properties before these calls, because each form gets
' whatever values they hold at that moment.
Imports CommonForm
Imports System
Imports MyInfo

Public Class Launcher
    ''' <summary>
    ''' Windows opened by ShowFormMenu in pop-up mode. A hidden entry with the same Name is removed
    ''' before the new form is added, so each Name has at most one entry.
    ''' </summary>
    Private Shared _formList As New List(Of BaseForm)

    Public Shared Property ColorInfo As ColorInfo

    Public Shared Property MySystem As MySystem

    Public Shared Property UserInfo As UserInfo

    Public Shared Sub ShowFormMenu(Of Td As BaseForm, tn As Form)(ByVal form As Td, ByVal owner As tn, ByRef pnlMain As Panel, Optional ByVal popUp As Integer = 0)


        SetFormInfo(form)

        form.Icon = New Icon(Application.StartupPath & "\icon\apl_icon.ico")
        form.ColorInfo = _colorInfo
        form.MySystem = _mySystem
        form.UserInfo = _userInfo

        ' A popUp value of 0 embeds the form as a borderless child filling pnlMain. Any other
        ' value opens it as a separate window.
        If popUp = 0 Then
            Dim exist As Boolean = False
            For i As Integer = 0 To pnlMain.Controls.Count - 1
                Try
                    ' A control that is not a form fails the cast and is skipped by the empty
                    ' Catch. A form with a matching Name is brought to the front, and the new
                    ' instance is not added.
                    If CType(pnlMain.Controls(i), Form).Name = form.Name Then
                        exist = True
                        CType(pnlMain.Controls(i), Form).BringToFront()
                    End If
                Catch ex As Exception
                End Try
            Next

            If exist = False Then
                form.TopLevel = False
                pnlMain.Controls.Add(form)
                form.Dock = DockStyle.Fill
                form.FormBorderStyle = FormBorderStyle.None
                form.Show()
                form.BringToFront()
                ' Once the new form is showing, every other embedded form whose Name differs is
                ' closed.
                For i As Integer = 0 To pnlMain.Controls.Count - 1
                    Try
                        If CType(pnlMain.Controls(i), Form).Name <> form.Name Then
                            CType(pnlMain.Controls(i), Form).Close()
                        End If
                    Catch ex As Exception
                    End Try
                Next
            End If
        Else
            Dim foundForm As BaseForm = Nothing
            ' A visible window with the same Name is restored and focused, and the new instance is
            ' never shown. A hidden one is swapped out for the new instance.
            For Each f As BaseForm In _formList
                If (form.Name.Equals(f.Name)) Then
                    ' check if form is visible
                    If f.Visible Then
                        f.Activate()
                        f.WindowState = FormWindowState.Normal
                        Exit Sub
                    Else
                        foundForm = f
                        Exit For
                    End If
                End If
            Next
            If Not foundForm Is Nothing Then
                _formList.Remove(foundForm)
            End If
            _formList.Add(form)
            form.Show()
        End If

    End Sub

    Public Shared Sub ShowForm(Of Td As BaseForm, tn As Form)(ByVal form As Td, ByVal owner As tn)

        SetFormInfo(form)

        form.Icon = New Icon(Application.StartupPath & "\icon\apl_icon.ico")
        form.ColorInfo = _colorInfo
        form.MySystem = _mySystem
        form.UserInfo = _userInfo

        form.ShowDialog(owner)

    End Sub

    ''' <summary>
    ''' 検索画面をダイアログで表示します。閉じた後、呼び出し元は選択結果（IsSelect 等）を読みます。
    ''' </summary>
    Public Shared Function ShowSearchForm(ByVal form As SearchForm) As Boolean

        SetFormInfo(form)

        form.Icon = New Icon(Application.StartupPath & "\icon\apl_icon.ico")
        form.ColorInfo = _colorInfo
        form.MySystem = _mySystem
        form.UserInfo = _userInfo

        form.ShowDialog()

        ' Returns True whatever the user did in the dialog.
        Return True

    End Function

    ''' <summary>
    ''' 印刷条件画面を表示します。isDialog が True ならダイアログで、withOwner が True なら owner を親にします。
    ''' </summary>
    Public Shared Sub ShowPrintForm(Of Td As BaseForm, tn As Form)(ByVal form As Td, ByVal owner As tn, ByVal isDialog As Boolean, ByVal withOwner As Boolean)

        SetFormInfo(form)

        form.Icon = New Icon(Application.StartupPath & "\icon\apl_icon.ico")
        form.ColorInfo = _colorInfo
        form.MySystem = _mySystem
        form.UserInfo = _userInfo

        If isDialog Then
            form.ShowDialog(If(withOwner, owner, Nothing))
        ElseIf withOwner Then
            form.Show(owner)
        Else
            form.Show()
        End If

    End Sub

    Private Shared Sub SetFormInfo(ByVal f As BaseForm)
        f.MySystem = _mySystem
        f.ColorInfo = _colorInfo
        f.UserInfo = _userInfo
    End Sub
End Class
