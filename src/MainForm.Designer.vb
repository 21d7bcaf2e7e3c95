<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MainTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MainTabControl = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.SecondLabelX = New DevComponents.DotNetBar.LabelX()
        Me.MinuteLabelX = New DevComponents.DotNetBar.LabelX()
        Me.HourLabelX = New DevComponents.DotNetBar.LabelX()
        Me.SecondIntegerInput = New DevComponents.Editors.IntegerInput()
        Me.MinuteIntegerInput = New DevComponents.Editors.IntegerInput()
        Me.HourIntegerInput = New DevComponents.Editors.IntegerInput()
        Me.FromNowTabItem = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.FromNowProgressBarX = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.SignOutCheckBoxX = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.RestartCheckBoxX = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ShutDownRadioButtonX = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ImplementRadioButtonX = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CancelTextBoxX = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.CancelCheckBoxX = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.StartButtonX = New DevComponents.DotNetBar.ButtonX()
        Me.HomeButtonX = New DevComponents.DotNetBar.ButtonX()
        Me.UpdateButtonX = New DevComponents.DotNetBar.ButtonX()
        Me.SupportButtonX = New DevComponents.DotNetBar.ButtonX()
        CType(Me.MainTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabControl.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        CType(Me.SecondIntegerInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinuteIntegerInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HourIntegerInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainTimer
        '
        '
        'MainTabControl
        '
        Me.MainTabControl.CanReorderTabs = True
        Me.MainTabControl.Controls.Add(Me.TabControlPanel1)
        Me.MainTabControl.Location = New System.Drawing.Point(8, 74)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedTabFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Underline)
        Me.MainTabControl.SelectedTabIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(410, 110)
        Me.MainTabControl.Style = DevComponents.DotNetBar.eTabStripStyle.Office2007Document
        Me.MainTabControl.TabIndex = 1
        Me.MainTabControl.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.MainTabControl.Tabs.Add(Me.FromNowTabItem)
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.SecondLabelX)
        Me.TabControlPanel1.Controls.Add(Me.MinuteLabelX)
        Me.TabControlPanel1.Controls.Add(Me.HourLabelX)
        Me.TabControlPanel1.Controls.Add(Me.SecondIntegerInput)
        Me.TabControlPanel1.Controls.Add(Me.MinuteIntegerInput)
        Me.TabControlPanel1.Controls.Add(Me.HourIntegerInput)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(410, 84)
        Me.TabControlPanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType((((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Top) _
            Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.FromNowTabItem
        '
        'SecondLabelX
        '
        '
        '
        '
        Me.SecondLabelX.BackgroundStyle.Class = ""
        Me.SecondLabelX.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SecondLabelX.Location = New System.Drawing.Point(274, 14)
        Me.SecondLabelX.Name = "SecondLabelX"
        Me.SecondLabelX.Size = New System.Drawing.Size(60, 23)
        Me.SecondLabelX.TabIndex = 34
        Me.SecondLabelX.Text = "Giây"
        '
        'MinuteLabelX
        '
        '
        '
        '
        Me.MinuteLabelX.BackgroundStyle.Class = ""
        Me.MinuteLabelX.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MinuteLabelX.Location = New System.Drawing.Point(175, 14)
        Me.MinuteLabelX.Name = "MinuteLabelX"
        Me.MinuteLabelX.Size = New System.Drawing.Size(60, 23)
        Me.MinuteLabelX.TabIndex = 33
        Me.MinuteLabelX.Text = "Phút"
        '
        'HourLabelX
        '
        '
        '
        '
        Me.HourLabelX.BackgroundStyle.Class = ""
        Me.HourLabelX.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HourLabelX.Location = New System.Drawing.Point(75, 14)
        Me.HourLabelX.Name = "HourLabelX"
        Me.HourLabelX.Size = New System.Drawing.Size(60, 23)
        Me.HourLabelX.TabIndex = 32
        Me.HourLabelX.Text = "Giờ"
        '
        'SecondIntegerInput
        '
        Me.SecondIntegerInput.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.SecondIntegerInput.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SecondIntegerInput.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.SecondIntegerInput.Location = New System.Drawing.Point(274, 40)
        Me.SecondIntegerInput.Name = "SecondIntegerInput"
        Me.SecondIntegerInput.ShowUpDown = True
        Me.SecondIntegerInput.Size = New System.Drawing.Size(60, 21)
        Me.SecondIntegerInput.TabIndex = 31
        '
        'MinuteIntegerInput
        '
        Me.MinuteIntegerInput.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.MinuteIntegerInput.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MinuteIntegerInput.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.MinuteIntegerInput.Location = New System.Drawing.Point(174, 40)
        Me.MinuteIntegerInput.Name = "MinuteIntegerInput"
        Me.MinuteIntegerInput.ShowUpDown = True
        Me.MinuteIntegerInput.Size = New System.Drawing.Size(60, 21)
        Me.MinuteIntegerInput.TabIndex = 30
        '
        'HourIntegerInput
        '
        Me.HourIntegerInput.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.HourIntegerInput.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HourIntegerInput.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.HourIntegerInput.Location = New System.Drawing.Point(75, 40)
        Me.HourIntegerInput.Name = "HourIntegerInput"
        Me.HourIntegerInput.ShowUpDown = True
        Me.HourIntegerInput.Size = New System.Drawing.Size(60, 21)
        Me.HourIntegerInput.TabIndex = 29
        '
        'FromNowTabItem
        '
        Me.FromNowTabItem.AttachedControl = Me.TabControlPanel1
        Me.FromNowTabItem.Checked = True
        Me.FromNowTabItem.Name = "FromNowTabItem"
        Me.FromNowTabItem.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Yellow
        Me.FromNowTabItem.Text = "Từ thời điểm hiện tại"
        '
        'FromNowProgressBarX
        '
        Me.FromNowProgressBarX.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(49, Byte), Integer))
        '
        '
        '
        Me.FromNowProgressBarX.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FromNowProgressBarX.BackgroundStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.FromNowProgressBarX.BackgroundStyle.BorderBottomWidth = 2
        Me.FromNowProgressBarX.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.FromNowProgressBarX.BackgroundStyle.BorderLeftWidth = 2
        Me.FromNowProgressBarX.BackgroundStyle.BorderRightWidth = 2
        Me.FromNowProgressBarX.BackgroundStyle.BorderTopWidth = 2
        Me.FromNowProgressBarX.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.FromNowProgressBarX.ChunkColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.FromNowProgressBarX.ChunkColor2 = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.FromNowProgressBarX.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.FromNowProgressBarX.Location = New System.Drawing.Point(15, 340)
        Me.FromNowProgressBarX.Maximum = 1000
        Me.FromNowProgressBarX.Name = "FromNowProgressBarX"
        Me.FromNowProgressBarX.Size = New System.Drawing.Size(397, 23)
        Me.FromNowProgressBarX.TabIndex = 3
        Me.FromNowProgressBarX.Text = "0%"
        Me.FromNowProgressBarX.TextVisible = True
        '
        'GroupPanel1
        '
        '
        '
        '
        Me.GroupPanel1.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.GroupPanel1.BackgroundStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.GroupPanel1.BackgroundStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.GroupPanel1.BackgroundStyle.BorderLeftWidth = 2
        Me.GroupPanel1.BackgroundStyle.BorderRightWidth = 2
        Me.GroupPanel1.BackgroundStyle.BorderTopWidth = 4
        Me.GroupPanel1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.Controls.Add(Me.SignOutCheckBoxX)
        Me.GroupPanel1.Controls.Add(Me.RestartCheckBoxX)
        Me.GroupPanel1.Controls.Add(Me.ShutDownRadioButtonX)
        Me.GroupPanel1.Controls.Add(Me.ImplementRadioButtonX)
        Me.GroupPanel1.Location = New System.Drawing.Point(8, 194)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(410, 96)
        '
        '
        '
        Me.GroupPanel1.Style.BorderBottomWidth = 2
        Me.GroupPanel1.Style.BorderColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.GroupPanel1.Style.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GroupPanel1.Style.BorderLeftWidth = 2
        Me.GroupPanel1.Style.BorderRightWidth = 2
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.GroupPanel1.TabIndex = 27
        '
        'SignOutCheckBoxX
        '
        Me.SignOutCheckBoxX.AutoCheckOnClick = True
        Me.SignOutCheckBoxX.Location = New System.Drawing.Point(176, 33)
        Me.SignOutCheckBoxX.Name = "SignOutCheckBoxX"
        Me.SignOutCheckBoxX.Size = New System.Drawing.Size(196, 23)
        Me.SignOutCheckBoxX.TabIndex = 26
        Me.SignOutCheckBoxX.Text = "Sign Out"
        '
        'RestartCheckBoxX
        '
        Me.RestartCheckBoxX.AutoCheckOnClick = True
        Me.RestartCheckBoxX.Location = New System.Drawing.Point(176, 4)
        Me.RestartCheckBoxX.Name = "RestartCheckBoxX"
        Me.RestartCheckBoxX.Size = New System.Drawing.Size(196, 23)
        Me.RestartCheckBoxX.TabIndex = 24
        Me.RestartCheckBoxX.Text = "Khởi động lại (Restart)"
        '
        'ShutDownRadioButtonX
        '
        Me.ShutDownRadioButtonX.AutoCheckOnClick = True
        Me.ShutDownRadioButtonX.Location = New System.Drawing.Point(8, 33)
        Me.ShutDownRadioButtonX.Name = "ShutDownRadioButtonX"
        Me.ShutDownRadioButtonX.Size = New System.Drawing.Size(184, 23)
        Me.ShutDownRadioButtonX.TabIndex = 25
        Me.ShutDownRadioButtonX.Text = "Tắt máy tính (Shut Down)"
        '
        'ImplementRadioButtonX
        '
        Me.ImplementRadioButtonX.AutoCheckOnClick = True
        Me.ImplementRadioButtonX.Location = New System.Drawing.Point(8, 4)
        Me.ImplementRadioButtonX.Name = "ImplementRadioButtonX"
        Me.ImplementRadioButtonX.Size = New System.Drawing.Size(184, 23)
        Me.ImplementRadioButtonX.TabIndex = 23
        Me.ImplementRadioButtonX.Text = "Thực hiện tác vụ"
        '
        'CancelTextBoxX
        '
        Me.CancelTextBoxX.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CancelTextBoxX.Border.Class = "TextBoxBorder"
        Me.CancelTextBoxX.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CancelTextBoxX.ButtonCustom.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.CancelTextBoxX.ButtonCustom.Tooltip = "Nhập mật khẩu để hủy"
        Me.CancelTextBoxX.Enabled = False
        Me.CancelTextBoxX.Location = New System.Drawing.Point(260, 301)
        Me.CancelTextBoxX.Name = "CancelTextBoxX"
        Me.CancelTextBoxX.PasswordChar = Global.Microsoft.VisualBasic.ChrW(183)
        Me.CancelTextBoxX.Size = New System.Drawing.Size(158, 21)
        Me.CancelTextBoxX.TabIndex = 24
        '
        'CancelCheckBoxX
        '
        Me.CancelCheckBoxX.AutoCheckOnClick = True
        Me.CancelCheckBoxX.FocusCuesEnabled = False
        Me.CancelCheckBoxX.Location = New System.Drawing.Point(115, 301)
        Me.CancelCheckBoxX.Name = "CancelCheckBoxX"
        Me.CancelCheckBoxX.Size = New System.Drawing.Size(139, 23)
        Me.CancelCheckBoxX.TabIndex = 23
        Me.CancelCheckBoxX.Text = "Bảo vệ tắt hẹn giờ"
        '
        'StartButtonX
        '
        Me.StartButtonX.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.StartButtonX.ColorTable = DevComponents.DotNetBar.eButtonColor.GreenWithBackground
        Me.StartButtonX.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.StartButtonX.Location = New System.Drawing.Point(98, 378)
        Me.StartButtonX.Name = "StartButtonX"
        Me.StartButtonX.Size = New System.Drawing.Size(236, 39)
        Me.StartButtonX.TabIndex = 26
        Me.StartButtonX.Text = "Bắt Đầu"
        '
        'HomeButtonX
        '
        Me.HomeButtonX.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.HomeButtonX.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.HomeButtonX.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HomeButtonX.Location = New System.Drawing.Point(9, 0)
        Me.HomeButtonX.Name = "HomeButtonX"
        Me.HomeButtonX.Size = New System.Drawing.Size(102, 33)
        Me.HomeButtonX.TabIndex = 27
        Me.HomeButtonX.Text = "Home Page"
        '
        'UpdateButtonX
        '
        Me.UpdateButtonX.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.UpdateButtonX.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.UpdateButtonX.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.UpdateButtonX.Location = New System.Drawing.Point(117, 0)
        Me.UpdateButtonX.Name = "UpdateButtonX"
        Me.UpdateButtonX.Size = New System.Drawing.Size(102, 33)
        Me.UpdateButtonX.TabIndex = 28
        Me.UpdateButtonX.Text = "Cập Nhật"
        '
        'SupportButtonX
        '
        Me.SupportButtonX.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.SupportButtonX.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.SupportButtonX.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SupportButtonX.Location = New System.Drawing.Point(225, 0)
        Me.SupportButtonX.Name = "SupportButtonX"
        Me.SupportButtonX.Size = New System.Drawing.Size(110, 33)
        Me.SupportButtonX.TabIndex = 29
        Me.SupportButtonX.Text = "Giúp Đỡ"
        '
        'MainForm
        '
        Me.AcceptButton = Me.StartButtonX
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CaptionFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.ClientSize = New System.Drawing.Size(425, 427)
        Me.Controls.Add(Me.SupportButtonX)
        Me.Controls.Add(Me.UpdateButtonX)
        Me.Controls.Add(Me.HomeButtonX)
        Me.Controls.Add(Me.StartButtonX)
        Me.Controls.Add(Me.CancelTextBoxX)
        Me.Controls.Add(Me.CancelCheckBoxX)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.FromNowProgressBarX)
        Me.Controls.Add(Me.MainTabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bộ Hẹn Giờ Cho Máy Tính"
        CType(Me.MainTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabControl.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        CType(Me.SecondIntegerInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinuteIntegerInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HourIntegerInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainTimer As System.Windows.Forms.Timer
    Friend WithEvents MainTabControl As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents SecondLabelX As DevComponents.DotNetBar.LabelX
    Friend WithEvents MinuteLabelX As DevComponents.DotNetBar.LabelX
    Friend WithEvents HourLabelX As DevComponents.DotNetBar.LabelX
    Friend WithEvents SecondIntegerInput As DevComponents.Editors.IntegerInput
    Friend WithEvents MinuteIntegerInput As DevComponents.Editors.IntegerInput
    Friend WithEvents HourIntegerInput As DevComponents.Editors.IntegerInput
    Friend WithEvents FromNowTabItem As DevComponents.DotNetBar.TabItem
    Friend WithEvents FromNowProgressBarX As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Private WithEvents SignOutCheckBoxX As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents RestartCheckBoxX As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ShutDownRadioButtonX As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ImplementRadioButtonX As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CancelTextBoxX As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents CancelCheckBoxX As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents StartButtonX As DevComponents.DotNetBar.ButtonX
    Friend WithEvents HomeButtonX As DevComponents.DotNetBar.ButtonX
    Friend WithEvents UpdateButtonX As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SupportButtonX As DevComponents.DotNetBar.ButtonX

End Class
