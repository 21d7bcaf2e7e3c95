Imports System.Xml
Imports System.Net
Imports System.IO
Imports System.IO.Compression
Imports System.Threading
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

''' <summary>
''' Checks a remote XML feed for a newer release and, if the user agrees, downloads a zip archive to
''' the temp folder and unpacks it over the program's own folder. A button click starts CheckThread
''' on a new thread, and a Yes answer there starts DownloadThread on another. Both worker threads
''' change the dialog only through the Set helpers. The shared WebClient and the UpdateCancel flag
''' link them: a click during a download, or closing the dialog, raises the flag, and
''' DownloadThread's wait loop sees it and cancels the transfer.
''' </summary>
Public Class UpdateForm
    ''' <summary>
    ''' Declared WithEvents so its progress events reach the handler below; it is created in Load,
    ''' which must run before any click.
    ''' </summary>
    Private WithEvents WebClient As WebClient

    ''' <summary>
    ''' Raised by a click during a download or by closing, cleared by CheckThread just before a
    ''' download starts, and read by DownloadThread's wait loop.
    ''' </summary>
    Private UpdateCancel As Boolean

    ' The helpers below change a control on the dialog's thread. A closed dialog has no window left
    ' to invoke on, so its controls are then changed directly, where nothing shows them.
    Private Sub SetText1(ByVal Message As String)
        If Me.InvokeRequired AndAlso Me.IsHandleCreated Then
            Me.Invoke(New Action(Of String)(AddressOf SetText1), Message)
        Else
            FirstLabel.Text = Message
        End If
    End Sub
    Private Sub SetText2(ByVal Message As String)
        If Me.InvokeRequired AndAlso Me.IsHandleCreated Then
            Me.Invoke(New Action(Of String)(AddressOf SetText2), Message)
        Else
            SecondLabel.Text = Message
        End If
    End Sub
    Private Sub SetText3(ByVal Message As String)
        If Me.InvokeRequired AndAlso Me.IsHandleCreated Then
            Me.Invoke(New Action(Of String)(AddressOf SetText3), Message)
        Else
            ThirdLabel.Text = Message
        End If
    End Sub
    Private Sub SetButtonText(ByVal Caption As String)
        If Me.InvokeRequired AndAlso Me.IsHandleCreated Then
            Me.Invoke(New Action(Of String)(AddressOf SetButtonText), Caption)
        Else
            CheckButtonX.Text = Caption
        End If
    End Sub
    Private Sub SetProgressText(ByVal Message As String)
        If Me.InvokeRequired AndAlso Me.IsHandleCreated Then
            Me.Invoke(New Action(Of String)(AddressOf SetProgressText), Message)
        Else
            ProgressBarX.Text = Message
        End If
    End Sub
    Private Sub SetProgressValue(ByVal Value As Integer)
        If Me.InvokeRequired AndAlso Me.IsHandleCreated Then
            Me.Invoke(New Action(Of Integer)(AddressOf SetProgressValue), Value)
        Else
            ProgressBarX.Value = Value
        End If
    End Sub
    Private Sub SetProgressColor(ByVal Value As eProgressBarItemColor)
        If Me.InvokeRequired AndAlso Me.IsHandleCreated Then
            Me.Invoke(New Action(Of eProgressBarItemColor)(AddressOf SetProgressColor), Value)
        Else
            ProgressBarX.ColorTable = Value
        End If
    End Sub
    Private Sub SetEnabled(ByVal Enabled As Boolean)
        If Me.InvokeRequired AndAlso Me.IsHandleCreated Then
            Me.Invoke(New Action(Of Boolean)(AddressOf SetEnabled), Enabled)
        Else
            CheckButtonX.Enabled = Enabled
        End If
    End Sub
    Private Sub SetVisible(ByVal Item As Control, ByVal Visible As Boolean)
        If Me.InvokeRequired AndAlso Me.IsHandleCreated Then
            Me.Invoke(New Action(Of Control, Boolean)(AddressOf SetVisible), Item, Visible)
        Else
            Item.Visible = Visible
        End If
    End Sub

    Private Sub UpdateForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.ProgressBarX.Visible = False
        WebClient = New WebClient()
    End Sub

    Private Sub WebClient_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles WebClient.DownloadProgressChanged
        ' For example, 45 percent received sets the bar to 45 and its caption to 45%.
        SetProgressValue(e.ProgressPercentage)
        SetProgressText(e.ProgressPercentage & "%")
    End Sub

    Private Sub UpdateForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' This only raises the flag; a running DownloadThread still cancels and writes its labels,
        ' which the helpers then set directly.
        Me.UpdateCancel = True
    End Sub

    Private Sub CheckButtonX_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckButtonX.Click
        ' A busy client means a download is running, and the button then acts as cancel, because
        ' CheckThread relabelled it before starting the download.
        If WebClient.IsBusy Then
            UpdateCancel = True
            Exit Sub
        End If
        SetText1("Проверка")
        SetText2("Пожалуйста, подождите")
        SetText3("Процесс проверки не займёт много времени.")
        ' The feed is read off the dialog's thread so the dialog keeps responding while the
        ' request waits.
        Dim CheckThread As New Thread(AddressOf Me.CheckThread)
        CheckThread.Start()
    End Sub
    '///////////////////////////////////////////////////////////////// Частные подпрограммы
    Private Sub CheckThread()
        Try
            ' The button stays disabled while the feed is checked, and both the success and
            ' failure paths enable it again at the end.
            SetEnabled(False)
            Dim XmlFile As New XmlTextReader(My.Settings.DataUrl)
            ' With DTDs prohibited, a feed holding a DOCTYPE throws and ends in the Catch, which
            ' shows the connection message.
            XmlFile.DtdProcessing = DtdProcessing.Prohibit
            Application.DoEvents()
            Dim XmlDocument As New XmlDocument
            XmlDocument.Load(XmlFile)
            XmlFile.Close()
            Application.DoEvents()
            ' The feed must have a products root with a pctimer child holding date, version and
            ' info; if pctimer is absent, xNode is Nothing and the next line throws into the
            ' Catch.
            Dim xNode As XmlNode = XmlDocument.SelectSingleNode("products/pctimer")
            ' Both sides are strings, so this is a text comparison; it matches date order only
            ' when both use the same zero-padded, year-first layout, e.g. 2021.03.05 sorts after
            ' 2020.12.31.
            If xNode.SelectSingleNode("date").InnerText > My.Resources.[Date] Then
                If MessageBox.Show("Найдено обновление до версии " + xNode.SelectSingleNode("version").InnerText + " от " + xNode.SelectSingleNode("date").InnerText + "." + vbNewLine + xNode.SelectSingleNode("info").InnerText + vbNewLine + vbNewLine +
                                "Скачать?", "Обновление", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    SetButtonText("Отменить")
                    ' An earlier cancel or close leaves the flag raised, which would stop the new
                    ' download at once.
                    UpdateCancel = False
                    ' Since the download runs on its own thread, CheckThread goes on to enable the
                    ' button, so it can serve as cancel while the client is busy.
                    Dim DownloadThread As New Thread(AddressOf Me.DownloadThread)
                    SetVisible(ProgressBarX, True)
                    DownloadThread.Start()
                End If
                Application.DoEvents()
            Else
                SetText1("Обновление")
                SetText2("Обновление отсутствует")
                SetText3("Но некоторых может появиться в будущем, следите за официальных сайтах.")
            End If
            SetEnabled(True)
        Catch ex As Exception
            Application.DoEvents()
            SetText1("Обновление")
            SetText2("Ошибка обновления")
            SetText3("Невозможно связаться с сервером обновления, проверьте наличее подключения к интернету.")
            Application.DoEvents()
            SetEnabled(True)
        End Try
    End Sub
    Private Sub DownloadThread()
        Try
            SetText1("Скачивание")
            SetText2("Пожалуйста, подождите")
            SetText3("Не закрывайте окно до окончания скачивания!")
            WebClient.DownloadFileAsync(New Uri(My.Settings.DownloadUrl), _
                Path.Combine(Path.GetTempPath, "pctimer.update"))
            ' The loop ends when the transfer stops; only the raised flag takes the cancel branch,
            ' which returns before unpacking.
            While WebClient.IsBusy
                If UpdateCancel Then
                    WebClient.CancelAsync()
                    SetText1("Скачивание")
                    SetText2("Скачивание отменено")
                    SetText3("Процесс скачивания был отменён пользователем.")
                    SetProgressColor(eProgressBarItemColor.Normal)
                    SetButtonText("Проверить")
                    Exit Sub
                End If
            End While
            SetText1("Распаковка")
            SetText2("Пожалуйста, подождите")
            SetText3("Не закрывайте окно до окончания распаковки!")
            ' Makes the program's folder the current directory, so Folder below is that folder.
            Directory.SetCurrentDirectory(My.Application.Info.DirectoryPath)
            ' Files of the program that are already there are replaced; no entry lands outside its folder.
            Dim Folder As String = Directory.GetCurrentDirectory.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
            Using Archive As ZipArchive = ZipFile.OpenRead(Path.Combine(Path.GetTempPath, "pctimer.update"))
                For Each Entry As ZipArchiveEntry In Archive.Entries
                    Dim Target As String = Path.GetFullPath(Path.Combine(Folder, Entry.FullName))
                    If Not Target.StartsWith(Folder) Then Throw New IOException(Entry.FullName)
                    ' Folder entries have an empty Name, so they only get their directory created,
                    ' while file entries also overwrite any existing file.
                    Directory.CreateDirectory(Path.GetDirectoryName(Target))
                    If Entry.Name <> "" Then Entry.ExtractToFile(Target, True)
                Next
            End Using
            ' Hiding the button after success prevents another check or download in this dialog.
            SetVisible(CheckButtonX, False)
            SetProgressText("Обновление успешно установлено!")
            SetText1("Установка")
            SetText2("Установка обновления успешно завершена")
            SetText3("Нажмите кнопку закрыть окно программой, что бы обновление защло")
        Catch ex As Exception
            ' A failed download, an unreadable archive, a rejected entry or a failed write all end
            ' here with the same message.
            Application.DoEvents()
            SetText1("Скачивание")
            SetText2("Не удалось скачать обновление")
            SetText3("Проверьте наличее подключения к интернету")
        End Try
    End Sub
End Class
