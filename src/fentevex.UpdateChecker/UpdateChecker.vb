''' <summary>
''' Form whose timer tick, once, copies the embedded browser's page source into a text box and shows
''' the page title.
''' </summary>
Public Class UpdateChecker
    Private Sub UpdateChecker_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub UpdateChecker_Shown(sender As Object, e As EventArgs) Handles Me.Shown


    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Disabling the timer first makes the tick run only once, so the message box does not
        ' repeat.
        Timer1.Enabled = False
        TextBox1.Text = WebBrowser1.DocumentText
        MsgBox(WebBrowser1.DocumentTitle)
    End Sub
End Class
