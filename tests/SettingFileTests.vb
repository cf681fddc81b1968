''' <summary>
''' Settings file save and load, and the EEPROM tab, from the settings dialog.
''' </summary>
Public Class SettingFileTests

    ''' <summary>
    ''' Deletes any file left at this path in the temp folder and returns the path, so each test
    ''' starts with no file there. File.Delete does nothing when the file is absent, so the same
    ''' helper also gives a path known not to exist.
    ''' </summary>
    Private Shared Function TempFile(ByVal name As String) As String
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), name)
        IO.File.Delete(file)
        Return file
    End Function

    <Fact>
    Public Sub SaveThenLoad_BringsTheSavedSettingsBack()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim setting As FormSetting = Ui.OpenSetting(form)
                   Dim file As String = TempFile("sttrg-settings.cfg")
                   ' Known values are set directly on the camera, so the saved file can be checked
                   ' for them and a later load can be told apart from the current state.
                   camera.ExposureClock = 100
                   camera.MirrorMode = 1
                   camera.ColorInterpolationMode = 2

                   ' The dialog is modal, so the answer is armed before the click. This first save
                   ' is cancelled, and no file may appear afterwards.
                   Ui.AnswerFileDialog(Nothing)
                   setting.ButtonSave.PerformClick()
                   Assert.False(IO.File.Exists(file))
                   Ui.AnswerFileDialog(file)
                   setting.ButtonSave.PerformClick()
                   Dim text As String = IO.File.ReadAllText(file)
                   ' Keys are grouped under sections. ColorInterpolationMode is written under the
                   ' key ColorInterpolationMethod, not under its property name.
                   Assert.Contains("[Camera-0112]", text)
                   Assert.Contains("ExposureClock=100", text)
                   Assert.Contains("[Other-0112]", text)
                   Assert.Contains("MirrorMode=1", text)
                   Assert.Contains("ColorInterpolationMethod=2", text)

                   ' Each saved value is changed, so each assertion after the load shows that the
                   ' file set it, not the old state.
                   camera.ExposureClock = 300
                   camera.MirrorMode = 0
                   camera.ColorInterpolationMode = 3
                   Ui.AnswerFileDialog(file)
                   setting.ButtonLoad.PerformClick()
                   Assert.Equal(100UI, camera.ExposureClock)
                   Assert.Equal(CByte(1), camera.MirrorMode)
                   Assert.Equal(CByte(2), camera.ColorInterpolationMode)
                   ' Loading must also refresh the open dialog, so the exposure track bar on the
                   ' Shutter/Gain page shows 100.
                   Assert.Equal(100, Ui.FieldControl(Of StTrackBar)(setting.TabPageShutterGain, Fields.Exposure).Value)
                   ' More than three new images after the load show that the camera still streams
                   ' once the settings are applied.
                   Dim count As Long = Ui.ReceiveCount(form)
                   Assert.True(Ui.WaitFor(Function() Ui.ReceiveCount(form) > count + 3))
               End Sub)
    End Sub

    <Fact>
    Public Sub Load_AMissingKeyKeepsItsValueAndAnotherFileChangesNothing()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim file As String = TempFile("sttrg-partial.cfg")
                   ' The file has only the Camera section, with ProductID and ExposureClock, so
                   ' Gain and RotationMode are absent and must keep 50 and 1.
                   IO.File.WriteAllText(file, "[Camera-0112]" & vbCrLf & "ProductID=274" & vbCrLf & "ExposureClock=120" & vbCrLf)
                   camera.Gain = 50
                   camera.RotationMode = 1
                   Assert.True(camera.ReadSettingFile(file))
                   Assert.Equal(120UI, camera.ExposureClock)
                   Assert.Equal(50US, camera.Gain)
                   Assert.Equal(CByte(1), camera.RotationMode)

                   ' A file with no section header makes the read fail and leaves ExposureClock at
                   ' 120. A path that does not exist also fails and leaves Gain alone.
                   IO.File.WriteAllText(file, "ExposureClock=200" & vbCrLf)
                   Assert.False(camera.ReadSettingFile(file))
                   Assert.Equal(120UI, camera.ExposureClock)
                   Assert.False(camera.ReadSettingFile(TempFile("sttrg-missing.cfg")))
                   Assert.Equal(50US, camera.Gain)
                   Dim count As Long = Ui.ReceiveCount(form)
                   Assert.True(Ui.WaitFor(Function() Ui.ReceiveCount(form) > count + 3))
               End Sub)
    End Sub

    <Fact>
    Public Sub EEPROMTab_WriteReadAndInitializeTheCameraSetting()
        Ui.Run(Sub()
                   Dim form As FormDisplay = Ui.OpenDisplay()
                   Dim camera As StCamera = Ui.CameraOf(form)
                   Dim setting As FormSetting = Ui.OpenSetting(form)
                   ' The EEPROM tab is selected first, so its buttons are used from the page the
                   ' user would see.
                   setting.tabCtrl.SelectedTab = setting.TabPageEEPROM
                   camera.ExposureClock = 100
                   setting.ButtonWriteCameraSetting.PerformClick()
                   ' The value is changed between write and read, so the 100 seen afterwards can
                   ' only come from what was written.
                   camera.ExposureClock = 300
                   setting.ButtonReadCameraSetting.PerformClick()
                   Assert.Equal(100UI, camera.ExposureClock)
                   ' Switching tabs and pumping messages lets the Shutter/Gain page show the value
                   ' that was read back.
                   setting.tabCtrl.SelectedTab = setting.TabPageShutterGain
                   Application.DoEvents()
                   Assert.Equal(100, Ui.FieldControl(Of StTrackBar)(setting.TabPageShutterGain, Fields.Exposure).Value)

                   setting.tabCtrl.SelectedTab = setting.TabPageEEPROM
                   ' The DPP write and read pair runs with no change in between, so 100 must
                   ' survive the round trip.
                   setting.ButtonWriteCameraSettingDPP.PerformClick()
                   setting.ButtonReadCameraSettingDPP.PerformClick()
                   Assert.Equal(100UI, camera.ExposureClock)
                   ' Initializing is expected to move the exposure to 250, away from the 100
                   ' written before.
                   setting.ButtonInitCameraSetting.PerformClick()
                   Assert.Equal(250UI, camera.ExposureClock)
                   Dim count As Long = Ui.ReceiveCount(form)
                   Assert.True(Ui.WaitFor(Function() Ui.ReceiveCount(form) > count + 3))
               End Sub)
    End Sub
End Class
