Public Class UpdateCheckerTests
    <Fact>
    Sub FiveSecondTickCopiesDocumentTextAndStops()
        Dim checker As New Global.fentevex.UpdateChecker.UpdateChecker()
        checker.Show()
        checker.TextBox1.Text = "before the tick"
        ' The tick ends in a modal MsgBox, closed from inside the box's own loop.
        Dim boxes As List(Of String) = CloseMessageBoxes(checker)
        Assert.True(checker.Timer1.Enabled)
        Assert.True(PumpUntil(Function() Not checker.Timer1.Enabled, 15))
        Assert.Equal(checker.WebBrowser1.DocumentText, checker.TextBox1.Text)
        Assert.Single(boxes)
        checker.Dispose()
    End Sub
End Class
