<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdateForm
    Inherits DevComponents.DotNetBar.Office2007Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupPanel = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.PictureBox = New System.Windows.Forms.PictureBox()
        Me.FirstLabel = New System.Windows.Forms.Label()
        Me.SecondLabel = New System.Windows.Forms.Label()
        Me.ThirdLabel = New System.Windows.Forms.Label()
        Me.ProgressBarX = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.CheckButtonX = New DevComponents.DotNetBar.ButtonX()
        Me.CloseButtonX = New DevComponents.DotNetBar.ButtonX()
        Me.GroupPanel.SuspendLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupPanel
        '
        Me.GroupPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel.Controls.Add(Me.PictureBox)
        Me.GroupPanel.Controls.Add(Me.FirstLabel)
        Me.GroupPanel.Controls.Add(Me.SecondLabel)
        Me.GroupPanel.Controls.Add(Me.ThirdLabel)
        Me.GroupPanel.Location = New System.Drawing.Point(12, 12)
        Me.GroupPanel.Name = "GroupPanel"
        Me.GroupPanel.Size = New System.Drawing.Size(360, 120)
        Me.GroupPanel.TabIndex = 0
        '
        'PictureBox
        '
        Me.PictureBox.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox.TabIndex = 0
        Me.PictureBox.TabStop = False
        '
        'FirstLabel
        '
        Me.FirstLabel.BackColor = System.Drawing.Color.Transparent
        Me.FirstLabel.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.FirstLabel.Location = New System.Drawing.Point(60, 6)
        Me.FirstLabel.Name = "FirstLabel"
        Me.FirstLabel.Size = New System.Drawing.Size(290, 20)
        Me.FirstLabel.TabIndex = 1
        Me.FirstLabel.Text = "Обновление"
        '
        'SecondLabel
        '
        Me.SecondLabel.BackColor = System.Drawing.Color.Transparent
        Me.SecondLabel.Location = New System.Drawing.Point(60, 30)
        Me.SecondLabel.Name = "SecondLabel"
        Me.SecondLabel.Size = New System.Drawing.Size(290, 20)
        Me.SecondLabel.TabIndex = 2
        Me.SecondLabel.Text = "Проверка обновлений"
        '
        'ThirdLabel
        '
        Me.ThirdLabel.BackColor = System.Drawing.Color.Transparent
        Me.ThirdLabel.Location = New System.Drawing.Point(60, 54)
        Me.ThirdLabel.Name = "ThirdLabel"
        Me.ThirdLabel.Size = New System.Drawing.Size(290, 50)
        Me.ThirdLabel.TabIndex = 3
        '
        'ProgressBarX
        '
        Me.ProgressBarX.Location = New System.Drawing.Point(12, 140)
        Me.ProgressBarX.Name = "ProgressBarX"
        Me.ProgressBarX.Size = New System.Drawing.Size(360, 23)
        Me.ProgressBarX.TabIndex = 1
        Me.ProgressBarX.TextVisible = True
        '
        'CheckButtonX
        '
        Me.CheckButtonX.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CheckButtonX.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CheckButtonX.Location = New System.Drawing.Point(216, 180)
        Me.CheckButtonX.Name = "CheckButtonX"
        Me.CheckButtonX.Size = New System.Drawing.Size(75, 23)
        Me.CheckButtonX.TabIndex = 2
        Me.CheckButtonX.Text = "Проверить"
        '
        'CloseButtonX
        '
        Me.CloseButtonX.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CloseButtonX.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CloseButtonX.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButtonX.Location = New System.Drawing.Point(297, 180)
        Me.CloseButtonX.Name = "CloseButtonX"
        Me.CloseButtonX.Size = New System.Drawing.Size(75, 23)
        Me.CloseButtonX.TabIndex = 3
        Me.CloseButtonX.Text = "Закрыть"
        '
        'UpdateForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CloseButtonX
        Me.ClientSize = New System.Drawing.Size(384, 215)
        Me.Controls.Add(Me.GroupPanel)
        Me.Controls.Add(Me.ProgressBarX)
        Me.Controls.Add(Me.CheckButtonX)
        Me.Controls.Add(Me.CloseButtonX)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UpdateForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Обновление"
        Me.GroupPanel.ResumeLayout(False)
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents ProgressBarX As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
    Private WithEvents GroupPanel As DevComponents.DotNetBar.Controls.GroupPanel
    Private WithEvents CloseButtonX As DevComponents.DotNetBar.ButtonX
    Private WithEvents CheckButtonX As DevComponents.DotNetBar.ButtonX
End Class
