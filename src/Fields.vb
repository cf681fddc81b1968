''' <summary>
''' Identifies the camera parameter a control edits.
''' </summary>
Public Enum Fields
    ''' <summary>
    ''' Values from here to ResetSwitch are implicit, 0 to 53.
    ''' </summary>
    WBMode
    ''' <summary>
    ''' HueSaturationMode is 1. Each implicit member is one more than the one above it, so inserting
    ''' or removing a member here renumbers every later implicit value.
    ''' </summary>
    HueSaturationMode
    ExposureMode
    TriggerSelector
    TriggerMode
    TriggerSource
    TriggerOverlap
    ExposureWaitHD
    ExposureWaitReadOut
    ExposureEnd
    CameraMemory
    NoiseReduction
    ScanMode
    ClockMode
    SharpnessMode
    YGammaMode
    RGammaMode
    GRGammaMode
    GBGammaMode
    BGammaMode

    ColorInterpolation
    Mirror
    Rotation
    IOInOut0
    IOInOut1
    IOInOut2
    IOInOut3
    IOMode0
    IOMode1
    IOMode2
    IOMode3
    IOPolarity0
    IOPolarity1
    IOPolarity2
    IOPolarity3
    IOStatus0
    IOStatus1
    IOStatus2
    IOStatus3
    LEDGreen

    LEDRed
    TransferBitsPerPixel
    DisplayPixelFormat
    HBinningSkipping
    VBinningSkipping
    VBlankForFPS
    SensorShutterMode
    ALCMode
    HBinningSumMode
    VBinningSumMode

    CurrentRegion
    RegionMode
    ShadingCorrectionMode
    ''' <summary>
    ''' ResetSwitch is 53. The explicit 54 on the next member repeats the value implicit numbering
    ''' would give anyway.
    ''' </summary>
    ResetSwitch
    '-------------------
    AdjustmentDigitalGain = 54
    HDR_CMOSIS4M_Mode
    HDR_CMOSIS4M_SlopeNum
    ''' <summary>
    ''' Exposure is 57 and Gain is 58, counting on from AdjustmentDigitalGain = 54.
    ''' </summary>
    Exposure
    Gain

    DigitalGain
    SharpnessGain
    SharpnessCoring
    YGamma
    RGamma

    GRGamma
    GBGamma
    BGamma
    WBRGain
    WBGRGain

    WBGBGain
    WBBGain
    Hue
    Saturation
    AutoTriggerTime

    TriggerDelay
    StrobeStartDelay
    StrobeEndDelay
    OutputPulseDelay
    OutputPulseDuration

    ReadOutDelay
    LineDebounceTime
    ImageOffsetX
    ImageOffsetY
    ImageWidth

    ImageHeight
    ALCTarget
    AEMinExposure
    AEMaxExposure
    AGCMinGain

    AGCMaxGain
    CameraGamma
    DigitalClamp
    AnalogBlackLevel
    HighChromaSuppressionStartLevel

    HighChromaSuppressionSuppressionLevel
    LowChromaSuppressionStartLevel
    LowChromaSuppressionSuppressionLevel
    ShadingCorrectionTarget
    HDR_CMOSIS4M_Vlow2

    HDR_CMOSIS4M_Vlow3
    HDR_CMOSIS4M_Knee1
    ''' <summary>
    ''' HDR_CMOSIS4M_Knee2 is 101. Adding one member anywhere above would make it 102, the same
    ''' value as TriggerSoftware_FrameStart.
    ''' </summary>
    HDR_CMOSIS4M_Knee2
    '-------------------
    TriggerSoftware_FrameStart = 102
    ''' <summary>
    ''' The explicit values 103 to 105 equal what implicit numbering would give, so these members
    ''' keep fixed values even if members above them change.
    ''' </summary>
    TriggerSoftware_ExposureStart = 103
    TriggerSoftware_ExposureEnd = 104
    TriggerSoftware_SensorReadOutStart = 105
    ResetFrameNo

    IsAutoTrigger
    CameraType
    FPGAVersion
    FirmVersion
    SDKVersion

    SwStatus0
    SwStatus1
    SwStatus2
    SwStatus3
    ''' <summary>
    ''' Temperature is 116, counted on from TriggerSoftware_SensorReadOutStart = 105.
    ''' </summary>
    Temperature
End Enum
