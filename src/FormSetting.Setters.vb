' Routes edits made on the settings form to the camera object m_StCamera and refreshes the form
' from it. Three OnChanged overloads, chosen by control type and keyed by a Fields value, either
' write a range control's value, write a check box state, or fire a button action on the camera.
' The Save and Load buttons use file dialogs to have the camera write or read a settings file.
' After a load, a refresh, or any camera-setting command, UpdateDisplay is given only the controls
' of the currently selected tab.
Imports System.IO

Partial Public Class FormSetting
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "SetterMember"
    ''' <summary>
    ''' Converts objRange.GetValue() to the exact integer type each camera property takes: UInt32
    ''' for clocks, delays, timings and image geometry, Byte for coring and the HDR knee and Vlow
    ''' values, Int16 for Hue, Int32 for the auto-trigger time, and UInt16 for the rest. Convert
    ''' throws OverflowException when the value does not fit, for example 70000 into UInt16 or any
    ''' negative value into an unsigned type. A field with no case here is ignored.
    ''' </summary>
    Protected Sub OnChanged(ByVal field As Fields, ByVal objRange As IRange)
        Select Case field
            Case Fields.Exposure
                m_StCamera.ExposureClock = Convert.ToUInt32(objRange.GetValue())
            Case Fields.Gain
                m_StCamera.Gain = Convert.ToUInt16(objRange.GetValue())
            Case Fields.DigitalGain
                m_StCamera.DigitalGain = Convert.ToUInt16(objRange.GetValue())
            Case Fields.ALCTarget
                m_StCamera.ALCTargetLevel = Convert.ToUInt16(objRange.GetValue())
            Case Fields.AEMinExposure
                m_StCamera.AEMinExposureClock = Convert.ToUInt32(objRange.GetValue())
            Case Fields.AEMaxExposure
                m_StCamera.AEMaxExposureClock = Convert.ToUInt32(objRange.GetValue())
            Case Fields.AGCMinGain
                m_StCamera.AGCMinGain = Convert.ToUInt16(objRange.GetValue())
            Case Fields.AGCMaxGain
                m_StCamera.AGCMaxGain = Convert.ToUInt16(objRange.GetValue())
            Case Fields.SharpnessGain
                m_StCamera.SharpnessGain = Convert.ToUInt16(objRange.GetValue())
            Case Fields.SharpnessCoring
                m_StCamera.SharpnessCoring = Convert.ToByte(objRange.GetValue())
            Case Fields.YGamma
                ' The gamma values share the indexed GammaValue property: Y uses index 0, and R,
                ' GR, GB and B use indices 1 to 4 below, so the field-to-index mapping must stay
                ' consistent.
                m_StCamera.GammaValue(0) = Convert.ToUInt16(objRange.GetValue())
            Case Fields.CameraGamma
                m_StCamera.CameraGamma = Convert.ToUInt16(objRange.GetValue())
            Case Fields.DigitalClamp
                m_StCamera.DigitalClamp = Convert.ToUInt16(objRange.GetValue())
            Case Fields.AnalogBlackLevel
                m_StCamera.AnalogBlackLevel = Convert.ToUInt16(objRange.GetValue())
            Case Fields.ShadingCorrectionTarget
                m_StCamera.ShadingCorrectionTarget = Convert.ToUInt16(objRange.GetValue())
            Case Fields.RGamma
                m_StCamera.GammaValue(1) = Convert.ToUInt16(objRange.GetValue())
            Case Fields.GRGamma
                m_StCamera.GammaValue(2) = Convert.ToUInt16(objRange.GetValue())
            Case Fields.GBGamma
                m_StCamera.GammaValue(3) = Convert.ToUInt16(objRange.GetValue())
            Case Fields.BGamma
                m_StCamera.GammaValue(4) = Convert.ToUInt16(objRange.GetValue())
            Case Fields.WBRGain
                m_StCamera.WBRGain = Convert.ToUInt16(objRange.GetValue())
            Case Fields.WBGRGain
                m_StCamera.WBGrGain = Convert.ToUInt16(objRange.GetValue())
            Case Fields.WBGBGain
                m_StCamera.WBGbGain = Convert.ToUInt16(objRange.GetValue())
            Case Fields.WBBGain
                m_StCamera.WBBGain = Convert.ToUInt16(objRange.GetValue())
            Case Fields.Hue
                ' Hue is the only signed 16-bit conversion, so it alone accepts negative slider
                ' values.
                m_StCamera.Hue = Convert.ToInt16(objRange.GetValue())
            Case Fields.Saturation
                m_StCamera.Saturation = Convert.ToUInt16(objRange.GetValue())
            Case Fields.HighChromaSuppressionStartLevel
                m_StCamera.HighChromaSuppressionStartLevel = Convert.ToUInt16(objRange.GetValue())
            Case Fields.HighChromaSuppressionSuppressionLevel
                m_StCamera.HighChromaSuppressionSuppressionLevel = Convert.ToUInt16(objRange.GetValue())
            Case Fields.LowChromaSuppressionStartLevel
                m_StCamera.LowChromaSuppressionStartLevel = Convert.ToUInt16(objRange.GetValue())
            Case Fields.LowChromaSuppressionSuppressionLevel
                m_StCamera.LowChromaSuppressionSuppressionLevel = Convert.ToUInt16(objRange.GetValue())
            Case Fields.AutoTriggerTime
                m_StCamera.AutoTriggerDueTime = Convert.ToInt32(objRange.GetValue())
            Case Fields.TriggerDelay
                m_StCamera.TriggerDelay = Convert.ToUInt32(objRange.GetValue())
            Case Fields.StrobeStartDelay
                ' The strobe, output pulse, read-out and debounce fields each write one slot of
                ' the indexed TriggerTiming property, using indices 1 through 6 in order.
                m_StCamera.TriggerTiming(1UI) = Convert.ToUInt32(objRange.GetValue())
            Case Fields.StrobeEndDelay
                m_StCamera.TriggerTiming(2UI) = Convert.ToUInt32(objRange.GetValue())
            Case Fields.OutputPulseDelay
                m_StCamera.TriggerTiming(3UI) = Convert.ToUInt32(objRange.GetValue())
            Case Fields.OutputPulseDuration
                m_StCamera.TriggerTiming(4UI) = Convert.ToUInt32(objRange.GetValue())
            Case Fields.ReadOutDelay
                m_StCamera.TriggerTiming(5UI) = Convert.ToUInt32(objRange.GetValue())
            Case Fields.LineDebounceTime
                m_StCamera.TriggerTiming(6UI) = Convert.ToUInt32(objRange.GetValue())
            Case Fields.ImageOffsetX
                m_StCamera.ImageOffsetX = Convert.ToUInt32(objRange.GetValue())
            Case Fields.ImageOffsetY
                m_StCamera.ImageOffsetY = Convert.ToUInt32(objRange.GetValue())
            Case Fields.ImageWidth
                m_StCamera.ImageWidth = Convert.ToUInt32(objRange.GetValue())
            Case Fields.ImageHeight
                m_StCamera.ImageHeight = Convert.ToUInt32(objRange.GetValue())
            Case Fields.VBlankForFPS
                m_StCamera.VBlankForFPS = Convert.ToUInt32(objRange.GetValue())
            Case Fields.HDR_CMOSIS4M_Knee1
                m_StCamera.HDR_CMOSIS4M_Knee1 = Convert.ToByte(objRange.GetValue())
            Case Fields.HDR_CMOSIS4M_Vlow2
                m_StCamera.HDR_CMOSIS4M_Vlow2 = Convert.ToByte(objRange.GetValue())
            Case Fields.HDR_CMOSIS4M_Knee2
                m_StCamera.HDR_CMOSIS4M_Knee2 = Convert.ToByte(objRange.GetValue())
            Case Fields.HDR_CMOSIS4M_Vlow3
                m_StCamera.HDR_CMOSIS4M_Vlow3 = Convert.ToByte(objRange.GetValue())
        End Select
    End Sub
    ''' <summary>
    ''' The check box overload handles only IsAutoTrigger. Other fields passed with a check box do
    ''' nothing.
    ''' </summary>
    Protected Sub OnChanged(ByVal field As Fields, ByVal objCheck As CheckBox)
        Select Case field
            Case Fields.IsAutoTrigger
                m_StCamera.IsAutoTriggerMode = objCheck.Checked
        End Select
    End Sub
    Protected Sub OnChanged(ByVal field As Fields, ByVal objButton As Button)
        Select Case field
            ' All four software-trigger buttons share this branch. Each button's Tag must hold a
            ' decimal number, which is parsed to UInt32 and passed as the trigger selector, and a
            ' non-numeric Tag makes UInt32.Parse throw.
            Case Fields.TriggerSoftware_FrameStart, Fields.TriggerSoftware_ExposureStart, Fields.TriggerSoftware_ExposureEnd, Fields.TriggerSoftware_SensorReadOutStart
                ' Software Trigger
                m_StCamera.TriggerSoftware(UInt32.Parse(objButton.Tag.ToString()))
            Case Fields.ResetFrameNo
                m_StCamera.ResetCounter()
        End Select
    End Sub
#End Region

#Region "Setting File Read/Write"
    ''' <summary>
    ''' The default file name is the camera's user name. DefaultExt makes a name typed without an
    ''' extension end in .cfg. The camera writes the file only when the user confirms with OK.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        Using objDlg As New SaveFileDialog
            objDlg.Filter = "CFG File(*.cfg)|*.cfg|All Files(*.*)|*.*"
            objDlg.DefaultExt = "cfg"
            objDlg.FileName = m_StCamera.CameraUserName
            If DialogResult.OK = objDlg.ShowDialog() Then
                m_StCamera.WriteSettingFile(objDlg.FileName)
            End If
        End Using
    End Sub
    ''' <summary>
    ''' The dialog sets no filter, so files of any type can be chosen. After a confirmed read, only
    ''' the selected tab's controls are passed to UpdateDisplay so they show the loaded values.
    ''' </summary>
    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        Using objDlg As New OpenFileDialog
            objDlg.DefaultExt = "cfg"
            objDlg.FileName = m_StCamera.CameraUserName
            If DialogResult.OK = objDlg.ShowDialog() Then
                m_StCamera.ReadSettingFile(objDlg.FileName)
                UpdateDisplay(Me.tabCtrl.SelectedTab.Controls)
            End If
        End Using
    End Sub
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Re-reads the displayed values for the controls on the selected tab only.
    ''' </summary>
    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        UpdateDisplay(Me.tabCtrl.SelectedTab.Controls)
    End Sub
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
#End Region

#Region "Camera Setting"
    ''' <summary>
    ''' A single handler serves the init, read, read-DPP, write and write-DPP buttons. Each button's
    ''' Tag is parsed as hexadecimal, so a Tag of "1A" gives index 26, and that index selects the
    ''' command passed to CameraSetting. The selected tab is then redisplayed so the read or
    ''' initialized values appear.
    ''' </summary>
    Private Sub ButtonCameraSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonInitCameraSetting.Click, ButtonReadCameraSetting.Click, ButtonReadCameraSettingDPP.Click, ButtonWriteCameraSetting.Click, ButtonWriteCameraSettingDPP.Click
        Dim objBtn As Button = TryCast(sender, Button)
        Dim nIndex As UInt16 = Convert.ToUInt16(objBtn.Tag.ToString(), 16)
        m_StCamera.CameraSetting(nIndex)
        UpdateDisplay(Me.tabCtrl.SelectedTab.Controls)
    End Sub
#End Region
End Class
