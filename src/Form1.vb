Public Class Form1

    ''' <summary>
    ''' The No button ends the process at once.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        commence("exitproc")
    End Sub

    ''' <summary>
    ''' The Yes button shows ssolvatix and closes this form.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        commence("start")
    End Sub
End Class
