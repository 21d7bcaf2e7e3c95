Imports System.IO
Imports System.Threading

Public Class LinkTests
    ''' <summary>
    ''' The button hands its setting's address to the system: xdg-open, which the test puts first
    ''' on PATH, records what it was given.
    ''' </summary>
    <Theory>
    <InlineData("HomeButtonX", "HomePageUrl")>
    <InlineData("SupportButtonX", "SupportUrl")>
    Public Sub ButtonOpensItsAddress(ByVal ButtonName As String, ByVal Setting As String)
        ' A fresh folder under the temp path keeps this run's fake xdg-open and its output apart
        ' from any other run.
        Dim Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        Dim Opened As String = Path.Combine(Folder, "opened")
        ' The fake xdg-open is a shell script that writes its first argument to the opened file.
        ' It must be made executable and be first on PATH so it is found before any real one.
        File.WriteAllText(Path.Combine(Folder, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > " & Opened & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(Folder, "xdg-open")).WaitForExit()
        Dim SystemPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & SystemPath)
        Try
            Using Form As New PC_Timer.MainForm
                Form.Show()
                CType(Form.Controls.Find(ButtonName, True).Single(), Button).PerformClick()
                Dim Until As Date = Now.AddSeconds(10)
                ' The address may be handed over asynchronously, so the file is polled for up to
                ' 10 seconds. The extra 100 ms lets the script finish writing it.
                While Not File.Exists(Opened) AndAlso Now < Until
                    Thread.Sleep(20)
                End While
                Thread.Sleep(100)
                Assert.Equal(PC_Timer.My.MySettings.Default(Setting), File.ReadAllText(Opened).Trim())
            End Using
        Finally
            ' Restored in Finally so that a failed assertion cannot leave the fake script on PATH
            ' for later tests.
            Environment.SetEnvironmentVariable("PATH", SystemPath)
            Directory.Delete(Folder, True)
        End Try
    End Sub
End Class
