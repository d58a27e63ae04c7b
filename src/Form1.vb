''' <summary>
''' Form1 works as a launcher for five buttons. Clicking a button opens its paired form. Moving the
''' pointer over a button shows a second form, which is hidden again when the pointer leaves. Every
''' form is reached through its default instance, so repeated events act on one shared instance
''' instead of creating new ones.
''' </summary>
Public Class Form1
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clicking again while this form is open reuses the same default instance.
        Form11.Show()
    End Sub

#Region "模範解答"
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form21.Show()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Form31.Show()
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form41.Show()
    End Sub

    ''' <summary>
    ''' MouseMove fires repeatedly as the pointer moves, so Show runs many times, and each call
    ''' leaves an already visible form shown.
    ''' </summary>
    Private Sub Button1_MouseMove(sender As Object, e As MouseEventArgs) Handles Button1.MouseMove
        Form14.Show()
    End Sub
    Private Sub Button1_MouseLeave(sender As Object, e As EventArgs) Handles Button1.MouseLeave
        ' Hide keeps the instance alive, so the next MouseMove shows it again without rebuilding
        ' it.
        Form14.Hide()
    End Sub
    Private Sub Button2_MouseMove(sender As Object, e As MouseEventArgs) Handles Button2.MouseMove
        Form24.Show()
    End Sub
    Private Sub Button2_MouseLeave(sender As Object, e As EventArgs) Handles Button2.MouseLeave
        Form24.Hide()
    End Sub
    Private Sub Button3_MouseMove(sender As Object, e As MouseEventArgs) Handles Button3.MouseMove
        Form34.Show()
    End Sub
    Private Sub Button3_MouseLeave(sender As Object, e As EventArgs) Handles Button3.MouseLeave
        Form34.Hide()
    End Sub
    Private Sub Button4_MouseMove(sender As Object, e As MouseEventArgs) Handles Button4.MouseMove
        Form44.Show()
    End Sub
    Private Sub Button4_MouseLeave(sender As Object, e As EventArgs) Handles Button4.MouseLeave
        Form44.Hide()
    End Sub
    ''' <summary>
    ''' Button5 follows the same click and hover pairing as Buttons 1 to 4.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Form51.Show()
    End Sub
    Private Sub Button5_MouseMove(sender As Object, e As MouseEventArgs) Handles Button5.MouseMove
        Form54.Show()
    End Sub
    Private Sub Button5_MouseLeave(sender As Object, e As EventArgs) Handles Button5.MouseLeave
        Form54.Hide()
    End Sub
#End Region
End Class
