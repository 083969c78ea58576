''' <summary>
''' Clicking the login button runs Form1.Startsub, the only behaviour here.
''' </summary>
Public Class Pass

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Form1.Startsub()
    End Sub
End Class
