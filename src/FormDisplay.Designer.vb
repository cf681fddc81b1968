<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDisplay
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.StatusStripDisplay = New System.Windows.Forms.StatusStrip
        Me.labelBlank = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelFrameNo = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelFPS = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelRcvCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelDrop = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStripDisplay = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveBitmapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemTrigger_FrameStart = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemTrigger_ExposureEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemTrigger_SensorReadOutStart = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CameraIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutStTrgDisplayVB2005ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripDisplay = New System.Windows.Forms.ToolStrip
        Me.PanelClient = New System.Windows.Forms.Panel
        Me.TimerReOpen = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripButtonSaveBitmapFile = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonTrigger_FrameStart = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonTrigger_ExposureEnd = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonTrigger_SensorReadOutStart = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonTrigger_ExposureStart = New System.Windows.Forms.ToolStripButton
        Me.ToolStripMenuItemTrigger_ExposureStart = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelDisplay = New StTrgDisplayVB2005.StPanel
        Me.StatusStripDisplay.SuspendLayout()
        Me.MenuStripDisplay.SuspendLayout()
        Me.ToolStripDisplay.SuspendLayout()
        Me.PanelClient.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStripDisplay
        '
        Me.StatusStripDisplay.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.labelBlank, Me.labelFrameNo, Me.labelFPS, Me.labelRcvCount, Me.labelDrop})
        Me.StatusStripDisplay.Location = New System.Drawing.Point(0, 406)
        Me.StatusStripDisplay.Name = "StatusStripDisplay"
        Me.StatusStripDisplay.Size = New System.Drawing.Size(722, 22)
        Me.StatusStripDisplay.TabIndex = 0
        Me.StatusStripDisplay.Text = "StatusStrip1"
        '
        'labelBlank
        '
        Me.labelBlank.AutoSize = False
        Me.labelBlank.Name = "labelBlank"
        Me.labelBlank.Size = New System.Drawing.Size(20, 17)
        '
        'labelFrameNo
        '
        Me.labelFrameNo.AutoSize = False
        Me.labelFrameNo.Name = "labelFrameNo"
        Me.labelFrameNo.Size = New System.Drawing.Size(100, 17)
        Me.labelFrameNo.Text = "FrameNo"
        '
        'labelFPS
        '
        Me.labelFPS.AutoSize = False
        Me.labelFPS.Name = "labelFPS"
        Me.labelFPS.Size = New System.Drawing.Size(100, 17)
        Me.labelFPS.Text = "FPS"
        '
        'labelRcvCount
        '
        Me.labelRcvCount.AutoSize = False
        Me.labelRcvCount.Name = "labelRcvCount"
        Me.labelRcvCount.Size = New System.Drawing.Size(100, 17)
        Me.labelRcvCount.Text = "RcvCount"
        '
        'labelDrop
        '
        Me.labelDrop.AutoSize = False
        Me.labelDrop.Name = "labelDrop"
        Me.labelDrop.Size = New System.Drawing.Size(100, 17)
        Me.labelDrop.Text = "Drop"
        '
        'MenuStripDisplay
        '
        Me.MenuStripDisplay.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ModeToolStripMenuItem, Me.ViewToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStripDisplay.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripDisplay.Name = "MenuStripDisplay"
        Me.MenuStripDisplay.Size = New System.Drawing.Size(722, 26)
        Me.MenuStripDisplay.TabIndex = 1
        Me.MenuStripDisplay.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveBitmapToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(40, 22)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'SaveBitmapToolStripMenuItem
        '
        Me.SaveBitmapToolStripMenuItem.Enabled = False
        Me.SaveBitmapToolStripMenuItem.Name = "SaveBitmapToolStripMenuItem"
        Me.SaveBitmapToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.SaveBitmapToolStripMenuItem.Text = "&Save Bitmap..."
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ModeToolStripMenuItem
        '
        Me.ModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemTrigger_FrameStart, Me.ToolStripMenuItemTrigger_ExposureStart, Me.ToolStripMenuItemTrigger_ExposureEnd, Me.ToolStripMenuItemTrigger_SensorReadOutStart, Me.ToolStripMenuItem1, Me.SettingToolStripMenuItem, Me.CameraIDToolStripMenuItem})
        Me.ModeToolStripMenuItem.Name = "ModeToolStripMenuItem"
        Me.ModeToolStripMenuItem.Size = New System.Drawing.Size(51, 22)
        Me.ModeToolStripMenuItem.Text = "&Mode"
        '
        'ToolStripMenuItemTrigger_FrameStart
        '
        Me.ToolStripMenuItemTrigger_FrameStart.Enabled = False
        Me.ToolStripMenuItemTrigger_FrameStart.Name = "ToolStripMenuItemTrigger_FrameStart"
        Me.ToolStripMenuItemTrigger_FrameStart.Size = New System.Drawing.Size(196, 22)
        Me.ToolStripMenuItemTrigger_FrameStart.Tag = "0"
        Me.ToolStripMenuItemTrigger_FrameStart.Text = "&FrameStart Trigger"
        '
        'ToolStripMenuItemTrigger_ExposureEnd
        '
        Me.ToolStripMenuItemTrigger_ExposureEnd.Enabled = False
        Me.ToolStripMenuItemTrigger_ExposureEnd.Name = "ToolStripMenuItemTrigger_ExposureEnd"
        Me.ToolStripMenuItemTrigger_ExposureEnd.Size = New System.Drawing.Size(196, 22)
        Me.ToolStripMenuItemTrigger_ExposureEnd.Tag = "3"
        Me.ToolStripMenuItemTrigger_ExposureEnd.Text = "Exposure&EndTrigger"
        '
        'ToolStripMenuItemTrigger_SensorReadOutStart
        '
        Me.ToolStripMenuItemTrigger_SensorReadOutStart.Enabled = False
        Me.ToolStripMenuItemTrigger_SensorReadOutStart.Name = "ToolStripMenuItemTrigger_SensorReadOutStart"
        Me.ToolStripMenuItemTrigger_SensorReadOutStart.Size = New System.Drawing.Size(196, 22)
        Me.ToolStripMenuItemTrigger_SensorReadOutStart.Tag = "4"
        Me.ToolStripMenuItemTrigger_SensorReadOutStart.Text = "&SensorReadOutStart"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(193, 6)
        '
        'SettingToolStripMenuItem
        '
        Me.SettingToolStripMenuItem.Name = "SettingToolStripMenuItem"
        Me.SettingToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.SettingToolStripMenuItem.Text = "Setting..."
        '
        'CameraIDToolStripMenuItem
        '
        Me.CameraIDToolStripMenuItem.Name = "CameraIDToolStripMenuItem"
        Me.CameraIDToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.CameraIDToolStripMenuItem.Text = "Camera ID..."
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.StatusBarToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(48, 22)
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.ToolBarToolStripMenuItem.Text = "&Tool Bar"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.StatusBarToolStripMenuItem.Text = "&Status Bar"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutStTrgDisplayVB2005ToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(46, 22)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutStTrgDisplayVB2005ToolStripMenuItem
        '
        Me.AboutStTrgDisplayVB2005ToolStripMenuItem.Name = "AboutStTrgDisplayVB2005ToolStripMenuItem"
        Me.AboutStTrgDisplayVB2005ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.AboutStTrgDisplayVB2005ToolStripMenuItem.Text = "&About StTrgDisplayVB2005"
        '
        'ToolStripDisplay
        '
        Me.ToolStripDisplay.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonSaveBitmapFile, Me.ToolStripButtonTrigger_FrameStart, Me.ToolStripButtonTrigger_ExposureStart, Me.ToolStripButtonTrigger_ExposureEnd, Me.ToolStripButtonTrigger_SensorReadOutStart})
        Me.ToolStripDisplay.Location = New System.Drawing.Point(0, 26)
        Me.ToolStripDisplay.Name = "ToolStripDisplay"
        Me.ToolStripDisplay.Size = New System.Drawing.Size(722, 25)
        Me.ToolStripDisplay.TabIndex = 2
        Me.ToolStripDisplay.Text = "ToolStrip1"
        '
        'PanelClient
        '
        Me.PanelClient.AutoScroll = True
        Me.PanelClient.BackColor = System.Drawing.SystemColors.Window
        Me.PanelClient.Controls.Add(Me.PanelDisplay)
        Me.PanelClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelClient.Location = New System.Drawing.Point(0, 51)
        Me.PanelClient.Name = "PanelClient"
        Me.PanelClient.Size = New System.Drawing.Size(722, 355)
        Me.PanelClient.TabIndex = 3
        '
        'TimerReOpen
        '
        '
        'ToolStripButtonSaveBitmapFile
        '
        Me.ToolStripButtonSaveBitmapFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSaveBitmapFile.Enabled = False
        Me.ToolStripButtonSaveBitmapFile.Image = My.Resources.Resources.SaveFile
        Me.ToolStripButtonSaveBitmapFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSaveBitmapFile.Name = "ToolStripButtonSaveBitmapFile"
        Me.ToolStripButtonSaveBitmapFile.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonSaveBitmapFile.Text = "SaveBitmapFile"
        Me.ToolStripButtonSaveBitmapFile.ToolTipText = "Save Bitmap File"
        '
        'ToolStripButtonTrigger_FrameStart
        '
        Me.ToolStripButtonTrigger_FrameStart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTrigger_FrameStart.Enabled = False
        Me.ToolStripButtonTrigger_FrameStart.Image = My.Resources.Resources.Trigger_FrameStart
        Me.ToolStripButtonTrigger_FrameStart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTrigger_FrameStart.Name = "ToolStripButtonTrigger_FrameStart"
        Me.ToolStripButtonTrigger_FrameStart.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonTrigger_FrameStart.Tag = "0"
        Me.ToolStripButtonTrigger_FrameStart.Text = "ToolStripButton2"
        Me.ToolStripButtonTrigger_FrameStart.ToolTipText = "TriggerSoftware FrameStart"
        '
        'ToolStripButtonTrigger_ExposureEnd
        '
        Me.ToolStripButtonTrigger_ExposureEnd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTrigger_ExposureEnd.Enabled = False
        Me.ToolStripButtonTrigger_ExposureEnd.Image = My.Resources.Resources.Trigger_ExposureEnd
        Me.ToolStripButtonTrigger_ExposureEnd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTrigger_ExposureEnd.Name = "ToolStripButtonTrigger_ExposureEnd"
        Me.ToolStripButtonTrigger_ExposureEnd.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonTrigger_ExposureEnd.Tag = "3"
        Me.ToolStripButtonTrigger_ExposureEnd.Text = "ToolStripButton3"
        Me.ToolStripButtonTrigger_ExposureEnd.ToolTipText = "TriggerSoftware ExposureEnd"
        '
        'ToolStripButtonTrigger_SensorReadOutStart
        '
        Me.ToolStripButtonTrigger_SensorReadOutStart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTrigger_SensorReadOutStart.Enabled = False
        Me.ToolStripButtonTrigger_SensorReadOutStart.Image = My.Resources.Resources.Trigger_SensorReadOutStart
        Me.ToolStripButtonTrigger_SensorReadOutStart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTrigger_SensorReadOutStart.Name = "ToolStripButtonTrigger_SensorReadOutStart"
        Me.ToolStripButtonTrigger_SensorReadOutStart.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonTrigger_SensorReadOutStart.Tag = "4"
        Me.ToolStripButtonTrigger_SensorReadOutStart.Text = "ToolStripButton4"
        Me.ToolStripButtonTrigger_SensorReadOutStart.ToolTipText = "TriggerSoftware SensorReadOutStart"
        '
        'ToolStripButtonTrigger_ExposureStart
        '
        Me.ToolStripButtonTrigger_ExposureStart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTrigger_ExposureStart.Enabled = False
        Me.ToolStripButtonTrigger_ExposureStart.Image = My.Resources.Resources.Trigger_ExposureStart
        Me.ToolStripButtonTrigger_ExposureStart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTrigger_ExposureStart.Name = "ToolStripButtonTrigger_ExposureStart"
        Me.ToolStripButtonTrigger_ExposureStart.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonTrigger_ExposureStart.Tag = "2"
        Me.ToolStripButtonTrigger_ExposureStart.Text = "ToolStripButton1"
        Me.ToolStripButtonTrigger_ExposureStart.ToolTipText = "TriggerSoftware ExposureStart"
        '
        'ToolStripMenuItemTrigger_ExposureStart
        '
        Me.ToolStripMenuItemTrigger_ExposureStart.Enabled = False
        Me.ToolStripMenuItemTrigger_ExposureStart.Name = "ToolStripMenuItemTrigger_ExposureStart"
        Me.ToolStripMenuItemTrigger_ExposureStart.Size = New System.Drawing.Size(196, 22)
        Me.ToolStripMenuItemTrigger_ExposureStart.Tag = "2"
        Me.ToolStripMenuItemTrigger_ExposureStart.Text = "Exposure&Start"
        '
        'PanelDisplay
        '
        Me.PanelDisplay.EraseBackGround = True
        Me.PanelDisplay.Location = New System.Drawing.Point(0, 0)
        Me.PanelDisplay.Name = "PanelDisplay"
        Me.PanelDisplay.Size = New System.Drawing.Size(200, 100)
        Me.PanelDisplay.TabIndex = 1
        '
        'FormDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 428)
        Me.Controls.Add(Me.PanelClient)
        Me.Controls.Add(Me.ToolStripDisplay)
        Me.Controls.Add(Me.StatusStripDisplay)
        Me.Controls.Add(Me.MenuStripDisplay)
        Me.MainMenuStrip = Me.MenuStripDisplay
        Me.Name = "FormDisplay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DisplayForm"
        Me.StatusStripDisplay.ResumeLayout(False)
        Me.StatusStripDisplay.PerformLayout()
        Me.MenuStripDisplay.ResumeLayout(False)
        Me.MenuStripDisplay.PerformLayout()
        Me.ToolStripDisplay.ResumeLayout(False)
        Me.ToolStripDisplay.PerformLayout()
        Me.PanelClient.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStripDisplay As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStripDisplay As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripDisplay As System.Windows.Forms.ToolStrip
    Friend WithEvents PanelClient As System.Windows.Forms.Panel
    Friend WithEvents labelFPS As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelBlank As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelFrameNo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelRcvCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelDrop As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PanelDisplay As StTrgDisplayVB2005.StPanel
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveBitmapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemTrigger_FrameStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemTrigger_ExposureEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemTrigger_SensorReadOutStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CameraIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutStTrgDisplayVB2005ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButtonSaveBitmapFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTrigger_FrameStart As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTrigger_ExposureEnd As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTrigger_SensorReadOutStart As System.Windows.Forms.ToolStripButton
    Friend WithEvents TimerReOpen As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButtonTrigger_ExposureStart As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItemTrigger_ExposureStart As System.Windows.Forms.ToolStripMenuItem

End Class
