Public Class MainForm
    Dim ValueTimer As Integer
    Dim CancelPass As String

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Windows Forms timer, so Tick runs on the UI thread; the designer leaves Interval at its 100
    ''' ms default.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainTimer.Tick

    End Sub

    Private Sub CancelCheckBoxX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelCheckBoxX.CheckedChanged

    End Sub

    ''' <summary>
    ''' CancelTextBoxX starts disabled and masks input with a middle dot; F2 also fires this button.
    ''' </summary>
    Private Sub CancelTextBoxX_ButtonCustomClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelTextBoxX.ButtonCustomClick

    End Sub

    ''' <summary>
    ''' Also runs on Enter, since the designer makes StartButtonX the form's AcceptButton.
    ''' </summary>
    Private Sub StartButtonX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButtonX.Click

    End Sub

    Private Sub SupportButtonX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportButtonX.Click

    End Sub

    Private Sub UpdateButtonX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateButtonX.Click

    End Sub

    Private Sub HomeButtonX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeButtonX.Click

    End Sub
End Class
