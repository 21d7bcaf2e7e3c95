<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    ''' <summary>
    ''' The application's own start: My.Application creates the main form, as it does on Run.
    ''' </summary>
    Private Class Startup
        Inherits PC_Timer.My.MyApplication

        ''' <summary>
        ''' OnCreateMainForm is the protected hook that sets MainForm. Calling it directly builds
        ''' the startup form without Run, which would block in a message loop until the form closed.
        ''' </summary>
        Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    ''' <summary>
    ''' Recurses through visible controls only and asserts that each lies wholly inside its parent's
    ''' client area. A hidden child and everything under it are skipped.
    ''' </summary>
    Private Shared Sub AssertInside(ByVal Parent As Control)
        For Each Child As Control In Parent.Controls
            If Not Child.Visible Then Continue For
            Assert.True(Parent.ClientRectangle.Contains(Child.Bounds), Child.Name & " lies outside " & Parent.Name)
            AssertInside(Child)
        Next
    End Sub

    <Fact>
    Public Sub StartupFormOpensWithEveryControlInside()
        Dim Form As Form = New Startup().CreateMainForm()
        Form.Show()
        Try
            Assert.IsType(Of PC_Timer.MainForm)(Form)
            Assert.Equal("Bộ Hẹn Giờ Cho Máy Tính", Form.Text)
            For Each Name As String In {"HourIntegerInput", "MinuteIntegerInput", "SecondIntegerInput", "FromNowProgressBarX", "ShutDownRadioButtonX", "CancelCheckBoxX", "StartButtonX", "HomeButtonX", "UpdateButtonX", "SupportButtonX"}
                Assert.True(Form.Controls.Find(Name, True).Single().Visible, Name)
            Next
            AssertInside(Form)
        Finally
            Form.Dispose()
        End Try
    End Sub
End Class
