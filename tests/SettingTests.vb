''' <summary>
''' The settings dialog: each tab opened from Mode > Setting for the camera the window opened,
''' changed as the user changes it.
''' </summary>
Public Class SettingTests

    ''' <summary>
    ''' Opens the settings dialog and selects one tab. Messages are pumped so the selection takes
    ''' effect before the test looks for the page's controls.
    ''' </summary>
    Private Shared Function OpenTab(ByVal form As FormDisplay, ByVal page As Func(Of FormSetting, TabPage)) As FormSetting
        Dim setting As FormSetting = Ui.OpenSetting(form)
        setting.tabCtrl.SelectedTab = page(setting)
        Application.DoEvents()
        Return setting
    End Function

    Private Shared Function Texts(ByVal combo As StComboBox) As String
        ' Joins the item texts with commas, such as "MONO_08,MONO_10", so a combo box's whole list
        ' and its order can be checked in one assertion.
        Return String.Join(",", combo.Items.Cast(Of Object)().Select(Function(item) item.ToString()))
    End Function

    <Fact>
    Public Sub Dialog_OpensOncePerCameraWithEveryTab()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim setting As FormSetting = Ui.OpenSetting(form)
                   ' A colour camera shows all ten tabs.
                   Assert.Equal(10, setting.tabCtrl.TabPages.Count)
                   ' Asking again while the dialog is open must give the same instance, not a
                   ' second dialog.
                   Assert.Same(setting, Ui.OpenSetting(form))
                   ' The OK button is found by name anywhere in the dialog, because it carries no
                   ' field and FieldControl cannot find it.
                   DirectCast(setting.Controls.Find("ButtonOK", True).Single(), Button).PerformClick()
                   Assert.False(setting.Visible)
                   ' Once OK has hidden the dialog, the menu must create a new instance and show
                   ' it.
                   Dim second As FormSetting = Ui.OpenSetting(form)
                   Assert.NotSame(setting, second)
                   Assert.True(second.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub MonochromeCamera_LosesTheColourTabsAndOffersMonoFormats()
        Ui.Run(Sub()
                   ' Set before the window opens, so the camera reports a monochrome array from
                   ' the start. Ui.Run clears it after the test.
                   Environment.SetEnvironmentVariable("STTRG_STUB_COLORARRAY", "1")
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim setting As FormSetting = OpenTab(form, Function(s) s.TabPageOther)
                   ' Eight tabs remain: the ten of a colour camera without the white balance and
                   ' colour gamma pages.
                   Assert.Equal(8, setting.tabCtrl.TabPages.Count)
                   Assert.False(setting.tabCtrl.TabPages.Contains(setting.TabPageWB))
                   Assert.False(setting.tabCtrl.TabPages.Contains(setting.TabPageColorGamma))
                   ' A mono camera offers only mono transfer formats. The display list keeps Mono8
                   ' ahead of the two BGR formats.
                   Assert.Equal("MONO_08,MONO_10", Texts(Ui.FieldControl(Of StComboBox)(setting.TabPageOther, Fields.TransferBitsPerPixel)))
                   Assert.Equal("Mono8,BGR24,BGR32", Texts(Ui.FieldControl(Of StComboBox)(setting.TabPageOther, Fields.DisplayPixelFormat)))
                   ' Colour interpolation is disabled because there is no colour array to
                   ' interpolate.
                   Assert.False(Ui.FieldControl(Of StComboBox)(setting.TabPageOther, Fields.ColorInterpolation).Enabled)
                   ' Counting starts from 0, because the label reads 0 before the first image, so
                   ' more than three images must arrive.
                   Assert.True(Ui.WaitFor(Function() Ui.ReceiveCount(form) > 3))
               End Sub)
    End Sub

    <Fact>
    Public Sub ShutterGainTab_ExposureWritesTheCameraAndAEDisablesIt()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim setting As FormSetting = OpenTab(form, Function(s) s.TabPageShutterGain)
                   Dim page As TabPage = setting.TabPageShutterGain
                   Dim exposure As StTrackBar = Ui.FieldControl(Of StTrackBar)(page, Fields.Exposure)
                   ' The track bar's top comes from the camera's maximum exposure clock.
                   Assert.Equal(CInt(camera.MaxExposureClock), exposure.Maximum)
                   ' Moving the track bar must write the camera and also update the paired numeric
                   ' box and the exposure time text on the same page.
                   Ui.UserSets(exposure, 100)
                   Assert.Equal(100UI, camera.ExposureClock)
                   Assert.Equal(100D, Ui.FieldControl(Of StNumericUpDown)(page, Fields.Exposure).Value)
                   Assert.Equal(camera.ExposureTimeText, Ui.FieldControl(Of StReadOnlyTextBox)(page, Fields.Exposure).Text)
                   Ui.UserSets(Ui.FieldControl(Of StNumericUpDown)(page, Fields.Gain), 60)
                   Assert.Equal(60US, camera.Gain)
                   ' A gain of 60 is shown as "6.00 dB".
                   Assert.Equal("6.00 dB", Ui.FieldControl(Of StReadOnlyTextBox)(page, Fields.Gain).Text)

                   ' ALC mode 2 turns automatic exposure on. This disables the manual exposure
                   ' track bar and enables the AE maximum exposure. Mode 0 gives manual exposure
                   ' back.
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.ALCMode), CByte(2))
                   Assert.True(camera.IsAEOn)
                   Assert.False(exposure.Enabled)
                   Assert.True(Ui.FieldControl(Of StTrackBar)(page, Fields.AEMaxExposure).Enabled)
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.ALCMode), CByte(0))
                   Assert.True(exposure.Enabled)

                   ' Values written to the camera behind the dialog only show after Refresh reads
                   ' the camera again.
                   camera.ExposureClock = 250
                   camera.Gain = 0
                   setting.ButtonRefresh.PerformClick()
                   Assert.Equal(250, exposure.Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub WBTab_ManualModeEnablesTheGainsThatWriteTheCamera()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim setting As FormSetting = OpenTab(form, Function(s) s.TabPageWB)
                   Dim page As TabPage = setting.TabPageWB
                   Dim red As StTrackBar = Ui.FieldControl(Of StTrackBar)(page, Fields.WBRGain)
                   ' The gain track bars stay disabled until white balance mode 1 is chosen.
                   Assert.False(red.Enabled)
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.WBMode), CByte(1))
                   Assert.Equal(CByte(1), camera.WhiteBalanceMode)
                   Assert.True(red.Enabled)
                   Ui.UserSets(red, 256)
                   Assert.Equal(256US, camera.WBRGain)
                   ' A red gain of 256 is shown as "x 2.00".
                   Assert.Equal("x 2.00", Ui.FieldControl(Of StReadOnlyTextBox)(page, Fields.WBRGain).Text)
                   camera.WhiteBalanceMode = 2
               End Sub)
    End Sub

    <Fact>
    Public Sub YTab_GammaValueFollowsItsModeAndCoringReachesItsTop()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim setting As FormSetting = OpenTab(form, Function(s) s.TabPageY)
                   ' On this page, index 0 of GammaMode and GammaValue is the Y channel. The value
                   ' track bar is off until gamma mode 1 is chosen.
                   Dim gamma As StTrackBar = Ui.FieldControl(Of StTrackBar)(setting.TabPageY, Fields.YGamma)
                   Assert.False(gamma.Enabled)
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(setting.TabPageY, Fields.YGammaMode), CByte(1))
                   Assert.True(gamma.Enabled)
                   Ui.UserSets(gamma, 200)
                   Assert.Equal(200US, camera.GammaValue(0))
                   ' The numeric box paired with the track bar must follow to 200.
                   Assert.Equal(200D, Ui.FieldControl(Of StNumericUpDown)(setting.TabPageY, Fields.YGamma).Value)
                   camera.GammaMode(0) = 0

                   ' Sharpness mode 1 is chosen before the coring track bar is moved.
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(setting.TabPageY, Fields.SharpnessMode), CByte(1))
                   Dim coring As StTrackBar = Ui.FieldControl(Of StTrackBar)(setting.TabPageY, Fields.SharpnessCoring)
                   ' Moving the track bar to its Maximum must give a coring of 255, the top of a
                   ' byte.
                   Ui.UserSets(coring, coring.Maximum)
                   Assert.Equal(CByte(255), camera.SharpnessCoring)
                   ' Refresh reads the camera again, so the 255 in the numeric box comes from the
                   ' camera, not from the track bar.
                   setting.ButtonRefresh.PerformClick()
                   Assert.Equal(255D, Ui.FieldControl(Of StNumericUpDown)(setting.TabPageY, Fields.SharpnessCoring).Value)
                   camera.SharpnessMode = 0
                   camera.SharpnessCoring = 0
               End Sub)
    End Sub

    <Fact>
    Public Sub HDRTab_KneesFollowModeAndSlopeCount()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim setting As FormSetting = OpenTab(form, Function(s) s.TabPageHDR_CMOSIS4M)
                   Dim page As TabPage = setting.TabPageHDR_CMOSIS4M
                   Dim knee1 As StTrackBar = Ui.FieldControl(Of StTrackBar)(page, Fields.HDR_CMOSIS4M_Knee1)
                   Dim knee2 As StTrackBar = Ui.FieldControl(Of StTrackBar)(page, Fields.HDR_CMOSIS4M_Knee2)
                   Assert.False(knee1.Enabled)
                   ' Mode 1 with a slope count of 2 must enable the first knee only. The second
                   ' knee stays disabled.
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.HDR_CMOSIS4M_Mode), CByte(1))
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.HDR_CMOSIS4M_SlopeNum), CByte(2))
                   Assert.True(knee1.Enabled)
                   Assert.False(knee2.Enabled)
                   Ui.UserSets(knee1, 120)
                   ' Both the knee value and the slope count must have reached the camera.
                   Assert.Equal(CByte(120), camera.HDR_CMOSIS4M_Knee1)
                   Assert.Equal(CByte(2), camera.HDR_CMOSIS4M_SlopeNum)
                   camera.HDR_CMOSIS4M_Mode = 0
               End Sub)
    End Sub

    <Fact>
    Public Sub ColorGammaTab_ChannelGammaFollowsItsMode()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim setting As FormSetting = OpenTab(form, Function(s) s.TabPageColorGamma)
                   Dim page As TabPage = setting.TabPageColorGamma
                   ' Only the blue channel's mode is set, so blue's value track bar becomes
                   ' enabled while red's stays disabled.
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.BGammaMode), CByte(1))
                   Dim blue As StTrackBar = Ui.FieldControl(Of StTrackBar)(page, Fields.BGamma)
                   Assert.True(blue.Enabled)
                   Assert.False(Ui.FieldControl(Of StTrackBar)(page, Fields.RGamma).Enabled)
                   Ui.UserSets(blue, 150)
                   ' On this page, index 4 of GammaMode and GammaValue holds the blue channel.
                   Assert.Equal(CByte(1), camera.GammaMode(4))
                   Assert.Equal(150US, camera.GammaValue(4))
                   camera.GammaMode(4) = 0
               End Sub)
    End Sub

    <Fact>
    Public Sub TriggerModeTab_ModeOnEnablesTheTriggersAndResetFrameNo()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim setting As FormSetting = OpenTab(form, Function(s) s.TabPageTriggerMode)
                   Dim page As TabPage = setting.TabPageTriggerMode
                   ' The selector lists its four kinds in this order.
                   Assert.Equal("FrameStart,ExposureStart,ExposureEnd,SensorReadOutStart", Texts(Ui.FieldControl(Of StComboBox)(page, Fields.TriggerSelector)))
                   ' The selector is set to value 0 before trigger mode 1 is written. The camera
                   ' must then report trigger mode 1.
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.TriggerSelector), 0UI)
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.TriggerMode), 1UI)
                   Assert.Equal(1UI, camera.TriggerMode)
                   ' Turning the trigger mode on must also enable the main window's FrameStart
                   ' menu item and the ExposureWaitHD combo box.
                   Assert.True(form.ToolStripMenuItemTrigger_FrameStart.Enabled)
                   Assert.True(Ui.FieldControl(Of StComboBox)(page, Fields.ExposureWaitHD).Enabled)
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.ExposureWaitHD), &H4000UI)
                   Assert.Equal(&H4000UI, camera.ExposureWaitHD)

                   ' The software trigger button is found by its Tag. String Equals matches only
                   ' when Tag is the string "0", not the number 0.
                   Dim trigger As StButton = page.Controls.OfType(Of StButton)().First(Function(b) "0".Equals(b.Tag))
                   Assert.True(trigger.Enabled)
                   ' Pumping first lets images already on their way arrive, so the count taken
                   ' next can rise only from this click.
                   Ui.Pump(300)
                   Dim count As Long = Ui.ReceiveCount(form)
                   trigger.PerformClick()
                   ' One click must give exactly one more image, not a burst.
                   Assert.True(Ui.WaitFor(Function() Ui.ReceiveCount(form) = count + 1))
                   ' After the frame number is reset, the next triggered image must be numbered 1.
                   Ui.FieldControl(Of StButton)(page, Fields.ResetFrameNo).PerformClick()
                   trigger.PerformClick()
                   Assert.True(Ui.WaitFor(Function() Ui.FrameNo(form) = 1))

                   camera.ExposureWaitHD = 0
                   ' Turning the trigger mode off must disable the trigger button again.
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.TriggerMode), 0UI)
                   Assert.False(trigger.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub TriggerTimingTab_TimingWritesTheCameraAndShowsItsTime()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim setting As FormSetting = OpenTab(form, Function(s) s.TabPageTriggerTiming)
                   Dim page As TabPage = setting.TabPageTriggerTiming
                   Ui.UserSets(Ui.FieldControl(Of StNumericUpDown)(page, Fields.StrobeStartDelay), 1200)
                   ' Index 1 of TriggerTiming holds the strobe start delay. A delay of 1200 is
                   ' shown as "100.0us", and the paired track bar follows to 1200.
                   Assert.Equal(1200UI, camera.TriggerTiming(1UI))
                   Assert.Equal(1200, Ui.FieldControl(Of StTrackBar)(page, Fields.StrobeStartDelay).Value)
                   Assert.Equal("100.0us", Ui.FieldControl(Of StReadOnlyTextBox)(page, Fields.StrobeStartDelay).Text)
                   camera.TriggerTiming(1UI) = 0
               End Sub)
    End Sub

    <Fact>
    Public Sub IOTab_PinDirectionAndLEDWriteTheCameraAndStatusFollowsTheMode()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim setting As FormSetting = OpenTab(form, Function(s) s.TabPageIO)
                   Dim page As TabPage = setting.TabPageIO
                   Dim status As StComboBox = Ui.FieldControl(Of StComboBox)(page, Fields.IOStatus0)
                   Assert.False(status.Enabled)
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.IOInOut0), 1UI)
                   Assert.Equal(1UI, camera.IOPinInOut(0))
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.IOMode0), 1UI)
                   Assert.True(status.Enabled)
                   Ui.UserSets(Ui.FieldControl(Of StComboBox)(page, Fields.LEDRed), 2UI)
                   Assert.Equal(2UI, camera.LEDRed)
                   Assert.Equal(camera.CameraType, Ui.FieldControl(Of StReadOnlyTextBox)(page, Fields.CameraType).Text)
                   Assert.Equal(camera.DeviceTemperatureMainBoard.ToString(), Ui.FieldControl(Of StReadOnlyTextBox)(page, Fields.Temperature).Text)
                   camera.IOPinMode(0) = 0
                   camera.IOPinInOut(0) = 0
                   camera.LEDRed = 0
               End Sub)
    End Sub

    <Fact>
    Public Sub OtherTab_ScanModeChangesTheImageAndROIUnlocksTheXOffset()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim setting As FormSetting = OpenTab(form, Function(s) s.TabPageOther)
                   Dim page As TabPage = setting.TabPageOther
                   Dim scanMode As StComboBox = Ui.FieldControl(Of StComboBox)(page, Fields.ScanMode)
                   ' The raw transfer formats are offered here, unlike the mono list of a
                   ' monochrome camera.
                   Assert.Equal("Normal,Partial_2,Partial_4,Binning,ROI", Texts(scanMode))
                   Assert.Equal("RAW_08,RAW_10", Texts(Ui.FieldControl(Of StComboBox)(page, Fields.TransferBitsPerPixel)))
                   Ui.UserSets(scanMode, 1US)
                   ' Scan mode value 1 must set the camera's image height to 240.
                   Assert.Equal(240UI, camera.ImageHeight)
                   Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "sttrg-scan.bmp")
                   ' Waits until an image saved from the stream is 240 high, so the change has
                   ' reached the frames and not only the property. SaveImage is retried while it
                   ' returns False.
                   Assert.True(Ui.WaitFor(Function() camera.SaveImage(file) AndAlso Image.FromFile(file).Height = 240))
                   Dim offsetX As StTrackBar = Ui.FieldControl(Of StTrackBar)(page, Fields.ImageOffsetX)
                   ' The X offset stays disabled until the scan mode item with value &H8000 is
                   ' picked.
                   Assert.False(offsetX.Enabled)
                   Ui.UserSets(scanMode, &H8000US)
                   Assert.True(offsetX.Enabled)
                   ' The width of 320 and the offset of 100 must both reach the camera.
                   Ui.UserSets(Ui.FieldControl(Of StNumericUpDown)(page, Fields.ImageWidth), 320)
                   Ui.UserSets(offsetX, 100)
                   Assert.Equal(100UI, camera.ImageOffsetX)
                   Assert.Equal(320UI, camera.ImageWidth)
                   ' Going back to scan mode 0 restores the full width of 640.
                   Ui.UserSets(scanMode, 0US)
                   Assert.Equal(640UI, camera.ImageWidth)
               End Sub)
    End Sub

    <Fact>
    Public Sub OtherTab_VBlankReachesTheCameraMaximumAndSlowsTheFrames()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim setting As FormSetting = OpenTab(form, Function(s) s.TabPageOther)
                   Dim vblank As StTrackBar = Ui.FieldControl(Of StTrackBar)(setting.TabPageOther, Fields.VBlankForFPS)
                   Assert.True(vblank.Enabled)
                   ' The track bar must have a positive range, and its top must equal the camera's
                   ' maximum.
                   Assert.True(vblank.Maximum > 0)
                   Assert.Equal(CInt(camera.MaxVBlankForFPS), vblank.Maximum)
                   Dim fpsText As String = Ui.FieldControl(Of StReadOnlyTextBox)(setting.TabPageOther, Fields.VBlankForFPS).Text
                   ' Half the maximum, by integer division, must reach the camera and change the
                   ' shown frame rate, and the output must drop below 10 frames per second.
                   Ui.UserSets(vblank, vblank.Maximum \ 2)
                   Assert.Equal(CUInt(vblank.Maximum \ 2), camera.VBlankForFPS)
                   Assert.NotEqual(fpsText, Ui.FieldControl(Of StReadOnlyTextBox)(setting.TabPageOther, Fields.VBlankForFPS).Text)
                   Assert.True(camera.OutputFPS < 10)
                   camera.VBlankForFPS = 0
               End Sub)
    End Sub

    <Fact>
    Public Sub RangeControls_WidenTheirRangeToTheValue()
        Ui.Run(Sub()
                   Dim track As New StTrackBar()
                   ' SetRange takes minimum, maximum and value. Here 150 lies above 100, so
                   ' Maximum widens to 150 and the value is kept instead of clamped.
                   track.SetRange(10, 100, 150)
                   Assert.Equal(150, track.Maximum)
                   Assert.Equal(150, track.Value)
                   Dim number As New StNumericUpDown()
                   ' In the same way, 5 lies below 10, so Minimum drops to 5 and the value stays
                   ' 5.
                   number.SetRange(10, 100, 5)
                   Assert.Equal(5D, number.Minimum)
                   Assert.Equal(5D, number.Value)
               End Sub)
    End Sub
End Class
