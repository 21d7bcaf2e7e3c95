Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports DevComponents.DotNetBar.Controls

''' <summary>
''' The update dialog against an update server that each test starts on 127.0.0.1.
''' </summary>
Public Class UpdateTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test has its own listener, package and
    ''' dialog, and Dispose closes them.
    ''' </summary>
    Private ReadOnly Server As New HttpListener
    Private ReadOnly Address As String
    ''' <summary>
    ''' ServerDate is what products.xml reports. A test sets it before Serve, and
    ''' SameDateMeansNoUpdate sets it to the program's own resource Date to get the no-update
    ''' answer.
    ''' </summary>
    Private ServerDate As String
    Private ReadOnly Package As New MemoryStream
    Private ReadOnly Dialog As New PC_Timer.UpdateForm
    ''' <summary>The dialog's second line, kept, as a closed dialog no longer holds its controls.</summary>
    Private ReadOnly SecondLabel As Control = Dialog.Controls.Find("SecondLabel", True).Single()

    Public Sub New()
        ' Binding to port 0 lets the system pick a free port. The probe is stopped at once so that
        ' the HttpListener can take that port under the same address.
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        Address = "http://127.0.0.1:" & CType(Probe.LocalEndpoint, IPEndPoint).Port & "/"
        Probe.Stop()
        ' The settings are pointed at this server before any check, so products.xml and
        ' pctimer.zip are fetched from it.
        PC_Timer.My.MySettings.Default("DataUrl") = Address & "products.xml"
        PC_Timer.My.MySettings.Default("DownloadUrl") = Address & "pctimer.zip"
        Server.Prefixes.Add(Address)
        Dialog.Show()
    End Sub

    ''' <summary>
    ''' Only tests that need a server call this. Without it the prefix is registered but nothing
    ''' listens, which UnreachableServerIsAnUpdateError relies on.
    ''' </summary>
    Private Sub Serve()
        Server.Start()
        Dim Worker As New Thread(
            Sub()
                ' The loop ends when Server.Close in Dispose makes the blocked GetContext throw
                ' HttpListenerException, or when IsListening turns false.
                While Server.IsListening
                    Dim Context As HttpListenerContext
                    Try
                        Context = Server.GetContext()
                    Catch ex As HttpListenerException
                        Exit While
                    End Try
                    If Context.Request.Url.AbsolutePath = "/products.xml" Then
                        Dim Xml As Byte() = Text.Encoding.UTF8.GetBytes("<products><pctimer><date>" & ServerDate & "</date><version>9.9</version><info>Test</info></pctimer></products>")
                        Context.Response.OutputStream.Write(Xml, 0, Xml.Length)
                    Else
                        ' In two halves, so the dialog sees the download under way.
                        Dim Bytes As Byte() = Package.ToArray()
                        ' The full length is sent first so the dialog knows the total size and can
                        ' show partial progress during the 700 ms pause after the first half.
                        Context.Response.ContentLength64 = Bytes.Length
                        Context.Response.OutputStream.Write(Bytes, 0, Bytes.Length \ 2)
                        Context.Response.OutputStream.Flush()
                        Thread.Sleep(700)
                        Context.Response.OutputStream.Write(Bytes, Bytes.Length \ 2, Bytes.Length - Bytes.Length \ 2)
                    End If
                    Context.Response.Close()
                End While
            End Sub)
        ' As a background thread, it cannot keep the test process alive while GetContext is still
        ' blocked.
        Worker.IsBackground = True
        Worker.Start()
    End Sub

    ''' <summary>Presses "Проверить" and runs the message loop until the second line reads Expected.</summary>
    Private Sub CheckUntil(ByVal Expected As String, Optional ByVal WhileWaiting As Action = Nothing)
        CType(Dialog.Controls.Find("CheckButtonX", True).Single(), Button).PerformClick()
        Dim Until As Date = Now.AddSeconds(15)
        ' DoEvents lets the dialog's UI-thread handlers run while waiting, and WhileWaiting is
        ' called on every round so a test can react. After 15 seconds the Assert reports whatever
        ' text was last shown.
        While SecondLabel.Text <> Expected AndAlso Now < Until
            Application.DoEvents()
            If WhileWaiting IsNot Nothing Then WhileWaiting()
            Thread.Sleep(10)
        End While
        Assert.Equal(Expected, SecondLabel.Text)
    End Sub

    ''' <summary>Answers "Yes" to the question "Обновление", if it is open; tells whether it was.</summary>
    Private Function AnswerYes() As Boolean
        ' ToArray takes a copy because answering can close the question and change OpenForms while
        ' it is being walked.
        For Each Question As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Question Is Dialog OrElse Question.Text <> "Обновление" Then Continue For
            ' Invoke runs the click on the thread that owns the question window; the button is
            ' chosen by its text containing Yes.
            Question.Invoke(Sub() Question.Controls.OfType(Of Button)().First(Function(Choice) Choice.Text.Contains("Yes")).PerformClick())
            Return True
        Next
        Return False
    End Function

    <Fact>
    Public Sub NewerVersionIsAskedForDownloadedAndUnpacked()
        Dim FileName As String = "update-" & Guid.NewGuid().ToString() & ".txt"
        ' Passing True leaves Package open after the archive is finished, so Serve can still read
        ' its bytes.
        Using Archive As New ZipArchive(Package, ZipArchiveMode.Create, True)
            Using Writer As New StreamWriter(Archive.CreateEntry(FileName).Open())
                Writer.Write(New String("x"c, 200000))
            End Using
        End Using
        ServerDate = "2999-01-01"
        Serve()
        ' An earlier version of the file is already beside the program.
        Dim Unpacked As String = Path.Combine(Path.GetDirectoryName(GetType(PC_Timer.UpdateForm).Assembly.Location), FileName)
        ' The old file holds 3 bytes, so a final length of 200000 shows that unpacking overwrote
        ' it with the new entry.
        File.WriteAllText(Unpacked, "old")
        Dim Progress As ProgressBarX = CType(Dialog.Controls.Find("ProgressBarX", True).Single(), ProgressBarX)
        Dim ShownOffThread As Boolean
        For Each Item As Control In {Progress, Dialog.Controls.Find("CheckButtonX", True).Single()}
            ' Notes whether the progress bar or the check button ever changed visibility from a
            ' thread other than their owner's; the test requires that this never happens.
            AddHandler Item.VisibleChanged, Sub(Sender, e) ShownOffThread = ShownOffThread OrElse CType(Sender, Control).InvokeRequired
        Next
        Dim Asked As Boolean
        Dim SeenUnderWay As Boolean
        CheckUntil("Установка обновления успешно завершена",
            Sub()
                ' A value strictly between 0 and 100 shows the download was seen under way, which
                ' the two-half response makes observable.
                SeenUnderWay = SeenUnderWay OrElse (Progress.Value > 0 AndAlso Progress.Value < 100)
                ' AnswerYes comes first in the OrElse, so it still runs on every round after Asked
                ' has become true.
                Asked = AnswerYes() OrElse Asked
            End Sub)
        Try
            Assert.True(Asked)
            Assert.True(SeenUnderWay)
            Assert.False(ShownOffThread)
            Assert.Equal(100, Progress.Value)
            Assert.Equal(200000, New FileInfo(Unpacked).Length)
        Finally
            File.Delete(Unpacked)
        End Try
    End Sub

    <Fact>
    Public Sub ClosingTheDialogCancelsTheDownload()
        Using Archive As New ZipArchive(Package, ZipArchiveMode.Create, True)
            Archive.CreateEntry("update-" & Guid.NewGuid().ToString() & ".txt")
        End Using
        ServerDate = "2999-01-01"
        Serve()
        Dim Progress As ProgressBarX = CType(Dialog.Controls.Find("ProgressBarX", True).Single(), ProgressBarX)
        CheckUntil("Скачивание отменено",
            Sub()
                AnswerYes()
                ' Once any bytes have arrived, the dialog is closed, which must cancel the
                ' download. The IsDisposed check avoids closing it twice, and SecondLabel was kept
                ' so it can still be read.
                If Progress.Value > 0 AndAlso Not Dialog.IsDisposed Then Dialog.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub SameDateMeansNoUpdate()
        ServerDate = PC_Timer.My.Resources.Date
        Serve()
        CheckUntil("Обновление отсутствует")
    End Sub

    <Fact>
    Public Sub UnreachableServerIsAnUpdateError()
        ' Serve is not called, so requests to the probed port fail and the dialog must report an
        ' update error.
        CheckUntil("Ошибка обновления")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dialog.Dispose()
        Server.Close()
    End Sub
End Class
