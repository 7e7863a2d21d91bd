Public Class UpdateCheckerTests
    <Fact>
    Sub FiveSecondTickCopiesDocumentTextAndStops()
        Dim checker As New Global.fentevex.UpdateChecker.UpdateChecker()
        checker.Show()
        checker.TextBox1.Text = "before the tick"
        ' The tick ends in a modal MsgBox: this timer closes it from inside the box's own loop.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If box IsNot checker Then box.Close()
                                    Next
                                End Sub
        closer.Start()
        Assert.True(checker.Timer1.Enabled)
        Assert.True(PumpUntil(Function() Not checker.Timer1.Enabled, 15))
        Assert.Equal(checker.WebBrowser1.DocumentText, checker.TextBox1.Text)
        closer.Stop()
        checker.Dispose()
    End Sub
End Class
