''' <summary>
''' Counts down a chosen time and, at zero, can power off, restart or sign out of Windows through
''' ShutDownClass. StartButtonX_Click turns the entered hours, minutes and seconds into ValueTimer
''' and starts MainTimer. Each Timer_Tick lowers ValueTimer and updates the progress bar until
''' SetRunning(False) stops the countdown. If the cancel option is checked, the text typed at start
''' becomes CancelPass, and the countdown stops early only when that text is entered again. The
''' remaining buttons open web pages or a modal update dialog.
''' </summary>
Public Class MainForm
    ''' <summary>
    ''' Remaining countdown in tenths of a second, counted down from the Maximum set on the progress
    ''' bar at start.
    ''' </summary>
    Dim ValueTimer As Integer
    Dim CancelPass As String

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused only while the countdown runs with the cancel option on, so the
        ' password must stop it first.
        e.Cancel = MainTimer.Enabled AndAlso CancelCheckBoxX.Checked
    End Sub

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainTimer.Tick
        ValueTimer -= 1
        ' For a 5-second countdown Maximum is 50; after 10 ticks ValueTimer is 40, Value is 10 and
        ' the text is 10*100\50 = "20%".
        FromNowProgressBarX.Value = FromNowProgressBarX.Maximum - ValueTimer
        FromNowProgressBarX.Text = FromNowProgressBarX.Value * 100 \ FromNowProgressBarX.Maximum & "%"
        If ValueTimer > 0 Then Exit Sub
        SetRunning(False)
        ' Without ImplementRadioButtonX the countdown simply ends; otherwise ShutDownRadioButtonX
        ' takes priority over restart, then sign out, and nothing runs if none is checked.
        If Not ImplementRadioButtonX.Checked Then Exit Sub
        Dim ShutDown As New ShutDownClass
        If ShutDownRadioButtonX.Checked Then
            ShutDown.PowerOffWindows()
        ElseIf RestartCheckBoxX.Checked Then
            ShutDown.RestartWindows()
        ElseIf SignOutCheckBoxX.Checked Then
            ShutDown.SignOutWindows()
        End If
    End Sub

    ''' <summary>
    ''' Starts or stops the countdown; while it runs, its settings cannot be changed.
    ''' </summary>
    Private Sub SetRunning(ByVal Running As Boolean)
        MainTimer.Enabled = Running
        ' CancelTextBoxX is left out so the password can still be typed while running.
        For Each Item As Control In New Control() {HourIntegerInput, MinuteIntegerInput, SecondIntegerInput, ImplementRadioButtonX, ShutDownRadioButtonX, RestartCheckBoxX, SignOutCheckBoxX, CancelCheckBoxX, StartButtonX}
            Item.Enabled = Not Running
        Next
    End Sub

    Private Sub CancelCheckBoxX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelCheckBoxX.CheckedChanged
        CancelTextBoxX.Enabled = CancelCheckBoxX.Checked
    End Sub

    Private Sub CancelTextBoxX_ButtonCustomClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelTextBoxX.ButtonCustomClick
        ' Ignored unless a countdown runs and the text matches the password saved at start.
        If Not MainTimer.Enabled OrElse CancelTextBoxX.Text <> CancelPass Then Exit Sub
        SetRunning(False)
        ' SetRunning only stops the timer, so the bar is reset here.
        FromNowProgressBarX.Value = 0
        FromNowProgressBarX.Text = "0%"
    End Sub

    Private Sub StartButtonX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButtonX.Click
        ' The timer ticks every 100 ms, so the countdown is kept in tenths of a second.
        ValueTimer = (HourIntegerInput.Value * 3600 + MinuteIntegerInput.Value * 60 + SecondIntegerInput.Value) * 10
        ' A zero total starts nothing, which also keeps Maximum from being zero in Timer_Tick's
        ' division.
        If ValueTimer = 0 Then Exit Sub
        FromNowProgressBarX.Maximum = ValueTimer
        If CancelCheckBoxX.Checked Then
            CancelPass = CancelTextBoxX.Text
            ' Clearing the box hides the password, so it must be retyped to cancel.
            CancelTextBoxX.Text = ""
        End If
        SetRunning(True)
    End Sub

    Private Sub SupportButtonX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportButtonX.Click
        OpenPage(My.Settings.SupportUrl)
    End Sub

    ''' <summary>
    ''' Hands the address to the system, which opens it in the user's browser. Mono 6.8 on Linux
    ''' gives up before it tries xdg-open for an address, so there xdg-open is started directly.
    ''' </summary>
    Private Sub OpenPage(ByVal Address As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", Address)
        Else
            Process.Start(Address)
        End If
    End Sub

    Private Sub UpdateButtonX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateButtonX.Click
        ' Using disposes the dialog once the modal ShowDialog returns.
        Using Dialog As New UpdateForm
            Dialog.ShowDialog(Me)
        End Using
    End Sub

    Private Sub HomeButtonX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeButtonX.Click
        OpenPage(My.Settings.HomePageUrl)
    End Sub
End Class
