Public Class Form1

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        MsgBox("By示例作者" & vbCrLf & "QQ:10000" & vbCrLf & "非诚勿扰", vbInformation, "")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Only Yes proceeds; any other answer leaves the registry untouched.
        If MsgBox("确定要操作吗?", vbQuestion + vbYesNo, "") = vbYes Then
            ' Deleting IsShortcut hides the arrow; explorer is killed and relaunched last so the
            ' shell redraws the icons.
            Shell("cmd /c reg delete ""HKEY_CLASSES_ROOT\lnkfile"" /v IsShortcut /f&start reg delete ""HKEY_CLASSES_ROOT\piffile"" /v IsShortcut /f&taskkill /f /im explorer.exe & explorer.exe", AppWinStyle.Hide)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If MsgBox("确定要操作吗?", vbYesNo + vbQuestion, "") = vbYes Then
            ' Re-adding IsShortcut brings the arrow back; explorer must then restart before icons
            ' change.
            Shell("cmd /c reg add ""HKEY_CLASSES_ROOT\lnkfile"" /v IsShortcut /f & reg add ""HKEY_CLASSES_ROOT\piffile"" /v IsShortcut /f & taskkill /f /im explorer.exe & start explorer.exe", AppWinStyle.Hide)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Shell("explorer http://tencent://Message/?Uin=")
    End Sub

End Class
