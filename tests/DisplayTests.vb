''' <summary>
''' The display window's jobs, run through FormDisplay and StCamera as the program joins them.
''' </summary>
Public Class DisplayTests

    ''' <summary>
    ''' The camera picker's answer is registered before the window is shown, because showing
    ''' FormDisplay is what brings the picker up. The text of the first list entry is kept so it can
    ''' be compared with the CameraUserName of the camera the window opens.
    ''' </summary>
    <Fact>
    Public Sub PickCamera_ListsCamerasByUserNameAndOpensTheChosenOne()
        Ui.Run(Sub()
                   Dim listed As String = Nothing
                   Ui.Answer(Of FormSelectCamera)(Sub(d)
                                                      listed = d.ListBoxCamera.Items(0).ToString()
                                                      d.ListBoxCamera.SelectedIndex = 0
                                                      d.ButtonOK.PerformClick()
                                                  End Sub)
                   Dim form As New FormDisplay()
                   form.Show()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Assert.True(camera.IsOpened())
                   Assert.Equal(camera.CameraUserName, listed)
               End Sub)
    End Sub

    ''' <summary>
    ''' Cancelling the picker must leave the window visible with no camera, and with the save-bitmap
    ''' item disabled because there is no image to save.
    ''' </summary>
    <Fact>
    Public Sub PickCamera_CancelLeavesAnEmptyWindow()
        Ui.Run(Sub()
                   Ui.Answer(Of FormSelectCamera)(Sub(d) d.ButtonCancel.PerformClick())
                   Dim form As New FormDisplay()
                   form.Show()
                   ' Waits 300 ms before checking, so a close or state change made after Show has
                   ' had time to happen.
                   Ui.Pump(300)
                   Assert.True(form.Visible)
                   Assert.Null(Ui.CameraOf(form))
                   Assert.False(form.SaveBitmapToolStripMenuItem.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub LiveView_ShowsTheImageWithRisingFrameNumberAndRate()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   ' The display panel must be 640 by 480, the same size later required of every
                   ' saved image.
                   Assert.Equal(New Size(640, 480), form.PanelDisplay.Size)
                   ' At least 40 frames are waited for before the rate is read, so the FPS label
                   ' reflects a running stream rather than the first few frames.
                   Assert.True(Ui.WaitFor(Function() Ui.ReceiveCount(form) >= 40))
                   Dim frameNo As Long = Ui.FrameNo(form)
                   Assert.True(Ui.WaitFor(Function() Ui.FrameNo(form) > frameNo))
                   ' The rate is parsed by removing " FPS" from the label; a text of "29.9 FPS"
                   ' gives 29.9, which must fall between 10 and 40.
                   Dim fps As Double = Double.Parse(form.labelFPS.Text.Replace(" FPS", ""))
                   Assert.InRange(fps, 10, 40)
                   Assert.Equal("Dropped 0", form.labelDrop.Text)
                   Assert.False(form.PanelDisplay.EraseBackGround)
                   Assert.True(form.SaveBitmapToolStripMenuItem.Enabled)
                   Assert.True(form.ToolStripButtonSaveBitmapFile.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveImage_WritesTheShownImageByExtensionAndCancelWritesNothing()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Assert.True(Ui.WaitFor(Function() form.SaveBitmapToolStripMenuItem.Enabled))
                   ' Each extension is saved in turn, and the file is deleted first so
                   ' Image.FromFile can only open what this click wrote.
                   For Each extension As String In New String() {".bmp", ".tif", ".jpg"}
                       Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "sttrg-save" & extension)
                       IO.File.Delete(file)
                       Ui.AnswerFileDialog(file)
                       form.ToolStripButtonSaveBitmapFile.PerformClick()
                       Using image As Image = Image.FromFile(file)
                           Assert.Equal(New Size(640, 480), image.Size)
                           ' The nested If turns the decoded RawFormat back into an extension: Bmp
                           ' gives ".bmp", Tiff gives ".tif", and anything else gives ".jpg". The
                           ' check therefore fails if the written format does not follow the
                           ' chosen extension.
                           Assert.Equal(extension, If(image.RawFormat.Equals(Imaging.ImageFormat.Bmp), ".bmp", If(image.RawFormat.Equals(Imaging.ImageFormat.Tiff), ".tif", ".jpg")))
                       End Using
                   Next
                   Dim cancelled As String = IO.Path.Combine(IO.Path.GetTempPath(), "sttrg-save.bmp")
                   IO.File.Delete(cancelled)
                   ' Answering the file dialog with Nothing cancels it, and the bmp path deleted
                   ' just above must then still be absent.
                   Ui.AnswerFileDialog(Nothing)
                   form.SaveBitmapToolStripMenuItem.PerformClick()
                   Assert.False(IO.File.Exists(cancelled))
               End Sub)
    End Sub

    <Fact>
    Public Sub SoftwareTrigger_EachClickGivesOneFrame()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   ' The trigger items start disabled. Setting selector 0 and mode 1 directly on
                   ' the camera must enable both the menu item and the toolbar button, so the form
                   ' has to follow property changes made on the camera.
                   Assert.False(form.ToolStripMenuItemTrigger_FrameStart.Enabled)
                   camera.TriggerSelector = 0
                   camera.TriggerMode = 1
                   Assert.True(form.ToolStripMenuItemTrigger_FrameStart.Enabled)
                   Assert.True(form.ToolStripButtonTrigger_FrameStart.Enabled)
                   ' The pause lets frames already in flight arrive, so the count read next is a
                   ' stable baseline.
                   Ui.Pump(300)
                   Dim count As Long = Ui.ReceiveCount(form)
                   form.ToolStripMenuItemTrigger_FrameStart.PerformClick()
                   Assert.True(Ui.WaitFor(Function() Ui.ReceiveCount(form) = count + 1))
                   form.ToolStripButtonTrigger_FrameStart.PerformClick()
                   Assert.True(Ui.WaitFor(Function() Ui.ReceiveCount(form) = count + 2))
                   Ui.Pump(300)
                   ' After a further 300 ms the count must still be exactly two above the
                   ' baseline, so each click gave one frame and nothing more.
                   Assert.Equal(count + 2, Ui.ReceiveCount(form))
                   ' Trigger mode is set back to 0 so the camera is not left waiting for triggers.
                   camera.TriggerMode = 0
               End Sub)
    End Sub

    <Fact>
    Public Sub SoftwareTrigger_ItemsFollowModeSourceAndExposureMode()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   ' With selector 3 and trigger mode 1, the exposure-end items stay disabled
                   ' until ExposureMode is 3. They turn off again when auto trigger is on or when
                   ' TriggerSource is 2.
                   camera.TriggerSelector = 3
                   camera.TriggerMode = 1
                   Assert.False(form.ToolStripMenuItemTrigger_ExposureEnd.Enabled)
                   camera.ExposureMode = 3
                   Assert.True(form.ToolStripMenuItemTrigger_ExposureEnd.Enabled)
                   Assert.True(form.ToolStripButtonTrigger_ExposureEnd.Enabled)
                   camera.IsAutoTriggerMode = True
                   Assert.False(form.ToolStripMenuItemTrigger_ExposureEnd.Enabled)
                   camera.IsAutoTriggerMode = False
                   camera.TriggerSource = 2
                   Assert.False(form.ToolStripMenuItemTrigger_ExposureEnd.Enabled)
                   ' Source, mode and exposure mode are put back in that order, and the button
                   ' must end disabled.
                   camera.TriggerSource = 1
                   camera.TriggerMode = 0
                   camera.ExposureMode = 1
                   Assert.False(form.ToolStripButtonTrigger_ExposureEnd.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub CameraID_OKWritesNameAndNumberAndCancelWritesNothing()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim oldName As String = camera.CameraUserName
                   Dim shown As String = Nothing
                   ' The dialog is answered with a new name and number. The variable shown records
                   ' the name the dialog opened with, which must be the camera's current name.
                   Ui.Answer(Of FormSetCameraID)(Sub(d)
                                                     shown = d.TextBoxName.Text
                                                     d.TextBoxName.Text = "Line A"
                                                     d.NumericUpDownNo.Value = 7
                                                     d.ButtonOK.PerformClick()
                                                 End Sub)
                   form.CameraIDToolStripMenuItem.PerformClick()
                   Assert.Equal(oldName, shown)
                   Assert.Equal("Line A", camera.CameraUserName)
                   ' CameraUserNo is compared as an unsigned 7UI, matching the value typed into
                   ' NumericUpDownNo.
                   Assert.Equal(7UI, camera.CameraUserNo)
                   ' A second pass types different values but cancels, and the camera must keep
                   ' "Line A" and 7.
                   Ui.Answer(Of FormSetCameraID)(Sub(d)
                                                     d.TextBoxName.Text = "Other"
                                                     d.NumericUpDownNo.Value = 9
                                                     d.ButtonCancel.PerformClick()
                                                 End Sub)
                   form.CameraIDToolStripMenuItem.PerformClick()
                   Assert.Equal("Line A", camera.CameraUserName)
                   Assert.Equal(7UI, camera.CameraUserNo)
                   ' Only the name is restored afterwards; the camera's number stays at 7.
                   camera.CameraUserName = oldName
               End Sub)
    End Sub

    <Fact>
    Public Sub AutoTrigger_OneTriggerStartsFramesUntilTurnedOff()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   ' The settings are set through the trigger-mode page's field controls, in the
                   ' order ExposureMode 3, TriggerSelector 2, TriggerMode 1. The auto-trigger
                   ' check box must be enabled once these three are set.
                   Dim setting As FormSetting = Ui.OpenSetting(form)
                   setting.tabCtrl.SelectedTab = setting.TabPageTriggerMode
                   Dim page As TabPage = setting.TabPageTriggerMode
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.ExposureMode), 3UI)
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.TriggerSelector), 2UI)
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.TriggerMode), 1UI)
                   Dim auto As StCheckBox = Ui.FieldControl(Of StCheckBox)(page, Fields.IsAutoTrigger)
                   Assert.True(auto.Enabled)
                   Ui.UserSets(auto, True)
                   Ui.UserSets(Ui.FieldControl(Of StNumericUpDown)(page, Fields.AutoTriggerTime), 500)
                   ' The read-only text shows the interval with an "ms" suffix, so 500 appears as
                   ' "500ms".
                   Assert.Equal("500ms", Ui.FieldControl(Of StReadOnlyTextBox)(page, Fields.AutoTriggerTime).Text)
                   Ui.Pump(300)
                   Dim count As Long = Ui.ReceiveCount(form)
                   form.ToolStripButtonTrigger_ExposureStart.PerformClick()
                   ' A single exposure-start click must yield at least three frames with no
                   ' further clicks, one every 500 ms.
                   Assert.True(Ui.WaitFor(Function() Ui.ReceiveCount(form) >= count + 3))
                   Ui.UserSets(auto, False)
                   ' After auto trigger is turned off, 700 ms is waited out, which is longer than
                   ' one 500 ms interval, so a frame already due lands before the baseline. The
                   ' following second must then add no frames.
                   Ui.Pump(700)
                   count = Ui.ReceiveCount(form)
                   Ui.Pump(1000)
                   Assert.Equal(count, Ui.ReceiveCount(form))
               End Sub)
    End Sub

    ''' <summary>
    ''' Sets STTRG_STUB_RCVERROR to the error code and a frame number ten past the current one,
    ''' joined by a comma. With frame 120 and code "5", the value is "5,130".
    ''' </summary>
    Private Shared Sub ReportErrorSoon(ByVal form As FormDisplay, ByVal code As String)
        Dim frameNo As Long = Ui.FrameNo(form)
        Environment.SetEnvironmentVariable("STTRG_STUB_RCVERROR", code & "," & (frameNo + 10).ToString())
    End Sub

    <Fact>
    Public Sub ReceiveError5_ReopensTheCameraChosenAgain()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim first As StCamera = Ui.CameraOf(form)
                   Assert.True(Ui.WaitFor(Function() Ui.ReceiveCount(form) > 3))
                   Dim asked As Boolean = False
                   Ui.Answer(Of FormSelectCamera)(Sub(d)
                                                      asked = True
                                                      d.ListBoxCamera.SelectedIndex = 0
                                                      d.ButtonOK.PerformClick()
                                                  End Sub)
                   ReportErrorSoon(form, "5")
                   ' The wait needs all of three things: the picker was answered, the form has a
                   ' camera, and that camera is a different instance from the first.
                   Assert.True(Ui.WaitFor(Function() asked AndAlso Ui.CameraOf(form) IsNot Nothing AndAlso Ui.CameraOf(form) IsNot first))
                   Assert.False(first.IsOpened())
                   Dim count As Long = Ui.ReceiveCount(form)
                   Assert.True(Ui.WaitFor(Function() Ui.ReceiveCount(form) > count + 3))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReceiveError5_CancelClosesTheWindow()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Assert.True(Ui.WaitFor(Function() Ui.ReceiveCount(form) > 3))
                   Ui.Answer(Of FormSelectCamera)(Sub(d) d.ButtonCancel.PerformClick())
                   ReportErrorSoon(form, "5")
                   Assert.True(Ui.WaitFor(Function() form.IsDisposed OrElse Not form.Visible))
               End Sub)
    End Sub

    ''' <summary>
    ''' Error codes E0000001 and E0000002 must each raise the status bar's dropped count by one. The
    ''' same camera object must stay open afterwards.
    ''' </summary>
    <Fact>
    Public Sub DroppedFrames_CountInTheStatusBarOnly()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Assert.True(Ui.WaitFor(Function() Ui.ReceiveCount(form) > 3))
                   ReportErrorSoon(form, "E0000001")
                   Assert.True(Ui.WaitFor(Function() form.labelDrop.Text = "Dropped 1"))
                   ' The second error is scheduled only after the first has shown, because each
                   ' call overwrites the variable with a frame number taken from the current
                   ' frame.
                   ReportErrorSoon(form, "E0000002")
                   Assert.True(Ui.WaitFor(Function() form.labelDrop.Text = "Dropped 2"))
                   Ui.Pump(300)
                   Assert.Same(camera, Ui.CameraOf(form))
                   Assert.True(camera.IsOpened())
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewAndHelp_BarsToggleAboutOpensAndExitClosesTheCamera()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   form.ToolBarToolStripMenuItem.PerformClick()
                   form.StatusBarToolStripMenuItem.PerformClick()
                   Assert.False(form.ToolStripDisplay.Visible)
                   Assert.False(form.StatusStripDisplay.Visible)
                   form.ViewToolStripMenuItem.ShowDropDown()
                   Assert.False(form.ToolBarToolStripMenuItem.Checked)
                   Assert.False(form.StatusBarToolStripMenuItem.Checked)
                   form.ViewToolStripMenuItem.HideDropDown()
                   form.ToolBarToolStripMenuItem.PerformClick()
                   form.ViewToolStripMenuItem.ShowDropDown()
                   Assert.True(form.ToolBarToolStripMenuItem.Checked)
                   form.ViewToolStripMenuItem.HideDropDown()

                   Dim about As FormVersion = Nothing
                   ' The About dialog is captured and closed with Button1, after which it must no
                   ' longer be visible.
                   Ui.Answer(Of FormVersion)(Sub(d)
                                                 about = d
                                                 d.Button1.PerformClick()
                                             End Sub)
                   form.AboutStTrgDisplayVB2005ToolStripMenuItem.PerformClick()
                   Assert.NotNull(about)
                   Assert.False(about.Visible)

                   form.ExitToolStripMenuItem.PerformClick()
                   Assert.True(form.IsDisposed OrElse Not form.Visible)
                   Assert.False(camera.IsOpened())
               End Sub)
    End Sub
End Class
