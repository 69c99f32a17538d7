' Acts as a modal password gate: a matching entry sets the shared PwdIn flag and closes the form,
' while a wrong one plays an error sound and shows how the password is obtained; the other button
' ends the program.
Imports System.Media
Public Class frmPwd

    Private Declare Ansi Function PlaySound Lib "winmm.dll" Alias "PlaySoundA" (ByVal lpszName As String, ByVal hModule As Integer, ByVal dwFlags As Integer) As Integer

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Plain comparison against a fixed literal; on a match, Close lets ShowDialog in main
        ' return.
        If txtPwd.Text = "Mocha" Then
            PwdIn = True
            Call Me.Close()
        Else
            With New SoundPlayer(My.Resources._ERROR)
                .Play()
                MsgBox("パスワードが違います。" & vbCrLf _
                    & "ナンプレ１を完成させた人だけがパスワードを入手出来、" & vbCrLf _
                    & "ナンプレ２に挑戦出来ます(^^)。", MsgBoxStyle.OkOnly, "ナンプレ２")
                .Dispose()
            End With
        End If
    End Sub
End Class
