Imports System.IO
Imports System.Threading
Imports DevComponents.DotNetBar.Controls

''' <summary>
''' Drives a shown MainForm as its user does, and reads what the Windows API stand-in recorded.
''' </summary>
Friend Class Countdown
    Implements IDisposable
    Public ReadOnly Form As New PC_Timer.MainForm
    Private ReadOnly LogPath As String = Path.GetTempFileName()

    Public Sub New()
        Environment.SetEnvironmentVariable("PCTIMER_WINAPI_LOG", LogPath)
        Form.Show()
    End Sub

    Public Function Find(Of T As Control)(ByVal Name As String) As T
        Return CType(Form.Controls.Find(Name, True).Single(), T)
    End Function

    Public Sub Check(ByVal ParamArray Names As String())
        For Each Name As String In Names
            Find(Of CheckBoxX)(Name).Checked = True
        Next
    End Sub

    ''' <summary>Sets the seconds and presses "Bắt Đầu".</summary>
    Public Sub Start(ByVal Seconds As Integer)
        Find(Of DevComponents.Editors.IntegerInput)("SecondIntegerInput").Value = Seconds
        Find(Of Button)("StartButtonX").PerformClick()
    End Sub

    ''' <summary>Types into the password box and presses its shortcut, F2.</summary>
    Public Sub EnterPassword(ByVal Password As String)
        Dim Box As TextBoxX = Find(Of TextBoxX)("CancelTextBoxX")
        Box.Text = Password
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Box, {New KeyEventArgs(Keys.F2)})
    End Sub

    Public ReadOnly Property Running As Boolean
        Get
            Return Not Find(Of Button)("StartButtonX").Enabled
        End Get
    End Property

    ''' <summary>Runs the message loop while the countdown runs, for at most the given time.</summary>
    Public Sub Wait(ByVal Seconds As Double)
        Dim Until As Date = Now.AddSeconds(Seconds)
        While Running AndAlso Now < Until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    Public ReadOnly Property Calls As String()
        Get
            Return File.ReadAllLines(LogPath)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        File.Delete(LogPath)
    End Sub
End Class
