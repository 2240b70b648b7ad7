Public Class faterror
    'Set by showFatalMSG before the dialog is shown.
    Public modulename As String
    Public exceperror As String
    Public explanation As String

    ''' <summary>
    ''' Shown by showFatalMSG, the window lists the module, the error and the explanation. Shown
    ''' as the finished window, modulename is not set and the window keeps what its caller set.
    ''' </summary>
    Private Sub faterror_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If modulename IsNot Nothing Then
            TextBox1.Text = "Module: " & modulename & Environment.NewLine & "Error: " & exceperror & Environment.NewLine & Environment.NewLine & explanation
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
