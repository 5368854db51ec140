''' <summary>
''' Clicking label5 shuts down the whole application through Application.Exit, and the form's load
''' handler does nothing.
''' </summary>
Public Class principale1
    Private Sub label5_Click(sender As Object, e As EventArgs) Handles label5.Click
        Application.Exit()
    End Sub

    Private Sub principale1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
