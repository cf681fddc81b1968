' Stand-in for the USB trigger camera's SDK (module StTrg), which can't be had here. It is not the
' maker's code: it was written from the program's own calls and simulates the attached cameras in
' memory. STTRG_STUB_CAMERAS (default 1) cameras are attached; STTRG_STUB_COLORARRAY=1 makes them
' monochrome; STTRG_STUB_RCVERROR=CODE,FRAME reports receive error CODE (hex) at frame FRAME.
' A camera makes a moving test pattern between StartTransfer and StopTransfer, about 30 frames a
' second, or one frame per software trigger while a trigger mode is on.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Threading

Public Module StTrg

    Public Delegate Sub funcTransferEndCallback(ByVal hCamera As IntPtr, ByVal dwFrameNo As UInteger, ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal wColorArray As UShort, ByVal pvRaw As IntPtr, ByVal lpContext As IntPtr)
    Public Delegate Sub funcExposureEndCallback(ByVal hCamera As IntPtr, ByVal dwFrameNo As UInteger, ByVal lpContext As IntPtr)
    Public Delegate Sub funcRcvErrorCallback(ByVal hCamera As IntPtr, ByVal dwErrorCode As UInteger, ByVal lpContext As IntPtr)

    Private Const SENSOR_WIDTH As Integer = 640
    Private Const SENSOR_HEIGHT As Integer = 480
    Private Const PIXEL_CLOCK As UInteger = 12000000UI
    Private Const PRODUCT_ID As UShort = &H112
    Private Const MAX_VBLANK As UInteger = 10000UI
    Private Const MAX_GAIN As UShort = 240
    Private Const MAX_DIGITAL_GAIN As UShort = 255
    Private Const MAX_LONG_EXPOSURE As UInteger = 65534UI
    Private Const MAX_DIGITAL_CLAMP As UShort = 64
    Private Const MAX_BLACK_LEVEL As UShort = 255

    Private Class StubCamera
        Public Index As Integer
        Public IsOpen As Boolean
        Public ColorArray As UShort
        Public Values As Dictionary(Of String, Long)
        Public Store As Dictionary(Of String, Long)
        Public UserName As String
        Public UserNo As UInteger
        Public TransferEnd As funcTransferEndCallback
        Public ExposureEnd As funcExposureEndCallback
        Public RcvError As funcRcvErrorCallback
        Public Context(2) As IntPtr
        Public Worker As Thread
        Public Running As Boolean
        Public FrameNo As UInteger
        Public Pending As Integer
        Public ExposureOpen As Boolean
        Public InvalidatePending As Integer
        Public LastWidth As UInteger
        Public LastHeight As UInteger
        Public LastColorArray As UShort
    End Class

    Private ReadOnly m_Cameras As New List(Of StubCamera)

    Private Function Cameras() As List(Of StubCamera)
        SyncLock m_Cameras
            If 0 = m_Cameras.Count Then
                Dim count As Integer
                If Not Integer.TryParse(Environment.GetEnvironmentVariable("STTRG_STUB_CAMERAS"), count) Then count = 1
                For i As Integer = 0 To count - 1
                    Dim cam As New StubCamera()
                    cam.Index = i
                    cam.UserName = "Camera " & (i + 1).ToString()
                    cam.UserNo = CUInt(i + 1)
                    m_Cameras.Add(cam)
                Next
            End If
            Return m_Cameras
        End SyncLock
    End Function

    ' Every stored setting with its default; a setting file holds exactly these keys.
    Private Function Defaults(ByVal cam As StubCamera) As Dictionary(Of String, Long)
        Dim d As New Dictionary(Of String, Long)
        For Each pair As String In ("ScanMode=0 RegionMode=1 OffsetX=0 OffsetY=0 Width=640 Height=480 " & _
            "RegionMode1=0 OffsetX1=0 OffsetY1=0 Width1=320 Height1=240 HSkipping=1 VSkipping=1 HBinning=1 VBinning=1 " & _
            "BinningSum=0 ClockMode=0 VBlank=0 ExposureClock=250 Gain=0 DigitalGain=64 ALCMode=0 ALCTarget=128 " & _
            "AGCMaxGain=240 AGCMinGain=0 AEMaxExposure=499 AEMinExposure=1 AdjustmentMode=0 TriggerMode=0 " & _
            "SensorShutterMode=0 ExposureMode=1 MirrorMode=0 LEDStatus=1 ResetSwitch=-1 WBR=128 WBGr=128 WBGb=128 WBB=128 " & _
            "WBMode=0 HueSatMode=0 Hue=0 Saturation=100 ChromaStart=255 ChromaLevel=0 LowChromaStart=0 LowChromaLevel=0 " & _
            "HDR0=256 HDR1=1345461770 ShadingMode=0 ShadingTarget=128 SharpnessMode=0 SharpnessGain=100 SharpnessCoring=0 " & _
            "IODirection=0 IOPolarity=0 IOStatus=0 CameraGamma=0 DigitalClamp=0 AnalogBlackLevel=0").Split(" "c)
            Dim kv() As String = pair.Split("="c)
            d(kv(0)) = Long.Parse(kv(1))
        Next
        d("TransferBits") = If(1 = cam.ColorArray, &H20, &H1)
        For i As Integer = 0 To 4
            d("TriggerMode2_" & i) = 0
            d("TriggerSource_" & i) = 1
            d("TriggerDelay_" & i) = 0
            d("TriggerOverlap_" & i) = 0
            d("GammaMode_" & i) = 0
            d("GammaValue_" & i) = 100
        Next
        For i As Integer = 0 To 3
            d("IOPinMode_" & i) = 0
        Next
        For i As Integer = 0 To 6
            d("TriggerTiming_" & i) = 0
            d("TimeOut_" & i) = 0
        Next
        Return d
    End Function

    Private Function GetCamera(ByVal hCamera As IntPtr) As StubCamera
        Dim i As Long = hCamera.ToInt64() - 1
        Dim attached As List(Of StubCamera) = Cameras()
        If i < 0 OrElse i >= attached.Count OrElse Not attached(CInt(i)).IsOpen Then
            Return Nothing
        End If
        Return attached(CInt(i))
    End Function

    Private Function Value(ByVal cam As StubCamera, ByVal key As String) As Long
        SyncLock cam
            Return cam.Values(key)
        End SyncLock
    End Function

    ' Reads a stored setting into the caller's variable; 0 when the handle is not an open camera
    ' or the camera has no such setting (a selector, pin or index out of its range).
    Private Function Read(Of T)(ByVal hCamera As IntPtr, ByVal key As String, ByRef result As T) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        Dim stored As Long
        If IsNothing(cam) Then Return 0
        SyncLock cam
            If Not cam.Values.TryGetValue(key, stored) Then Return 0
        End SyncLock
        result = CType(Convert.ChangeType(stored, GetType(T)), T)
        Return 1
    End Function

    ' Stores a setting within [min, max]; 0 when out of range or the camera is not open.
    Private Function Write(ByVal hCamera As IntPtr, ByVal key As String, ByVal newValue As Long, Optional ByVal max As Long = UInteger.MaxValue, Optional ByVal min As Long = 0) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) OrElse newValue > max OrElse newValue < min OrElse Not cam.Values.ContainsKey(key) Then Return 0
        SyncLock cam
            cam.Values(key) = newValue
        End SyncLock
        Return 1
    End Function

    ' Hands a fixed answer of the camera to the caller; 0 when the camera is not open.
    Private Function Answer(Of T)(ByVal hCamera As IntPtr, ByRef result As T, ByVal value As T) As Integer
        If IsNothing(GetCamera(hCamera)) Then Return 0
        result = value
        Return 1
    End Function

