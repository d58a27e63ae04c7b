Public Class Form14
    ' ポインターの下に出すとボタンの MouseLeave と MouseMove が交互に起きるので，ランチャーの右に出す。
    Private Sub Form14_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        Location = New Point(Form1.Right, Form1.Top)
    End Sub
End Class
