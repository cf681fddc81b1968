' Keeps the settings form and the camera object m_StCamera in step, in both directions. Each
' UpdateDisplay* method takes one control and switches on its Fields tag. It either writes a
' formatted camera value into the control, or sets the control's range and Enabled state from the
' camera's capabilities and modes. On load, the form runs SetChangeEvent over every control and
' removes tab pages the camera cannot use. When a tagged control changes, OnChanged routes it by
' interface or control type to a typed overload that writes to m_StCamera, then redraws the
' selected tab so dependent controls pick up their new enable rules.
Partial Public Class FormSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills a read-only text box from the camera according to its Fields value, and unlisted
    ''' fields leave the text untouched. Visibility is changed only for the temperature field.
    ''' </summary>
    Public Sub UpdateDisplayReadOnly(ByVal ctrl As StReadOnlyTextBox)
        Select Case (ctrl.Field)
            Case Fields.CameraType
                DirectCast(ctrl, TextBox).Text = m_StCamera.CameraType
            Case Fields.FPGAVersion
                ' X04 gives upper-case hexadecimal padded to four digits, so a version of 18 shows
                ' as 0012.
                DirectCast(ctrl, TextBox).Text = m_StCamera.FPGAVersion.ToString("X04")
            Case Fields.FirmVersion
                DirectCast(ctrl, TextBox).Text = m_StCamera.FirmVersion.ToString("X04")
            Case Fields.SDKVersion
                DirectCast(ctrl, TextBox).Text = m_StCamera.SDKVersion
            Case Fields.Temperature
                ' The box and its label are hidden together when the main board has no temperature
                ' reading, and the text is then left as it was.
                Dim ev As Boolean = m_StCamera.HasDeviceTemperatureMainBoard
                ctrl.Visible = ev
                LabelTemperature.Visible = ev
                If ev Then
                    DirectCast(ctrl, TextBox).Text = m_StCamera.DeviceTemperatureMainBoard.ToString
                End If
            Case Fields.SwStatus0, Fields.SwStatus1, Fields.SwStatus2, Fields.SwStatus3
                ' Maps the four switch fields to indexes 0 to 3. SwStatus0 matches none of the
                ' tests below and keeps the default 0.
                Dim index As Byte = 0
                If Fields.SwStatus1.Equals(ctrl.Field) Then
                    index = 1
                ElseIf Fields.SwStatus2.Equals(ctrl.Field) Then
                    index = 2
                ElseIf Fields.SwStatus3.Equals(ctrl.Field) Then
                    index = 3
                End If

                ' Only an exact value of 1 reads as ON; zero and any other value show OFF.
                If m_StCamera.SwStatus(index) = 1UL Then
                    DirectCast(ctrl, TextBox).Text = "ON"
                Else
                    DirectCast(ctrl, TextBox).Text = "OFF"
                End If
            Case Fields.Exposure
                DirectCast(ctrl, TextBox).Text = m_StCamera.ExposureTimeText
            Case Fields.Gain
                DirectCast(ctrl, TextBox).Text = m_StCamera.GainText
            Case Fields.AEMinExposure
                DirectCast(ctrl, TextBox).Text = m_StCamera.AEMinExposureTimeText
            Case Fields.AEMaxExposure
                DirectCast(ctrl, TextBox).Text = m_StCamera.AEMaxExposureTimeText
            Case Fields.AGCMinGain
                DirectCast(ctrl, TextBox).Text = m_StCamera.AGCMinGainText
            Case Fields.AGCMaxGain
                DirectCast(ctrl, TextBox).Text = m_StCamera.AGCMaxGainText
            Case Fields.DigitalGain
                DirectCast(ctrl, TextBox).Text = m_StCamera.DigitalGainText
            Case Fields.WBRGain
                ' Gains are divided by 128 and shown as a multiplier, matching the 0 to 511 raw
                ' range set in UpdateDisplayRange. A raw 192 shows as x 1.50, and 511 as x 3.99.
                DirectCast(ctrl, TextBox).Text = String.Format("x {0:N2}", (m_StCamera.WBRGain / 128))
            Case Fields.WBGRGain
                DirectCast(ctrl, TextBox).Text = String.Format("x {0:N2}", (m_StCamera.WBGrGain / 128))
            Case Fields.WBGBGain
                DirectCast(ctrl, TextBox).Text = String.Format("x {0:N2}", (m_StCamera.WBGbGain / 128))
            Case Fields.WBBGain
                DirectCast(ctrl, TextBox).Text = String.Format("x {0:N2}", (m_StCamera.WBBGain / 128))
            Case Fields.Hue
                ' Hue is held in tenths, so the raw range -1800 to 1800 shows as -180.0 to 180.0.
                ' Saturation below is held in hundredths, so 0 to 200 shows as 0.00 to 2.00.
                DirectCast(ctrl, TextBox).Text = String.Format("{0:N1}", (m_StCamera.Hue / 10))
            Case Fields.Saturation
                DirectCast(ctrl, TextBox).Text = String.Format("{0:N2}", (m_StCamera.Saturation / 100))
            Case Fields.AutoTriggerTime
                DirectCast(ctrl, TextBox).Text = m_StCamera.AutoTriggerDueTimeText
            Case Fields.TriggerDelay
                DirectCast(ctrl, TextBox).Text = m_StCamera.TriggerDelayText
            Case Fields.StrobeStartDelay
                ' TriggerTimingText indexes 1 to 6 match the TriggerTiming indexes used for the
                ' same fields in UpdateDisplayRange.
                DirectCast(ctrl, TextBox).Text = m_StCamera.TriggerTimingText(1UI)
            Case Fields.StrobeEndDelay
                DirectCast(ctrl, TextBox).Text = m_StCamera.TriggerTimingText(2UI)
            Case Fields.OutputPulseDelay
                DirectCast(ctrl, TextBox).Text = m_StCamera.TriggerTimingText(3UI)
            Case Fields.OutputPulseDuration
                DirectCast(ctrl, TextBox).Text = m_StCamera.TriggerTimingText(4UI)
            Case Fields.ReadOutDelay
                DirectCast(ctrl, TextBox).Text = m_StCamera.TriggerTimingText(5UI)
            Case Fields.LineDebounceTime
                DirectCast(ctrl, TextBox).Text = m_StCamera.TriggerTimingText(6UI)
            Case Fields.VBlankForFPS
                ' Shows the resulting frame rate, not the blanking count that the range control
                ' for this field edits.
                DirectCast(ctrl, TextBox).Text = m_StCamera.OutputFPS.ToString("N2") + "FPS"
            Case Else
        End Select
    End Sub


    ''' <summary>
    ''' ev starts False, so any button whose field is not listed below ends up disabled.
    ''' </summary>
    Public Sub UpdateDisplayButton(ByVal ctrl As StButton)
        Dim ev As Boolean = False

        Select Case (ctrl.Field)
            Case Fields.TriggerSoftware_FrameStart, Fields.TriggerSoftware_ExposureStart, _
                    Fields.TriggerSoftware_ExposureEnd, Fields.TriggerSoftware_SensorReadOutStart
                ' The software trigger buttons carry their trigger index as text in Tag. That text
                ' must parse as an unsigned integer, or UInt32.Parse throws.
                ev = m_StCamera.IsEnableTriggerSoftware(UInt32.Parse(ctrl.Tag.ToString()))
            Case Fields.ResetFrameNo
                ' Frame number reset depends on no camera condition, so it is always enabled.
                ev = True
            Case Else
        End Select

        ctrl.Enabled = ev
    End Sub

    ''' <summary>
    ''' The auto-trigger check box is enabled only when a trigger mode is on, software trigger 2 is
    ''' available and exposure mode is 3. While it is disabled, Checked is not refreshed and keeps
    ''' its last state.
    ''' </summary>
    Public Sub UpdateDisplayCheckBox(ByVal ctrl As StCheckBox)
        Dim ev As Boolean = False

        Select Case (ctrl.Field)
            Case Fields.IsAutoTrigger
                If m_StCamera.IsAnyTriggerModeON AndAlso _
                    m_StCamera.IsEnableTriggerSoftware(2UI) AndAlso _
                    m_StCamera.ExposureMode = 3UI Then

                    ev = True
                    ctrl.Checked = m_StCamera.IsAutoTriggerMode
                End If
            Case Else
        End Select

        ctrl.Enabled = ev
    End Sub

    ''' <summary>
    ''' Sets min, max and current value on a slider-like control, then its Enabled state. The
    ''' control must implement IField, since Field is read without a null check, and also IRange for
    ''' every field that calls SetRange. ev starts True, so unlisted fields stay enabled.
    ''' </summary>
    Public Sub UpdateDisplayRange(ByVal ctrl As Control)
        Dim ev As Boolean = True
        Dim fieldCtrl As IField = TryCast(ctrl, IField)
        Dim rangeCtrl As IRange = TryCast(ctrl, IRange)

        Select Case (fieldCtrl.Field)
            Case Fields.Exposure
                ' Manual exposure is editable only while auto exposure is off.
                ev = Not (m_StCamera.IsAEOn)
                rangeCtrl.SetRange(0, m_StCamera.MaxExposureClock, m_StCamera.ExposureClock)

            Case Fields.Gain
                ' Without analog gain, the control is disabled and its range is not touched. Under
                ' AGC, Gain is editable only when IsDigitalGainCtrl is set, and DigitalGain below
                ' only when it is not. So when both functions exist and AGC is on, exactly one of
                ' the two is editable.
                ev = m_StCamera.HasAnalogGainFucntion
                If (ev) Then
                    ev = (Not (m_StCamera.IsAGCOn) Or m_StCamera.IsDigitalGainCtrl)
                    rangeCtrl.SetRange(0, m_StCamera.MaxGain, m_StCamera.Gain)
                End If

            Case Fields.DigitalGain
                ev = m_StCamera.HasDigitalGainFunction
                If (ev) Then
                    ev = (Not (m_StCamera.IsAGCOn) Or Not (m_StCamera.IsDigitalGainCtrl))
                    rangeCtrl.SetRange(m_StCamera.DigitalGainOffValue, m_StCamera.MaxDigitalGain, _
                                    m_StCamera.DigitalGain)
                End If

            Case Fields.ALCTarget
                ' The target level serves both auto modes, so either one being on enables it.
                ev = (m_StCamera.IsAEOn Or m_StCamera.IsAGCOn)
                rangeCtrl.SetRange(0, 255, m_StCamera.ALCTargetLevel)

            Case Fields.AEMinExposure
                ev = (m_StCamera.IsAEOn)
                rangeCtrl.SetRange(0, m_StCamera.MaxExposureClock, m_StCamera.AEMinExposureClock)

            Case Fields.AEMaxExposure
                ev = (m_StCamera.IsAEOn)
                rangeCtrl.SetRange(0, m_StCamera.MaxExposureClock, m_StCamera.AEMaxExposureClock)

            Case Fields.AGCMinGain
                ev = (m_StCamera.IsAGCOn)
                rangeCtrl.SetRange(0, m_StCamera.MaxGain, m_StCamera.AGCMinGain)

            Case Fields.AGCMaxGain
                ev = (m_StCamera.IsAGCOn)
                rangeCtrl.SetRange(0, m_StCamera.MaxGain, m_StCamera.AGCMaxGain)

            Case Fields.SharpnessGain
                ev = (m_StCamera.SharpnessMode.Equals(CByte(1)))
                rangeCtrl.SetRange(0, 500, m_StCamera.SharpnessGain)

            Case Fields.SharpnessCoring
                ev = (m_StCamera.SharpnessMode.Equals(CByte(1)))
                rangeCtrl.SetRange(0, 255, m_StCamera.SharpnessCoring)

            Case Fields.YGamma
                ' GammaMode and GammaValue use index 0 for Y and 1 to 4 for R, Gr, Gb and B, the
                ' same indexes the mode setters in OnChanged write. Gamma values start at 1, not
                ' 0.
                ev = (m_StCamera.GammaMode(0).Equals(CByte(1)))
                rangeCtrl.SetRange(1, 500, m_StCamera.GammaValue(0))

            Case Fields.CameraGamma
                ev = (m_StCamera.HasCameraGamma)
                rangeCtrl.SetRange(0, 40, m_StCamera.CameraGamma)

            Case Fields.DigitalClamp
                ev = (m_StCamera.HasDigitalClamp)
                rangeCtrl.SetRange(0, m_StCamera.MaxDigitalClamp, m_StCamera.DigitalClamp)

            Case Fields.AnalogBlackLevel
                ev = (m_StCamera.HasAnalogBlackLevel)
                rangeCtrl.SetRange(0, m_StCamera.MaxAnalogBlackLevel, m_StCamera.AnalogBlackLevel)

            Case Fields.ShadingCorrectionTarget
                ' The shading target is editable only while the correction mode is 0.
                ev = (m_StCamera.ShadingCorrectionMode = 0UI)
                rangeCtrl.SetRange(0, 255, m_StCamera.ShadingCorrectionTarget)

            Case Fields.RGamma
                ev = (m_StCamera.GammaMode(1).Equals(CByte(1)))
                rangeCtrl.SetRange(1, 500, m_StCamera.GammaValue(1))

            Case Fields.GRGamma
                ev = (m_StCamera.GammaMode(2).Equals(CByte(1)))
                rangeCtrl.SetRange(1, 500, m_StCamera.GammaValue(2))

            Case Fields.GBGamma
                ev = (m_StCamera.GammaMode(3).Equals(CByte(1)))
                rangeCtrl.SetRange(1, 500, m_StCamera.GammaValue(3))

            Case Fields.BGamma
                ev = (m_StCamera.GammaMode(4).Equals(CByte(1)))
                rangeCtrl.SetRange(1, 500, m_StCamera.GammaValue(4))

            Case Fields.WBRGain
                ' R and B gains are editable only in white-balance mode 1. The two green gains
                ' below accept any mode except 0.
                ev = (m_StCamera.WhiteBalanceMode.Equals(CByte(1)))
                rangeCtrl.SetRange(0, 511, m_StCamera.WBRGain)

            Case Fields.WBGRGain
                ev = Not (m_StCamera.WhiteBalanceMode.Equals(CByte(0)))
                rangeCtrl.SetRange(0, 511, m_StCamera.WBGrGain)

            Case Fields.WBGBGain
                ev = Not (m_StCamera.WhiteBalanceMode.Equals(CByte(0)))
                rangeCtrl.SetRange(0, 511, m_StCamera.WBGbGain)

            Case Fields.WBBGain
                ev = (m_StCamera.WhiteBalanceMode.Equals(CByte(1)))
                rangeCtrl.SetRange(0, 511, m_StCamera.WBBGain)

            Case Fields.Hue
                ev = (m_StCamera.HueSaturationMode.Equals(CByte(1)))
                rangeCtrl.SetRange(-1800, 1800, m_StCamera.Hue)

            Case Fields.Saturation
                ev = (m_StCamera.HueSaturationMode.Equals(CByte(1)))
                rangeCtrl.SetRange(0, 200, m_StCamera.Saturation)

            Case Fields.HighChromaSuppressionStartLevel
                ev = True
                rangeCtrl.SetRange(0, 255, m_StCamera.HighChromaSuppressionStartLevel)

            Case Fields.HighChromaSuppressionSuppressionLevel
                ' The high-chroma suppression level is disabled once its start level reaches 255,
                ' the top of its range. The low-chroma pair below disables its level when the
                ' start is 0.
                ev = (m_StCamera.HighChromaSuppressionStartLevel < (255))
                rangeCtrl.SetRange(0, 255, m_StCamera.HighChromaSuppressionSuppressionLevel)

            Case Fields.LowChromaSuppressionStartLevel
                ev = True
                rangeCtrl.SetRange(0, 255, m_StCamera.LowChromaSuppressionStartLevel)

            Case Fields.LowChromaSuppressionSuppressionLevel
                ev = (0 < m_StCamera.LowChromaSuppressionStartLevel)
                rangeCtrl.SetRange(0, 255, m_StCamera.LowChromaSuppressionSuppressionLevel)

            Case Fields.AutoTriggerTime
                ' Needs auto-trigger mode on top of the check-box conditions. The range is set
                ' only when enabled, so a disabled control keeps its previous range and value.
                ev = (m_StCamera.IsAutoTriggerMode) AndAlso _
                    (m_StCamera.IsAnyTriggerModeON) AndAlso _
                    (m_StCamera.IsEnableTriggerSoftware(2UI)) AndAlso _
                    (m_StCamera.ExposureMode = 3UI)
                If (ev) Then rangeCtrl.SetRange(500, 600000, m_StCamera.AutoTriggerDueTime)

            Case Fields.TriggerDelay
                ' The upper bound is &HFFE unless IsIOUnitUs is true, in which case it is &H3FFFF.
                ' The same rule repeats for the four timing fields below.
                Dim maxCount As UInt32 = &HFFEUI
                If m_StCamera.IsIOUnitUs Then maxCount = &H3FFFFUI
                rangeCtrl.SetRange(0, maxCount, m_StCamera.TriggerDelay)

            Case Fields.StrobeStartDelay
                Dim maxCount As UInt32 = &HFFEUI
                If m_StCamera.IsIOUnitUs Then maxCount = &H3FFFFUI
                rangeCtrl.SetRange(0, maxCount, m_StCamera.TriggerTiming(1UI))

            Case Fields.StrobeEndDelay
                Dim maxCount As UInt32 = &HFFEUI
                If m_StCamera.IsIOUnitUs Then maxCount = &H3FFFFUI
                rangeCtrl.SetRange(0, maxCount, m_StCamera.TriggerTiming(2UI))

            Case Fields.OutputPulseDelay
                Dim maxCount As UInt32 = &HFFEUI
                If m_StCamera.IsIOUnitUs Then maxCount = &H3FFFFUI
                rangeCtrl.SetRange(0, maxCount, m_StCamera.TriggerTiming(3UI))

            Case Fields.OutputPulseDuration
                Dim maxCount As UInt32 = &HFFEUI
                If m_StCamera.IsIOUnitUs Then maxCount = &H3FFFFUI
                rangeCtrl.SetRange(0, maxCount, m_StCamera.TriggerTiming(4UI))

            Case Fields.ReadOutDelay
                ' For read-out delay and debounce time, the range is set even when the feature is
                ' absent; only Enabled depends on the capability.
                rangeCtrl.SetRange(0, &HFFFFUI, m_StCamera.TriggerTiming(5UI))
                ev = m_StCamera.HasReadOut

            Case Fields.LineDebounceTime
                Dim maxCount As UInt32 = 10000UI
                rangeCtrl.SetRange(0, maxCount, m_StCamera.TriggerTiming(6UI))
                ev = m_StCamera.HasLineDebounceTime

            Case Fields.ImageOffsetX
                ' Offsets stop 4 pixels short of the maximum size, so a maximum width of 1280
                ' gives offsets 0 to 1276.
                rangeCtrl.SetRange(0, m_StCamera.MaximumImageWidth - 4L, m_StCamera.ImageOffsetX)
                ev = m_StCamera.EnableImageOffsetX

            Case Fields.ImageOffsetY
                rangeCtrl.SetRange(0, m_StCamera.MaximumImageHeight - 4L, m_StCamera.ImageOffsetY)
                ev = m_StCamera.EnableImageOffsetY

            Case Fields.ImageWidth
                ' Width and height ranges run to the full maximum regardless of the current
                ' offset.
                rangeCtrl.SetRange(0, m_StCamera.MaximumImageWidth, m_StCamera.ImageWidth)
                ev = m_StCamera.EnableImageWidth

            Case Fields.ImageHeight
                rangeCtrl.SetRange(0, m_StCamera.MaximumImageHeight, m_StCamera.ImageHeight)
                ev = m_StCamera.EnableImageHeight

            Case Fields.VBlankForFPS
                rangeCtrl.SetRange(0, m_StCamera.MaxVBlankForFPS, m_StCamera.VBlankForFPS)
                ev = m_StCamera.HasVBlankForFPS

            Case Fields.HDR_CMOSIS4M_Knee1
                rangeCtrl.SetRange(0, 255, m_StCamera.HDR_CMOSIS4M_Knee1)
                ' The HDR knee controls need HDR mode above 0 and enough slopes. Knee1 and Vlow2
                ' need more than one slope, and Knee2 and Vlow3 more than two. With mode 1 and two
                ' slopes, only the first pair is enabled.
                ev = (0 < m_StCamera.HDR_CMOSIS4M_Mode) And (1 < m_StCamera.HDR_CMOSIS4M_SlopeNum)

            Case Fields.HDR_CMOSIS4M_Vlow2
                rangeCtrl.SetRange(0, 63, m_StCamera.HDR_CMOSIS4M_Vlow2)
                ev = (0 < m_StCamera.HDR_CMOSIS4M_Mode) And (1 < m_StCamera.HDR_CMOSIS4M_SlopeNum)

            Case Fields.HDR_CMOSIS4M_Knee2
                rangeCtrl.SetRange(0, 255, m_StCamera.HDR_CMOSIS4M_Knee2)
                ev = (0 < m_StCamera.HDR_CMOSIS4M_Mode) And (2 < m_StCamera.HDR_CMOSIS4M_SlopeNum)

            Case Fields.HDR_CMOSIS4M_Vlow3
                rangeCtrl.SetRange(0, 63, m_StCamera.HDR_CMOSIS4M_Vlow3)
                ev = (0 < m_StCamera.HDR_CMOSIS4M_Mode) And (2 < m_StCamera.HDR_CMOSIS4M_SlopeNum)

            Case Else
        End Select

        ctrl.Enabled = ev
    End Sub

    ''' <summary>
    ''' Each tab switch hands only the newly shown page's controls to UpdateDisplay, so a page is
    ''' refreshed when it is shown.
    ''' </summary>
    Private Sub tabCtrl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabCtrl.SelectedIndexChanged
        UpdateDisplay(tabCtrl.SelectedTab.Controls)
    End Sub

    Private Sub FormSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SetChangeEvent runs over the whole control tree before any page is removed, so it also
        ' reaches controls on the pages removed below.
        SetChangeEvent(Me.Controls)

        ' Each block removes the pages the camera cannot use. The Contains checks make every
        ' removal depend on the page still being in the collection.
        If Not (m_StCamera.HasTriggerFunction) Then
            If (tabCtrl.TabPages.Contains(Me.TabPageTriggerMode)) Then
                tabCtrl.TabPages.Remove(Me.TabPageTriggerMode)
            End If
            If (tabCtrl.TabPages.Contains(Me.TabPageTriggerTiming)) Then
                tabCtrl.TabPages.Remove(Me.TabPageTriggerTiming)
            End If
            If (tabCtrl.TabPages.Contains(Me.TabPageIO)) Then
                tabCtrl.TabPages.Remove(Me.TabPageIO)
            End If
        End If

        If (Not (m_StCamera.HDRType = 1UI)) Then
            If (tabCtrl.TabPages.Contains(Me.TabPageHDR_CMOSIS4M)) Then
                tabCtrl.TabPages.Remove(Me.TabPageHDR_CMOSIS4M)
            End If
        End If

        ' A ColorArray of 1 drops the white-balance and colour gamma pages, whose controls read
        ' per-colour gains and gammas.
        If (CUShort(1).Equals(m_StCamera.ColorArray)) Then
            If (tabCtrl.TabPages.Contains(Me.TabPageWB)) Then
                tabCtrl.TabPages.Remove(Me.TabPageWB)
            End If
            If (tabCtrl.TabPages.Contains(Me.TabPageColorGamma)) Then
                tabCtrl.TabPages.Remove(Me.TabPageColorGamma)
            End If
        End If

        If Not (m_StCamera.HasStoreCameraSetting) Then
            If (tabCtrl.TabPages.Contains(Me.TabPageEEPROM)) Then
                tabCtrl.TabPages.Remove(Me.TabPageEEPROM)
            End If
        End If

        ' Runs after the removals, so it reads from whichever page is selected among those left.
        UpdateDisplay(tabCtrl.SelectedTab.Controls)
    End Sub

    ''' <summary>
    ''' Shared change handler; senders without IField are ignored entirely. Other senders are routed
    ''' by the first type they match, in the order IValue, IRange, CheckBox, Button. A control that
    ''' is both IValue and IRange therefore goes only to the IValue overload.
    ''' </summary>
    Public Sub OnChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim field As IField = (TryCast(sender, IField))

        If Not (IsNothing(field)) Then
            Dim valueCtrl As IValue = (TryCast(sender, IValue))
            If Not (IsNothing(valueCtrl)) Then
                OnChanged(field.Field, valueCtrl)
            Else
                Dim rangeCtrl As IRange = (TryCast(sender, IRange))
                If Not (IsNothing(rangeCtrl)) Then
                    OnChanged(field.Field, rangeCtrl)
                Else
                    Dim chkBox As CheckBox = (TryCast(sender, CheckBox))
                    If Not (IsNothing(chkBox)) Then
                        OnChanged(field.Field, chkBox)
                    Else
                        Dim btn As Button = (TryCast(sender, Button))
                        If Not (IsNothing(btn)) Then
                            OnChanged(field.Field, btn)
                        End If
                    End If
                End If
            End If

            ' Refreshes the selected tab even when no overload matched, because one change can
            ' alter other controls' enable rules. For example, a new WBMode decides in
            ' UpdateDisplayRange whether the R and B gain controls are editable.
            UpdateDisplay(tabCtrl.SelectedTab.Controls)
        End If
    End Sub

    ''' <summary>
    ''' Writes a selection-style control's value to the matching camera property, reading it as the
    ''' type that property takes. Fields not listed fall to Case Else and change nothing.
    ''' </summary>
    Protected Sub OnChanged(ByVal field As Fields, ByVal objValue As IValue)
        Select Case field
            Case Fields.ALCMode
                m_StCamera.ALCMode = objValue.GetValue(Of Byte)()

            Case Fields.AdjustmentDigitalGain
                m_StCamera.EnableAdjustmentDigitalGain = objValue.GetValue(Of Boolean)

            Case Fields.WBMode
                m_StCamera.WhiteBalanceMode = objValue.GetValue(Of Byte)

            Case Fields.HueSaturationMode
                m_StCamera.HueSaturationMode = objValue.GetValue(Of Byte)

            Case Fields.ExposureMode
                m_StCamera.ExposureMode = objValue.GetValue(Of UInt32)()

            Case Fields.TriggerSelector
                m_StCamera.TriggerSelector = objValue.GetValue(Of UInt32)()

            Case Fields.TriggerMode
                m_StCamera.TriggerMode = objValue.GetValue(Of UInt32)()

            Case Fields.TriggerSource
                m_StCamera.TriggerSource = objValue.GetValue(Of UInt32)()

            Case Fields.TriggerOverlap
                m_StCamera.TriggerOverlap = objValue.GetValue(Of UInt32)()

            Case Fields.ExposureWaitHD
                m_StCamera.ExposureWaitHD = objValue.GetValue(Of UInt32)

            Case Fields.ExposureWaitReadOut
                m_StCamera.ExposureWaitReadOut = objValue.GetValue(Of UInt32)

            Case Fields.ExposureEnd
                m_StCamera.ExposureEnd = objValue.GetValue(Of UInt32)()

            Case Fields.CameraMemory
                m_StCamera.CameraMemory = objValue.GetValue(Of UInt32)()

            Case Fields.SensorShutterMode
                m_StCamera.SensorShutterMode = objValue.GetValue(Of UInt32)

            Case Fields.NoiseReduction
                m_StCamera.NoiseReductionMode = objValue.GetValue(Of UInt32)

            Case Fields.ScanMode
                m_StCamera.ScanMode = objValue.GetValue(Of UInt16)

            Case Fields.ClockMode
                m_StCamera.ClockMode = objValue.GetValue(Of UInt32)()

            Case Fields.SharpnessMode
                m_StCamera.SharpnessMode = objValue.GetValue(Of Byte)()

            Case Fields.ShadingCorrectionMode
                m_StCamera.ShadingCorrectionMode = objValue.GetValue(Of UInt32)()

            Case Fields.YGammaMode
                ' Indexes 0 to 4 stand for Y, R, Gr, Gb and B, matching the GammaMode reads in
                ' UpdateDisplayRange.
                m_StCamera.GammaMode(0) = objValue.GetValue(Of Byte)()

            Case Fields.RGammaMode
                m_StCamera.GammaMode(1) = objValue.GetValue(Of Byte)()

            Case Fields.GRGammaMode
                m_StCamera.GammaMode(2) = objValue.GetValue(Of Byte)()

            Case Fields.GBGammaMode
                m_StCamera.GammaMode(3) = objValue.GetValue(Of Byte)()

            Case Fields.BGammaMode
                m_StCamera.GammaMode(4) = objValue.GetValue(Of Byte)()

            Case Fields.ColorInterpolation
                m_StCamera.ColorInterpolationMode = objValue.GetValue(Of Byte)()

            Case Fields.Mirror
                m_StCamera.MirrorMode = objValue.GetValue(Of Byte)()

            Case Fields.Rotation
                m_StCamera.RotationMode = objValue.GetValue(Of Byte)()

            Case Fields.IOInOut0
                ' The four I/O pins are addressed by index 0 to 3 across the in/out, mode,
                ' polarity and status properties.
                m_StCamera.IOPinInOut(0) = objValue.GetValue(Of UInt32)()

            Case Fields.IOInOut1
                m_StCamera.IOPinInOut(1) = objValue.GetValue(Of UInt32)()

            Case Fields.IOInOut2
                m_StCamera.IOPinInOut(2) = objValue.GetValue(Of UInt32)()

            Case Fields.IOInOut3
                m_StCamera.IOPinInOut(3) = objValue.GetValue(Of UInt32)()

            Case Fields.IOMode0
                m_StCamera.IOPinMode(0) = objValue.GetValue(Of UInt32)()

            Case Fields.IOMode1
                m_StCamera.IOPinMode(1) = objValue.GetValue(Of UInt32)()

            Case Fields.IOMode2
                m_StCamera.IOPinMode(2) = objValue.GetValue(Of UInt32)()

            Case Fields.IOMode3
                m_StCamera.IOPinMode(3) = objValue.GetValue(Of UInt32)()

            Case Fields.IOPolarity0
                m_StCamera.IOPinPolarity(0) = objValue.GetValue(Of UInt32)()

            Case Fields.IOPolarity1
                m_StCamera.IOPinPolarity(1) = objValue.GetValue(Of UInt32)()

            Case Fields.IOPolarity2
                m_StCamera.IOPinPolarity(2) = objValue.GetValue(Of UInt32)()

            Case Fields.IOPolarity3
                m_StCamera.IOPinPolarity(3) = objValue.GetValue(Of UInt32)()

            Case Fields.IOStatus0
                m_StCamera.IOPinStatus(0) = objValue.GetValue(Of UInt32)()

            Case Fields.IOStatus1
                m_StCamera.IOPinStatus(1) = objValue.GetValue(Of UInt32)()

            Case Fields.IOStatus2
                m_StCamera.IOPinStatus(2) = objValue.GetValue(Of UInt32)()

            Case Fields.IOStatus3
                m_StCamera.IOPinStatus(3) = objValue.GetValue(Of UInt32)()

            Case Fields.ResetSwitch
                m_StCamera.ResetSwitchEnabled = objValue.GetValue(Of Boolean)()

            Case Fields.LEDGreen
                m_StCamera.LEDGreen = objValue.GetValue(Of UInt32)()
            Case Fields.LEDRed
                m_StCamera.LEDRed = objValue.GetValue(Of UInt32)()

            Case Fields.TransferBitsPerPixel
                m_StCamera.TransferBitsPerPixel = objValue.GetValue(Of UInt32)()

            Case Fields.DisplayPixelFormat
                m_StCamera.StPixelFormat = objValue.GetValue(Of UInt32)()

            Case Fields.HBinningSkipping
                m_StCamera.HBinningSkipping = objValue.GetValue(Of UInt16)()

            Case Fields.VBinningSkipping
                m_StCamera.VBinningSkipping = objValue.GetValue(Of UInt16)()

            Case Fields.HBinningSumMode
                ' BinningSumMode packs both directions into one 16-bit value. The horizontal
                ' update keeps the upper byte and ORs in the new value. With &H0201 stored and 3
                ' selected, &H0200 Or 3 gives &H0203.
                Dim value As UInt16 = CUShort(m_StCamera.BinningSumMode And &HFF00)
                value = value Or objValue.GetValue(Of UInt16)()
                m_StCamera.BinningSumMode = value

            Case Fields.VBinningSumMode
                ' The vertical update keeps only the lower byte, so its new value has to carry its
                ' bits in the upper byte to stay apart. With &H0201 stored and &H0300 selected,
                ' the result is &H0301.
                Dim value As UInt16 = CUShort(m_StCamera.BinningSumMode And &HFF)
                value = value Or objValue.GetValue(Of UInt16)()
                m_StCamera.BinningSumMode = value

            Case Fields.CurrentRegion
                m_StCamera.CurrentRegion = objValue.GetValue(Of Integer)()
            Case Fields.RegionMode
                m_StCamera.RegionMode = objValue.GetValue(Of Boolean)()

            Case Fields.HDR_CMOSIS4M_Mode
                ' Mode and slope count drive the enable rules for the HDR knee controls in
                ' UpdateDisplayRange, which the caller's refresh reapplies after this write.
                m_StCamera.HDR_CMOSIS4M_Mode = objValue.GetValue(Of Byte)
            Case Fields.HDR_CMOSIS4M_SlopeNum
                m_StCamera.HDR_CMOSIS4M_SlopeNum = objValue.GetValue(Of Byte)()

            Case Else
        End Select
    End Sub
#Region " Windows Form Designer generated code "

#End Region

End Class