#Region "Camera and transfer"
    Public Function Open() As IntPtr
        For Each cam As StubCamera In Cameras()
            If Not cam.IsOpen Then
                ' The model is the one STTRG_STUB_COLORARRAY names when the camera is opened; a
                ' new model starts from its defaults.
                Dim colorArray As UShort
                If Not UShort.TryParse(Environment.GetEnvironmentVariable("STTRG_STUB_COLORARRAY"), colorArray) Then colorArray = 2
                If colorArray <> cam.ColorArray Then
                    cam.ColorArray = colorArray
                    cam.Values = Defaults(cam)
                    cam.Store = New Dictionary(Of String, Long)(cam.Values)
                End If
                cam.IsOpen = True
                Return New IntPtr(cam.Index + 1)
            End If
        Next
        Return New IntPtr(-1)
    End Function

    Public Function Close(ByVal hCamera As IntPtr) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        StopTransfer(hCamera)
        cam.IsOpen = False
        cam.TransferEnd = Nothing
        cam.ExposureEnd = Nothing
        cam.RcvError = Nothing
        Return 1
    End Function

    ''' <summary>
    ''' Reports the same fixed version numbers whatever library is installed, unlike the camera
    ''' library, which reports the version of its own DLL.
    ''' </summary>
    Public Function GetDllVersion(ByRef pdwFileVersionMS As UInteger, ByRef pdwFileVersionLS As UInteger, ByRef pdwProductVersionMS As UInteger, ByRef pdwProductVersionLS As UInteger) As Integer
        pdwFileVersionMS = &H10000UI
        pdwFileVersionLS = 0
        pdwProductVersionMS = &H10000UI
        pdwProductVersionLS = 0
        Return 1
    End Function

    Public Function GetCameraVersion(ByVal hCamera As IntPtr, ByRef pwUSBVendorID As UShort, ByRef pwUSBProductID As UShort, ByRef pwFPGAVersion As UShort, ByRef pwFirmVersion As UShort) As Integer
        If IsNothing(GetCamera(hCamera)) Then Return 0
        pwUSBVendorID = &H1234US
        pwUSBProductID = PRODUCT_ID
        pwFPGAVersion = &H101US
        pwFirmVersion = &H102US
        Return 1
    End Function

    Public Function GetProductName(ByVal hCamera As IntPtr, ByVal pszProductName As System.Text.StringBuilder, ByVal dwBufferSize As UInteger) As Integer
        If IsNothing(GetCamera(hCamera)) Then Return 0
        pszProductName.Length = 0
        pszProductName.Append("Trigger camera stand-in")
        Return 1
    End Function

    Public Function GetColorArray(ByVal hCamera As IntPtr, ByRef pwColorArray As UShort) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        pwColorArray = cam.ColorArray
        Return 1
    End Function

    Public Function ReadCameraUserID(ByVal hCamera As IntPtr, ByRef pdwCameraID As UInteger, ByVal pszCameraName As System.Text.StringBuilder, ByVal dwBufferSize As UInteger) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        pdwCameraID = cam.UserNo
        pszCameraName.Length = 0
        pszCameraName.Append(cam.UserName)
        Return 1
    End Function

    ''' <summary>
    ''' The new ID and name are held only in this process's memory, so each run starts again from
    ''' "Camera n" and number n; the camera library stores them in the camera itself, where they
    ''' outlast the program.
    ''' </summary>
    Public Function WriteCameraUserID(ByVal hCamera As IntPtr, ByVal dwCameraID As UInteger, ByVal pszCameraName As String, ByVal dwBufferSize As UInteger) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        cam.UserNo = dwCameraID
        cam.UserName = pszCameraName
        Return 1
    End Function

    ''' <summary>
    ''' The answer comes from one fixed list of function IDs, the same for colour and monochrome
    ''' cameras, while the camera library answers for the model that is attached.
    ''' </summary>
    Public Function HasFunction(ByVal hCamera As IntPtr, ByVal dwFunctionID As UInteger, ByRef pbHasFunction As Integer) As Integer
        If IsNothing(GetCamera(hCamera)) Then Return 0
        Select Case dwFunctionID
            Case 1, 2, 4, 18, 21, 22, 23, 28, 55, 56, 57, 58, 61, 68, 131, &H50006UI, &H90009UI, &H9000AUI, &H9000FUI, &HA0009UI
                pbHasFunction = 1
            Case Else
                pbHasFunction = 0
        End Select
        Return 1
    End Function

    Public Function SetTransferEndCallback(ByVal hCamera As IntPtr, ByVal func As funcTransferEndCallback, ByVal lpContext As IntPtr) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        cam.TransferEnd = func
        cam.Context(0) = lpContext
        Return 1
    End Function

    Public Function SetExposureEndCallback(ByVal hCamera As IntPtr, ByVal func As funcExposureEndCallback, ByVal lpContext As IntPtr) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        cam.ExposureEnd = func
        cam.Context(1) = lpContext
        Return 1
    End Function

    Public Function SetRcvErrorCallback(ByVal hCamera As IntPtr, ByVal func As funcRcvErrorCallback, ByVal lpContext As IntPtr) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        cam.RcvError = func
        cam.Context(2) = lpContext
        Return 1
    End Function

    Public Function StartTransfer(ByVal hCamera As IntPtr) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        If Not cam.Running Then
            cam.Running = True
            cam.Worker = New Thread(Sub() TransferLoop(hCamera, cam))
            cam.Worker.IsBackground = True
            cam.Worker.Start()
        End If
        Return 1
    End Function

    Public Function StopTransfer(ByVal hCamera As IntPtr) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        cam.Running = False
        ' A callback may be waiting on the caller's thread, so the wait is bounded.
        If Not IsNothing(cam.Worker) AndAlso Not Thread.CurrentThread.Equals(cam.Worker) Then
            cam.Worker.Join(2000)
        End If
        cam.Worker = Nothing
        Return 1
    End Function

    Public Function ClearBuffer(ByVal hCamera As IntPtr) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        Interlocked.Exchange(cam.Pending, 0)
        Return 1
    End Function

    Public Function ResetCounter(ByVal hCamera As IntPtr) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        cam.FrameNo = 0
        Return 1
    End Function

    Private Function IsTriggered(ByVal cam As StubCamera) As Boolean
        For Each selector As Integer In New Integer() {0, 2, 3, 4}
            If 0 <> Value(cam, "TriggerMode2_" & selector) Then Return True
        Next
        Return False
    End Function

    Private Sub TransferLoop(ByVal hCamera As IntPtr, ByVal cam As StubCamera)
        Dim clock As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        Dim nextFrame As Double = 0
        While cam.Running
            If IsTriggered(cam) Then
                If 0 < cam.Pending Then
                    Interlocked.Decrement(cam.Pending)
                    Deliver(hCamera, cam)
                End If
                nextFrame = clock.Elapsed.TotalMilliseconds
            ElseIf clock.Elapsed.TotalMilliseconds >= nextFrame Then
                Dim fps As Single = 0
                GetOutputFPS(hCamera, fps)
                nextFrame = Math.Max(nextFrame + 1000.0 / Math.Max(fps, 1.0F), clock.Elapsed.TotalMilliseconds - 100)
                Deliver(hCamera, cam)
            End If
            Thread.Sleep(2)
        End While
    End Sub

    ' Frame size from region 0's window after skipping and binning.
    Private Sub FrameSize(ByVal cam As StubCamera, ByRef width As UInteger, ByRef height As UInteger, ByRef stepX As Integer, ByRef stepY As Integer)
        stepX = CInt(Math.Max(1, Value(cam, "HSkipping")) * Math.Max(1, Value(cam, "HBinning")))
        stepY = CInt(Math.Max(1, Value(cam, "VSkipping")) * Math.Max(1, Value(cam, "VBinning")))
        If &H10 = Value(cam, "ScanMode") Then
            stepX *= 2
            stepY *= 2
        End If
        width = CUInt(Math.Max(2, (Value(cam, "Width") \ stepX) And Not 1L))
        height = CUInt(Math.Max(2, (Value(cam, "Height") \ stepY) And Not 1L))
    End Sub

    ' Bayer channel at (x, y): 0 R, 1 Gr, 2 Gb, 3 B. Colour arrays 2 to 5 put R at (0,0), (1,0), (0,1), (1,1).
    Private Function Channel(ByVal colorArray As UShort, ByVal x As Integer, ByVal y As Integer) As Integer
        Dim shift As Integer = Math.Max(0, colorArray - 2)
        Return (((y + (shift >> 1)) And 1) << 1) Or ((x + shift) And 1)
    End Function

    Private Sub Deliver(ByVal hCamera As IntPtr, ByVal cam As StubCamera)
        cam.FrameNo += 1UI
        Dim frameNo As UInteger = cam.FrameNo
        Dim errorSetting() As String = ("" & Environment.GetEnvironmentVariable("STTRG_STUB_RCVERROR")).Split(","c)
        If 2 = errorSetting.Length AndAlso errorSetting(1).Trim() = frameNo.ToString() Then
            If Not IsNothing(cam.RcvError) Then cam.RcvError(hCamera, Convert.ToUInt32(errorSetting(0).Trim(), 16), cam.Context(2))
            Return
        End If

        Dim width, height As UInteger
        Dim stepX, stepY As Integer
        FrameSize(cam, width, height, stepX, stepY)
        Dim bits As UInteger = CUInt(Value(cam, "TransferBits"))
        Dim maxLevel As Integer = If(8 = BitsOf(bits), 255, 1023)
        Dim gainDB As Single = 0
        GetGainDBFromSettingValue(hCamera, CUShort(Value(cam, "Gain")), gainDB)
        Dim level As Double = Value(cam, "ExposureClock") / 250.0 * Math.Pow(10, gainDB / 20) * Value(cam, "DigitalGain") / 64.0 * maxLevel / 255.0
        Dim hardwareMirror As Long = Value(cam, "MirrorMode")
        Dim offsetX As Integer = CInt(Value(cam, "OffsetX"))
        Dim offsetY As Integer = CInt(Value(cam, "OffsetY"))
        Dim bytesPerPixel As Integer = If(8 = BitsOf(bits), 1, 2)
        Dim raw(CInt(width * height) * bytesPerPixel - 1) As Byte
        For y As Integer = 0 To CInt(height) - 1
            Dim sy As Integer = offsetY + y * stepY
            If 0 <> (hardwareMirror And &H20) Then sy = offsetY + (CInt(height) - 1 - y) * stepY
            For x As Integer = 0 To CInt(width) - 1
                Dim sx As Integer = offsetX + x * stepX
                If 0 <> (hardwareMirror And &H10) Then sx = offsetX + (CInt(width) - 1 - x) * stepX
                ' A moving colour ramp with a dark grid every 80 sensor pixels.
                Dim r As Integer = ((sx + CInt(frameNo Mod 160UI) * 4) Mod SENSOR_WIDTH) * 255 \ SENSOR_WIDTH
                Dim g As Integer = sy * 255 \ SENSOR_HEIGHT
                Dim v As Integer
                If 1 = cam.ColorArray Then
                    v = (g + 255) \ 3
                Else
                    Select Case Channel(cam.ColorArray, x, y)
                        Case 0 : v = r
                        Case 3 : v = 255 - r
                        Case Else : v = g
                    End Select
                End If
                If 0 = (sx Mod 80) OrElse 0 = (sy Mod 80) Then v \= 4
                v = CInt(Math.Min(maxLevel, v * level))
                If 1 = bytesPerPixel Then
                    raw(y * CInt(width) + x) = CByte(v)
                Else
                    raw((y * CInt(width) + x) * 2) = CByte(v And &HFF)
                    raw((y * CInt(width) + x) * 2 + 1) = CByte(v >> 8)
                End If
            Next
        Next
        cam.LastWidth = width
        cam.LastHeight = height
        cam.LastColorArray = cam.ColorArray
        If Not IsNothing(cam.ExposureEnd) Then cam.ExposureEnd(hCamera, frameNo, cam.Context(1))
        Dim handle As GCHandle = GCHandle.Alloc(raw, GCHandleType.Pinned)
        Try
            If Not IsNothing(cam.TransferEnd) Then cam.TransferEnd(hCamera, frameNo, width, height, cam.ColorArray, handle.AddrOfPinnedObject(), cam.Context(0))
        Finally
            handle.Free()
        End Try
    End Sub

    Private Function BitsOf(ByVal transferBits As UInteger) As Integer
        Select Case transferBits
            Case &H2, &H40, &H10000, &H100000 : Return 10
            Case &H4, &H80, &H20000, &H200000 : Return 12
            Case &H8, &H100 : Return 14
            Case &H10, &H200 : Return 16
        End Select
        Return 8
    End Function

    Public Function TriggerSoftware(ByVal hCamera As IntPtr, ByVal dwTriggerSelector As UInteger) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        Dim supported As Integer = 0
        IsTriggerSelectorSupported(hCamera, dwTriggerSelector, supported)
        If 0 = supported Then Return 0
        Dim triggerControlled As Boolean = (3 = Value(cam, "ExposureMode") AndAlso (2UI = dwTriggerSelector OrElse 3UI = dwTriggerSelector))
        ' Trigger controlled: ExposureStart opens the exposure, and each ExposureEnd then ends it
        ' with a frame while the next exposure begins.
        If triggerControlled AndAlso 3UI = dwTriggerSelector AndAlso cam.ExposureOpen Then
            Interlocked.Increment(cam.Pending)
            Return 1
        End If
        If 0 = Value(cam, "TriggerMode2_" & dwTriggerSelector) OrElse 1 <> Value(cam, "TriggerSource_" & dwTriggerSelector) Then Return 0
        If triggerControlled Then
            cam.ExposureOpen = (2UI = dwTriggerSelector)
            Return If(cam.ExposureOpen, 1, 0)
        End If
        Interlocked.Increment(cam.Pending)
        Return 1
    End Function

    Public Function IsTriggerSelectorSupported(ByVal hCamera As IntPtr, ByVal dwTriggerSelector As UInteger, ByRef pbSupported As Integer) As Integer
        If IsNothing(GetCamera(hCamera)) Then Return 0
        pbSupported = If(dwTriggerSelector <= 4UI AndAlso 1UI <> dwTriggerSelector, 1, 0)
        Return 1
    End Function

    Public Function SetDelayedInvalidateRequest(ByVal hCamera As IntPtr, ByVal hWnd As IntPtr) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        Dim ctrl As Control = Control.FromHandle(hWnd)
        If IsNothing(cam) OrElse IsNothing(ctrl) OrElse Not ctrl.IsHandleCreated Then Return 0
        ' Requests that arrive before the window has repainted are merged into one.
        If 0 = Interlocked.Exchange(cam.InvalidatePending, 1) Then
            Try
                ctrl.BeginInvoke(New MethodInvoker(Sub()
                                                       cam.InvalidatePending = 0
                                                       ctrl.Invalidate()
                                                   End Sub))
            Catch ex As InvalidOperationException
                cam.InvalidatePending = 0
            End Try
        End If
        Return 1
    End Function
#End Region

#Region "Settings"
    Public Function GetEnableScanMode(ByVal hCamera As IntPtr, ByRef pwEnableScanMode As UShort) As Integer
        Return Answer(hCamera, pwEnableScanMode, &H8013US)
    End Function

    ''' <summary>
    ''' Every camera reports the same 640 x 480, whatever model is asked, while the camera library
    ''' gives the size of the attached camera's sensor.
    ''' </summary>
    Public Function GetMaximumImageSize(ByVal hCamera As IntPtr, ByRef pdwWidth As UInteger, ByRef pdwHeight As UInteger) As Integer
        If IsNothing(GetCamera(hCamera)) Then Return 0
        pdwWidth = SENSOR_WIDTH
        pdwHeight = SENSOR_HEIGHT
        Return 1
    End Function

    Public Function GetMaxROICount(ByVal hCamera As IntPtr, ByRef pdwMaxROICount As UInteger) As Integer
        Return Answer(hCamera, pdwMaxROICount, 2UI)
    End Function

    Public Function GetScanMode(ByVal hCamera As IntPtr, ByRef pwScanMode As UShort, ByRef pdwOffsetX As UInteger, ByRef pdwOffsetY As UInteger, ByRef pdwWidth As UInteger, ByRef pdwHeight As UInteger) As Integer
        Dim regionMode As Integer = 0
        Return Read(hCamera, "ScanMode", pwScanMode) And GetROI(hCamera, 0, regionMode, pdwOffsetX, pdwOffsetY, pdwWidth, pdwHeight)
    End Function

    ' Each scan mode but ROI fixes the window: Partial_2 and Partial_4 keep the middle half or
    ' quarter of the lines, Binning reads the whole sensor at half size.
    Public Function SetScanMode(ByVal hCamera As IntPtr, ByVal wScanMode As UShort, ByVal dwOffsetX As UInteger, ByVal dwOffsetY As UInteger, ByVal dwWidth As UInteger, ByVal dwHeight As UInteger) As Integer
        Select Case wScanMode
            Case 0, &H10
                Return Write(hCamera, "ScanMode", wScanMode) And SetROI(hCamera, 0, 1, 0, 0, SENSOR_WIDTH, SENSOR_HEIGHT)
            Case &H1, &H2
                Dim lines As UInteger = CUInt(SENSOR_HEIGHT \ (2 * wScanMode))
                Return Write(hCamera, "ScanMode", wScanMode) And SetROI(hCamera, 0, 1, 0, (SENSOR_HEIGHT - lines) \ 2, SENSOR_WIDTH, lines)
            Case &H8000
                Return Write(hCamera, "ScanMode", wScanMode) And SetROI(hCamera, 0, 1, dwOffsetX, dwOffsetY, dwWidth, dwHeight)
        End Select
        Return 0
    End Function

    Private Function RegionKey(ByVal nRegion As Integer) As String
        Return If(0 = nRegion, "", nRegion.ToString())
    End Function

    Public Function GetROI(ByVal hCamera As IntPtr, ByVal nRegion As Integer, ByRef pnRegionMode As Integer, ByRef pdwOffsetX As UInteger, ByRef pdwOffsetY As UInteger, ByRef pdwWidth As UInteger, ByRef pdwHeight As UInteger) As Integer
        Dim key As String = RegionKey(nRegion)
        Return Read(hCamera, "RegionMode" & key, pnRegionMode) And Read(hCamera, "OffsetX" & key, pdwOffsetX) And Read(hCamera, "OffsetY" & key, pdwOffsetY) And _
            Read(hCamera, "Width" & key, pdwWidth) And Read(hCamera, "Height" & key, pdwHeight)
    End Function

    ' The window is kept on the sensor: size first (even, at least 4), then the offset.
    Public Function SetROI(ByVal hCamera As IntPtr, ByVal nRegion As Integer, ByVal nRegionMode As Integer, ByVal dwOffsetX As UInteger, ByVal dwOffsetY As UInteger, ByVal dwWidth As UInteger, ByVal dwHeight As UInteger) As Integer
        Dim key As String = RegionKey(nRegion)
        Dim width As Long = Math.Min(SENSOR_WIDTH, Math.Max(4, dwWidth And Not 1UI))
        Dim height As Long = Math.Min(SENSOR_HEIGHT, Math.Max(4, dwHeight And Not 1UI))
        Return Write(hCamera, "RegionMode" & key, nRegionMode, 1) And Write(hCamera, "Width" & key, width) And Write(hCamera, "Height" & key, height) And _
            Write(hCamera, "OffsetX" & key, Math.Min(dwOffsetX, SENSOR_WIDTH - width)) And Write(hCamera, "OffsetY" & key, Math.Min(dwOffsetY, SENSOR_HEIGHT - height))
    End Function

    Public Function DecodingCombinedMultiROI(ByVal hCamera As IntPtr, ByVal dwRegion As UInteger, ByVal pvRaw As IntPtr, ByRef ppvRegion As IntPtr, ByRef pdwWidth As UInteger, ByRef pdwHeight As UInteger, ByRef pdwOffsetX As UInteger) As Integer
        ' The stand-in's frames hold region 0 only, which is handed on as it is.
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        ppvRegion = pvRaw
        pdwWidth = cam.LastWidth
        pdwHeight = cam.LastHeight
        pdwOffsetX = 0
        Return 1
    End Function

    Public Function GetSkippingAndBinning(ByVal hCamera As IntPtr, ByRef pbyteHSkipping As Byte, ByRef pbyteVSkipping As Byte, ByRef pbyteHBinning As Byte, ByRef pbyteVBinning As Byte) As Integer
        Return Read(hCamera, "HSkipping", pbyteHSkipping) And Read(hCamera, "VSkipping", pbyteVSkipping) And Read(hCamera, "HBinning", pbyteHBinning) And Read(hCamera, "VBinning", pbyteVBinning)
    End Function

    Public Function SetSkippingAndBinning(ByVal hCamera As IntPtr, ByVal byteHSkipping As Byte, ByVal byteVSkipping As Byte, ByVal byteHBinning As Byte, ByVal byteVBinning As Byte) As Integer
        Return Write(hCamera, "HSkipping", byteHSkipping, 4, 1) And Write(hCamera, "VSkipping", byteVSkipping, 4, 1) And Write(hCamera, "HBinning", byteHBinning, 2, 1) And Write(hCamera, "VBinning", byteVBinning, 2, 1)
    End Function

    Public Function GetBinningSumMode(ByVal hCamera As IntPtr, ByRef pwValue As UShort) As Integer
        Return Read(hCamera, "BinningSum", pwValue)
    End Function
    Public Function SetBinningSumMode(ByVal hCamera As IntPtr, ByVal wValue As UShort) As Integer
        Return Write(hCamera, "BinningSum", wValue)
    End Function

    Public Function GetEnableTransferBitsPerPixel(ByVal hCamera As IntPtr, ByRef pdwEnableTransferBitsPerPixel As UInteger) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        pdwEnableTransferBitsPerPixel = If(1 = cam.ColorArray, &H60UI, &H3UI)
        Return 1
    End Function
    Public Function GetTransferBitsPerPixel(ByVal hCamera As IntPtr, ByRef pdwTransferBitsPerPixel As UInteger) As Integer
        Return Read(hCamera, "TransferBits", pdwTransferBitsPerPixel)
    End Function
    Public Function SetTransferBitsPerPixel(ByVal hCamera As IntPtr, ByVal dwTransferBitsPerPixel As UInteger) As Integer
        Dim enabled As UInteger = 0
        GetEnableTransferBitsPerPixel(hCamera, enabled)
        If 0 = (enabled And dwTransferBitsPerPixel) Then Return 0
        Return Write(hCamera, "TransferBits", dwTransferBitsPerPixel)
    End Function

    Public Function GetEnableClockMode(ByVal hCamera As IntPtr, ByRef pdwEnableClockMode As UInteger) As Integer
        Return Answer(hCamera, pdwEnableClockMode, &H3UI)
    End Function
    ' Normal, 1/2 (mode 1) and 1/4 (mode 2) of the pixel clock.
    Public Function GetClock(ByVal hCamera As IntPtr, ByRef pdwClockMode As UInteger, ByRef pdwClock As UInteger) As Integer
        Dim ret As Integer = Read(hCamera, "ClockMode", pdwClockMode)
        pdwClock = PIXEL_CLOCK >> CInt(pdwClockMode)
        Return ret
    End Function
    Public Function SetClock(ByVal hCamera As IntPtr, ByVal dwClockMode As UInteger, ByVal dwClock As UInteger) As Integer
        Return Write(hCamera, "ClockMode", dwClockMode, 2)
    End Function

    ' A line is the window width plus 140 clocks; a frame is the window height plus 20 lines and
    ' the V-blank, and at least one line longer than the exposure.
    Public Function GetFrameClock(ByVal hCamera As IntPtr, ByRef pwClocksPerLine As UShort, ByRef pwLinesPerFrame As UShort) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        pwClocksPerLine = CUShort(Value(cam, "Width") + 140)
        pwLinesPerFrame = CUShort(Math.Min(UShort.MaxValue, Math.Max(Value(cam, "Height") + 20 + Value(cam, "VBlank"), Value(cam, "ExposureClock") + 1)))
        Return 1
    End Function
    Public Function GetOutputFPS(ByVal hCamera As IntPtr, ByRef pfFPS As Single) As Integer
        Dim clocksPerLine, lines As UShort
        Dim clockMode, clock As UInteger
        If 0 = (GetFrameClock(hCamera, clocksPerLine, lines) And GetClock(hCamera, clockMode, clock)) Then Return 0
        pfFPS = CSng(clock / (CDbl(clocksPerLine) * lines))
        Return 1
    End Function
    Public Function GetVBlankForFPS(ByVal hCamera As IntPtr, ByRef pdwVLines As UInteger) As Integer
        Return Read(hCamera, "VBlank", pdwVLines)
    End Function
    Public Function SetVBlankForFPS(ByVal hCamera As IntPtr, ByVal dwVLines As UInteger) As Integer
        Return Write(hCamera, "VBlank", dwVLines, MAX_VBLANK)
    End Function
    Public Function GetMaxVBlankForFPS(ByVal hCamera As IntPtr, ByRef pdwMaxVLines As UInteger) As Integer
        Return Answer(hCamera, pdwMaxVLines, MAX_VBLANK)
    End Function

    ' Exposure is counted in lines.
    Public Function GetExposureClock(ByVal hCamera As IntPtr, ByRef pdwExposureClock As UInteger) As Integer
        Return Read(hCamera, "ExposureClock", pdwExposureClock)
    End Function
    Public Function SetExposureClock(ByVal hCamera As IntPtr, ByVal dwExposureClock As UInteger) As Integer
        Dim max As UInteger = 0
        GetMaxLongExposureClock(hCamera, max)
        Return Write(hCamera, "ExposureClock", dwExposureClock, max)
    End Function
    Public Function GetMaxShortExposureClock(ByVal hCamera As IntPtr, ByRef pdwMaxExposureClock As UInteger) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        pdwMaxExposureClock = CUInt(Value(cam, "Height") + 19 + Value(cam, "VBlank"))
        Return 1
    End Function
    Public Function GetMaxLongExposureClock(ByVal hCamera As IntPtr, ByRef pdwMaxExposureClock As UInteger) As Integer
        Return Answer(hCamera, pdwMaxExposureClock, MAX_LONG_EXPOSURE)
    End Function
    Public Function GetExposureTimeFromClock(ByVal hCamera As IntPtr, ByVal dwExposureClock As UInteger, ByRef pfExposureTime As Single) As Integer
        Dim clocksPerLine, lines As UShort
        Dim clockMode, clock As UInteger
        If 0 = (GetFrameClock(hCamera, clocksPerLine, lines) And GetClock(hCamera, clockMode, clock)) Then Return 0
        pfExposureTime = CSng(CDbl(dwExposureClock) * clocksPerLine / clock)
        Return 1
    End Function

    ' Analog gain in 0.1 dB steps up to 24 dB.
    Public Function GetGain(ByVal hCamera As IntPtr, ByRef pwGain As UShort) As Integer
        Return Read(hCamera, "Gain", pwGain)
    End Function
    Public Function SetGain(ByVal hCamera As IntPtr, ByVal wGain As UShort) As Integer
        Return Write(hCamera, "Gain", wGain, MAX_GAIN)
    End Function
    Public Function GetMaxGain(ByVal hCamera As IntPtr, ByRef pwMaxGain As UShort) As Integer
        Return Answer(hCamera, pwMaxGain, MAX_GAIN)
    End Function
    Public Function GetGainDBFromSettingValue(ByVal hCamera As IntPtr, ByVal wGain As UShort, ByRef pfGainDB As Single) As Integer
        If IsNothing(GetCamera(hCamera)) Then Return 0
        pfGainDB = wGain / 10.0F
        Return 1
    End Function

    ' Digital gain: 64 is x1.00.
    Public Function GetDigitalGain(ByVal hCamera As IntPtr, ByRef pwDigitalGain As UShort) As Integer
        Return Read(hCamera, "DigitalGain", pwDigitalGain)
    End Function
    Public Function SetDigitalGain(ByVal hCamera As IntPtr, ByVal wDigitalGain As UShort) As Integer
        Return Write(hCamera, "DigitalGain", wDigitalGain, MAX_DIGITAL_GAIN)
    End Function
    Public Function GetMaxDigitalGain(ByVal hCamera As IntPtr, ByRef pwMaxDigitalGain As UShort) As Integer
        Return Answer(hCamera, pwMaxDigitalGain, MAX_DIGITAL_GAIN)
    End Function
    Public Function GetDigitalGainTimesFromSettingValue(ByVal hCamera As IntPtr, ByVal wDigitalGain As UShort, ByRef pfTimes As Single) As Integer
        If IsNothing(GetCamera(hCamera)) Then Return 0
        pfTimes = wDigitalGain / 64.0F
        Return 1
    End Function
    Public Function GetDigitalGainSettingValueFromGainTimes(ByVal hCamera As IntPtr, ByVal fTimes As Single, ByRef pwDigitalGain As UShort) As Integer
        If IsNothing(GetCamera(hCamera)) Then Return 0
        pwDigitalGain = CUShort(Math.Min(MAX_DIGITAL_GAIN, fTimes * 64))
        Return 1
    End Function

    Public Function GetALCMode(ByVal hCamera As IntPtr, ByRef pbyteMode As Byte) As Integer
        Return Read(hCamera, "ALCMode", pbyteMode)
    End Function
    Public Function SetALCMode(ByVal hCamera As IntPtr, ByVal byteMode As Byte) As Integer
        Return Write(hCamera, "ALCMode", byteMode, 6)
    End Function
    Public Function GetALCTargetLevel(ByVal hCamera As IntPtr, ByRef pwLevel As UShort) As Integer
        Return Read(hCamera, "ALCTarget", pwLevel)
    End Function
    Public Function SetALCTargetLevel(ByVal hCamera As IntPtr, ByVal wLevel As UShort) As Integer
        Return Write(hCamera, "ALCTarget", wLevel, 255)
    End Function
    Public Function GetAGCMaxGain(ByVal hCamera As IntPtr, ByRef pwGain As UShort) As Integer
        Return Read(hCamera, "AGCMaxGain", pwGain)
    End Function
    Public Function SetAGCMaxGain(ByVal hCamera As IntPtr, ByVal wGain As UShort) As Integer
        Return Write(hCamera, "AGCMaxGain", wGain, MAX_GAIN)
    End Function
    Public Function GetAGCMinGain(ByVal hCamera As IntPtr, ByRef pwGain As UShort) As Integer
        Return Read(hCamera, "AGCMinGain", pwGain)
    End Function
    Public Function SetAGCMinGain(ByVal hCamera As IntPtr, ByVal wGain As UShort) As Integer
        Return Write(hCamera, "AGCMinGain", wGain, MAX_GAIN)
    End Function
    Public Function GetAEMaxExposureClock(ByVal hCamera As IntPtr, ByRef pdwClock As UInteger) As Integer
        Return Read(hCamera, "AEMaxExposure", pdwClock)
    End Function
    Public Function SetAEMaxExposureClock(ByVal hCamera As IntPtr, ByVal dwClock As UInteger) As Integer
        Return Write(hCamera, "AEMaxExposure", dwClock, MAX_LONG_EXPOSURE)
    End Function
    Public Function GetAEMinExposureClock(ByVal hCamera As IntPtr, ByRef pdwClock As UInteger) As Integer
        Return Read(hCamera, "AEMinExposure", pdwClock)
    End Function
    Public Function SetAEMinExposureClock(ByVal hCamera As IntPtr, ByVal dwClock As UInteger) As Integer
        Return Write(hCamera, "AEMinExposure", dwClock, MAX_LONG_EXPOSURE)
    End Function
    Public Function GetAdjustmentMode(ByVal hCamera As IntPtr, ByRef pdwMode As UInteger) As Integer
        Return Read(hCamera, "AdjustmentMode", pdwMode)
    End Function
    Public Function SetAdjustmentMode(ByVal hCamera As IntPtr, ByVal dwMode As UInteger) As Integer
        Return Write(hCamera, "AdjustmentMode", dwMode)
    End Function

    ' Software ALC: modes 1 to 6 move exposure (AE) or gain (AGC) toward the target level; the
    ' one-shot modes 4 to 6 switch ALC off once the level is reached. Flags: 1 exposure, 2 gain changed.
    Public Function ALC(ByVal hCamera As IntPtr, ByVal wBrightness As UShort, ByRef pdwFlags As UInteger) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        pdwFlags = 0
        Dim mode As Long = Value(cam, "ALCMode")
        Dim target As Long = Value(cam, "ALCTarget")
        If 0 = mode Then Return 1
        If Math.Abs(wBrightness - target) <= 4 Then
            If 4 <= mode Then Write(hCamera, "ALCMode", 0)
            Return 1
        End If
        Dim useAE As Boolean = (mode <> 3 AndAlso mode <> 6)
        Dim useAGC As Boolean = (mode <> 2 AndAlso mode <> 5)
        Dim exposure As Long = Value(cam, "ExposureClock")
        Dim wanted As Long = CLng(exposure * target / Math.Max(1, CInt(wBrightness)))
        wanted = Math.Max(Value(cam, "AEMinExposure"), Math.Min(Value(cam, "AEMaxExposure"), wanted))
        If useAE AndAlso wanted <> exposure Then
            Write(hCamera, "ExposureClock", wanted)
            pdwFlags = 1
        ElseIf useAGC Then
            Dim gain As Long = Value(cam, "Gain") + If(wBrightness < target, 10, -10)
            gain = Math.Max(Value(cam, "AGCMinGain"), Math.Min(Value(cam, "AGCMaxGain"), gain))
            If gain <> Value(cam, "Gain") Then
                Write(hCamera, "Gain", gain)
                pdwFlags = 2
            End If
        End If
        Return 1
    End Function

    Public Function GetTriggerMode(ByVal hCamera As IntPtr, ByRef pdwTriggerMode As UInteger) As Integer
        Return Read(hCamera, "TriggerMode", pdwTriggerMode)
    End Function
    Public Function SetTriggerMode(ByVal hCamera As IntPtr, ByVal dwTriggerMode As UInteger) As Integer
        Return Write(hCamera, "TriggerMode", dwTriggerMode)
    End Function
    Public Function GetTriggerMode2(ByVal hCamera As IntPtr, ByVal dwTriggerSelector As UInteger, ByRef pdwTriggerMode As UInteger) As Integer
        Return Read(hCamera, "TriggerMode2_" & dwTriggerSelector, pdwTriggerMode)
    End Function
    Public Function SetTriggerMode2(ByVal hCamera As IntPtr, ByVal dwTriggerSelector As UInteger, ByVal dwTriggerMode As UInteger) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If Not IsNothing(cam) Then cam.ExposureOpen = False
        Return Write(hCamera, "TriggerMode2_" & dwTriggerSelector, dwTriggerMode, 1)
    End Function
    Public Function GetTriggerSource(ByVal hCamera As IntPtr, ByVal dwTriggerSelector As UInteger, ByRef pdwTriggerSource As UInteger) As Integer
        Return Read(hCamera, "TriggerSource_" & dwTriggerSelector, pdwTriggerSource)
    End Function
    Public Function SetTriggerSource(ByVal hCamera As IntPtr, ByVal dwTriggerSelector As UInteger, ByVal dwTriggerSource As UInteger) As Integer
        Return Write(hCamera, "TriggerSource_" & dwTriggerSelector, dwTriggerSource, 5)
    End Function
    Public Function GetTriggerDelay(ByVal hCamera As IntPtr, ByVal dwTriggerSelector As UInteger, ByRef pdwDelay As UInteger) As Integer
        Return Read(hCamera, "TriggerDelay_" & dwTriggerSelector, pdwDelay)
    End Function
    Public Function SetTriggerDelay(ByVal hCamera As IntPtr, ByVal dwTriggerSelector As UInteger, ByVal dwDelay As UInteger) As Integer
        Return Write(hCamera, "TriggerDelay_" & dwTriggerSelector, dwDelay)
    End Function
    Public Function GetTriggerOverlap(ByVal hCamera As IntPtr, ByVal dwTriggerSelector As UInteger, ByRef pdwOverlap As UInteger) As Integer
        Return Read(hCamera, "TriggerOverlap_" & dwTriggerSelector, pdwOverlap)
    End Function
    Public Function SetTriggerOverlap(ByVal hCamera As IntPtr, ByVal dwTriggerSelector As UInteger, ByVal dwOverlap As UInteger) As Integer
        Return Write(hCamera, "TriggerOverlap_" & dwTriggerSelector, dwOverlap, 2)
    End Function
    Public Function GetTriggerTiming(ByVal hCamera As IntPtr, ByVal dwType As UInteger, ByRef pdwValue As UInteger) As Integer
        Return Read(hCamera, "TriggerTiming_" & dwType, pdwValue)
    End Function
    Public Function SetTriggerTiming(ByVal hCamera As IntPtr, ByVal dwType As UInteger, ByVal dwValue As UInteger) As Integer
        Return Write(hCamera, "TriggerTiming_" & dwType, dwValue)
    End Function
    Public Function GetTimeOut(ByVal hCamera As IntPtr, ByVal dwType As UInteger, ByRef pdwTimeOut As UInteger) As Integer
        Return Read(hCamera, "TimeOut_" & dwType, pdwTimeOut)
    End Function
    Public Function SetTimeOut(ByVal hCamera As IntPtr, ByVal dwType As UInteger, ByVal dwTimeOut As UInteger) As Integer
        Return Write(hCamera, "TimeOut_" & dwType, dwTimeOut)
    End Function
    Public Function GetSensorShutterMode(ByVal hCamera As IntPtr, ByRef pdwMode As UInteger) As Integer
        Return Read(hCamera, "SensorShutterMode", pdwMode)
    End Function
    Public Function SetSensorShutterMode(ByVal hCamera As IntPtr, ByVal dwMode As UInteger) As Integer
        Return Write(hCamera, "SensorShutterMode", dwMode, 1)
    End Function
    Public Function GetExposureMode(ByVal hCamera As IntPtr, ByRef pdwMode As UInteger) As Integer
        Return Read(hCamera, "ExposureMode", pdwMode)
    End Function
    Public Function SetExposureMode(ByVal hCamera As IntPtr, ByVal dwMode As UInteger) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If Not IsNothing(cam) Then cam.ExposureOpen = False
        Return Write(hCamera, "ExposureMode", dwMode, 3)
    End Function

    Public Function GetMirrorMode(ByVal hCamera As IntPtr, ByRef pbyteMirrorMode As Byte) As Integer
        Return Read(hCamera, "MirrorMode", pbyteMirrorMode)
    End Function
    Public Function SetMirrorMode(ByVal hCamera As IntPtr, ByVal byteMirrorMode As Byte) As Integer
        If 0 <> (byteMirrorMode And Not &H30) Then Return 0
        Return Write(hCamera, "MirrorMode", byteMirrorMode)
    End Function

    Public Function GetIOExistence(ByVal hCamera As IntPtr, ByRef pdwExistence As UInteger) As Integer
        Return Answer(hCamera, pdwExistence, &HFUI)
    End Function
    Public Function GetIOPinDirection(ByVal hCamera As IntPtr, ByRef pdwDirection As UInteger) As Integer
        Return Read(hCamera, "IODirection", pdwDirection)
    End Function
    Public Function SetIOPinDirection(ByVal hCamera As IntPtr, ByVal dwDirection As UInteger) As Integer
        Return Write(hCamera, "IODirection", dwDirection, &HF)
    End Function
    Public Function GetIOPinMode(ByVal hCamera As IntPtr, ByVal bytePinNo As Byte, ByRef pdwMode As UInteger) As Integer
        Return Read(hCamera, "IOPinMode_" & bytePinNo, pdwMode)
    End Function
    Public Function SetIOPinMode(ByVal hCamera As IntPtr, ByVal bytePinNo As Byte, ByVal dwMode As UInteger) As Integer
        Return Write(hCamera, "IOPinMode_" & bytePinNo, dwMode)
    End Function
    Public Function GetIOPinPolarity(ByVal hCamera As IntPtr, ByRef pdwPolarity As UInteger) As Integer
        Return Read(hCamera, "IOPolarity", pdwPolarity)
    End Function
    Public Function SetIOPinPolarity(ByVal hCamera As IntPtr, ByVal dwPolarity As UInteger) As Integer
        Return Write(hCamera, "IOPolarity", dwPolarity, &HF)
    End Function
    Public Function GetIOPinStatus(ByVal hCamera As IntPtr, ByRef pdwStatus As UInteger) As Integer
        Return Read(hCamera, "IOStatus", pdwStatus)
    End Function
    Public Function SetIOPinStatus(ByVal hCamera As IntPtr, ByVal dwStatus As UInteger) As Integer
        Return Write(hCamera, "IOStatus", dwStatus, &HF)
    End Function
    ' The switches read as the input pins' status.
    Public Function GetSwStatus(ByVal hCamera As IntPtr, ByRef pdwStatus As UInteger) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        pdwStatus = CUInt(Value(cam, "IOStatus") And Not Value(cam, "IODirection"))
        Return 1
    End Function
    Public Function GetLEDExistence(ByVal hCamera As IntPtr, ByRef pdwExistence As UInteger) As Integer
        Return Answer(hCamera, pdwExistence, &H3UI)
    End Function
    Public Function GetLEDStatus(ByVal hCamera As IntPtr, ByRef pdwStatus As UInteger) As Integer
        Return Read(hCamera, "LEDStatus", pdwStatus)
    End Function
    Public Function SetLEDStatus(ByVal hCamera As IntPtr, ByVal dwStatus As UInteger) As Integer
        Return Write(hCamera, "LEDStatus", dwStatus, 3)
    End Function
    Public Function GetResetSwitchEnabled(ByVal hCamera As IntPtr, ByRef pbEnabled As Integer) As Integer
        Return Read(hCamera, "ResetSwitch", pbEnabled)
    End Function
    Public Function SetResetSwitchEnabled(ByVal hCamera As IntPtr, ByVal bEnabled As Integer) As Integer
        Return Write(hCamera, "ResetSwitch", bEnabled, 0, -1)
    End Function
    ''' <summary>
    ''' Reports a constant 38 for sensor 1 and fails for any other sensor number, whereas the camera
    ''' library reads the temperature from the camera, so its value changes as the camera warms or
    ''' cools.
    ''' </summary>
    Public Function GetDeviceTemperature(ByVal hCamera As IntPtr, ByVal dwSensor As UInteger, ByRef pnTemperature As Integer) As Integer
        If IsNothing(GetCamera(hCamera)) OrElse 1UI <> dwSensor Then Return 0
        pnTemperature = 38
        Return 1
    End Function

    Public Function GetWhiteBalanceMode(ByVal hCamera As IntPtr, ByRef pbyteMode As Byte) As Integer
        Return Read(hCamera, "WBMode", pbyteMode)
    End Function
    Public Function SetWhiteBalanceMode(ByVal hCamera As IntPtr, ByVal byteMode As Byte) As Integer
        Return Write(hCamera, "WBMode", byteMode, 3)
    End Function
    Public Function GetWhiteBalanceGain(ByVal hCamera As IntPtr, ByRef pwR As UShort, ByRef pwGr As UShort, ByRef pwGb As UShort, ByRef pwB As UShort) As Integer
        Return Read(hCamera, "WBR", pwR) And Read(hCamera, "WBGr", pwGr) And Read(hCamera, "WBGb", pwGb) And Read(hCamera, "WBB", pwB)
    End Function
    Public Function SetWhiteBalanceGain(ByVal hCamera As IntPtr, ByVal wR As UShort, ByVal wGr As UShort, ByVal wGb As UShort, ByVal wB As UShort) As Integer
        Return Write(hCamera, "WBR", wR, 511) And Write(hCamera, "WBGr", wGr, 511) And Write(hCamera, "WBGb", wGb, 511) And Write(hCamera, "WBB", wB, 511)
    End Function
    Public Function GetHueSaturationMode(ByVal hCamera As IntPtr, ByRef pbyteMode As Byte, ByRef pnHue As Short, ByRef pwSaturation As UShort) As Integer
        Return Read(hCamera, "HueSatMode", pbyteMode) And Read(hCamera, "Hue", pnHue) And Read(hCamera, "Saturation", pwSaturation)
    End Function
    Public Function SetHueSaturationMode(ByVal hCamera As IntPtr, ByVal byteMode As Byte, ByVal nHue As Short, ByVal wSaturation As UShort) As Integer
        Return Write(hCamera, "HueSatMode", byteMode, 1) And Write(hCamera, "Hue", nHue, 1800, -1800) And Write(hCamera, "Saturation", wSaturation, 200)
    End Function
    Public Function GetChromaSuppression(ByVal hCamera As IntPtr, ByRef pwStartLevel As UShort, ByRef pwSuppression As UShort) As Integer
        Return Read(hCamera, "ChromaStart", pwStartLevel) And Read(hCamera, "ChromaLevel", pwSuppression)
    End Function
    Public Function SetChromaSuppression(ByVal hCamera As IntPtr, ByVal wStartLevel As UShort, ByVal wSuppression As UShort) As Integer
        Return Write(hCamera, "ChromaStart", wStartLevel, 255) And Write(hCamera, "ChromaLevel", wSuppression, 255)
    End Function
    Public Function GetLowChromaSuppression(ByVal hCamera As IntPtr, ByRef pwStartLevel As UShort, ByRef pwSuppression As UShort) As Integer
        Return Read(hCamera, "LowChromaStart", pwStartLevel) And Read(hCamera, "LowChromaLevel", pwSuppression)
    End Function
    Public Function SetLowChromaSuppression(ByVal hCamera As IntPtr, ByVal wStartLevel As UShort, ByVal wSuppression As UShort) As Integer
        Return Write(hCamera, "LowChromaStart", wStartLevel, 255) And Write(hCamera, "LowChromaLevel", wSuppression, 255)
    End Function

    Public Function GetHDRType(ByVal hCamera As IntPtr, ByRef pdwType As UInteger) As Integer
        Return Answer(hCamera, pdwType, 1UI)
    End Function
    ' The HDR parameter block is two 32-bit words; without a buffer only its size is given.
    Public Function GetHDRParameter(ByVal hCamera As IntPtr, ByVal pvBuffer As IntPtr, ByRef pdwSize As UInteger) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        If Not IntPtr.Zero.Equals(pvBuffer) Then
            If pdwSize < 8UI Then Return 0
            Marshal.WriteInt32(pvBuffer, 0, CInt(Value(cam, "HDR0")))
            Marshal.WriteInt32(pvBuffer, 4, CInt(Value(cam, "HDR1")))
        End If
        pdwSize = 8
        Return 1
    End Function
    Public Function SetHDRParameter(ByVal hCamera As IntPtr, ByVal pvBuffer As IntPtr, ByVal dwSize As UInteger) As Integer
        If dwSize < 8UI OrElse IntPtr.Zero.Equals(pvBuffer) Then Return 0
        Return Write(hCamera, "HDR0", Marshal.ReadInt32(pvBuffer, 0), Integer.MaxValue, Integer.MinValue) And _
            Write(hCamera, "HDR1", Marshal.ReadInt32(pvBuffer, 4), Integer.MaxValue, Integer.MinValue)
    End Function

    Public Function GetShadingCorrectionMode(ByVal hCamera As IntPtr, ByRef pdwMode As UInteger) As Integer
        Return Read(hCamera, "ShadingMode", pdwMode)
    End Function
    Public Function SetShadingCorrectionMode(ByVal hCamera As IntPtr, ByVal dwMode As UInteger) As Integer
        Return Write(hCamera, "ShadingMode", dwMode, 4)
    End Function
    Public Function GetShadingCorrectionTarget(ByVal hCamera As IntPtr, ByRef pwTarget As UShort) As Integer
        Return Read(hCamera, "ShadingTarget", pwTarget)
    End Function
    Public Function SetShadingCorrectionTarget(ByVal hCamera As IntPtr, ByVal wTarget As UShort) As Integer
        Return Write(hCamera, "ShadingTarget", wTarget, 255)
    End Function
    Public Function GetSharpnessMode(ByVal hCamera As IntPtr, ByRef pbyteMode As Byte, ByRef pwGain As UShort, ByRef pbyteCoring As Byte) As Integer
        Return Read(hCamera, "SharpnessMode", pbyteMode) And Read(hCamera, "SharpnessGain", pwGain) And Read(hCamera, "SharpnessCoring", pbyteCoring)
    End Function
    Public Function SetSharpnessMode(ByVal hCamera As IntPtr, ByVal byteMode As Byte, ByVal wGain As UShort, ByVal byteCoring As Byte) As Integer
        Return Write(hCamera, "SharpnessMode", byteMode, 1) And Write(hCamera, "SharpnessGain", wGain, 500) And Write(hCamera, "SharpnessCoring", byteCoring, 255)
    End Function
    ' Gamma targets: 0 Y, 1 R, 2 Gr, 3 Gb, 4 B. Mode 0 off, 1 on (value / 100), 2 reverse.
    Public Function GetGammaModeEx(ByVal hCamera As IntPtr, ByVal byteTarget As Byte, ByRef pbyteMode As Byte, ByRef pwGamma As UShort, ByRef pnBlackClip As Short, ByRef pbyteWhiteClip As Byte, ByVal pvReserved As IntPtr) As Integer
        pnBlackClip = 0
        pbyteWhiteClip = 255
        Return Read(hCamera, "GammaMode_" & byteTarget, pbyteMode) And Read(hCamera, "GammaValue_" & byteTarget, pwGamma)
    End Function
    Public Function SetGammaModeEx(ByVal hCamera As IntPtr, ByVal byteTarget As Byte, ByVal byteMode As Byte, ByVal wGamma As UShort, ByVal nBlackClip As Short, ByVal byteWhiteClip As Byte, ByVal pvReserved As IntPtr) As Integer
        Return Write(hCamera, "GammaMode_" & byteTarget, byteMode, 2) And Write(hCamera, "GammaValue_" & byteTarget, wGamma, 500, 1)
    End Function
    Public Function GetCameraGammaValue(ByVal hCamera As IntPtr, ByRef pwValue As UShort) As Integer
        Return Read(hCamera, "CameraGamma", pwValue)
    End Function
    Public Function SetCameraGammaValue(ByVal hCamera As IntPtr, ByVal wValue As UShort) As Integer
        Return Write(hCamera, "CameraGamma", wValue, 40)
    End Function
    Public Function GetDigitalClamp(ByVal hCamera As IntPtr, ByRef pwValue As UShort) As Integer
        Return Read(hCamera, "DigitalClamp", pwValue)
    End Function
    Public Function SetDigitalClamp(ByVal hCamera As IntPtr, ByVal wValue As UShort) As Integer
        Return Write(hCamera, "DigitalClamp", wValue, MAX_DIGITAL_CLAMP)
    End Function
    Public Function GetMaxDigitalClamp(ByVal hCamera As IntPtr, ByRef pwValue As UShort) As Integer
        Return Answer(hCamera, pwValue, MAX_DIGITAL_CLAMP)
    End Function
    Public Function GetAnalogBlackLevel(ByVal hCamera As IntPtr, ByRef pwValue As UShort) As Integer
        Return Read(hCamera, "AnalogBlackLevel", pwValue)
    End Function
    Public Function SetAnalogBlackLevel(ByVal hCamera As IntPtr, ByVal wValue As UShort) As Integer
        Return Write(hCamera, "AnalogBlackLevel", wValue, MAX_BLACK_LEVEL)
    End Function
    Public Function GetMaxAnalogBlackLevel(ByVal hCamera As IntPtr, ByRef pwValue As UShort) As Integer
        Return Answer(hCamera, pwValue, MAX_BLACK_LEVEL)
    End Function

    ' The camera's settings store: &H2000 writes, &H1000 reads, &H8000 restores the defaults;
    ' &H400 (defect pixels) has no data here and just succeeds.
    Public Function CameraSetting(ByVal hCamera As IntPtr, ByVal wMode As UShort) As Integer
        ' The settings store here is a dictionary in process memory, rebuilt from the defaults
        ' each time the program starts, so a saved store does not outlast the program as it does
        ' on a camera driven by the camera library.
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        SyncLock cam
            If 0 <> (wMode And &H8000) Then
                cam.Values = Defaults(cam)
            ElseIf 0 <> (wMode And &H2000) AndAlso 0 <> (wMode And &H800) Then
                cam.Store = New Dictionary(Of String, Long)(cam.Values)
            ElseIf 0 <> (wMode And &H1000) AndAlso 0 <> (wMode And &H800) Then
                cam.Values = New Dictionary(Of String, Long)(cam.Store)
            ElseIf 0 = (wMode And &H400) Then
                Return 0
            End If
        End SyncLock
        Return 1
    End Function

    Private Function SettingSection() As String
        Return String.Format("Camera-{0:X4}", PRODUCT_ID)
    End Function

    ' Writes every stored setting as a key of the section "Camera-<product ID>".
    Public Function WriteSettingFile(ByVal hCamera As IntPtr, ByVal pszFileName As String) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        Dim ret As Integer = Native.WritePrivateProfileString(SettingSection(), "ProductID", PRODUCT_ID.ToString(), pszFileName)
        For Each key As String In New List(Of String)(cam.Values.Keys)
            ret = ret And Native.WritePrivateProfileString(SettingSection(), key, Value(cam, key).ToString(), pszFileName)
        Next
        Return If(0 = ret, 0, 1)
    End Function

    ' A file without this product's section is not a settings file and changes nothing; a key
    ' missing from the file keeps its value.
    Public Function ReadSettingFile(ByVal hCamera As IntPtr, ByVal pszFileName As String) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) OrElse Not IO.File.Exists(pszFileName) Then Return 0
        If PRODUCT_ID <> Native.GetPrivateProfileInt(SettingSection(), "ProductID", 0, pszFileName) Then Return 0
        For Each key As String In New List(Of String)(cam.Values.Keys)
            Dim text As New System.Text.StringBuilder(64)
            Native.GetPrivateString(SettingSection(), key, Value(cam, key).ToString(), text, text.Capacity, pszFileName)
            Dim fileValue As Long
            If Long.TryParse(text.ToString(), fileValue) Then Write(hCamera, key, fileValue, Long.MaxValue, Long.MinValue)
        Next
        Return 1
    End Function
