' Fills the camera settings form's drop-down lists from the live state of m_StCamera.
' UpdateDisplaySelection dispatches on the combo's Field, reads the current setting and the
' relevant capability checks from m_StCamera, and builds an array of CStComboBoxItem label/value
' pairs. It then hands that array, the current value and a Boolean flag to the combo's InitList.
' Many lists are sized at run time: a first pass counts the entries the camera supports, the array
' is declared from that count, and a second pass fills it, so both passes must test the same
' conditions in the same order. Several lists depend on other settings read in the same call:
' ScanMode &H8000 gates the binning and region lists, TriggerMode gates TriggerSource,
' ExposureMode gates NoiseReduction, and IO pin direction and mode gate the IO lists, so a combo
' reflects those settings as of the moment it is refreshed.
Option Strict On
Option Explicit On 
Option Compare Binary

Partial Public Class FormSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes one combo box per call, choosing the branch by its Field. Every branch reads the
    ''' camera value fresh, so calling this again after a camera setting changes is what brings the
    ''' dependent lists up to date. A few branches cannot build a list (unknown USBPID, unsupported
    ''' shutter code, GenICam input pins); they set the combo's Enabled to False, and in one case
    ''' clear its Items, instead of calling InitList.
    ''' </summary>
    Public Sub UpdateDisplaySelection(ByVal objStComboBox As StComboBox)
        ' Local named integers used as counts, array indices and shift amounts; CONST_INTEGER_SIX
        ' is the number of extra ALC entries offered when the camera reports neither AE nor AGC.
        Const CONST_INTEGER_ZERO As Integer = 0
        Const CONST_INTEGER_ONE As Integer = 1
        Const CONST_INTEGER_TWO As Integer = 2
        Const CONST_INTEGER_THREE As Integer = 3
        Const CONST_INTEGER_FOUR As Integer = 4
        Const CONST_INTEGER_SIX As Integer = 6

        Dim byteALCMode As Byte

        ' Third InitList argument. It starts False on every call and each branch may overwrite it.
        ' Wherever a branch sets it, it becomes True when the camera lacks the function or another
        ' setting makes this one inapplicable, for example ScanMode not being &H8000 for the
        ' binning lists. Read True as the not-applicable case, whatever the name suggests.
        Dim bolEnabled As Boolean = False

        ' Field values with no Case below fall through, and the combo is left exactly as it was.
        Select Case objStComboBox.Field
            ' The ALC list has two shapes. With AE and/or AGC reported, the entries after OFF use
            ' &H10, &H20 and &H30. With neither, a fixed set of six modes &H1 to &H6 follows OFF.
            ' The array is sized from the count made first, so the count and fill sections must
            ' agree.
            Case Fields.ALCMode

                'ALC Control
                Dim objCStComboBoxItemByteArray() As CStComboBoxItem(Of Byte)
                ' Count starts at 1 for OFF. Traced: AE and AGC both present gives 1+1+1+1 = 4
                ' (OFF, AE ON, AGC ON, AE/AGC ON); AE alone gives 2; AGC alone gives 2; neither
                ' gives 1+6 = 7.
                Dim intTotal As Integer = CONST_INTEGER_ONE
                ' Or evaluates both calls, and HasAE is called again inside; this condition and
                ' its nesting are repeated in the fill section and must stay identical there.
                If (m_StCamera.HasAE() Or _
                    m_StCamera.HasAGC()) Then

                    If (m_StCamera.HasAE()) Then
                        'AE is equip

                        intTotal += CONST_INTEGER_ONE
                        'AE only
                    End If

                    If (m_StCamera.HasAGC()) Then
                        'AGC is equip
                        intTotal += CONST_INTEGER_ONE
                        'AGC only
                        If (m_StCamera.HasAE()) Then

                            ' The combined entry is counted only inside the AGC test and only when
                            ' AE is also present, so it needs both capabilities.
                            intTotal += CONST_INTEGER_ONE
                        End If
                    End If
                Else
                    'Not AE nor AGC
                    intTotal += CONST_INTEGER_SIX
                    'OneShot
                End If

                ' The current ALC value is read before the list is built and passed to InitList
                ' alongside it.
                byteALCMode = m_StCamera.ALCMode

                ' VB array declarations give the upper bound, so intTotal - 1 yields exactly
                ' intTotal slots; in the neither case that is indices 0 to 6.
                ReDim objCStComboBoxItemByteArray(intTotal - CONST_INTEGER_ONE)

                ' intIndex is always the next free slot; each add is followed by an increment, so
                ' after the fill it equals intTotal.
                Dim intIndex As Integer = CONST_INTEGER_ZERO

                objCStComboBoxItemByteArray(intIndex) = New CStComboBoxItem(Of Byte)("OFF", &H0)
                intIndex += CONST_INTEGER_ONE

                'Add ALC mode
                If (m_StCamera.HasAE() Or _
                    m_StCamera.HasAGC()) Then

                    ' Fill order matches the count order: AE ON (&H10), then AGC ON (&H20), then
                    ' AE/AGC ON (&H30) only when both are present.
                    If (m_StCamera.HasAE()) Then
                        'AE is equip

                        objCStComboBoxItemByteArray(intIndex) = New CStComboBoxItem(Of Byte)("AE ON", &H10)
                        intIndex += CONST_INTEGER_ONE
                        'AE only
                    End If

                    If (m_StCamera.HasAGC()) Then
                        'AGC is equip
                        objCStComboBoxItemByteArray(intIndex) = New CStComboBoxItem(Of Byte)("AGC ON", &H20)
                        intIndex += CONST_INTEGER_ONE
                        'AGC only
                        If (m_StCamera.HasAE()) Then

                            objCStComboBoxItemByteArray(intIndex) = New CStComboBoxItem(Of Byte)("AE/AGC ON", &H30)
                            intIndex += CONST_INTEGER_ONE
                        End If
                    End If


                Else
                    'Not AE nor AGC
                    objCStComboBoxItemByteArray(intIndex) = New CStComboBoxItem(Of Byte)("AE/AGC ON", &H1)
                    ' Reached only when neither HasAE nor HasAGC is true. The six entries here
                    ' take &H1 to &H6 in list order, unlike the &H10-based values above. The same
                    ' label, such as AE ON, therefore maps to a different value depending on which
                    ' branch built the list.
                    intIndex += CONST_INTEGER_ONE
                    'AE/AGC ON
                    objCStComboBoxItemByteArray(intIndex) = New CStComboBoxItem(Of Byte)("AE ON", &H2)
                    'AE ON
                    intIndex += CONST_INTEGER_ONE
                    objCStComboBoxItemByteArray(intIndex) = New CStComboBoxItem(Of Byte)("AGC ON", &H3)
                    'AGC ON
                    intIndex += CONST_INTEGER_ONE
                    objCStComboBoxItemByteArray(intIndex) = New CStComboBoxItem(Of Byte)("AE/AGC OneShot", &H4)
                    'AE/AGC OneShot
                    intIndex += CONST_INTEGER_ONE
                    objCStComboBoxItemByteArray(intIndex) = New CStComboBoxItem(Of Byte)("AE OneShot", &H5)
                    intIndex += CONST_INTEGER_ONE
                    objCStComboBoxItemByteArray(intIndex) = New CStComboBoxItem(Of Byte)("AGC OneShot", &H6)
                    ' This last increment leaves intIndex at 7, equal to the 1 + 6 counted
                    ' earlier.
                    intIndex += CONST_INTEGER_ONE
                End If

                ' bolEnabled is not changed in this branch, so it is always False here.
                objStComboBox.InitList(objCStComboBoxItemByteArray, byteALCMode, bolEnabled)

            ' Digital gain adjustment appears only when the camera supports it. The combo and its
            ' label are hidden otherwise, and the list is rebuilt only in the supported case.
            Case Fields.AdjustmentDigitalGain

                Dim bolHas As Boolean = m_StCamera.HasAdjustmentModeDigitalGain()
                objStComboBox.Visible = bolHas
                LabelAdjustmentDigitalGain.Visible = bolHas
                ' Set to Not bolHas, but the InitList below runs only when bolHas is True, so the
                ' value passed there is always False.
                bolEnabled = Not bolHas

                If (bolHas) Then

                    ' Boolean-valued items: OFF pairs with False and ON with True, passed with the
                    ' camera's current EnableAdjustmentDigitalGain.
                    Dim bolEnableAdjustmentDigitalGain As Boolean = m_StCamera.EnableAdjustmentDigitalGain

                    With objStComboBox
                        .InitList(New CStComboBoxItem(Of Boolean)() { _
                            New CStComboBoxItem(Of Boolean)("OFF", False), _
                            New CStComboBoxItem(Of Boolean)("ON", True)}, _
                            bolEnableAdjustmentDigitalGain, bolEnabled)
                    End With
                End If

            ' The display order (OFF, Manual, One Short, Full Auto) differs from the value order
            ' (0, 1, 3, 2). When editing, keep each label paired with its value; position does not
            ' equal value.
            Case Fields.WBMode


                Dim byteWBMode As Byte = m_StCamera.WhiteBalanceMode

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Byte)() { _
                        New CStComboBoxItem(Of Byte)("OFF", &H0), _
                        New CStComboBoxItem(Of Byte)("Manual", &H1), _
                        New CStComboBoxItem(Of Byte)("One Short", &H3), _
                        New CStComboBoxItem(Of Byte)("Full Auto", &H2)}, _
                        byteWBMode, bolEnabled)
                End With

            ' Hue/saturation and sharpness below are plain two-entry Byte lists, OFF &H0 and ON
            ' &H1, with the flag left False.
            Case Fields.HueSaturationMode

                Dim byteHueSaturationMode As Byte = m_StCamera.HueSaturationMode

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Byte)() { _
                        New CStComboBoxItem(Of Byte)("OFF", &H0), _
                        New CStComboBoxItem(Of Byte)("ON", &H1)}, _
                        byteHueSaturationMode, bolEnabled)
                End With

            Case Fields.SharpnessMode

                'Sharpness
                Dim byteSharpnessMode As Byte = m_StCamera.SharpnessMode
                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Byte)() { _
                        New CStComboBoxItem(Of Byte)("OFF", &H0), _
                        New CStComboBoxItem(Of Byte)("ON", &H1)}, _
                        byteSharpnessMode, bolEnabled)
                End With

            ' UInt32 values 0 to 4 follow list order, giving a calibration entry and an ON entry
            ' for the multiplication variant, then the same pair for the addition variant.
            Case Fields.ShadingCorrectionMode

                'Shading Correction
                Dim uintShadingCorrectionMode As UInt32 = m_StCamera.ShadingCorrectionMode
                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt32)() { _
                        New CStComboBoxItem(Of UInt32)("OFF", &H0), _
                        New CStComboBoxItem(Of UInt32)("Calibration(Multiplication)", &H1), _
                        New CStComboBoxItem(Of UInt32)("ON(Multiplication)", &H2), _
                        New CStComboBoxItem(Of UInt32)("Calibration(Addition)", &H3), _
                        New CStComboBoxItem(Of UInt32)("ON(Addition)", &H4)}, _
                        uintShadingCorrectionMode, bolEnabled)
                End With

            ' The five gamma branches differ only in the GammaMode index they read: 0 for Y, 1 for
            ' R, 2 for GR, 3 for GB and 4 for B. Each offers OFF 0, ON 1 and REVERSE 2, so a
            ' change to one list has to be repeated in the other four to keep them alike.
            Case Fields.YGammaMode

                Dim byteYGammaMode As Byte = m_StCamera.GammaMode(0)

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Byte)() { _
                        New CStComboBoxItem(Of Byte)("OFF", &H0), _
                        New CStComboBoxItem(Of Byte)("ON", &H1), _
                        New CStComboBoxItem(Of Byte)("REVERSE", &H2)}, _
                        byteYGammaMode, bolEnabled)
                End With

            Case Fields.RGammaMode

                Dim byteRGammaMode As Byte = m_StCamera.GammaMode(1)

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Byte)() { _
                        New CStComboBoxItem(Of Byte)("OFF", &H0), _
                        New CStComboBoxItem(Of Byte)("ON", &H1), _
                        New CStComboBoxItem(Of Byte)("REVERSE", &H2)}, _
                        byteRGammaMode, bolEnabled)
                End With

            Case Fields.GRGammaMode

                Dim byteGRGammaMode As Byte = m_StCamera.GammaMode(2)

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Byte)() { _
                        New CStComboBoxItem(Of Byte)("OFF", &H0), _
                        New CStComboBoxItem(Of Byte)("ON", &H1), _
                        New CStComboBoxItem(Of Byte)("REVERSE", &H2)}, _
                        byteGRGammaMode, bolEnabled)
                End With

            Case Fields.GBGammaMode

                Dim byteGBGammaMode As Byte = m_StCamera.GammaMode(3)

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Byte)() { _
                        New CStComboBoxItem(Of Byte)("OFF", &H0), _
                        New CStComboBoxItem(Of Byte)("ON", &H1), _
                        New CStComboBoxItem(Of Byte)("REVERSE", &H2)}, _
                        byteGBGammaMode, bolEnabled)
                End With

            Case Fields.BGammaMode

                Dim byteBGammaMode As Byte = m_StCamera.GammaMode(4)

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Byte)() { _
                        New CStComboBoxItem(Of Byte)("OFF", &H0), _
                        New CStComboBoxItem(Of Byte)("ON", &H1), _
                        New CStComboBoxItem(Of Byte)("REVERSE", &H2)}, _
                        byteBGammaMode, bolEnabled)
                End With


            ' The flag is True exactly when ColorArray equals the UInt16 value 1. Equals(Object)
            ' on a UInt16 also requires the other value to box as a UInt16, so this test depends
            ' on ColorArray's type as well as its value.
            Case Fields.ColorInterpolation

                bolEnabled = CUShort(1).Equals(m_StCamera.ColorArray)

                ' Entries are not in value order: Bilinear(False color reduction) is &H5 and is
                ' listed before Bicubic &H4.
                Dim byteColorInterpolationMode As Byte = m_StCamera.ColorInterpolationMode

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Byte)() { _
                        New CStComboBoxItem(Of Byte)("None(MONO)", &H0), _
                        New CStComboBoxItem(Of Byte)("None(Color)", &H1), _
                        New CStComboBoxItem(Of Byte)("Nearest Neighbor", &H2), _
                        New CStComboBoxItem(Of Byte)("Bilinear", &H3), _
                        New CStComboBoxItem(Of Byte)("Bilinear(False color reduction)", &H5), _
                        New CStComboBoxItem(Of Byte)("Bicubic", &H4)}, _
                        byteColorInterpolationMode, bolEnabled)
                End With

            ' The mirror list always has four software modes, &H0 to &H3, at fixed indices 0 to 3.
            ' The camera-side modes &H10, &H20 and &H30 are then appended according to the
            ' reported horizontal and vertical mirror support.
            Case Fields.Mirror

                'Mirror
                Dim byteMirrorMode As Byte = m_StCamera.MirrorMode

                Dim bolHasHorizontal As Boolean = m_StCamera.HasMirrorHorizontal()
                Dim bolHasVertical As Boolean = m_StCamera.HasMirrorVertical()

                ' Count is 4 fixed, plus 1 for horizontal, plus 1 for vertical, plus 1 more when
                ' both exist. Both supported gives 7 entries. Vertical only gives 5, adding just
                ' Vertical[Camera].
                Dim intTotal As Integer = CONST_INTEGER_FOUR
                If (bolHasHorizontal) Then
                    intTotal += CONST_INTEGER_ONE
                End If
                If (bolHasVertical) Then
                    intTotal += CONST_INTEGER_ONE

                    If (bolHasHorizontal) Then
                        intTotal += CONST_INTEGER_ONE
                    End If
                End If

                Dim objCStComboBoxItemByteArray(intTotal - CONST_INTEGER_ONE) As CStComboBoxItem(Of Byte)

                objCStComboBoxItemByteArray(CONST_INTEGER_ZERO) = New CStComboBoxItem(Of Byte)("OFF", &H0)
                objCStComboBoxItemByteArray(CONST_INTEGER_ONE) = New CStComboBoxItem(Of Byte)("Horizontal", &H1)
                objCStComboBoxItemByteArray(CONST_INTEGER_TWO) = New CStComboBoxItem(Of Byte)("Vertical", &H2)
                objCStComboBoxItemByteArray(CONST_INTEGER_THREE) = New CStComboBoxItem(Of Byte)("Horizontal/Vertical", &H3)

                ' Appending starts at index 4, straight after the fixed software entries.
                Dim intIndex As Integer = CONST_INTEGER_FOUR
                If (bolHasHorizontal) Then
                    objCStComboBoxItemByteArray(intIndex) = New CStComboBoxItem(Of Byte)("Horizontal[Camera]", &H10)
                    intIndex = intIndex + CONST_INTEGER_ONE
                End If

                If (bolHasVertical) Then
                    objCStComboBoxItemByteArray(intIndex) = New CStComboBoxItem(Of Byte)("Vertical[Camera]", &H20)
                    intIndex = intIndex + CONST_INTEGER_ONE

                    ' Nested under the vertical test exactly as in the count, so the combined
                    ' camera entry appears only when both directions exist.
                    If (bolHasHorizontal) Then
                        objCStComboBoxItemByteArray(intIndex) = New CStComboBoxItem(Of Byte)("Horizontal/Vertical[Camera]", &H30)
                        intIndex = intIndex + CONST_INTEGER_ONE
                    End If
                End If

                ' The flag is left False for the mirror list.
                objStComboBox.InitList(objCStComboBoxItemByteArray, byteMirrorMode, bolEnabled)

            ' Rotation is a fixed three-entry Byte list with values 0, 1 and 2, flag left False.
            Case Fields.Rotation

                'Rotation
                Dim byteRotationMode As Byte = m_StCamera.RotationMode

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Byte)() { _
                        New CStComboBoxItem(Of Byte)("OFF", &H0), _
                        New CStComboBoxItem(Of Byte)("CLOCKWISE_90", &H1), _
                        New CStComboBoxItem(Of Byte)("COUNTERCLOCKWISE_90", &H2)}, _
                        byteRotationMode, bolEnabled)
                End With

            ' The list is built from the bitmask EnableScanMode. Normal (value 0) comes first,
            ' then one entry per set bit in ascending bit order from &H1 to &H8000. The display
            ' order therefore follows bit position, not the order of the Case labels below.
            Case Fields.ScanMode

                ' Normal is 0, which is never one of the bits tested in the loops, so it is
                ' offered whatever the mask holds.
                Const CONST_UINT16_NORMAL As UInt16 = &H0

                'Get ScanMode
                Dim uint16ScanMode As UInt16 = m_StCamera.ScanMode

                Dim uint16HasScanMode As UInt16 = m_StCamera.EnableScanMode

                'Count Scan mode
                Dim intTotal As Integer = CONST_INTEGER_ONE

                ' uintTest is a UInt16 walking one bit at a time. VB shift operators never raise
                ' an overflow, so shifting &H8000 left by one gives 0 and ends the loop after 16
                ' steps.
                Dim uintTest As UInt16 = CONST_INTEGER_ONE
                Do While (uintTest <> CONST_INTEGER_ZERO)

                    ' intTotal ends as 1 plus the number of set bits. Example: EnableScanMode =
                    ' &H8005 sets &H1, &H4 and &H8000, so intTotal = 4.
                    If ((uintTest And uint16HasScanMode) <> CONST_INTEGER_ZERO) Then
                        intTotal += CONST_INTEGER_ONE
                    End If

                    uintTest = uintTest << CONST_INTEGER_ONE
                Loop

                Dim objComboBoxItemArray(intTotal - 1) As CStComboBoxItem(Of UInt16)

                'Normal
                objComboBoxItemArray(0) = New CStComboBoxItem(Of UInt16)("Normal", CONST_UINT16_NORMAL)

                ' Filling starts after Normal at index 1 and repeats the same 16-step walk, so
                ' each set bit lands in the slot the count reserved for it.
                Dim intIndex As Integer = CONST_INTEGER_ONE

                uintTest = CONST_INTEGER_ONE
                Do While (uintTest <> CONST_INTEGER_ZERO)

                    If ((uintTest And uint16HasScanMode) <> CONST_INTEGER_ZERO) Then
                        ' Traced with &H8005: index 1 gets Partial_2 (&H1), index 2 gets Partial_1
                        ' (&H4), and index 3 gets ROI (&H8000). Each item's value is the bit
                        ' itself, so every non-Normal entry carries a single-bit ScanMode.
                        Select Case uintTest
                            Case &H4
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt16)("Partial_1", uintTest)
                            Case &H1
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt16)("Partial_2", uintTest)
                            Case &H2
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt16)("Partial_4", uintTest)
                            Case &H10
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt16)("Binning", uintTest)
                            Case &H20
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt16)("Binning Partial_1", uintTest)
                            Case &H40
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt16)("Binning Partial_2", uintTest)
                            Case &H80
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt16)("Binning Partial_4", uintTest)
                            ' &H8000 is the ROI bit. The binning-skipping, binning-sum and
                            ' region lists below unlock only while ScanMode equals it.
                            Case &H8000
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt16)("ROI", uintTest)
                            Case &H8
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt16)("Variable Partial", uintTest)
                            Case &H100
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt16)("Binning Variable Partial", uintTest)
                        End Select

                        ' Advances for every set bit, whether or not it has a Case label, keeping
                        ' the index in step with the count from the first loop.
                        intIndex += CONST_INTEGER_ONE
                    End If

                    uintTest = uintTest << CONST_INTEGER_ONE
                Loop

                'Update Combo
                objStComboBox.InitList(objComboBoxItemArray, uint16ScanMode, bolEnabled)

            ' The flag is True when the camera reports no trigger function. The values 0 and 1 are
            ' OFF and ON, and TriggerSource below tests TriggerMode = 1.
            Case Fields.TriggerMode

                bolEnabled = Not m_StCamera.HasTriggerFunction()
                'Trigger Mode
                Dim uintTriggerMode As UInt32 = m_StCamera.TriggerMode

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt32)() { _
                        New CStComboBoxItem(Of UInt32)("OFF", &H0), _
                        New CStComboBoxItem(Of UInt32)("ON", &H1)}, _
                        uintTriggerMode, bolEnabled)
                End With

            Case Fields.TriggerSource

                ' True unless TriggerMode is 1, so the source list follows whatever trigger mode
                ' the camera has when this runs.
                bolEnabled = Not (m_StCamera.TriggerMode = 1)

                ' Two layouts follow. With GenICam IO, there is one LineN entry per IO pin that
                ' exists and is set as input. Without it, there is a fixed
                ' Disable/Software/Hardware list. A TriggerSelector of 1 forces the LineN layout
                ' even when HasGenICamIO is False.
                Dim bolHasGenICamIO As Boolean = m_StCamera.HasGenICamIO
                If (m_StCamera.TriggerSelector = 1) Then
                    bolHasGenICamIO = True
                End If

                Dim bolAvailable() As Boolean
                ' Four slots for pins 0 to 3, the same range the IOInOut, IOMode, IOPolarity and
                ' IOStatus branches use.
                ReDim bolAvailable(3)

                ' Count starts at 2 for Disable and Software, which head both layouts.
                Dim intTotal As Integer = CONST_INTEGER_TWO
                If (bolHasGenICamIO = True) Then

                    For index As Integer = 0 To bolAvailable.GetLength(0) - CONST_INTEGER_ONE
                        bolAvailable(index) = False

                        ' A pin qualifies only if it exists and IOPinInOut is 0, the value the
                        ' IOInOut list labels Input. Example: if only pins 0 and 2 qualify,
                        ' intTotal becomes 4.
                        If (m_StCamera.IOExistence(CByte(index)) = True AndAlso m_StCamera.IOPinInOut(CByte(index)) = 0) Then

                            bolAvailable(index) = True
                            intTotal += CONST_INTEGER_ONE
                        End If

                    Next
                Else
                    ' Without GenICam IO the count is fixed at 3: Disable, Software, Hardware.
                    intTotal = CONST_INTEGER_THREE
                End If

                'Trigger Source
                Dim uintTriggerSource As UInt32 = m_StCamera.TriggerSource

                Dim objComboBoxItemArray(intTotal - 1) As CStComboBoxItem(Of UInt32)

                objComboBoxItemArray(0) = New CStComboBoxItem(Of UInt32)("Disable", &H0)
                objComboBoxItemArray(1) = New CStComboBoxItem(Of UInt32)("Software", &H1)

                If (bolHasGenICamIO = True) Then

                    Dim intIndex As Integer = 2
                    For index As Integer = 0 To bolAvailable.GetLength(0) - CONST_INTEGER_ONE
                        If (bolAvailable(index) = True) Then
                            ' The value is 2 plus the pin number, so pin 0 is 2 and pin 3 is 5.
                            ' With pins 0 and 2 available the list is Disable 0, Software 1, Line0
                            ' 2, Line2 4. Skipped pins leave gaps in the values but not in array
                            ' slots, because intIndex advances only for available pins.
                            objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Line" & index.ToString, CUInt(2UI + index))
                            intIndex += CONST_INTEGER_ONE
                        End If

                    Next

                Else
                    objComboBoxItemArray(2) = New CStComboBoxItem(Of UInt32)("Hardware", &H2)
                    ' In the fixed layout any source above 2 is passed to InitList as 2
                    ' (Hardware). Only the local copy changes, since uintTriggerSource is a local
                    ' variable.
                    If (uintTriggerSource > 2) Then
                        uintTriggerSource = 2
                    End If
                End If

                objStComboBox.InitList(objComboBoxItemArray, uintTriggerSource, bolEnabled)

            Case Fields.ExposureMode

                ' Same rule as TriggerMode: True when the camera reports no trigger function.
                bolEnabled = Not m_StCamera.HasTriggerFunction()

                'Exposure Mode
                Dim uintExposureMode As UInt32 = m_StCamera.ExposureMode


                'Exposure mode
                '  <value key="CSTGRABBER_EXPOSUREMODE_OFF" value="0" />
                '  <value key="CSTGRABBER_EXPOSUREMODE_TIMED" value="1" />
                '  <value key="CSTGRABBER_EXPOSUREMODE_TWIDTH" value="2" />
                '  <value key="CSTGRABBER_EXPOSUREMODE_TRIGGERCONTROLLED" value="3" />

                Dim intItem As Integer = 2

                ' Count starts at 2 for Off and Timed; Trigger Width and Trigger Controlled are
                ' each added when reported. Their values stay 2 and 3 regardless of position, so
                ' without Trigger Width the Trigger Controlled entry sits at index 2 with value 3.
                If (m_StCamera.HasExposureEndHardwareTrigger()) Then
                    intItem += CONST_INTEGER_ONE
                End If

                If (m_StCamera.HasExposureModeTriggerControlled()) Then
                    intItem += CONST_INTEGER_ONE
                End If

                ' Upper bound intItem - 1 gives room for 2 to 4 entries, matching the checks
                ' above.
                Dim objComboBoxItemArray(intItem - 1) As CStComboBoxItem(Of UInt32)

                objComboBoxItemArray(0) = New CStComboBoxItem(Of UInt32)("Off", &H0)
                objComboBoxItemArray(1) = New CStComboBoxItem(Of UInt32)("Timed", &H1)

                Dim intIndex As Integer = CONST_INTEGER_TWO

                If (m_StCamera.HasExposureEndHardwareTrigger()) Then
                    objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Trigger Width", &H2)
                    intIndex += CONST_INTEGER_ONE
                End If

                If (m_StCamera.HasExposureModeTriggerControlled()) Then
                    objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Trigger Controlled", &H3)
                    intIndex += CONST_INTEGER_ONE
                End If

                objStComboBox.InitList(objComboBoxItemArray, uintExposureMode, bolEnabled)

            ' Only the selectors the camera supports are kept, in the fixed order of the two
            ' parallel arrays below. The value array and name array must stay the same length and
            ' aligned by index.
            Case Fields.TriggerSelector

                Dim uintTriggerSelectorArray() As UInt32 = _
                    New UInt32() {0, _
                                   1, _
                                   2, _
                                   3, _
                                   4}

                Dim strTriggerSelectorArray() As String = _
                    New String() {"FrameStart", _
        "FrameBurstStart", _
        "ExposureStart", _
        "ExposureEnd", _
        "SensorReadOutStart"}

                Dim bolAvailable() As Boolean
                ReDim bolAvailable(strTriggerSelectorArray.GetLength(0) - 1)

                'Trigger Selector
                Dim uintTriggerSelector As UInt32 = m_StCamera.TriggerSelector

                ' Starts at 0 by VB default. If no selector is supported, the array below gets
                ' upper bound -1, a valid empty array, and InitList receives zero items.
                Dim intTotal As Integer

                For index As Integer = 0 To strTriggerSelectorArray.GetLength(0) - 1

                    ' Support is asked once per selector and stored, so the fill loop uses exactly
                    ' the answers the count used.
                    bolAvailable(index) = m_StCamera.IsTriggerSelectorSupported(uintTriggerSelectorArray(index))
                    If (bolAvailable(index) = True) Then
                        intTotal += 1
                    End If

                Next

                Dim objComboBoxItemArray(intTotal - 1) As CStComboBoxItem(Of UInt32)

                Dim intIndex As Integer = 0

                For index As Integer = 0 To strTriggerSelectorArray.GetLength(0) - 1
                    If (bolAvailable(index) = True) Then
                        objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)(strTriggerSelectorArray(index), uintTriggerSelectorArray(index))
                        intIndex += 1
                    End If
                Next

                ' The flag is left False for the selector list.
                objStComboBox.InitList(objComboBoxItemArray, uintTriggerSelector, bolEnabled)

            Case Fields.TriggerOverlap

                ' True when the camera lacks the overlap function. The list values are 0 and &H2;
                ' no entry carries &H1.
                bolEnabled = Not m_StCamera.HasTriggerOverlapOffPreviousFunction()

                Dim uintTriggerOverlap As UInt32 = m_StCamera.TriggerOverlap

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt32)() { _
                        New CStComboBoxItem(Of UInt32)("OFF", &H0), _
                        New CStComboBoxItem(Of UInt32)("Previous Frame", &H2)}, _
                        uintTriggerOverlap, bolEnabled)
                End With

            Case Fields.ExposureWaitHD

                ' Not binds tighter than Or, so the flag is True when no trigger mode is on or the
                ' camera lacks the wait-for-HD capability. It is False only with a trigger mode on
                ' and the capability present.
                bolEnabled = Not (m_StCamera.IsAnyTriggerModeON()) Or Not (m_StCamera.HasExposureStartWaitHD())

                Dim uintExposureWaitHD As UInt32 = m_StCamera.ExposureWaitHD

                ' ON is &H4000 here, and the read-out list below uses &H8000UI; each list passes
                ' its own value to its own property.
                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt32)() { _
                        New CStComboBoxItem(Of UInt32)("OFF", &H0), _
                        New CStComboBoxItem(Of UInt32)("ON", &H4000)}, _
                        uintExposureWaitHD, bolEnabled)
                End With

            Case Fields.ExposureWaitReadOut

                ' Same rule as ExposureWaitHD, using the read-out capability instead.
                bolEnabled = Not (m_StCamera.IsAnyTriggerModeON()) Or Not (m_StCamera.HasExposureStartWaitReadOut())

                Dim uintExposureWaitReadOut As UInt32 = m_StCamera.ExposureWaitReadOut

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt32)() { _
                        New CStComboBoxItem(Of UInt32)("OFF", &H0), _
                        New CStComboBoxItem(Of UInt32)("ON", &H8000UI)}, _
                        uintExposureWaitReadOut, bolEnabled)
                End With

            ' Disable 0 and Enable &H100, with the flag left False.
            Case Fields.ExposureEnd


                Dim uintExposureEnd As UInt32 = m_StCamera.ExposureEnd

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt32)() { _
                        New CStComboBoxItem(Of UInt32)("Disable", &H0), _
                        New CStComboBoxItem(Of UInt32)("Enable", &H100)}, _
                        uintExposureEnd, bolEnabled)
                End With

            Case Fields.CameraMemory

                ' True when the camera lacks the memory function. The values 0, &H10 and &H20 are
                ' listed as Type B, Type A and OFF.
                bolEnabled = Not m_StCamera.HasCameraMemoryFunction()

                Dim uintCameraMemory As UInt32 = m_StCamera.CameraMemory

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt32)() { _
                        New CStComboBoxItem(Of UInt32)("Type B", &H0), _
                        New CStComboBoxItem(Of UInt32)("Type A", &H10), _
                        New CStComboBoxItem(Of UInt32)("OFF", &H20)}, _
                        uintCameraMemory, bolEnabled)
                End With

            Case Fields.SensorShutterMode

                ' This code picks one of two two-entry lists. Both start with Rolling 0, and the
                ' second entry is Global Reset 1 for code 1 or Global Shutter 2 for code 2.
                Dim uintSupportedSensorShutter As UInt32 = m_StCamera.GetSupportedSensorShutterMode()

                Dim uintSensorShutterMode As UInt32 = m_StCamera.SensorShutterMode

                Select Case uintSupportedSensorShutter
                    Case 1

                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt32)() { _
                                New CStComboBoxItem(Of UInt32)("Rolling", &H0), _
                                New CStComboBoxItem(Of UInt32)("Global Reset", &H1)}, _
                                uintSensorShutterMode, bolEnabled)
                        End With

                    Case 2
                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt32)() { _
                                New CStComboBoxItem(Of UInt32)("Rolling", &H0), _
                                New CStComboBoxItem(Of UInt32)("Global Shutter", &H2)}, _
                                uintSensorShutterMode, bolEnabled)
                        End With

                    ' Any other code leaves the existing items untouched and only sets Enabled to
                    ' False, bypassing InitList and bolEnabled.
                    Case Else

                        objStComboBox.Enabled = False

                End Select

            Case Fields.NoiseReduction

                ' True when ExposureMode is 0 or 1, the Off and Timed entries of the ExposureMode
                ' list. It is False for the other modes, such as Trigger Width 2 and Trigger
                ' Controlled 3.
                bolEnabled = ((m_StCamera.ExposureMode = 1) OrElse _
                        m_StCamera.ExposureMode = 0)

                Dim uintNoiseReductionMode As UInt32 = m_StCamera.NoiseReductionMode


                ' Calibration uses the top bit and is listed between Easy 1 and Complex 2. The UI
                ' suffix makes the literal a UInt32; without it, &H80000000 is a negative Integer
                ' that cannot be a UInt32 constant under Option Strict.
                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt32)() { _
                        New CStComboBoxItem(Of UInt32)("OFF", &H0), _
                        New CStComboBoxItem(Of UInt32)("Easy", &H1), _
                        New CStComboBoxItem(Of UInt32)("Calibration", &H80000000UI), _
                        New CStComboBoxItem(Of UInt32)("Complex", &H2)}, _
                        uintNoiseReductionMode, bolEnabled)
                End With

            ' Uses the same count-then-fill bit walk as ScanMode, over the 32 bits of
            ' EnableClockMode, with Normal (0) always first.
            Case Fields.ClockMode


                Dim uintClockMode As UInt32 = m_StCamera.ClockMode

                'Has Modes
                Dim uintEnableClockMode As UInt32 = m_StCamera.EnableClockMode

                ' intItem ends as 1 plus the number of set bits. Example: EnableClockMode = &H103
                ' yields Normal, 1/2 (&H1), 1/4 (&H2) and 90FPS (&H100), so intItem = 4.
                Dim intItem As Integer = CONST_INTEGER_ONE
                ' UInt32 shifting discards the top bit, so &H80000000 << 1 gives 0 and the loop
                ' stops after 32 steps.
                Dim uintTest As UInt32 = CONST_INTEGER_ONE
                Do While (uintTest <> CONST_INTEGER_ZERO)

                    If ((uintTest And uintEnableClockMode) <> CONST_INTEGER_ZERO) Then
                        intItem += CONST_INTEGER_ONE
                    End If

                    uintTest = uintTest << 1
                Loop


                Dim objComboBoxItemArray(intItem - 1) As CStComboBoxItem(Of UInt32)

                objComboBoxItemArray(0) = New CStComboBoxItem(Of UInt32)("Normal", &H0)

                Dim intIndex As Integer = CONST_INTEGER_ONE

                uintTest = CONST_INTEGER_ONE
                Do While (uintTest <> CONST_INTEGER_ZERO)

                    If ((uintTest And uintEnableClockMode) <> CONST_INTEGER_ZERO) Then
                        Select Case uintTest
                            Case &H1
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("1/2", uintTest)
                            Case &H2
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("1/4", uintTest)
                            Case &H100
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("90FPS", uintTest)

                        End Select

                        ' Advances for every set bit, labelled or not, to stay aligned with the
                        ' count.
                        intIndex += CONST_INTEGER_ONE

                    End If

                    uintTest = uintTest << 1
                Loop

                ' When no mode bit is set, intItem is 1 and only Normal exists, so the flag is
                ' forced True. Otherwise it keeps its False start.
                bolEnabled = bolEnabled Or (intItem < CONST_INTEGER_TWO)

                objStComboBox.InitList(objComboBoxItemArray, uintClockMode, bolEnabled)


            ' The four IOInOut fields share one branch, and the pin index 0 to 3 is derived from
            ' which field this combo carries, defaulting to 0 for IOInOut0. IOMode, IOPolarity and
            ' IOStatus repeat the same mapping.
            Case Fields.IOInOut0, Fields.IOInOut1, Fields.IOInOut2, Fields.IOInOut3

                ' True when the camera cannot change IO direction. Otherwise it becomes True below
                ' if the pin does not exist.
                bolEnabled = Not m_StCamera.HasChangeIOFunction()

                Dim byteIOIndex As Byte = 0
                If (Fields.IOInOut1.Equals(objStComboBox.Field)) Then

                    byteIOIndex = 1

                ElseIf (Fields.IOInOut2.Equals(objStComboBox.Field)) Then

                    byteIOIndex = 2
                ElseIf (Fields.IOInOut3.Equals(objStComboBox.Field)) Then

                    byteIOIndex = 3
                End If


                If Not (bolEnabled) Then

                    bolEnabled = Not m_StCamera.IOExistence(byteIOIndex)

                End If


                'IO In Out
                Dim uintIOInOut As UInt32 = m_StCamera.IOPinInOut(byteIOIndex)

                ' Input is 0 and Output is 1. TriggerSource and the IOMode, IOPolarity and
                ' IOStatus branches test IOPinInOut against these same values.
                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt32)() { _
                        New CStComboBoxItem(Of UInt32)("Input", &H0), _
                        New CStComboBoxItem(Of UInt32)("Output", &H1)}, _
                        uintIOInOut, bolEnabled)
                End With


            ' The list depends on the pin direction read below. Output pins (IOPinInOut = 1) get
            ' output functions. Input pins get input functions, or, with GenICam IO, an emptied
            ' and disabled combo.
            Case Fields.IOMode0, Fields.IOMode1, Fields.IOMode2, Fields.IOMode3

                Dim byteIOIndex As Byte = 0
                If (Fields.IOMode1.Equals(objStComboBox.Field)) Then

                    byteIOIndex = 1

                ElseIf (Fields.IOMode2.Equals(objStComboBox.Field)) Then

                    byteIOIndex = 2
                ElseIf (Fields.IOMode3.Equals(objStComboBox.Field)) Then

                    byteIOIndex = 3
                End If

                'IO
                Dim uintIOMode As UInt32 = m_StCamera.IOPinMode(byteIOIndex)
                ' Nothing earlier in this branch sets bolEnabled, so here it is still False and
                ' the flag simply becomes Not IOExistence for the pin.
                If Not (bolEnabled) Then

                    bolEnabled = Not m_StCamera.IOExistence(byteIOIndex)

                End If


                ' Output layout: seven fixed entries plus up to three optional ones, so 7 to 10
                ' items.
                If (m_StCamera.IOPinInOut(byteIOIndex) = 1) Then

                    ' The fixed seven are Disable, General Output, Trigger Output Programmable,
                    ' Exposure End, CCD Read End Output, Strobe Output Programmable and Strobe
                    ' Output Exposure. Example: with loop-through and transfer-end support but not
                    ' trigger-valid, intTotal = 9.
                    Dim intTotal As Integer = 7
                    If (m_StCamera.HasTriggerThroughFunction()) Then
                        intTotal += CONST_INTEGER_ONE
                    End If

                    If (m_StCamera.HasTriggerValidOutput()) Then
                        intTotal += CONST_INTEGER_ONE
                    End If

                    If (m_StCamera.HasTransferEndOutput()) Then
                        intTotal += CONST_INTEGER_ONE
                    End If

                    Dim objCStComboBoxItemArray(intTotal - 1) As CStComboBoxItem(Of UInt32)

                    Dim intIndex As Integer = 0

                    objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Disable", &H0)
                    intIndex += 1

                    objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("General Output", &H1)
                    intIndex += 1

                    objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Trigger Output Programmable", &H10)
                    intIndex += 1

                    ' Loop Through (&H11) is inserted between &H10 and &H12 when present, so later
                    ' positions shift by one while their values stay fixed.
                    If (m_StCamera.HasTriggerThroughFunction()) Then
                        objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Trigger Output Loop Through", &H11)
                        intIndex += 1
                    End If

                    objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Exposure End", &H12)
                    intIndex += 1

                    objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("CCD Read End Output", &H13)
                    intIndex += 1

                    objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Strobe Output Programmable", &H20)
                    intIndex += 1

                    objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Strobe Output Exposure", &H21)
                    intIndex += 1

                    ' Trigger Valid Out (&H14) and Transfer End (&H15) are appended after the
                    ' &H20/&H21 strobe entries, so this list is not in value order.
                    If (m_StCamera.HasTriggerValidOutput()) Then
                        objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Trigger Valid Out", &H14)
                        intIndex += 1
                    End If

                    If (m_StCamera.HasTransferEndOutput()) Then
                        objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Transfer End", &H15)
                        intIndex += 1
                    End If

                    objStComboBox.InitList(objCStComboBoxItemArray, uintIOMode, bolEnabled)


                Else

                    ' With GenICam IO an input pin gets no mode list. The existing items are
                    ' cleared and the combo is disabled directly, without InitList.
                    If (m_StCamera.HasGenICamIO()) Then

                        objStComboBox.Items.Clear()
                        objStComboBox.Enabled = False
                    Else

                        ' Input layout without GenICam IO: Disable 0, General Input 1,
                        ' Frame/ExposureStart Input &H10, then Readout Input &H30 and ExposureEnd
                        ' Input &H40 when supported, for 3 to 5 items. Mode 1 thus means General
                        ' Input or General Output depending on direction.
                        Dim intTotal As Integer = CONST_INTEGER_THREE
                        If (m_StCamera.HasReadOut()) Then
                            intTotal += 1
                        End If
                        If (m_StCamera.HasExposureEndHardwareTrigger()) Then
                            intTotal += 1
                        End If

                        Dim objCStComboBoxItemArray(intTotal - CONST_INTEGER_ONE) As CStComboBoxItem(Of UInt32)

                        Dim intIndex As Integer = CONST_INTEGER_ZERO

                        objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Disable", &H0)
                        intIndex += CONST_INTEGER_ONE

                        objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("General Input", &H1)
                        intIndex += CONST_INTEGER_ONE

                        objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Frame/ExposureStart Input", &H10)
                        intIndex += CONST_INTEGER_ONE

                        If (m_StCamera.HasReadOut()) Then
                            objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("Readout Input", &H30)
                            intIndex += CONST_INTEGER_ONE
                        End If

                        If (m_StCamera.HasExposureEndHardwareTrigger()) Then
                            objCStComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("ExposureEnd Input", &H40)
                            intIndex += CONST_INTEGER_ONE
                        End If


                        objStComboBox.InitList(objCStComboBoxItemArray, uintIOMode, bolEnabled)

                    End If


                End If

            ' With GenICam IO the flag stays False at first. Otherwise it is True when the pin
            ' mode is 0 or 1 (Disable or General Input/Output). In both layouts a missing pin also
            ' makes it True.
            Case Fields.IOPolarity0, Fields.IOPolarity1, Fields.IOPolarity2, Fields.IOPolarity3

                Dim byteIOIndex As Byte = 0
                If (Fields.IOPolarity1.Equals(objStComboBox.Field)) Then

                    byteIOIndex = 1

                ElseIf (Fields.IOPolarity2.Equals(objStComboBox.Field)) Then

                    byteIOIndex = 2
                ElseIf (Fields.IOPolarity3.Equals(objStComboBox.Field)) Then

                    byteIOIndex = 3
                End If

                Dim uintIOMode As UInt32 = m_StCamera.IOPinMode(byteIOIndex)

                If (m_StCamera.HasGenICamIO) Then
                Else

                    ' Both sides are UInt32, so Equals here matches the same cases as = would.
                    If (CUInt(0).Equals(uintIOMode) OrElse _
                        CUInt(1).Equals(uintIOMode)) Then

                        bolEnabled = True
                    End If

                End If


                If Not (bolEnabled) Then

                    bolEnabled = Not m_StCamera.IOExistence(byteIOIndex)

                End If

                'IO Polarity
                Dim uintIOPolarity As UInt32 = m_StCamera.IOPinPolarity(byteIOIndex)

                ' Positive is 0 and Negative is 1, passed with IOPinPolarity for the pin.
                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt32)() { _
                        New CStComboBoxItem(Of UInt32)("Positive", &H0), _
                        New CStComboBoxItem(Of UInt32)("Negative", &H1)}, _
                        uintIOPolarity, bolEnabled)
                End With

            ' The flag is True for an input pin or for any mode other than 1. It stays False only
            ' for an existing output pin in General Output mode.
            Case Fields.IOStatus0, Fields.IOStatus1, Fields.IOStatus2, Fields.IOStatus3

                Dim byteIOIndex As Byte = 0
                If (Fields.IOStatus1.Equals(objStComboBox.Field)) Then

                    byteIOIndex = 1

                ElseIf (Fields.IOStatus2.Equals(objStComboBox.Field)) Then

                    byteIOIndex = 2
                ElseIf (Fields.IOStatus3.Equals(objStComboBox.Field)) Then

                    byteIOIndex = 3
                End If


                If (m_StCamera.IOPinInOut(byteIOIndex) = 0 OrElse _
                    Not CUInt(1).Equals(m_StCamera.IOPinMode(byteIOIndex))) Then

                    bolEnabled = True
                End If

                If Not (bolEnabled) Then

                    bolEnabled = Not m_StCamera.IOExistence(byteIOIndex)

                End If

                'IO Status
                Dim uintIOStatus As UInt32 = m_StCamera.IOPinStatus(byteIOIndex)

                ' Low 0 and High 1, passed with IOPinStatus for the pin.
                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt32)() { _
                        New CStComboBoxItem(Of UInt32)("Low", &H0), _
                        New CStComboBoxItem(Of UInt32)("High", &H1)}, _
                        uintIOStatus, bolEnabled)
                End With

            Case Fields.ResetSwitch

                ' Boolean list, Disabled False and Enabled True; the flag is True when the camera
                ' lacks the reset-switch disable function.
                bolEnabled = Not m_StCamera.HasResetSwitchDisabledFunction()

                'Reset Switch
                Dim boolResetSwitchEnabled As Boolean = m_StCamera.ResetSwitchEnabled

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Boolean)() { _
                        New CStComboBoxItem(Of Boolean)("Disabled", False), _
                        New CStComboBoxItem(Of Boolean)("Enabled", True)}, _
                        boolResetSwitchEnabled, bolEnabled)
                End With

            Case Fields.LEDGreen

                ' LED support is checked by index, 0 for green and 1 for red.
                bolEnabled = Not m_StCamera.HasLEDFunction(0)

                'LEDGreen
                Dim uint32LEDGreen As UInt32 = m_StCamera.LEDGreen

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt32)() { _
                        New CStComboBoxItem(Of UInt32)("OFF", &H0), _
                        New CStComboBoxItem(Of UInt32)("ON", &H1)}, _
                        uint32LEDGreen, bolEnabled)
                End With

            Case Fields.LEDRed

                bolEnabled = Not m_StCamera.HasLEDFunction(1)

                'LEDRed
                Dim uint32LEDRed As UInt32 = m_StCamera.LEDRed

                ' Red ON is &H2 while green ON is &H1, so each LED list carries its own ON value.
                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt32)() { _
                        New CStComboBoxItem(Of UInt32)("OFF", &H0), _
                        New CStComboBoxItem(Of UInt32)("ON", &H2)}, _
                        uint32LEDRed, bolEnabled)
                End With

            ' Transfer bit depths use the same bit walk over EnableTransferBitsPerPixel but have
            ' no fixed first entry. A mask of 0 therefore gives an array with upper bound -1,
            ' which is empty.
            Case Fields.TransferBitsPerPixel

                'Has Modes
                Dim uintTransferBitsPerPixel As UInt32 = m_StCamera.EnableTransferBitsPerPixel

                Dim uintTransferBitsPerPixelMode As UInt32 = m_StCamera.TransferBitsPerPixel

                ' Starts at 0 rather than 1 because there is no Normal entry here.
                Dim intItem As Integer = CONST_INTEGER_ZERO
                Dim uintTest As UInt32 = CONST_INTEGER_ONE
                Do While (uintTest <> CONST_INTEGER_ZERO)

                    ' Example: mask &H10021 gives RAW_08 (&H1), MONO_08 (&H20) and
                    ' RAW_10bits[Packed] (&H10000) in that order, so intItem = 3.
                    If ((uintTest And uintTransferBitsPerPixel) <> CONST_INTEGER_ZERO) Then
                        intItem += CONST_INTEGER_ONE
                    End If

                    uintTest = uintTest << CONST_INTEGER_ONE
                Loop

                Dim objComboBoxItemArray(intItem - CONST_INTEGER_ONE) As CStComboBoxItem(Of UInt32)

                Dim intIndex As Integer = CONST_INTEGER_ZERO

                uintTest = CONST_INTEGER_ONE
                Do While (uintTest <> CONST_INTEGER_ZERO)

                    If ((uintTest And uintTransferBitsPerPixel) <> CONST_INTEGER_ZERO) Then
                        Select Case uintTest
                            Case &H1
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("RAW_08", uintTest)

                            Case &H2
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("RAW_10", uintTest)

                            Case &H4
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("RAW_12", uintTest)

                            Case &H8
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("RAW_14", uintTest)

                            Case &H10
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("RAW_16", uintTest)

                            Case &H20
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("MONO_08", uintTest)

                            Case &H40
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("MONO_10", uintTest)

                            Case &H80
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("MONO_12", uintTest)

                            Case &H100
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("MONO_14", uintTest)

                            Case &H200
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("MONO_16", uintTest)

                            Case &H400

                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("BGR_08", uintTest)

                            Case &H800

                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("BGR_10", uintTest)

                            Case &H10000
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("RAW_10bits[Packed]", uintTest)

                            Case &H20000
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("RAW_12bits[Packed]", uintTest)

                            Case &H100000
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("MONO_10bits[Packed]", uintTest)

                            Case &H200000
                                objComboBoxItemArray(intIndex) = New CStComboBoxItem(Of UInt32)("MONO_12bits[Packed]", uintTest)
                        End Select

                        ' Advances for every set bit to match the count from the first loop.
                        intIndex += CONST_INTEGER_ONE
                    End If

                    uintTest = uintTest << CONST_INTEGER_ONE
                Loop

                'Update Combo
                objStComboBox.InitList(objComboBoxItemArray, uintTransferBitsPerPixelMode, bolEnabled)

            Case Fields.DisplayPixelFormat

                'Pixel Format
                Dim uint32PixelFormat As UInt32 = m_StCamera.StPixelFormat

                ' Mono8 (&H1) is offered only when ColorArray is the UInt16 1; otherwise the list
                ' is BGR24 and BGR32 only. The values &H1, &H4 and &H8 stay fixed whatever their
                ' position.
                If (CUShort(1).Equals(m_StCamera.ColorArray)) Then

                    With objStComboBox
                        .InitList(New CStComboBoxItem(Of UInt32)() { _
                            New CStComboBoxItem(Of UInt32)("Mono8", &H1), _
                            New CStComboBoxItem(Of UInt32)("BGR24", &H4), _
                            New CStComboBoxItem(Of UInt32)("BGR32", &H8)}, _
                            uint32PixelFormat, bolEnabled)
                    End With

                Else

                    With objStComboBox
                        .InitList(New CStComboBoxItem(Of UInt32)() { _
                            New CStComboBoxItem(Of UInt32)("BGR24", &H4), _
                            New CStComboBoxItem(Of UInt32)("BGR32", &H8)}, _
                            uint32PixelFormat, bolEnabled)
                    End With

                End If

            ' Lists are chosen by USBPID in groups, and VBinningSkipping below uses the same
            ' groups. The two sides differ for some groups: 531 and 1043 get a single 1/1 entry
            ' horizontally but three entries vertically. A PID added to one side therefore needs
            ' its own entry on the other.
            Case Fields.HBinningSkipping

                ' The list is locked unless ScanMode is ROI (&H8000).
                bolEnabled = Not (m_StCamera.ScanMode = &H8000)

                Dim uintHBinningSkipping As UInt16 = m_StCamera.HBinningSkipping

                ' Each label pairs with a fixed UInt16 value, and values are not positions: 1/1 is
                ' 0 in the first group and 257 in every other group.
                Select Case m_StCamera.USBPID
                    Case 273, 529

                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt16)() { _
                                New CStComboBoxItem(Of UInt16)("1/1", 0), _
                                New CStComboBoxItem(Of UInt16)("1/2", 1), _
                                New CStComboBoxItem(Of UInt16)("2/2", 257), _
                                New CStComboBoxItem(Of UInt16)("1/3", 2), _
                                New CStComboBoxItem(Of UInt16)("1/4", 3), _
                                New CStComboBoxItem(Of UInt16)("2/4", 259), _
                                New CStComboBoxItem(Of UInt16)("4/4", 515), _
                                New CStComboBoxItem(Of UInt16)("1/5", 4), _
                                New CStComboBoxItem(Of UInt16)("1/6", 5), _
                                New CStComboBoxItem(Of UInt16)("2/6", 261), _
                                New CStComboBoxItem(Of UInt16)("1/7", 6)}, _
                                uintHBinningSkipping, bolEnabled)
                        End With

                    Case 274, 530

                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt16)() { _
                                New CStComboBoxItem(Of UInt16)("1/1", 257), _
                                New CStComboBoxItem(Of UInt16)("1/2", 258), _
                                New CStComboBoxItem(Of UInt16)("1/4", 260), _
                                New CStComboBoxItem(Of UInt16)("2/1", 513), _
                                New CStComboBoxItem(Of UInt16)("2/2", 514), _
                                New CStComboBoxItem(Of UInt16)("2/4", 516)}, _
                                uintHBinningSkipping, bolEnabled)
                        End With

                    Case 275, 787


                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt16)() { _
                                New CStComboBoxItem(Of UInt16)("1/1", 257), _
                                New CStComboBoxItem(Of UInt16)("1/2", 258), _
                                New CStComboBoxItem(Of UInt16)("1/4", 260), _
                                New CStComboBoxItem(Of UInt16)("2/1", 513), _
                                New CStComboBoxItem(Of UInt16)("4/1", 1025)}, _
                                uintHBinningSkipping, bolEnabled)
                        End With

                    Case 531, 1043

                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt16)() { _
                                New CStComboBoxItem(Of UInt16)("1/1", 257)}, _
                                uintHBinningSkipping, bolEnabled)
                        End With

                    Case 1811, 789, 1301

                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt16)() { _
                                New CStComboBoxItem(Of UInt16)("1/1", 257), _
                                New CStComboBoxItem(Of UInt16)("1/2", 258), _
                                New CStComboBoxItem(Of UInt16)("2/1", 513)}, _
                                uintHBinningSkipping, bolEnabled)
                        End With

                    Case 2067, 1045, 1557

                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt16)() { _
                                New CStComboBoxItem(Of UInt16)("1/1", 257), _
                                New CStComboBoxItem(Of UInt16)("1/2", 258)}, _
                                uintHBinningSkipping, bolEnabled)
                        End With

                    ' Unknown PIDs leave the existing items unchanged and only set the combo's
                    ' Enabled to False.
                    Case Else

                        objStComboBox.Enabled = False

                End Select


            Case Fields.VBinningSkipping

                ' Same ROI gate as HBinningSkipping. For PIDs 273 and 529 the vertical list
                ' extends the horizontal one with 1/8, 2/8 and 4/8.
                bolEnabled = Not (m_StCamera.ScanMode = &H8000)

                'Binning Skipping
                Dim uintVBinningSkipping As UInt16 = m_StCamera.VBinningSkipping

                Select Case m_StCamera.USBPID
                    Case 273, 529

                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt16)() { _
                                New CStComboBoxItem(Of UInt16)("1/1", 0), _
                                New CStComboBoxItem(Of UInt16)("1/2", 1), _
                                New CStComboBoxItem(Of UInt16)("2/2", 257), _
                                New CStComboBoxItem(Of UInt16)("1/3", 2), _
                                New CStComboBoxItem(Of UInt16)("1/4", 3), _
                                New CStComboBoxItem(Of UInt16)("2/4", 259), _
                                New CStComboBoxItem(Of UInt16)("4/4", 515), _
                                New CStComboBoxItem(Of UInt16)("1/5", 4), _
                                New CStComboBoxItem(Of UInt16)("1/6", 5), _
                                New CStComboBoxItem(Of UInt16)("2/6", 261), _
                                New CStComboBoxItem(Of UInt16)("1/7", 6), _
                                New CStComboBoxItem(Of UInt16)("1/8", 7), _
                                New CStComboBoxItem(Of UInt16)("2/8", 263), _
                                New CStComboBoxItem(Of UInt16)("4/8", 519)}, _
                                uintVBinningSkipping, bolEnabled)
                        End With

                    Case 274, 530

                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt16)() { _
                                New CStComboBoxItem(Of UInt16)("1/1", 257), _
                                New CStComboBoxItem(Of UInt16)("1/2", 258), _
                                New CStComboBoxItem(Of UInt16)("1/4", 260), _
                                New CStComboBoxItem(Of UInt16)("2/1", 513), _
                                New CStComboBoxItem(Of UInt16)("2/2", 514), _
                                New CStComboBoxItem(Of UInt16)("2/4", 516)}, _
                                uintVBinningSkipping, bolEnabled)
                        End With

                    Case 275, 787


                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt16)() { _
                                New CStComboBoxItem(Of UInt16)("1/1", 257), _
                                New CStComboBoxItem(Of UInt16)("1/2", 258), _
                                New CStComboBoxItem(Of UInt16)("1/4", 260), _
                                New CStComboBoxItem(Of UInt16)("2/1", 513), _
                                New CStComboBoxItem(Of UInt16)("4/1", 1025)}, _
                                uintVBinningSkipping, bolEnabled)
                        End With

                    Case 531, 1043

                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt16)() { _
                                New CStComboBoxItem(Of UInt16)("1/1", 257), _
                                New CStComboBoxItem(Of UInt16)("1/2", 258), _
                                New CStComboBoxItem(Of UInt16)("1/4", 260)}, _
                                uintVBinningSkipping, bolEnabled)
                        End With

                    Case 1811, 789, 1301

                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt16)() { _
                                New CStComboBoxItem(Of UInt16)("1/1", 257), _
                                New CStComboBoxItem(Of UInt16)("1/2", 258), _
                                New CStComboBoxItem(Of UInt16)("2/1", 513)}, _
                                uintVBinningSkipping, bolEnabled)
                        End With

                    Case 2067, 1045, 1557

                        With objStComboBox
                            .InitList(New CStComboBoxItem(Of UInt16)() { _
                                New CStComboBoxItem(Of UInt16)("1/1", 257), _
                                New CStComboBoxItem(Of UInt16)("1/2", 258)}, _
                                uintVBinningSkipping, bolEnabled)
                        End With

                    Case Else

                        objStComboBox.Enabled = False
                End Select

            Case Fields.HBinningSumMode

                ' True when horizontal binning sum is not supported or ScanMode is not &H8000
                ' (ROI).
                bolEnabled = (Not m_StCamera.HasHBinningSum()) Or Not (m_StCamera.ScanMode = &H8000)

                ' Horizontal sum sits in the low byte of BinningSumMode, so masking with &HFF
                ' leaves the value paired with OFF 0 or ON 1. Example: BinningSumMode = &H101
                ' gives 1 here and &H100 in the vertical branch.
                Dim uintBinningSumMode As UInt16 = CUShort(m_StCamera.BinningSumMode And &HFF)


                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt16)() { _
                        New CStComboBoxItem(Of UInt16)("OFF", &H0), _
                        New CStComboBoxItem(Of UInt16)("ON", &H1)}, _
                        uintBinningSumMode, bolEnabled)
                End With

            Case Fields.VBinningSumMode

                bolEnabled = (Not m_StCamera.HasVBinningSum()) Or Not (m_StCamera.ScanMode = &H8000)

                ' The high byte is kept in place rather than shifted down, which is why the
                ' vertical ON value is &H100.
                Dim uintBinningSumMode As UInt16 = CUShort(m_StCamera.BinningSumMode And &HFF00)


                With objStComboBox
                    .InitList(New CStComboBoxItem(Of UInt16)() { _
                        New CStComboBoxItem(Of UInt16)("OFF", &H0), _
                        New CStComboBoxItem(Of UInt16)("ON", &H100)}, _
                        uintBinningSumMode, bolEnabled)
                End With

       
            Case Fields.CurrentRegion

                ' True unless ScanMode is ROI and the camera reports at least two regions.
                bolEnabled = Not (m_StCamera.ScanMode = &H8000) Or (m_StCamera.MaxRegionCount < CONST_INTEGER_TWO)

                'Current Region
                Dim intCurrentRegion As Integer = m_StCamera.CurrentRegion

                ' One item per region, Region0 to Region(MaxRegionCount - 1), each valued by its
                ' index. A MaxRegionCount of 4 gives four items, and 0 gives an empty array.
                Dim objComboBoxItemArray(m_StCamera.MaxRegionCount - 1) As CStComboBoxItem(Of Integer)

                For index As Integer = CONST_INTEGER_ZERO To m_StCamera.MaxRegionCount - CONST_INTEGER_ONE

                    objComboBoxItemArray(index) = New CStComboBoxItem(Of Integer)("Region" & index.ToString, index)

                Next

                objStComboBox.InitList(objComboBoxItemArray, intCurrentRegion, bolEnabled)

            Case Fields.RegionMode

                ' False only when CurrentRegion is above 0, that is, when a region other than
                ' Region0 is current.
                bolEnabled = m_StCamera.CurrentRegion <= 0

                Dim bolRegionMode As Boolean = m_StCamera.RegionMode

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Boolean)() { _
                        New CStComboBoxItem(Of Boolean)("OFF", False), _
                        New CStComboBoxItem(Of Boolean)("ON", True)}, _
                        bolRegionMode, bolEnabled)
                End With

            Case Fields.HDR_CMOSIS4M_Mode

                ' HDR mode is OFF 0 and ON 1, with the flag left False.
                Dim byteHDR_CMOSIS4M_Mode As Byte = m_StCamera.HDR_CMOSIS4M_Mode

                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Byte)() { _
                        New CStComboBoxItem(Of Byte)("OFF", &H0), _
                        New CStComboBoxItem(Of Byte)("ON", &H1)}, _
                        byteHDR_CMOSIS4M_Mode, bolEnabled)
                End With


            Case Fields.HDR_CMOSIS4M_SlopeNum

                ' HDR_CMOSIS4M_Mode is a Byte, so <= 0 means exactly 0, and the flag is True
                ' whenever HDR mode is OFF.
                bolEnabled = m_StCamera.HDR_CMOSIS4M_Mode <= 0

                Dim byteHDR_CMOSIS4M_SlopeNum As Byte = m_StCamera.HDR_CMOSIS4M_SlopeNum

                ' Slope counts 1 to 3 use their own number as the value, and there is no 0 entry.
                With objStComboBox
                    .InitList(New CStComboBoxItem(Of Byte)() { _
                        New CStComboBoxItem(Of Byte)("1", &H1), _
                        New CStComboBoxItem(Of Byte)("2", &H2), _
                        New CStComboBoxItem(Of Byte)("3", &H3)}, _
                        byteHDR_CMOSIS4M_SlopeNum, bolEnabled)
                End With


        End Select

    End Sub

End Class
