Imports DevComponents.DotNetBar.Controls

Public Class PasswordTests
    <Fact>
    Public Sub ProtectedCountdownStopsOnlyOnItsPassword()
        Using Countdown As New Countdown
            Dim Box As TextBoxX = Countdown.Find(Of TextBoxX)("CancelTextBoxX")
            Assert.False(Box.Enabled)
            Countdown.Check("CancelCheckBoxX")
            Assert.True(Box.Enabled)
            Box.Text = "secret"
            Countdown.Start(60)
            ' Starting clears the box, so the password is not left showing while the countdown
            ' runs.
            Assert.Equal("", Box.Text)
            Countdown.EnterPassword("wrong")
            ' With only a wrong password entered, Close must be refused: the countdown keeps
            ' running and the form stays visible.
            Countdown.Form.Close()
            Assert.True(Countdown.Running)
            Assert.True(Countdown.Form.Visible)
            Countdown.EnterPassword("secret")
            Assert.False(Countdown.Running)
            ' The right password stops the countdown and resets the bar's text to 0%. After that,
            ' Close does dispose the form.
            Assert.Equal("0%", Countdown.Find(Of ProgressBarX)("FromNowProgressBarX").Text)
            Countdown.Form.Close()
            Assert.True(Countdown.Form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub UnprotectedCountdownLetsTheWindowClose()
        Using Countdown As New Countdown
            Countdown.Start(60)
            Countdown.Form.Close()
            Assert.True(Countdown.Form.IsDisposed)
        End Using
    End Sub
End Class