#End Region

#Region "Image processing"
    Private Function ReadBytes(ByVal p As IntPtr, ByVal size As Integer) As Byte()
        Dim data(size - 1) As Byte
        Marshal.Copy(p, data, 0, size)
        Return data
    End Function

    Private Function BytesPerPixel(ByVal dwPixelFormat As UInteger) As Integer
        Return If(4UI = dwPixelFormat, 3, If(8UI = dwPixelFormat, 4, 1))
    End Function

    ' Row length in bytes, padded to 4 bytes as the program's buffers are.
    Private Function Pitch(ByVal dwWidth As UInteger, ByVal dwPixelFormat As UInteger) As Integer
        Return (CInt(dwWidth) * BytesPerPixel(dwPixelFormat) + 3) And Not 3
    End Function

    Public Function ConvTo8BitsImage(ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal dwTransferBitsPerPixel As UInteger, ByVal pvSrc As IntPtr, ByVal pbyteDst As IntPtr) As Integer
        Dim count As Integer = CInt(dwWidth * dwHeight)
        Dim shift As Integer = BitsOf(dwTransferBitsPerPixel) - 8
        If 0 = shift Then
            Marshal.Copy(ReadBytes(pvSrc, count), 0, pbyteDst, count)
            Return 1
        End If
        Dim src() As Byte = ReadBytes(pvSrc, count * 2)
        Dim dst(count - 1) As Byte
        For i As Integer = 0 To count - 1
            dst(i) = CByte(Math.Min(255, (CInt(src(i * 2)) Or (CInt(src(i * 2 + 1)) << 8)) >> shift))
        Next
        Marshal.Copy(dst, 0, pbyteDst, count)
        Return 1
    End Function

    ' Averages of the window: 0 all pixels, 1 Gr, 2 Gb, 3 R, 4 B.
    Public Function GetAveragePixelValue(ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal wColorArray As UShort, ByVal dwBytesPerPixel As UInteger, ByVal pvRaw As IntPtr, ByVal dwX As UInteger, ByVal dwY As UInteger, ByVal dwAreaWidth As UInteger, ByVal dwAreaHeight As UInteger, ByVal pfAverage As IntPtr) As Integer
        Dim raw() As Byte = ReadBytes(pvRaw, CInt(dwWidth * dwHeight))
        Dim sums(4) As Double
        Dim counts(4) As Double
        Dim slot() As Integer = {3, 1, 2, 4}
        For y As Integer = CInt(dwY) To CInt(Math.Min(dwHeight, dwY + dwAreaHeight)) - 1
            For x As Integer = CInt(dwX) To CInt(Math.Min(dwWidth, dwX + dwAreaWidth)) - 1
                Dim v As Byte = raw(y * CInt(dwWidth) + x)
                sums(0) += v
                counts(0) += 1
                If 1 <> wColorArray Then
                    Dim i As Integer = slot(Channel(wColorArray, x, y))
                    sums(i) += v
                    counts(i) += 1
                End If
            Next
        Next
        Dim averages(4) As Single
        For i As Integer = 0 To 4
            If 0 < counts(i) Then averages(i) = CSng(sums(i) / counts(i))
        Next
        Marshal.Copy(averages, 0, pfAverage, 5)
        Return 1
    End Function

    ' Manual white balance applies the gains (128 is x1); Full Auto and One Shot first set them
    ' so that every channel averages like green, and One Shot then becomes Manual.
    Public Function WhiteBalance(ByVal hCamera As IntPtr, ByVal pvRaw As IntPtr) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        Dim mode As Long = Value(cam, "WBMode")
        If 0 = mode OrElse 1 = cam.LastColorArray Then Return 1
        Dim w As Integer = CInt(cam.LastWidth)
        Dim h As Integer = CInt(cam.LastHeight)
        Dim raw() As Byte = ReadBytes(pvRaw, w * h)
        Dim keys() As String = {"WBR", "WBGr", "WBGb", "WBB"}
        If 2 <= mode Then
            Dim sums(3) As Double
            For y As Integer = 0 To h - 1
                For x As Integer = 0 To w - 1
                    sums(Channel(cam.LastColorArray, x, y)) += raw(y * w + x)
                Next
            Next
            Dim green As Double = (sums(1) + sums(2)) / 2
            For c As Integer = 0 To 3
                Write(hCamera, keys(c), CLng(Math.Min(511, 128 * green / Math.Max(1, sums(c)))))
            Next
            If 3 = mode Then Write(hCamera, "WBMode", 1)
        End If
        Dim gains(3) As Long
        For c As Integer = 0 To 3
            gains(c) = Value(cam, keys(c))
        Next
        For y As Integer = 0 To h - 1
            For x As Integer = 0 To w - 1
                raw(y * w + x) = CByte(Math.Min(255, raw(y * w + x) * gains(Channel(cam.LastColorArray, x, y)) \ 128))
            Next
        Next
        Marshal.Copy(raw, 0, pvRaw, raw.Length)
        Return 1
    End Function

    ' Look-up table for a gamma mode (0 off, 1 on, 2 reverse) and value (gamma x 100).
    Private Function GammaTable(ByVal cam As StubCamera, ByVal target As Integer) As Byte()
        Dim table(255) As Byte
        Dim mode As Long = Value(cam, "GammaMode_" & target)
        Dim gamma As Double = Value(cam, "GammaValue_" & target) / 100.0
        For i As Integer = 0 To 255
            Select Case mode
                Case 1 : table(i) = CByte(Math.Round(255 * Math.Pow(i / 255.0, 1 / gamma)))
                Case 2 : table(i) = CByte(Math.Round(255 * Math.Pow(i / 255.0, gamma)))
                Case Else : table(i) = CByte(i)
            End Select
        Next
        Return table
    End Function

    Public Function RawColorGamma(ByVal hCamera As IntPtr, ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal wColorArray As UShort, ByVal pvRaw As IntPtr) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        If 1 = wColorArray OrElse 0 = Value(cam, "GammaMode_1") + Value(cam, "GammaMode_2") + Value(cam, "GammaMode_3") + Value(cam, "GammaMode_4") Then Return 1
        Dim tables()() As Byte = {GammaTable(cam, 1), GammaTable(cam, 2), GammaTable(cam, 3), GammaTable(cam, 4)}
        Dim w As Integer = CInt(dwWidth)
        Dim raw() As Byte = ReadBytes(pvRaw, CInt(dwWidth * dwHeight))
        For i As Integer = 0 To raw.Length - 1
            raw(i) = tables(Channel(wColorArray, i Mod w, i \ w))(raw(i))
        Next
        Marshal.Copy(raw, 0, pvRaw, raw.Length)
        Return 1
    End Function

    Public Function BGRGamma(ByVal hCamera As IntPtr, ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal dwPixelFormat As UInteger, ByVal pbyteBGR As IntPtr) As Integer
        Dim cam As StubCamera = GetCamera(hCamera)
        If IsNothing(cam) Then Return 0
        If 0 = Value(cam, "GammaMode_0") Then Return 1
        Dim table() As Byte = GammaTable(cam, 0)
        Dim data() As Byte = ReadBytes(pbyteBGR, Pitch(dwWidth, dwPixelFormat) * CInt(dwHeight))
        For i As Integer = 0 To data.Length - 1
            data(i) = table(data(i))
        Next
        Marshal.Copy(data, 0, pbyteBGR, data.Length)
        Return 1
    End Function

    ' Mirror (low nibble: 1 horizontal, 2 vertical) then rotation (1 clockwise, 2 counter-
    ' clockwise); width, height and the colour array follow the new image.
    Public Function MirrorRotation(ByVal byteMirrorMode As Byte, ByVal byteRotationMode As Byte, ByRef pdwWidth As UInteger, ByRef pdwHeight As UInteger, ByRef pwColorArray As UShort, ByVal pvRaw As IntPtr) As Integer
        Dim w As Integer = CInt(pdwWidth)
        Dim h As Integer = CInt(pdwHeight)
        Dim rotation As Integer = If(byteRotationMode > 2, 0, CInt(byteRotationMode))
        If 0 = (byteMirrorMode And 3) AndAlso 0 = rotation Then Return 1
        Dim newW As Integer = If(0 = rotation, w, h)
        Dim newH As Integer = If(0 = rotation, h, w)
        ' Position in the source of the new image's pixel (x, y).
        Dim source As Func(Of Integer, Integer, Point) = Function(x As Integer, y As Integer)
                                                             Dim p As Point
                                                             Select Case rotation
                                                                 Case 1 : p = New Point(y, h - 1 - x)
                                                                 Case 2 : p = New Point(w - 1 - y, x)
                                                                 Case Else : p = New Point(x, y)
                                                             End Select
                                                             If 0 <> (byteMirrorMode And 1) Then p.X = w - 1 - p.X
                                                             If 0 <> (byteMirrorMode And 2) Then p.Y = h - 1 - p.Y
                                                             Return p
                                                         End Function
        Dim raw() As Byte = ReadBytes(pvRaw, w * h)
        Dim result(raw.Length - 1) As Byte
        For y As Integer = 0 To newH - 1
            For x As Integer = 0 To newW - 1
                Dim p As Point = source(x, y)
                result(y * newW + x) = raw(p.Y * w + p.X)
            Next
        Next
        Marshal.Copy(result, 0, pvRaw, result.Length)
        If 1 <> pwColorArray Then
            For i As Integer = 0 To 3
                Dim p As Point = source(i And 1, i >> 1)
                If 0 = Channel(pwColorArray, p.X, p.Y) Then
                    pwColorArray = CUShort(2 + i)
                    Exit For
                End If
            Next
        End If
        pdwWidth = CUInt(newW)
        pdwHeight = CUInt(newH)
        Return 1
    End Function

    ' Writes one pixel of the given pixel format (1 Mono8, 4 BGR24, 8 BGR32).
    Private Sub PutPixel(ByVal dst() As Byte, ByVal offset As Integer, ByVal dwPixelFormat As UInteger, ByVal b As Integer, ByVal g As Integer, ByVal r As Integer)
        If 1 = BytesPerPixel(dwPixelFormat) Then
            dst(offset) = CByte((r * 77 + g * 150 + b * 29) >> 8)
        Else
            dst(offset) = CByte(b)
            dst(offset + 1) = CByte(g)
            dst(offset + 2) = CByte(r)
        End If
    End Sub

    ' Methods: 0 none as mono, 1 none in colour (each pixel its own channel), 2 nearest neighbour
    ' (the 2x2 cell), 3 to 5 bilinear (the 3x3 neighbours).
    Public Function ColorInterpolation(ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal wColorArray As UShort, ByVal pvRaw As IntPtr, ByVal pbyteBGR As IntPtr, ByVal byteMethod As Byte, ByVal dwPixelFormat As UInteger) As Integer
        Dim w As Integer = CInt(dwWidth)
        Dim h As Integer = CInt(dwHeight)
        Dim raw() As Byte = ReadBytes(pvRaw, w * h)
        Dim rowPitch As Integer = Pitch(dwWidth, dwPixelFormat)
        Dim bpp As Integer = BytesPerPixel(dwPixelFormat)
        Dim dst(rowPitch * h - 1) As Byte
        Dim rgb(3) As Integer
        Dim counts(3) As Integer
        Dim pattern(3) As Integer
        For i As Integer = 0 To 3
            pattern(i) = Channel(wColorArray, i And 1, i >> 1)
        Next
        For y As Integer = 0 To h - 1
            For x As Integer = 0 To w - 1
                Dim v As Integer = raw(y * w + x)
                Dim offset As Integer = y * rowPitch + x * bpp
                If 1 = wColorArray OrElse 0 = byteMethod Then
                    PutPixel(dst, offset, dwPixelFormat, v, v, v)
                    Continue For
                End If
                Array.Clear(rgb, 0, 4)
                Array.Clear(counts, 0, 4)
                If 1 = byteMethod Then
                    rgb(pattern(((y And 1) << 1) Or (x And 1))) = v
                    counts(pattern(((y And 1) << 1) Or (x And 1))) = 1
                Else
                    Dim x0 As Integer = If(2 = byteMethod, x And Not 1, x - 1)
                    Dim y0 As Integer = If(2 = byteMethod, y And Not 1, y - 1)
                    Dim size As Integer = If(2 = byteMethod, 2, 3)
                    For yy As Integer = Math.Max(0, y0) To Math.Min(h - 1, y0 + size - 1)
                        For xx As Integer = Math.Max(0, x0) To Math.Min(w - 1, x0 + size - 1)
                            Dim c As Integer = pattern(((yy And 1) << 1) Or (xx And 1))
                            rgb(c) += raw(yy * w + xx)
                            counts(c) += 1
                        Next
                    Next
                End If
                For c As Integer = 0 To 3
                    If 0 < counts(c) Then rgb(c) \= counts(c)
                Next
                Dim green As Integer = If(0 < counts(1) AndAlso 0 < counts(2), (rgb(1) + rgb(2)) \ 2, rgb(1) + rgb(2))
                PutPixel(dst, offset, dwPixelFormat, rgb(3), green, rgb(0))
            Next
        Next
        Marshal.Copy(dst, 0, pbyteBGR, dst.Length)
        Return 1
    End Function

    ' BGR_08 input (3 bytes a pixel) into the given pixel format.
    Public Function ConvYUVOrBGRToBGRImage(ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal dwTransferBitsPerPixel As UInteger, ByVal pbyteSrc As IntPtr, ByVal dwPixelFormat As UInteger, ByVal pbyteBGR As IntPtr) As Integer
        If &H400UI <> dwTransferBitsPerPixel Then Return 0
        Dim w As Integer = CInt(dwWidth)
        Dim src() As Byte = ReadBytes(pbyteSrc, w * CInt(dwHeight) * 3)
        Dim rowPitch As Integer = Pitch(dwWidth, dwPixelFormat)
        Dim dst(rowPitch * CInt(dwHeight) - 1) As Byte
        For i As Integer = 0 To w * CInt(dwHeight) - 1
            PutPixel(dst, (i \ w) * rowPitch + (i Mod w) * BytesPerPixel(dwPixelFormat), dwPixelFormat, src(i * 3), src(i * 3 + 1), src(i * 3 + 2))
        Next
        Marshal.Copy(dst, 0, pbyteBGR, dst.Length)
        Return 1
    End Function

    ' These corrections are not simulated: the image is handed on unchanged.
    Public Function NoiseReduction(ByVal hCamera As IntPtr, ByVal dwMode As UInteger, ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal wColorArray As UShort, ByVal pvRaw As IntPtr) As Integer
        Return If(IsNothing(GetCamera(hCamera)), 0, 1)
    End Function
    Public Function ShadingCorrection(ByVal hCamera As IntPtr, ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal dwLinePitch As UInteger, ByVal pvRaw As IntPtr, ByVal wBitsPerPixel As UShort) As Integer
        Return If(IsNothing(GetCamera(hCamera)), 0, 1)
    End Function
    Public Function HueSaturationColorMatrix(ByVal hCamera As IntPtr, ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal dwPixelFormat As UInteger, ByVal pbyteBGR As IntPtr) As Integer
        Return If(IsNothing(GetCamera(hCamera)), 0, 1)
    End Function
    Public Function Sharpness(ByVal hCamera As IntPtr, ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal dwPixelFormat As UInteger, ByVal pbyteBGR As IntPtr) As Integer
        Return If(IsNothing(GetCamera(hCamera)), 0, 1)
    End Function

    ' The image buffer as a 24-bit bitmap.
    Private Function ToBitmap(ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal dwPixelFormat As UInteger, ByVal pbyteBGR As IntPtr) As Bitmap
        Dim w As Integer = CInt(dwWidth)
        Dim h As Integer = CInt(dwHeight)
        Dim bpp As Integer = BytesPerPixel(dwPixelFormat)
        Dim rowPitch As Integer = Pitch(dwWidth, dwPixelFormat)
        Dim src() As Byte = ReadBytes(pbyteBGR, rowPitch * h)
        Dim bmp As New Bitmap(w, h, PixelFormat.Format24bppRgb)
        Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.WriteOnly, PixelFormat.Format24bppRgb)
        Dim dst(data.Stride * h - 1) As Byte
        For y As Integer = 0 To h - 1
            For x As Integer = 0 To w - 1
                Dim s As Integer = y * rowPitch + x * bpp
                For c As Integer = 0 To 2
                    dst(y * data.Stride + x * 3 + c) = src(s + If(1 = bpp, 0, c))
                Next
            Next
        Next
        Marshal.Copy(dst, 0, data.Scan0, dst.Length)
        bmp.UnlockBits(data)
        Return bmp
    End Function

    ' hDC is the window handle that the Windows stand-in's GetDC hands back.
    Public Function Draw(ByVal hCamera As IntPtr, ByVal hDC As IntPtr, ByVal dwDestX As UInteger, ByVal dwDestY As UInteger, ByVal dwDestWidth As UInteger, ByVal dwDestHeight As UInteger, ByVal dwSrcX As UInteger, ByVal dwSrcY As UInteger, ByVal dwSrcWidth As UInteger, ByVal dwSrcHeight As UInteger, ByVal dwImageWidth As UInteger, ByVal dwImageHeight As UInteger, ByVal pbyteBGR As IntPtr, ByVal dwPixelFormat As UInteger) As Integer
        Dim ctrl As Control = Control.FromHandle(hDC)
        If IsNothing(GetCamera(hCamera)) OrElse IsNothing(ctrl) Then Return 0
        Using bmp As Bitmap = ToBitmap(dwImageWidth, dwImageHeight, dwPixelFormat, pbyteBGR), g As Graphics = ctrl.CreateGraphics()
            g.DrawImage(bmp, New Rectangle(CInt(dwDestX), CInt(dwDestY), CInt(dwDestWidth), CInt(dwDestHeight)), _
                New Rectangle(CInt(dwSrcX), CInt(dwSrcY), CInt(dwSrcWidth), CInt(dwSrcHeight)), GraphicsUnit.Pixel)
        End Using
        Return 1
    End Function

    ' Saves as .bmp, .tif or .jpg by the file's extension (bitmap for any other).
    Public Function SaveImage(ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal dwPixelFormat As UInteger, ByVal pbyteBGR As IntPtr, ByVal pszFileName As String, ByVal dwParam As UInteger) As Integer
        Dim format As ImageFormat = ImageFormat.Bmp
        Select Case IO.Path.GetExtension(pszFileName).ToLowerInvariant()
            Case ".tif", ".tiff" : format = ImageFormat.Tiff
            Case ".jpg", ".jpeg" : format = ImageFormat.Jpeg
        End Select
        Try
            Using bmp As Bitmap = ToBitmap(dwWidth, dwHeight, dwPixelFormat, pbyteBGR)
                bmp.Save(pszFileName, format)
            End Using
        Catch ex As Exception When TypeOf ex Is Runtime.InteropServices.ExternalException OrElse TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
            Return 0
        End Try
        Return 1
    End Function
#End Region

End Module
