Imports DevComponents.DotNetBar.Controls

Public Class CountdownTests
    <Fact>
    Public Sub CountdownShowsProgressAndEndsInShutDown()
        Using Countdown As New Countdown
            ' Both boxes are ticked here, and ImplementRadioButtonX is what allows the action to
            ' run: NothingIsCarriedOutUnlessAsked ticks only ShutDownRadioButtonX and expects no
            ' logged call.
            Countdown.Check("ImplementRadioButtonX", "ShutDownRadioButtonX")
            Countdown.Start(1)
            Assert.True(Countdown.Running)
            Assert.False(Countdown.Find(Of CheckBoxX)("ShutDownRadioButtonX").Enabled)
            Countdown.Wait(0.5)
            Dim Progress As ProgressBarX = Countdown.Find(Of ProgressBarX)("FromNowProgressBarX")
            ' Value*100\Maximum is the whole-number percentage done, for example Value 50 of
            ' Maximum 100 gives 50. Half-way through a one-second countdown it must lie between 20
            ' and 80.
            Assert.InRange(Progress.Value * 100 \ Progress.Maximum, 20, 80)
            Assert.Empty(Countdown.Calls)
            Countdown.Wait(5)
            Assert.False(Countdown.Running)
            Assert.Equal("100%", Progress.Text)
            Dim Calls As String() = Countdown.Calls
            ' The privilege line must be the second-last entry, directly before the ExitWindowsEx
            ' call, so the privilege is enabled before exiting is asked for.
            Assert.Contains("shutdown privilege enabled", Calls(Calls.Length - 2))
            Assert.Equal("ExitWindowsEx(8, 0) = 1", Calls.Last())
        End Using
    End Sub

    <Fact>
    Public Sub ZeroTimeDoesNotStart()
        Using Countdown As New Countdown
            Countdown.Check("ImplementRadioButtonX", "ShutDownRadioButtonX")
            ' Zero seconds must leave the start button enabled and, even after waiting, log no
            ' call at all.
            Countdown.Start(0)
            Assert.False(Countdown.Running)
            Countdown.Wait(0.3)
            Assert.Empty(Countdown.Calls)
        End Using
    End Sub

    <Fact>
    Public Sub NothingIsCarriedOutUnlessAsked()
        Using Countdown As New Countdown
            Countdown.Check("ShutDownRadioButtonX")
            Countdown.Start(1)
            Countdown.Wait(5)
            Assert.False(Countdown.Running)
            Assert.Empty(Countdown.Calls)
        End Using
    End Sub

    <Theory>
    <InlineData("RestartCheckBoxX", "ExitWindowsEx(2, 0) = 1")>
    <InlineData("SignOutCheckBoxX", "ExitWindowsEx(0, 0) = 1")>
    Public Sub EachActionAsksForItsOwnExit(ByVal Action As String, ByVal Expected As String)
        Using Countdown As New Countdown
            ' Each theory row pairs an action's check box with the exact last log line its
            ' ExitWindowsEx call must produce.
            Countdown.Check("ImplementRadioButtonX", Action)
            Countdown.Start(1)
            Countdown.Wait(5)
            Assert.Equal(Expected, Countdown.Calls.Last())
        End Using
    End Sub
End Class
