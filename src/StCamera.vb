' Wraps one StTrg camera handle. It registers native callbacks that turn each received frame into
' a BGR preview, and it exposes camera settings as properties that forward to StTrg. Frames arrive
' in OnTransferEnd, are converted according to TransferBitsPerPixel, and pass through
' ImageProcessingRaw and ImageProcessingBGR. They end in a receiving bitmap that is swapped with
' the display bitmap under a mutex, so Draw and SaveImage read a finished frame. Many setters stop
' the transfer, apply the change, start it again and raise SettingUpdated, so the camera is
' streaming afterwards even if it was stopped before. Region, bits-per-pixel and HDR values are
' cached in fields that ReadCurrentSetting refills after bulk changes, and an optional
' auto-trigger loop re-arms a one-shot timer from TriggerSoftware.
Imports StTrgDisplayVB2005.StTrg

''' <summary>
''' Each instance holds one camera handle from construction until Close. The constructor does not
''' call StartTransfer; the shared Open function builds an instance from the selection dialog and
''' starts its transfer before returning it.
''' </summary>
Public Class StCamera
    Private INVALID_HANDLE_VALUE As IntPtr = New IntPtr(-1)
    ''' <summary>
    ''' Native handle passed to every StTrg call. IsOpened treats IntPtr.Zero as closed, and Close
    ''' sets the handle back to zero, after which the guarded getters return their defaults and the
    ''' guarded setters do nothing.
    ''' </summary>
    Private m_hCamera As IntPtr
    ''' <summary>
    ''' Frame-rate meter created with 100 in the constructor before any callback is set;
    ''' OnTransferEnd feeds it once per received frame and GetFPS reads it.
    ''' </summary>
    Private m_FramePerSec As FramePerSec = Nothing
    ''' <summary>
    ''' DLL version words filled by GetDllVersion in the constructor; SDKVersion splits the
    ''' file-version pair into four 16-bit parts.
    ''' </summary>
    Private m_dwFileVersionMS As UInteger = 0
    Private m_dwFileVersionLS As UInteger = 0
    Private m_dwProductVersionMS As UInteger = 0
    Private m_dwProductVersionLS As UInteger = 0
    ''' <summary>
    ''' Filled by ReadCurrentSetting and only returned by MaxVBlankForFPS, so it changes only when
    ''' ReadCurrentSetting runs again.
    ''' </summary>
    Private m_dwMaxVBlankForFPS As UInteger = 0

    ''' <summary>
    ''' Identity values read once in the constructor by GetCameraVersion. The product ID also
    ''' decides HasTriggerFunction and names the extra section that SettingFilePlus reads and
    ''' writes.
    ''' </summary>
    Private m_wUSBVenderID As UShort = 0
    Private m_wUSBProductID As UShort = 0
    Private m_wFPGAVersion As UShort = 0
    Private m_wFirmVersion As UShort = 0
    ''' <summary>
    ''' Color array code read once in the constructor. The value 1 keeps pixel format 1 and selects
    ''' the single-average brightness in the software exposure loop; any other value switches the
    ''' preview to pixel format 4 and white balance mode to 2.
    ''' </summary>
    Private m_wColorArray As UShort = 0

    'BGR image
    Private m_hDisplayBGRMutex As System.Threading.Mutex = New Threading.Mutex(False)
    ''' <summary>
    ''' Double buffer: only the frame path writes m_ReceivingBGRImage, then ImageProcessingBGR swaps
    ''' the two references under m_hDisplayBGRMutex. Readers holding that same mutex therefore never
    ''' see a frame that is still being processed.
    ''' </summary>
    Private m_ReceivingBGRImage As New StBitmap()
    Private m_DisplayBGRImage As New StBitmap()

    'preview image
    Private m_dwPixelFormat As UInteger = 1
    ''' <summary>
    ''' Preview parameters kept only in this class and read by ImageProcessingRaw for each frame, so
    ''' changing them needs no transfer restart. SettingFilePlus saves and restores interpolation,
    ''' mirror and rotation.
    ''' </summary>
    Private m_byteColorInterpolationMode As Byte = 3
    Private m_dwNoiseReductionMode As UInteger = 0
    ''' <summary>
    ''' Mirror byte split in two: MirrorMode sends only the high nibble to the camera, the low
    ''' nibble stays in this field, and the whole byte is passed to StTrg.MirrorRotation for each
    ''' frame.
    ''' </summary>
    Private m_byteMirrorMode As Byte = 0
    Private m_byteRotationMode As Byte = 0

    'Transfer End callback
    Private m_TransferEndCallback As StTrg.funcTransferEndCallback = Nothing

    'Exposure End Callback
    Private m_ExposureEndCallback As StTrg.funcExposureEndCallback = Nothing

    'Rcv Error callback
    Private m_RcvErrorCallback As StTrg.funcRcvErrorCallback = Nothing

    ''' <summary>
    ''' Kept private so subscribers can only attach through AddPreviewImageUpdatedEventHandler,
    ''' which takes the same mutex that ImageProcessingBGR holds while raising; a subscriber is
    ''' never added in the middle of a raise.
    ''' </summary>
    Private Event PreviewImageUpdated As delPreviewImageUpdated
    Private m_PreviewImageUpdatedMutex As System.Threading.Mutex = New Threading.Mutex(False)

    ''' <summary>
    ''' Same pattern as the preview event: OnRcvError raises it under m_ErrorRcvedMutex, and
    ''' AddErrRcvedEventHandler attaches under that mutex.
    ''' </summary>
    Private Event ErrorRcved As delErrorRcved
    Private m_ErrorRcvedMutex As System.Threading.Mutex = New Threading.Mutex(False)
    ''' <summary>
    ''' Raised by most setters after their change is applied, on the caller's thread, and also by
    ''' ReadSettingFile and CameraSetting whether or not their library call succeeded.
    ''' </summary>
    Public Event SettingUpdated(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Counts only the two error codes tested in OnRcvError; nothing in this class resets it.
    ''' </summary>
    Private m_dwDroppedFrameCount As Integer = 0

    ''' <summary>
    ''' Setting form shown by ShowSettingDlg. At most one exists per camera, and
    ''' FormSetting_FormClosed clears this reference so the next call builds a new form.
    ''' </summary>
    Private WithEvents m_frmSetting As FormSetting = Nothing
    ''' <summary>
    ''' Handlers run on whatever thread calls OnTransferEnd, and they run while this mutex is held.
    ''' A handler that waits for another thread which is itself blocked in this method can therefore
    ''' stall both.
    ''' </summary>
    Public Sub AddPreviewImageUpdatedEventHandler(ByVal handler As delPreviewImageUpdated)
        m_PreviewImageUpdatedMutex.WaitOne()
        AddHandler PreviewImageUpdated, handler
        m_PreviewImageUpdatedMutex.ReleaseMutex()
    End Sub
    ''' <summary>
    ''' Attaches under m_ErrorRcvedMutex, the lock OnRcvError holds while raising, so a handler
    ''' added here never joins a raise already in progress.
    ''' </summary>
    Public Sub AddErrRcvedEventHandler(ByVal handler As delErrorRcved)
        m_ErrorRcvedMutex.WaitOne()
        AddHandler ErrorRcved, handler
        m_ErrorRcvedMutex.ReleaseMutex()
    End Sub


    'Autotrigger
    Private m_AutoTriggerDueTime As Integer = 1000
    ''' <summary>
    ''' When True, every TriggerSoftware call re-arms the one-shot timer, and each tick calls
    ''' TriggerSoftware(3), which re-arms it again. Setting it False ends the loop after any tick
    ''' already scheduled.
    ''' </summary>
    Private m_isAutoTriggerMode As Boolean = False
    ''' <summary>
    ''' Created idle in the constructor. Only TriggerSoftware arms it, one shot at a time, with the
    ''' due time in milliseconds.
    ''' </summary>
    Private m_AutoTriggerTimer As System.Threading.Timer
    ''' <summary>
    ''' Frames left to skip before software exposure control measures again. ImageProcessingRaw sets
    ''' it to 5 after an ALC call that reports adjustment bits, and counts it down by one per frame.
    ''' </summary>
    Dim m_dwALCSkipCount As Long = 0
    ''' <summary>
    ''' Bit mask read once by GetIOExistence in the constructor. IOExistence tests bit pinNo of this
    ''' snapshot and does not query the camera again.
    ''' </summary>
    Private m_dwIOExistence As UInteger = 0
    'RAW temporary buffer
    Private m_pbyteTmpRaw As Byte() = Nothing

    'scanning parameter
    Private m_dwMaxROICount As UInteger = 0
    ''' <summary>
    ''' Index into the region arrays used by ImageOffsetX/Y, ImageWidth, ImageHeight and RegionMode.
    ''' The CurrentRegion getter reports 0 instead unless the scan mode is &amp;H8000.
    ''' </summary>
    Private m_nCurrentRegion As Integer = 0 'Region index
    Private m_wEnableScanMode As UShort = 0
    Private m_wScanMode As UShort = 0
    ''' <summary>
    ''' Per-region arrays sized by GetScanMode to the camera's maximum ROI count. They stay Nothing
    ''' until GetScanMode has run on an open handle, so the region properties depend on that call
    ''' having happened first.
    ''' </summary>
    Private m_pdwRegionMode As Integer()
    Private m_pdwOffsetX As UInteger()
    Private m_pdwOffsetY As UInteger()
    Private m_pdwWidth As UInteger()
    Private m_pdwHeight As UInteger()
    ''' <summary>
    ''' Cached on first read by MaximumImageWidth or MaximumImageHeight. Both cache checks test the
    ''' width, so one StTrg call fills both values.
    ''' </summary>
    Private m_dwMaximumImageWidth As UInteger = 0
    Private m_dwMaximumImageHeight As UInteger = 0

    ''' <summary>
    ''' Skipping and binning factors cached by GetSkippingBinning. HBinningSkipping and
    ''' VBinningSkipping pack each axis into one UShort.
    ''' </summary>
    Private m_byteHSkipping As Byte = 0
    Private m_byteVSkipping As Byte = 0
    Private m_byteHBinning As Byte = 0
    Private m_byteVBinning As Byte = 0

    ''' <summary>
    ''' Signature for ErrorRcved subscribers; the code is the raw value handed to OnRcvError.
    ''' </summary>
    Public Delegate Sub delErrorRcved(ByVal dwErrorCode As UInteger)

    Public Delegate Sub delPreviewImageUpdated(ByVal sender As Object, ByVal e As EventArgs)

    'Class initialize
    Sub New(ByVal hCamera As IntPtr)
        ' Builds the wrapper around an already opened handle. Each step runs in turn even when an
        ' earlier StTrg call fails, because the results held in ret do not stop construction.
        ' Settings are read before the callbacks are set, so the caches used by OnTransferEnd are
        ' filled before any frame can be handed over.
        Dim ret As Boolean = True
        m_hCamera = hCamera
        ret = (0 <> StTrg.GetDllVersion(m_dwFileVersionMS, m_dwFileVersionLS, m_dwProductVersionMS, m_dwProductVersionLS))
        m_FramePerSec = New FramePerSec(100)

        'Get the Camera version.
        ret = (0 <> StTrg.GetCameraVersion(hCamera, m_wUSBVenderID, m_wUSBProductID, m_wFPGAVersion, m_wFirmVersion))

        'Get the Color array
        ret = (0 <> StTrg.GetColorArray(hCamera, m_wColorArray))

        'Monochrome camera doesn't have the color array.
        If (1 <> m_wColorArray) Then
            ' Any color array other than 1 switches the preview to pixel format 4 before the white
            ' balance change. The WhiteBalanceMode setter also raises SettingUpdated, but no
            ' handler can be attached yet inside the constructor.
            m_dwPixelFormat = 4
            'set White balance mode as manual.
            WhiteBalanceMode = 2
        End If

        'Read current camera setting
        ReadCurrentSetting()

        'Transfer End Callback
        m_TransferEndCallback = New StTrg.funcTransferEndCallback(AddressOf OnTransferEnd)
        ' The delegate is kept in a field, not only passed to native code, so the garbage
        ' collector cannot reclaim it while the library still holds the function pointer. The same
        ' holds for the exposure-end and receive-error callbacks below.
        ret = (0 <> StTrg.SetTransferEndCallback(m_hCamera, m_TransferEndCallback, Nothing))

        'Exposure End Callback
        m_ExposureEndCallback = New StTrg.funcExposureEndCallback(AddressOf OnExposureEnd)
        ret = (0 <> StTrg.SetExposureEndCallback(m_hCamera, m_ExposureEndCallback, Nothing))

        'Rcv Error callback
        m_RcvErrorCallback = New StTrg.funcRcvErrorCallback(AddressOf OnRcvError)
        ret = (0 <> StTrg.SetRcvErrorCallback(m_hCamera, m_RcvErrorCallback, Nothing))

        ' Infinite due time and period leave the timer idle until TriggerSoftware arms it in
        ' auto-trigger mode.
        m_AutoTriggerTimer = New System.Threading.Timer(AddressOf OnAutoTriggerTimer, Nothing, System.Threading.Timeout.Infinite, System.Threading.Timeout.Infinite)

        'Get Pin existance.
        Call StTrg.GetIOExistence(m_hCamera, m_dwIOExistence)
    End Sub
    ''' <summary>
    ''' Lets list controls show the camera by its stored user name; on a closed camera this is the
    ''' empty string.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return CameraUserName
    End Function

    'Image processing
    Public Property StPixelFormat() As UInteger
        Get
            ' Passed to ConvYUVOrBGRToBGR and ColorInterpolation for every frame, so it decides
            ' the layout of both display buffers.
            Return m_dwPixelFormat
        End Get
        Set(ByVal value As UInteger)
            ' The change happens between StopTransfer and StartTransfer, so each frame is
            ' converted with a single format. The transfer is started afterwards even if it had
            ' been stopped before the call.
            StopTransfer()
            m_dwPixelFormat = value
            StartTransfer()
            RaiseEvent SettingUpdated(Me, New EventArgs)
        End Set
    End Property

    Public Property ColorInterpolationMode() As Byte
        Get
            Return m_byteColorInterpolationMode
        End Get
        Set(ByVal value As Byte)
            ' No restart is needed: ImageProcessingRaw reads this field for each frame, so the
            ' next frame uses the new mode.
            m_byteColorInterpolationMode = value
            RaiseEvent SettingUpdated(Me, New EventArgs)
        End Set
    End Property

    Public Property MirrorMode() As Byte
        Get
            ' When the camera supports either mirror direction, the camera's byte is merged with
            ' the cached low nibble; for example camera &H20 and cached &H25 give &H20 Or &H05 =
            ' &H25. Otherwise the cached byte is returned unchanged.
            If IsOpened() = True Then
                If (HasMirrorHorizontal() Or HasMirrorVertical()) Then
                    Dim byteMirror As Byte = 0
                    StTrg.GetMirrorMode(m_hCamera, byteMirror)
                    m_byteMirrorMode = byteMirror Or Convert.ToByte(m_byteMirrorMode And &HF)
                End If
            End If
            Return m_byteMirrorMode
        End Get
        Set(ByVal value As Byte)
            ' On a closed camera the value is dropped. Otherwise the whole byte is cached, but
            ' only its high nibble is sent, with the transfer restarted around it; for example
            ' &H21 sends &H20 and leaves the low 1 for MirrorRotation.
            If IsOpened() = True Then
                m_byteMirrorMode = value
                If (HasMirrorHorizontal() Or HasMirrorVertical()) Then
                    StopTransfer()
                    StTrg.SetMirrorMode(m_hCamera, Convert.ToByte(m_byteMirrorMode And &HF0))
                    StartTransfer()
                End If
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property

    Public Property RotationMode() As Byte
        Get
            Return m_byteRotationMode
        End Get
        Set(ByVal value As Byte)
            ' Applied in software by MirrorRotation for each frame, so there is no camera call and
            ' no restart.
            m_byteRotationMode = value
            RaiseEvent SettingUpdated(Me, New EventArgs)
        End Set
    End Property

    Public Property NoiseReductionMode() As UInteger
        Get
            Return m_dwNoiseReductionMode
        End Get
        Set(ByVal value As UInteger)
            ' Passed to StTrg.NoiseReduction for every frame; there is no restart because nothing
            ' is sent to the camera here.
            m_dwNoiseReductionMode = value
            RaiseEvent SettingUpdated(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' Threading.Timer callbacks run on a thread-pool thread. Triggering selector 3 through
    ''' TriggerSoftware re-arms the timer whenever auto mode is still on, which keeps the loop
    ''' going.
    ''' </summary>
    Public Sub OnAutoTriggerTimer(ByVal o As Object)
        TriggerSoftware(3)
    End Sub
    Public Shared Function Open() As StCamera
        ' Shows the camera selection dialog and returns Nothing on any result other than OK. On OK
        ' the chosen camera's transfer is started before it is returned, and ci.Close runs in both
        ' cases inside the Using block.
        Dim camera As StCamera = Nothing
        Using dlg As New FormSelectCamera()
            Dim ci As New CameraListItem()
            dlg.SelectItem = ci
            If DialogResult.OK = dlg.ShowDialog() Then
                camera = ci.GetSelectedItem()
                Call camera.StartTransfer()
            End If
            ci.Close()
        End Using
        Return camera
    End Function
    ''' <summary>
    ''' Closes the setting form first, because that form was built around this object. Then it stops
    ''' the transfer and closes the handle, after which IsOpened is False.
    ''' </summary>
    Public Sub Close()

        'Close Setting DIalog
        If (Not IsNothing(m_frmSetting)) Then
            m_frmSetting.Close()
            m_frmSetting = Nothing
        End If

        'End the camera
        If (Not m_hCamera.Equals(Nothing)) Then
            StopTransfer()
            StTrg.Close(m_hCamera)
            ' Assigning Nothing to an IntPtr yields IntPtr.Zero, which is the value IsOpened
            ' checks.
            m_hCamera = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Registered in the constructor so the library has an exposure-end target; the body does
    ''' nothing with the event.
    ''' </summary>
    Public Sub OnExposureEnd(ByVal hCamera As IntPtr, ByVal dwFrameNo As UInteger, ByVal lpContext As IntPtr)

    End Sub

    ''' <summary>
    ''' Per-frame entry point. It counts the frame for GetFPS, narrows a multi-region frame to one
    ''' region, then picks a path from TransferBitsPerPixel. The 1024/2048 group is copied straight
    ''' to BGR and skips the raw stages. Two groups are first converted to 8 bits per pixel in a
    ''' reusable pinned buffer. The value 32 and every unlisted value go to ImageProcessingRaw
    ''' unconverted. The Boolean passed to ImageProcessingRaw decides whether white balance and raw
    ''' gamma run.
    ''' </summary>
    Public Sub OnTransferEnd(ByVal hCamera As IntPtr, ByVal dwFrameNo As UInteger, ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal wColorArray As UShort, ByVal pvRaw As IntPtr, ByVal lpContext As IntPtr)
        m_FramePerSec.OnReceiveImage()
        ' Runs only when the cached MaxRegionCount exceeds 1. The decoded pointer and size replace
        ' the originals, so every later step works on that single region.
        If (1 < MaxRegionCount) Then
            Dim pvRaw2 As IntPtr = IntPtr.Zero
            Dim dwWidth2 As UInteger = 0
            Dim dwHeight2 As UInteger = 0
            Dim dwOffsetX As UInteger = 0
            'Brings the raw data of single region.
            Call StTrg.DecodingCombinedMultiROI(hCamera, &H80000000UI, pvRaw, pvRaw2, dwWidth2, dwHeight2, dwOffsetX)
            pvRaw = pvRaw2
            dwWidth = dwWidth2
            dwHeight = dwHeight2
        End If

        ' TransferBitsPerPixel is a cached getter, so these repeated reads make no camera call
        ' once the cache holds a nonzero value.
        If (1024 = TransferBitsPerPixel Or 2048 = TransferBitsPerPixel) Then
            'Copy BGR data to m_ReceivingBGRImage from pvRaw
            m_ReceivingBGRImage.ConvYUVOrBGRToBGR(dwFrameNo, dwWidth, dwHeight, TransferBitsPerPixel, pvRaw, StPixelFormat)
            ImageProcessingBGR()
        ElseIf (64 = TransferBitsPerPixel Or 128 = TransferBitsPerPixel Or 256 = TransferBitsPerPixel Or 512 = TransferBitsPerPixel Or 1048576 = TransferBitsPerPixel Or 2097152 = TransferBitsPerPixel) Then 'Get 8bits Lower for upper compatiblity.

            ' One byte per pixel after ConvTo8BitsImage; for example 640 x 480 needs 307200 bytes.
            ' New Byte(n) has upper bound n, so the array holds n + 1 bytes. The buffer only grows
            ' and is reused across frames.
            Dim byteRaw As Integer = dwWidth * dwHeight
            If (m_pbyteTmpRaw Is Nothing OrElse m_pbyteTmpRaw.GetLength(0) < byteRaw) Then
                m_pbyteTmpRaw = New Byte(byteRaw) {}
            End If
            Dim handleRaw As System.Runtime.InteropServices.GCHandle
            ' Pinned so the native calls can write through a fixed address. The pin is held until
            ' ImageProcessingRaw returns, because that method still reads and writes through
            ' pbyteRaw.
            handleRaw = System.Runtime.InteropServices.GCHandle.Alloc(m_pbyteTmpRaw, System.Runtime.InteropServices.GCHandleType.Pinned)
            Dim pbyteRaw As IntPtr = handleRaw.AddrOfPinnedObject

            Call StTrg.ConvTo8BitsImage(dwWidth, dwHeight, TransferBitsPerPixel, pvRaw, pbyteRaw)

            'Execute preset processing.
            Call ImageProcessingRaw(dwFrameNo, dwWidth, dwHeight, wColorArray, pbyteRaw, True)
            ' Released only after processing; releasing earlier would let the collector move the
            ' array while native code still used its address.
            handleRaw.Free()
        ElseIf (2 = TransferBitsPerPixel Or 4 = TransferBitsPerPixel Or 8 = TransferBitsPerPixel Or 16 = TransferBitsPerPixel Or 65536 = TransferBitsPerPixel Or 131072 = TransferBitsPerPixel) Then
            'Set byteRaw
            Dim byteRaw As Integer = dwWidth * dwHeight
            If (m_pbyteTmpRaw Is Nothing OrElse m_pbyteTmpRaw.GetLength(0) < byteRaw) Then
                m_pbyteTmpRaw = New Byte(byteRaw) {}
            End If

            Dim handleRaw As System.Runtime.InteropServices.GCHandle
            ' Same pinned-buffer flow as the branch above. Only the Boolean passed to
            ' ImageProcessingRaw differs, so white balance and raw gamma do run for these depths.
            handleRaw = System.Runtime.InteropServices.GCHandle.Alloc(m_pbyteTmpRaw, System.Runtime.InteropServices.GCHandleType.Pinned)
            Dim pbyteRaw As IntPtr = handleRaw.AddrOfPinnedObject

            Call StTrg.ConvTo8BitsImage(dwWidth, dwHeight, TransferBitsPerPixel, pvRaw, pbyteRaw)

            'Execute preset processing.
            Call ImageProcessingRaw(dwFrameNo, dwWidth, dwHeight, wColorArray, pbyteRaw, False)
            handleRaw.Free()
        ElseIf (32 = TransferBitsPerPixel) Then 'Pass though for color camera.
            Call ImageProcessingRaw(dwFrameNo, dwWidth, dwHeight, wColorArray, pvRaw, True)
        Else
            ' Any depth not listed above reaches raw processing unconverted, with the Boolean
            ' False.
            Call ImageProcessingRaw(dwFrameNo, dwWidth, dwHeight, wColorArray, pvRaw, False)
        End If
    End Sub

    ''' <summary>
    ''' Runs the raw stages in a fixed order on the buffer at pvRaw. First comes software exposure,
    ''' only when the camera has neither AE nor AGC. Then noise reduction and shading correction
    ''' run, followed by white balance and raw gamma when isMono is False, and mirror/rotation.
    ''' Finally the frame is color-interpolated into m_ReceivingBGRImage and handed to
    ''' ImageProcessingBGR. Mirror and rotation act on raw data before interpolation, using the same
    ''' color array.
    ''' </summary>
    Private Sub ImageProcessingRaw(ByVal dwFrameNo As UInteger, ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal wColorArray As UShort, ByVal pvRaw As IntPtr, ByVal isMono As Boolean)
        ' HasAE and HasAGC query the camera on every frame; software exposure runs only for
        ' cameras that report neither.
        If False = HasAE() And False = HasAGC() Then
            'Execute AE.
            If 0 < m_dwALCSkipCount Then
                m_dwALCSkipCount -= 1
            ElseIf 0 <> ALCMode Then
                Dim dwFlags As UInteger
                Dim hrArray As System.Runtime.InteropServices.GCHandle
                ' Dim marray(4) makes five Singles. The array is pinned only for
                ' GetAveragePixelValue, which writes averages over the whole frame (origin 0,0,
                ' full width and height). Reading marray after Free is fine because it is ordinary
                ' managed memory.
                Dim marray(4) As Single
                hrArray = System.Runtime.InteropServices.GCHandle.Alloc(marray, System.Runtime.InteropServices.GCHandleType.Pinned)
                Dim pdwAverageValue As IntPtr = hrArray.AddrOfPinnedObject()
                StTrg.GetAveragePixelValue(dwWidth, dwHeight, wColorArray, 1, pvRaw, 0, 0, dwWidth, dwHeight, pdwAverageValue)
                hrArray.Free()
                Dim wBright As UShort = 0
                ' For color array 1 the first average is the brightness; otherwise it is the mean
                ' of the second and third, so 100 and 110 give 105. The Single is rounded when
                ' narrowed to UShort.
                If (1 = wColorArray) Then
                    wBright = marray(0)
                Else
                    wBright = (marray(1) + marray(2)) / 2
                End If
                ' dwFlags is reset before each call and read back as output; if bit 0 or bit 1 is
                ' set, the five-frame skip starts.
                dwFlags = 0
                Call StTrg.ALC(m_hCamera, wBright, dwFlags)
                If 0 <> (dwFlags And 3) Then
                    m_dwALCSkipCount = 5
                End If
            End If
        End If

        'Execute noise reduction.
        Call StTrg.NoiseReduction(m_hCamera, m_dwNoiseReductionMode, dwWidth, dwHeight, wColorArray, pvRaw)

        'Execute shading correction
        Call StTrg.ShadingCorrection(m_hCamera, dwWidth, dwHeight, dwWidth, pvRaw, 8)

        ' The flag only decides these two steps: False runs white balance and raw color gamma,
        ' True skips them.
        If False = isMono Then   'Execute White balance and Gamma the case of color.
            Call StTrg.WhiteBalance(m_hCamera, pvRaw)
            StTrg.RawColorGamma(m_hCamera, dwWidth, dwHeight, wColorArray, pvRaw)
        End If

        'Execute mirror and rotation.
        StTrg.MirrorRotation(m_byteMirrorMode, m_byteRotationMode, dwWidth, dwHeight, wColorArray, pvRaw)

        'Execute color interpolation.
        Call m_ReceivingBGRImage.ColorInterpolation(dwFrameNo, dwWidth, dwHeight, wColorArray, pvRaw, m_byteColorInterpolationMode, StPixelFormat)

        'Call other image processing functions and raise the PreviewImageUpdated event
        Call ImageProcessingBGR()
    End Sub

    ''' <summary>
    ''' Shared tail for both the raw path and the direct BGR path. Gamma, hue/saturation and
    ''' sharpness are applied to the receiving bitmap, which is then published by swapping
    ''' references and announced through PreviewImageUpdated. After the swap the old display bitmap
    ''' becomes the receiving buffer, so the next frame overwrites it.
    ''' </summary>
    Private Sub ImageProcessingBGR()
        'Execute gamma processing.
        Call m_ReceivingBGRImage.BGRGamma(m_hCamera)

        'Execute hue, saturation processing.
        Call m_ReceivingBGRImage.HueSaturationColorMatrix(m_hCamera)

        'Execute sharpness processing.
        Call m_ReceivingBGRImage.Sharpness(m_hCamera)

        'Display.
        m_hDisplayBGRMutex.WaitOne()
        ' The swap is three reference assignments under the display mutex. Draw, SaveImage and
        ' HasDisplayImage take the same mutex, so they see either the whole previous frame or the
        ' whole new one.
        Dim tmpStBitmap As StBitmap = m_ReceivingBGRImage
        m_ReceivingBGRImage = m_DisplayBGRImage
        m_DisplayBGRImage = tmpStBitmap
        m_hDisplayBGRMutex.ReleaseMutex()

        ' The event is raised only after the display mutex is released, so a handler that waits
        ' for another thread calling Draw does not block on that mutex.
        m_PreviewImageUpdatedMutex.WaitOne()
        RaiseEvent PreviewImageUpdated(Me, New EventArgs())
        m_PreviewImageUpdatedMutex.ReleaseMutex()
    End Sub

    ''' <summary>
    ''' Counts the two listed codes as dropped frames, then forwards every code, counted or not, to
    ''' ErrorRcved subscribers under m_ErrorRcvedMutex.
    ''' </summary>
    Public Sub OnRcvError(ByVal hCamera As IntPtr, ByVal dwErrorCode As UInteger, ByVal lpContext As IntPtr)
        If &HE0000001UI = dwErrorCode Or &HE0000002UI = dwErrorCode Then
            m_dwDroppedFrameCount += 1
        End If
        m_ErrorRcvedMutex.WaitOne()
        RaiseEvent ErrorRcved(dwErrorCode)
        m_ErrorRcvedMutex.ReleaseMutex()

    End Sub

    ''' <summary>
    ''' Rate measured from OnTransferEnd arrivals, not the value OutputFPS reads from the library.
    ''' </summary>
    Public Function GetFPS() As Double
        Return m_FramePerSec.GetFPS()
    End Function
    ''' <summary>
    ''' Running total, since construction, of the frames OnRcvError counted as dropped.
    ''' </summary>
    Public Function GetDroppedFrameCount() As Integer
        Return m_dwDroppedFrameCount
    End Function

    'Camera Information
    'USB Vender ID
    Public ReadOnly Property USBVID() As UShort
        Get
            Return m_wUSBVenderID
        End Get
    End Property
    'USB Product ID
    Public ReadOnly Property USBPID() As UShort
        Get
            Return m_wUSBProductID
        End Get
    End Property
    'Camera type
    Public ReadOnly Property CameraType() As String
        Get
            ' Reads the product name into a 1024-character buffer and passes that capacity as the
            ' limit; this getter does not check IsOpened.
            Dim strName As New System.Text.StringBuilder(1024)

            StTrg.GetProductName(m_hCamera, strName, Convert.ToUInt32(strName.Capacity))

            Return strName.ToString()
        End Get
    End Property
    'FPGA Version
    Public ReadOnly Property FPGAVersion() As UShort
        Get
            Return m_wFPGAVersion
        End Get
    End Property
    'Firm version
    Public ReadOnly Property FirmVersion() As UShort
        Get
            Return m_wFirmVersion
        End Get
    End Property

    'SDK version
    Public ReadOnly Property SDKVersion() As String
        Get
            ' Each 32-bit word holds two 16-bit parts, high part first; for example MS =
            ' &H00030002 and LS = &H00010005 give 3.2.1.5.
            Return (m_dwFileVersionMS >> 16).ToString("D") + "." + (m_dwFileVersionMS And &HFFFF).ToString("D") + "." + (m_dwFileVersionLS >> 16).ToString("D") + "." + (m_dwFileVersionLS And &HFFFF).ToString("D")
        End Get
    End Property

    'Color array
    Public ReadOnly Property ColorArray() As UShort
        Get
            Return m_wColorArray
        End Get
    End Property

    ''' <summary>
    ''' True when the display bitmap's PixelData is not Nothing, checked under the display mutex so
    ''' the answer matches a complete buffer.
    ''' </summary>
    Public Function HasDisplayImage() As Boolean
        Dim ret As Boolean = False
        m_hDisplayBGRMutex.WaitOne()
        ret = Not IsNothing(m_DisplayBGRImage.PixelData)
        m_hDisplayBGRMutex.ReleaseMutex()
        Return ret
    End Function


    ''' <summary>
    ''' Decided from the USB product ID alone, without asking the camera: the four listed IDs give
    ''' False and every other ID gives True. HasDigitalGainFunction, HasBinningPartialFunction, the
    ''' exposure-start-wait probes, IsAnyTriggerModeON, IsEnableTriggerSoftware and
    ''' IsTriggerSelectorSupported all build on it.
    ''' </summary>
    Public Function HasTriggerFunction() As Boolean
        Dim ret As Boolean = True
        Select Case m_wUSBProductID
            Case &H705, &H305, &H805, &H605
                ret = False
        End Select
        Return ret
    End Function
    Public Function HasDigitalGainFunction() As Boolean
        Return HasTriggerFunction()
    End Function
    ''' <summary>
    ''' Returns True when HasFunction reports zero for code &amp;H90004, the opposite sense to most
    ''' probes here. GainText shows a value only when this is True.
    ''' </summary>
    Public Function HasAnalogGainFucntion() As Boolean
        Dim hasGain As Integer = 0
        Call StTrg.HasFunction(m_hCamera, &H90004, hasGain)
        Return 0 = hasGain
    End Function
    ''' <summary>
    ''' Chooses how AGCMaxGainText and AGCMinGainText format their values: as a factor when True, in
    ''' decibels otherwise.
    ''' </summary>
    Public Function IsDigitalGainCtrl() As Boolean
        Dim hasDigitalGainCtrl As Integer = 0
        Call StTrg.HasFunction(m_hCamera, &H90005, hasDigitalGainCtrl)
        Return (0 <> hasDigitalGainCtrl)
    End Function
    Public Function HasBinningPartialFunction() As Boolean
        Return HasTriggerFunction()
    End Function
    ''' <summary>
    ''' Also gates HasExposureEndHardwareTrigger, which skips its own probe when this returns False.
    ''' </summary>
    Public Function HasExposureModeTriggerControlled() As Boolean
        Dim hasExposeureModeTriggerControlled As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 1, hasExposeureModeTriggerControlled)
        Return (0 <> hasExposeureModeTriggerControlled)
    End Function
    ''' <summary>
    ''' Returns True when code &amp;H9000C reports zero. It also returns True when the
    ''' trigger-controlled probe is False, because the call is then skipped and the variable stays
    ''' 0.
    ''' </summary>
    Public Function HasExposureEndHardwareTrigger() As Boolean
        Dim hasExposeureEndHardwareTrigger As Integer = 0
        If HasExposureModeTriggerControlled() Then
            Call StTrg.HasFunction(m_hCamera, &H9000C, hasExposeureEndHardwareTrigger)
        End If
        Return (0 = hasExposeureEndHardwareTrigger)
    End Function
    ''' <summary>
    ''' True when code 69 reports zero.
    ''' </summary>
    Public Function HasExposureModeTriggerWidth() As Boolean
        Dim hasExposeureModeTriggerWidth As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 69, hasExposeureModeTriggerWidth)
        Return (0 = hasExposeureModeTriggerWidth)
    End Function
    ''' <summary>
    ''' Supported only when code 2 is nonzero and code 60 is zero; the second probe overrides the
    ''' first.
    ''' </summary>
    Public Function HasCameraMemoryFunction() As Boolean
        Dim hasCameraMemory As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 2, hasCameraMemory)
        If 0 <> hasCameraMemory Then
            Dim hasCMOSIS4M As Integer = 0
            StTrg.HasFunction(m_hCamera, 60, hasCMOSIS4M)
            If 0 <> hasCMOSIS4M Then
                hasCameraMemory = 0
            End If
        End If
        Return (0 <> hasCameraMemory)
    End Function
    Public Function HasTriggerOverlapOffPreviousFunction() As Boolean
        Dim hasTriggerOverlapFunction As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 18, hasTriggerOverlapFunction)
        Return (0 <> hasTriggerOverlapFunction)

    End Function
    ''' <summary>
    ''' True when code 17 reports zero.
    ''' </summary>
    Public Function HasTriggerThroughFunction() As Boolean
        Dim hasTriggerThrough As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 17, hasTriggerThrough)
        Return (0 = hasTriggerThrough)
    End Function
    Public Function HasChangeIOFunction() As Boolean
        Dim hasVD2IO As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 4, hasVD2IO)
        Return (0 <> hasVD2IO)
    End Function
    ''' <summary>
    ''' Tests bit nIndex of the LED existence mask, re-read from the camera on each call; for
    ''' example nIndex 1 uses mask 2.
    ''' </summary>
    Public Function HasLEDFunction(ByVal nIndex As Integer) As Boolean
        Dim dwExistence As UInteger
        Dim dwMask As UInteger = 1
        Call StTrg.GetLEDExistence(m_hCamera, dwExistence)
        dwMask <<= nIndex
        Return (0 <> (dwExistence And dwMask))
    End Function
    'Mirror
    Public Function HasVGA90FPSFunction() As Boolean
        Dim has90FPS As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 0, has90FPS)
        Return (0 <> has90FPS)
    End Function
    ''' <summary>
    ''' HasMirrorHorizontal and HasMirrorVertical decide whether MirrorMode sends anything to the
    ''' camera at all.
    ''' </summary>
    Public Function HasMirrorHorizontal() As Boolean
        Dim supported As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 22, supported)
        Return (0 <> supported)
    End Function
    Public Function HasMirrorVertical() As Boolean
        Dim supported As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 23, supported)
        Return (0 <> supported)
    End Function
    Public Function HasVBlankForFPS() As Boolean
        Dim supported As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 21, supported)
        Return (0 <> supported)
    End Function
    ''' <summary>
    ''' True when code 29 reports zero.
    ''' </summary>
    Public Function HasReadOut() As Boolean
        Dim supported As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 29, supported)
        Return (0 = supported)
    End Function
    Public Function HasLineDebounceTime() As Boolean
        Dim supported As Integer = 0
        Call StTrg.HasFunction(m_hCamera, &HA0009, supported)
        Return (0 <> supported)
    End Function
    ''' <summary>
    ''' The result is a bit mask: 1 when code 28 is supported, plus 2 when code 72 is. Both give 3,
    ''' and only the second gives 2. The same variable is reused, so the second probe overwrites the
    ''' first answer after it has been counted.
    ''' </summary>
    Public Function GetSupportedSensorShutterMode() As UInteger
        Dim dwCount As UInteger
        Dim supportGlobal As Integer = 0
        dwCount = 0

        'Global Shutter
        Call StTrg.HasFunction(m_hCamera, 28, supportGlobal)
        If 0 <> supportGlobal Then
            dwCount += 1
        End If

        'Global Auto reset
        Call StTrg.HasFunction(m_hCamera, 72, supportGlobal)
        If 0 <> supportGlobal Then
            dwCount += 2
        End If
        Return dwCount
    End Function
    Public Function HasTriggerValidOutput() As Boolean
        Dim supported As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 56, supported)
        Return (0 <> supported)
    End Function

    ''' <summary>
    ''' HasAE and HasAGC are queried for every frame by ImageProcessingRaw; if either is True, the
    ''' software exposure loop is skipped.
    ''' </summary>
    Public Function HasAE() As Boolean
        Dim supported As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 26, supported)
        Return (0 <> supported)
    End Function

    Public Function HasAGC() As Boolean
        Dim supported As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 25, supported)
        Return (0 <> supported)
    End Function
    Public Function HasCameraGamma() As Boolean
        Dim supported As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 57, supported)
        Return (0 <> supported)
    End Function
    Public Function HasDigitalClamp() As Boolean
        Dim supported As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 55, supported)
        Return (0 <> supported)
    End Function
    Public Function HasAnalogBlackLevel() As Boolean
        Dim supported As Integer = 0
        Call StTrg.HasFunction(m_hCamera, &H50006, supported)
        Return (0 <> supported)
    End Function
    Public Function HasResetSwitchDisabledFunction() As Boolean
        Dim hasResetSwitchDisabled As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 68, hasResetSwitchDisabled)
        Return (0 <> hasResetSwitchDisabled)
    End Function
    Public Function HasTransferEndOutput() As Boolean
        Dim hasTransferEndOupt As Integer = 0
        Call StTrg.HasFunction(m_hCamera, &H9000F, hasTransferEndOupt)
        Return (0 <> hasTransferEndOupt)
    End Function
    Public Function HasStoreCameraSetting() As Boolean
        Dim supported As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 58, supported)
        Return (0 <> supported)
    End Function
    Public Function HasHBinningSum() As Boolean
        Dim hasBinning As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 61, hasBinning)
        Return (0 <> hasBinning)
    End Function
    Public Function HasVBinningSum() As Boolean
        Dim hasBinning As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 131, hasBinning)
        Return (0 <> hasBinning)
    End Function
    ''' <summary>
    ''' True only when HasTriggerFunction is True and code 62 reports zero. The literal
    ''' &amp;HFFFFFFFF is the Integer -1, and here it only makes ret nonzero.
    ''' </summary>
    Public Function HasExposureStartWaitHD() As Boolean
        Dim ret As Integer = 0
        If HasTriggerFunction() Then
            Dim hasTriggerWaitFunction As Integer = 0
            Call StTrg.HasFunction(m_hCamera, 62, hasTriggerWaitFunction)
            If 0 = hasTriggerWaitFunction Then
                ret = &HFFFFFFFF
            End If
        End If
        Return (0 <> ret)
    End Function
    ''' <summary>
    ''' Same rule as HasExposureStartWaitHD, using code 63.
    ''' </summary>
    Public Function HasExposureStartWaitReadOut() As Boolean
        Dim ret As Integer = 0
        If HasTriggerFunction() Then
            Dim hasTriggerWaitFunction As Integer = 0
            Call StTrg.HasFunction(m_hCamera, 63, hasTriggerWaitFunction)
            If 0 = hasTriggerWaitFunction Then
                ret = &HFFFFFFFF
            End If
        End If
        Return (0 <> ret)
    End Function
    'Digital gain adjustment
    Public Function HasAdjustmentModeDigitalGain() As Boolean
        Dim supported As Integer = 0
        Call StTrg.HasFunction(m_hCamera, &H9000A, supported)
        Return (0 <> supported)
    End Function
    Public Function HasDeviceTemperatureMainBoard() As Boolean
        Dim hasDeviceTemperature As Integer = 0
        Call StTrg.HasFunction(m_hCamera, &H90009, hasDeviceTemperature)
        Return (0 <> hasDeviceTemperature)
    End Function
    ''' <summary>
    ''' Decides the unit of TriggerDelayText and TriggerTimingText: raw microseconds when True,
    ''' otherwise clock counts divided by the pixel clock.
    ''' </summary>
    Public Function IsIOUnitUs() As Boolean
        Dim hasMicroSecFunction As Integer = 0
        Call StTrg.HasFunction(m_hCamera, 27, hasMicroSecFunction)
        Return (0 <> hasMicroSecFunction)
    End Function
    ''' <summary>
    ''' Every guarded member keys off this test, which only checks that the handle is nonzero.
    ''' </summary>
    Public Function IsOpened() As Boolean
        Return Not m_hCamera.Equals(IntPtr.Zero)
    End Function

    ''' <summary>
    ''' Returns False when nothing is displayed. The presence check and the save each take the
    ''' display mutex separately, so the saved frame is whichever one is displayed at the second
    ''' lock.
    ''' </summary>
    Public Function SaveImage(ByVal fileName As String) As Boolean
        Dim ret As Boolean = False


        If (HasDisplayImage()) Then
            m_hDisplayBGRMutex.WaitOne()
            ret = m_DisplayBGRImage.SaveImageFile(fileName)
            m_hDisplayBGRMutex.ReleaseMutex()
        End If
        Return ret
    End Function
    ''' <summary>
    ''' frameNo is zeroed first, so a closed camera reports frame 0 and False. The frame number is
    ''' read under the same lock as the draw, so it matches the image drawn.
    ''' </summary>
    Public Function Draw(ByVal hWnd As IntPtr, ByRef frameNo As UInteger) As Boolean
        Dim ret As Boolean = False
        frameNo = 0
        If (IsOpened()) Then
            m_hDisplayBGRMutex.WaitOne()
            ret = m_DisplayBGRImage.Draw(m_hCamera, hWnd)
            frameNo = m_DisplayBGRImage.FrameNo
            m_hDisplayBGRMutex.ReleaseMutex()
        End If
        Return ret
    End Function
    Public Function DelayedInvalidateRequest(ByVal hWnd As IntPtr) As Boolean
        Dim ret As Boolean = False
        If (IsOpened()) Then
            StTrg.SetDelayedInvalidateRequest(m_hCamera, hWnd)
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Shows the form modelessly and brings it to the front. A second call reuses the open form
    ''' instead of creating another, and a closed camera shows nothing.
    ''' </summary>
    Public Sub ShowSettingDlg()
        If (IsOpened()) Then
            If (IsNothing(m_frmSetting)) Then
                m_frmSetting = New FormSetting(Me)
                AddHandler m_frmSetting.FormClosed, AddressOf FormSetting_FormClosed
            End If
            m_frmSetting.Show()
            m_frmSetting.Activate()
        End If
    End Sub
    Public Sub FormSetting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        m_frmSetting = Nothing
    End Sub
    ''' <summary>
    ''' Modal edit of the stored user name and number. On OK the name is written first, then the
    ''' number; each setter re-reads the camera's ID record and writes back the other part
    ''' unchanged, so neither write loses the other's value.
    ''' </summary>
    Public Sub ShowCameraIDDlg()
        If (IsOpened()) Then
            Using dlg As New FormSetCameraID()
                dlg.CameraName = CameraUserName()
                dlg.CameraNo = CameraUserNo()
                If Windows.Forms.DialogResult.OK = dlg.ShowDialog() Then
                    CameraUserName = dlg.CameraName
                    CameraUserNo = dlg.CameraNo
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Returns False on a closed camera or when StTrg returns 0. Setters call it unconditionally
    ''' after their change, so they leave the camera transferring.
    ''' </summary>
    Public Function StartTransfer() As Boolean
        Dim ret As Boolean = False

        If IsOpened() Then
            ret = (0 <> StTrg.StartTransfer(m_hCamera))
        End If
        Return ret
    End Function
    'Transfer stop
    Public Function StopTransfer() As Boolean
        ' Paired with StartTransfer around changes made on a stopped stream; returns False on a
        ' closed camera or when StTrg returns 0.
        Dim ret As Boolean = False
        If IsOpened() Then
            ret = (0 <> StTrg.StopTransfer(m_hCamera))
        End If
        Return ret
    End Function

    'Scaning mode
    Public ReadOnly Property EnableScanMode() As UShort
        Get
            ' Cached after the first nonzero reply; a zero reply counts as not yet read and is
            ' asked for again on the next access.
            If IsOpened() = True Then
                If m_wEnableScanMode = 0 Then
                    StTrg.GetEnableScanMode(m_hCamera, m_wEnableScanMode)
                End If
            End If
            Return m_wEnableScanMode
        End Get
    End Property
    Public ReadOnly Property MaximumImageWidth() As UInteger
        Get
            If IsOpened() = True Then
                ' The width doubles as the cache flag for both dimensions, because one call fills
                ' width and height together.
                If 0 = m_dwMaximumImageWidth Then
                    StTrg.GetMaximumImageSize(m_hCamera, m_dwMaximumImageWidth, m_dwMaximumImageHeight)
                End If
            End If
            Return m_dwMaximumImageWidth
        End Get
    End Property
    Public ReadOnly Property MaximumImageHeight() As UInteger
        Get
            If IsOpened() = True Then
                ' Tests the width, not the height, so once the width is cached the height is not
                ' re-read either.
                If 0 = m_dwMaximumImageWidth Then
                    StTrg.GetMaximumImageSize(m_hCamera, m_dwMaximumImageWidth, m_dwMaximumImageHeight)
                End If
            End If
            Return m_dwMaximumImageHeight
        End Get
    End Property
    Public Property CurrentRegion() As Integer
        Get
            ' Any scan mode other than &H8000 forces region 0, so the region properties then act
            ' only on the main scan settings.
            Dim ret As Integer = m_nCurrentRegion
            If &H8000 <> m_wScanMode Then
                ret = 0
            End If
            Return ret
        End Get
        Set(ByVal value As Integer)
            ' Only an upper clamp is applied: with 4 regions a value of 7 becomes 3. The stored
            ' index is kept while another mode hides it and comes back once the scan mode returns
            ' to &H8000.
            If CInt(m_dwMaxROICount) <= value Then
                value = CInt(m_dwMaxROICount) - 1
            End If
            m_nCurrentRegion = value
        End Set
    End Property
    Public ReadOnly Property MaxRegionCount() As Integer
        Get
            ' Zero until GetScanMode has run and at least 1 afterwards; OnTransferEnd decodes
            ' multi-region frames when it exceeds 1.
            Return m_dwMaxROICount
        End Get
    End Property
    'Scanning mode
    Public Function GetScanMode() As Boolean
        ' Refreshes the region cache from the camera. The first call on an open handle allocates
        ' all five arrays to the ROI count, forced to at least 1; later calls reuse them. Region 0
        ' comes from the scan-mode query and is always marked enabled, and regions 1 to n-1 come
        ' from GetROI. The returned Boolean reflects only the last StTrg call made.
        Dim ret As Boolean = True
        If IsOpened() = True Then
            If 1 > m_dwMaxROICount Then
                ret = (0 <> StTrg.GetMaxROICount(m_hCamera, m_dwMaxROICount))
                If 1 > m_dwMaxROICount Then
                    m_dwMaxROICount = 1
                End If
                ' ReDim with upper bound count - 1 gives exactly count elements; a count of 4
                ' yields indexes 0 to 3.
                ReDim m_pdwRegionMode(m_dwMaxROICount - 1)
                ReDim m_pdwOffsetX(m_dwMaxROICount - 1)
                ReDim m_pdwOffsetY(m_dwMaxROICount - 1)
                ReDim m_pdwWidth(m_dwMaxROICount - 1)
                ReDim m_pdwHeight(m_dwMaxROICount - 1)
            End If
            'Scan mode
            ret = (0 <> StTrg.GetScanMode(m_hCamera, m_wScanMode, m_pdwOffsetX(0), m_pdwOffsetY(0), m_pdwWidth(0), m_pdwHeight(0)))
            m_pdwRegionMode(0) = 1

            'Read Region 1 to n-1 setting.
            For i As Integer = 1 To CInt(m_dwMaxROICount) - 1 Step 1
                ret = (0 <> StTrg.GetROI(m_hCamera, i, m_pdwRegionMode(i), m_pdwOffsetX(i), m_pdwOffsetY(i), m_pdwWidth(i), m_pdwHeight(i)))
            Next i
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Writes one region from the cache to the camera. Index 0 goes through SetScanMode together
    ''' with m_wScanMode; any other index goes through SetROI with that region's enable flag. The
    ''' index is not range-checked here.
    ''' </summary>
    Public Function SetScanMode(ByVal nRegionIndex As Integer) As Boolean
        Dim ret As Boolean = True
        If IsOpened() = True Then
            If 0 = nRegionIndex Then

                ret = (0 <> StTrg.SetScanMode(m_hCamera, m_wScanMode, m_pdwOffsetX(nRegionIndex), m_pdwOffsetY(nRegionIndex), m_pdwWidth(nRegionIndex), m_pdwHeight(nRegionIndex)))
            Else
                ret = (0 <> StTrg.SetROI(m_hCamera, nRegionIndex, m_pdwRegionMode(nRegionIndex), m_pdwOffsetX(nRegionIndex), m_pdwOffsetY(nRegionIndex), m_pdwWidth(nRegionIndex), m_pdwHeight(nRegionIndex)))
            End If
        End If
        Return ret
    End Function
    Public Property ScanMode() As UShort
        Get
            Return m_wScanMode
        End Get
        Set(ByVal value As UShort)
            ' Order matters: the new mode is written with region 0, then all regions and the
            ' skipping/binning factors are re-read, so the caches show the camera's state after
            ' the change. The stream is restarted last.
            If IsOpened() = True Then
                StopTransfer()
                m_wScanMode = value
                SetScanMode(0)
                GetScanMode()
                GetSkippingBinning()
                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property RegionMode() As Boolean
        Get
            ' Reads the enable flag of the current region. Region 0 always reads as enabled
            ' because GetScanMode sets its flag to 1.
            Return 0 <> m_pdwRegionMode(CurrentRegion)
        End Get
        Set(ByVal value As Boolean)
            ' Writes the flag as 1 or 0, pushes that region to the camera and re-reads every
            ' region, so the cache holds what the camera reports afterwards.
            If IsOpened() = True Then
                StopTransfer()
                If value Then
                    m_pdwRegionMode(CurrentRegion) = 1
                Else
                    m_pdwRegionMode(CurrentRegion) = 0
                End If
                SetScanMode(CurrentRegion)
                GetScanMode()

                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property ImageOffsetX() As UInteger
        Get
            Return m_pdwOffsetX(CurrentRegion)
        End Get
        Set(ByVal value As UInteger)
            ' ImageOffsetX, ImageOffsetY, ImageWidth and ImageHeight share this flow: stop, change
            ' the current region's entry, write that region, re-read all regions, restart. The
            ' getter returns the re-read value, which can differ from the value just set if the
            ' camera reports something else.
            If IsOpened() = True Then
                StopTransfer()
                m_pdwOffsetX(CurrentRegion) = value
                SetScanMode(CurrentRegion)
                GetScanMode()

                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property ImageOffsetY() As UInteger
        Get
            Return m_pdwOffsetY(CurrentRegion)
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StopTransfer()
                m_pdwOffsetY(CurrentRegion) = value
                SetScanMode(CurrentRegion)
                GetScanMode()

                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property ImageWidth() As UInteger
        Get
            Return m_pdwWidth(CurrentRegion)
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StopTransfer()
                m_pdwWidth(CurrentRegion) = value
                SetScanMode(CurrentRegion)
                GetScanMode()

                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property ImageHeight() As UInteger
        Get
            Return m_pdwHeight(CurrentRegion)
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StopTransfer()
                m_pdwHeight(CurrentRegion) = value
                SetScanMode(CurrentRegion)
                GetScanMode()

                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Horizontal offset and width are editable only in scan mode &amp;H8000, while vertical offset
    ''' and height are also editable in &amp;H100 and &amp;H8.
    ''' </summary>
    Public ReadOnly Property EnableImageOffsetX() As Boolean
        Get
            Return (&H8000 = m_wScanMode)
        End Get
    End Property
    Public ReadOnly Property EnableImageWidth() As Boolean
        Get
            Return (&H8000 = m_wScanMode)
        End Get
    End Property
    ''' <summary>
    ''' Same list for EnableImageHeight, so vertical offset and height are always editable together.
    ''' </summary>
    Public ReadOnly Property EnableImageOffsetY() As Boolean
        Get
            Dim ret As Boolean = False
            Select Case m_wScanMode
                Case &H8000, &H100, &H8
                    ret = True
            End Select
            Return ret
        End Get
    End Property
    Public ReadOnly Property EnableImageHeight() As Boolean
        Get
            Dim ret As Boolean = False
            Select Case m_wScanMode
                Case &H8000, &H100, &H8
                    ret = True
            End Select
            Return ret
        End Get
    End Property
    Public Function GetSkippingBinning() As Boolean
        Dim ret As Boolean = False
        If IsOpened() = True Then
            ret = (0 <> StTrg.GetSkippingAndBinning(m_hCamera, m_byteHSkipping, m_byteVSkipping, m_byteHBinning, m_byteVBinning))
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Binning in the high byte, skipping in the low; binning 2 and skipping 1 give &amp;H0201 =
    ''' 513.
    ''' </summary>
    Public Property HBinningSkipping() As UShort
        'Low Byte: HSkipping, High Byte: HBinning
        Get
            Return Convert.ToUInt16(m_byteHBinning) << 8 Or m_byteHSkipping
        End Get
        Set(ByVal value As UShort)

            ' Both axes are written in one call, so the vertical factors come from the cache.
            ' GetScanMode runs afterwards so the cached region sizes are refreshed along with the
            ' factors.
            If IsOpened() = True Then
                StopTransfer()
                m_byteHBinning = Convert.ToByte(value >> 8)
                m_byteHSkipping = Convert.ToByte(value And &HFF)
                StTrg.SetSkippingAndBinning(m_hCamera, m_byteHSkipping, m_byteVSkipping, m_byteHBinning, m_byteVBinning)
                GetScanMode()
                GetSkippingBinning()
                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If

        End Set
    End Property

    Public Property VBinningSkipping() As UShort
        'Low Byte: VSkipping, High Byte: VBinning
        Get
            Return Convert.ToUInt16(m_byteVBinning) << 8 Or m_byteVSkipping
        End Get
        Set(ByVal value As UShort)

            If IsOpened() = True Then
                ' Mirror of HBinningSkipping for the vertical factors; the horizontal ones come
                ' from the cache.
                StopTransfer()
                m_byteVBinning = Convert.ToByte(value >> 8)
                m_byteVSkipping = Convert.ToByte(value And &HFF)
                StTrg.SetSkippingAndBinning(m_hCamera, m_byteHSkipping, m_byteVSkipping, m_byteHBinning, m_byteVBinning)
                GetScanMode()
                GetSkippingBinning()
                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Not cached and not restarted: the getter asks the camera each time, even on a closed handle,
    ''' and the setter writes straight through.
    ''' </summary>
    Public Property BinningSumMode() As UShort
        Get
            Dim binningSum As UShort = 0
            StTrg.GetBinningSumMode(m_hCamera, binningSum)
            Return binningSum
        End Get
        Set(ByVal value As UShort)

            If IsOpened() = True Then
                StTrg.SetBinningSumMode(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Cache fields for TransferBitsPerPixel and EnableTransferBitsPerPixel; 0 means not read yet.
    ''' </summary>
    Dim m_dwTransferBitsPerPixel As UInteger = 0
    Dim m_dwEnableTransferBitsPerPixel As UInteger = 0
    ''' <summary>
    ''' Cached after the first nonzero reply, because OnTransferEnd reads this several times per
    ''' frame. The setter updates the camera and the cache together on a stopped stream, so the next
    ''' frame is decoded with the new depth.
    ''' </summary>
    Public Property TransferBitsPerPixel() As UInteger
        Get
            If IsOpened() = True Then
                If 0 = m_dwTransferBitsPerPixel Then
                    StTrg.GetTransferBitsPerPixel(m_hCamera, m_dwTransferBitsPerPixel)
                End If
            End If
            Return m_dwTransferBitsPerPixel
        End Get
        Set(ByVal value As UInteger)

            If IsOpened() = True Then
                StopTransfer()
                StTrg.SetTransferBitsPerPixel(m_hCamera, value)
                m_dwTransferBitsPerPixel = value
                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Cached the same way as TransferBitsPerPixel, but nothing in this class refreshes it once it
    ''' is nonzero.
    ''' </summary>
    Public ReadOnly Property EnableTransferBitsPerPixel() As UInteger
        Get
            If IsOpened() = True Then
                If 0 = m_dwEnableTransferBitsPerPixel Then
                    StTrg.GetEnableTransferBitsPerPixel(m_hCamera, m_dwEnableTransferBitsPerPixel)
                End If
            End If
            Return m_dwEnableTransferBitsPerPixel
        End Get
    End Property

    ''' <summary>
    ''' Number and name share one camera ID record, so each getter reads both parts and returns one.
    ''' The setter reads the current name first and writes it back with the new number.
    ''' </summary>
    Public Property CameraUserNo() As UInteger
        Get
            Dim userNo As UInteger = 0
            If IsOpened() = True Then
                Dim pszCameraUserId As New System.Text.StringBuilder(125)
                StTrg.ReadCameraUserID(m_hCamera, userNo, pszCameraUserId, 250)
            End If
            Return userNo
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                Dim userNo As UInteger = 0
                Dim pszCameraUserId As New System.Text.StringBuilder(125)
                Dim strCameraUserId As String

                StTrg.ReadCameraUserID(m_hCamera, userNo, pszCameraUserId, 250)
                strCameraUserId = pszCameraUserId.ToString

                userNo = value

                StTrg.WriteCameraUserID(m_hCamera, userNo, strCameraUserId, 250)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property

    Public Property CameraUserName() As String
        Get
            Dim userName As String = ""
            If IsOpened() = True Then
                Dim userNo As UInteger = 0
                Dim pszCameraUserId As New System.Text.StringBuilder(125)

                StTrg.ReadCameraUserID(m_hCamera, userNo, pszCameraUserId, 250)
                userName = pszCameraUserId.ToString
            End If
            Return userName
        End Get
        Set(ByVal value As String)
            ' Reads the current number only to write it back unchanged next to the new name.
            If IsOpened() = True Then
                Dim userNo As UInteger = 0
                Dim pszCameraUserId As New System.Text.StringBuilder(125)
                Dim userName As String

                StTrg.ReadCameraUserID(m_hCamera, userNo, pszCameraUserId, 250)
                userName = value

                StTrg.WriteCameraUserID(m_hCamera, userNo, userName, 250)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property

    'Exposure
    Public ReadOnly Property EnableClockMode() As UInteger
        Get
            Dim enableClocks As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetEnableClockMode(m_hCamera, enableClocks)
            End If
            Return enableClocks
        End Get
    End Property
    Public Property ClockMode() As UInteger
        Get
            ' GetClock fills two outputs: the first is returned here, and the second is what
            ' PixelClock returns. The setter passes 0 as the second output and restarts the stream
            ' around the change.
            Dim clock As UInteger = 0
            Dim clocks As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetClock(m_hCamera, clock, clocks)
            End If
            Return clock
        End Get
        Set(ByVal value As UInteger)
            Dim clock As UInteger = value
            Dim clocks As UInteger = 0

            If IsOpened() = True Then
                StopTransfer()
                StTrg.SetClock(m_hCamera, clock, clocks)
                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Second output of GetClock. TriggerDelayText and TriggerTimingText divide by it to turn clock
    ''' counts into seconds.
    ''' </summary>
    Public ReadOnly Property PixelClock() As UInteger
        Get
            Dim clock As UInteger = 0
            Dim clocks As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetClock(m_hCamera, clock, clocks)
            End If
            Return clocks
        End Get
    End Property
    Public ReadOnly Property ClocksPerFrame() As UInteger
        Get
            ' Both parts are UShort, so they are widened to UInteger before multiplying; 2000 x
            ' 1000 = 2,000,000 would not fit in a UShort.
            Dim clocks As UShort = 0
            Dim clocksPerLine As UShort = 0
            If IsOpened() = True Then
                StTrg.GetFrameClock(m_hCamera, clocksPerLine, clocks)
            End If
            Return CUInt(clocksPerLine) * CUInt(clocks)
        End Get
    End Property
    ''' <summary>
    ''' Written without restarting the stream; the getter asks the camera each time.
    ''' </summary>
    Public Property VBlankForFPS() As UInteger
        Get
            Dim dwVBlank As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetVBlankForFPS(m_hCamera, dwVBlank)
            End If
            Return dwVBlank
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StTrg.SetVBlankForFPS(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Cached by ReadCurrentSetting and not re-read here.
    ''' </summary>
    Public ReadOnly Property MaxVBlankForFPS() As UInteger
        Get
            Return m_dwMaxVBlankForFPS
        End Get
    End Property

    Public ReadOnly Property OutputFPS() As Single
        Get
            Dim fps As Single = 0
            If IsOpened() = True Then
                StTrg.GetOutputFPS(m_hCamera, fps)
            End If
            Return fps
        End Get
    End Property
    ''' <summary>
    ''' Exposure in clock counts, written without restarting the stream; ExposureTimeText converts
    ''' the current value to seconds.
    ''' </summary>
    Public Property ExposureClock() As UInteger
        Get
            Dim clocks As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetExposureClock(m_hCamera, clocks)
            End If
            Return clocks
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StTrg.SetExposureClock(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public ReadOnly Property MaxExposureClock() As UInteger
        Get
            ' The listed scan modes read the long-exposure limit and every other mode reads the
            ' short one. The choice uses the cached ScanMode, not a fresh camera query.
            Dim ret As UInteger = 0
            If IsOpened() = True Then
                Select Case ScanMode
                    Case &H8000, 4, 1, 2, 32, 64, 128
                        StTrg.GetMaxLongExposureClock(m_hCamera, ret)
                    Case Else
                        StTrg.GetMaxShortExposureClock(m_hCamera, ret)
                End Select
            End If
            Return ret
        End Get
    End Property
    Public ReadOnly Property ExposureTimeText() As String
        Get
            ' Shows the exposure as a reciprocal: 0.004 s gives 1/250.00 s. A zero time or a
            ' closed camera gives an empty string, so there is no division by zero.
            Dim strExposureTime As String = ""
            If IsOpened() = True Then
                Dim exposureTime As Single = 0

                StTrg.GetExposureTimeFromClock(m_hCamera, ExposureClock, exposureTime)
                If 0 <> exposureTime Then
                    Dim ret As Double = 1 / exposureTime
                    strExposureTime = "1/" + ret.ToString("N2") + " s"
                End If
            End If
            Return strExposureTime
        End Get
    End Property
    ''' <summary>
    ''' Raw gain setting value; GainText converts it to decibels, and the setter writes without
    ''' restarting the stream.
    ''' </summary>
    Public Property Gain() As UShort
        Get
            Dim gainValue As UShort = 0
            If IsOpened() = True Then
                StTrg.GetGain(m_hCamera, gainValue)
            End If
            Return gainValue
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                StTrg.SetGain(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Empty unless the camera is open and HasAnalogGainFucntion is True; the Gain setting value is
    ''' converted to decibels.
    ''' </summary>
    Public ReadOnly Property GainText() As String
        Get
            Dim strGain As String = ""
            If IsOpened() = True AndAlso HasAnalogGainFucntion() Then
                Dim gainValue As Single = 0
                StTrg.GetGainDBFromSettingValue(m_hCamera, Gain, gainValue)
                strGain = gainValue.ToString("N2") + " dB"
            End If
            Return strGain
        End Get
    End Property
    Public ReadOnly Property MaxGain() As UShort
        Get
            Dim gainValue As UShort = 0
            If IsOpened() = True Then
                StTrg.GetMaxGain(m_hCamera, gainValue)
            End If
            Return gainValue
        End Get
    End Property
    Public Property DigitalGain() As UShort
        Get
            Dim gainValue As UShort = 0
            If IsOpened() = True Then
                StTrg.GetDigitalGain(m_hCamera, gainValue)
            End If
            Return gainValue
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                StTrg.SetDigitalGain(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Shown as a factor, so a setting worth 1.5 times reads x 1.50.
    ''' </summary>
    Public ReadOnly Property DigitalGainText() As String
        Get
            Dim strGain As String = ""
            If IsOpened() = True Then
                Dim gainValue As Single = 0
                StTrg.GetDigitalGainTimesFromSettingValue(m_hCamera, DigitalGain, gainValue)
                strGain = "x " + gainValue.ToString("N2")
            End If
            Return strGain
        End Get
    End Property
    Public ReadOnly Property MaxDigitalGain() As UShort
        Get
            Dim gainValue As UShort = 0
            If IsOpened() = True Then
                StTrg.GetMaxDigitalGain(m_hCamera, gainValue)
            End If
            Return gainValue
        End Get
    End Property
    'Digital gain off setting value
    Public ReadOnly Property DigitalGainOffValue() As UShort
        Get
            ' The setting value that the library maps to a factor of exactly 1.0.
            Dim gainValue As UShort = 0
            If IsOpened() = True Then
                StTrg.GetDigitalGainSettingValueFromGainTimes(m_hCamera, 1.0F, gainValue)
            End If
            Return gainValue
        End Get
    End Property
    ''' <summary>
    ''' Read from the camera on each access. ImageProcessingRaw reads it per frame, and zero there
    ''' disables the software exposure loop.
    ''' </summary>
    Public Property ALCMode() As Byte
        Get
            Dim byteALCMode As Byte = 0
            If IsOpened() = True Then
                StTrg.GetALCMode(m_hCamera, byteALCMode)
            End If
            Return byteALCMode
        End Get
        Set(ByVal value As Byte)
            If IsOpened() = True Then
                StTrg.SetALCMode(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property

    Public ReadOnly Property IsAGCOn() As Boolean
        Get
            ' Table lookup on ALCMode, with the listed values meaning on. The values 48, 1 and 4
            ' appear in both this list and IsAEOn's, so both can be True together.
            Dim ret As Boolean = True
            Select Case ALCMode
                Case 48, 32, 1, 4, 3, 6
                    ret = True
                Case Else
                    ret = False
            End Select
            Return ret
        End Get
    End Property
    Public ReadOnly Property IsAEOn() As Boolean
        Get
            Dim ret As Boolean = True
            Select Case ALCMode
                Case 48, 16, 1, 4, 2, 5
                    ret = True
                Case Else
                    ret = False
            End Select
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' Target brightness for automatic control; written without restarting the stream.
    ''' </summary>
    Public Property ALCTargetLevel() As UShort
        Get
            Dim brightness As UShort = 0

            If IsOpened() = True Then
                StTrg.GetALCTargetLevel(m_hCamera, brightness)
            End If
            Return brightness
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                StTrg.SetALCTargetLevel(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property AGCMaxGain() As UShort
        Get
            Dim gain As UShort = 0

            If IsOpened() = True Then
                StTrg.GetAGCMaxGain(m_hCamera, gain)
            End If
            Return gain
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                StTrg.SetAGCMaxGain(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property AGCMinGain() As UShort
        Get
            Dim gain As UShort = 0

            If IsOpened() = True Then
                StTrg.GetAGCMinGain(m_hCamera, gain)
            End If
            Return gain
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                StTrg.SetAGCMinGain(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    'Digital Gain control mode
    Public ReadOnly Property AGCMaxGainText() As String
        Get
            ' The format follows IsDigitalGainCtrl: a factor such as x 2.00, or decibels such as
            ' 6.00dB with no space, unlike GainText. AGCMinGainText uses the same rule.
            Dim gainText As String = ""
            If IsOpened() = True Then
                Dim value As Single = 0
                If IsDigitalGainCtrl() Then
                    StTrg.GetDigitalGainTimesFromSettingValue(m_hCamera, AGCMaxGain, value)
                    gainText = "x " + value.ToString("N2")
                Else
                    StTrg.GetGainDBFromSettingValue(m_hCamera, AGCMaxGain, value)
                    gainText = value.ToString("N2") + "dB"
                End If

            End If
            Return gainText
        End Get
    End Property
    Public ReadOnly Property AGCMinGainText() As String
        Get
            Dim gainText As String = ""
            If IsOpened() = True Then
                Dim value As Single = 0
                If IsDigitalGainCtrl() Then
                    StTrg.GetDigitalGainTimesFromSettingValue(m_hCamera, AGCMinGain, value)
                    gainText = "x " + value.ToString("N2")
                Else
                    StTrg.GetGainDBFromSettingValue(m_hCamera, AGCMinGain, value)
                    gainText = value.ToString("N2") + "dB"
                End If
            End If
            Return gainText
        End Get
    End Property

    ''' <summary>
    ''' Clock-count limits for automatic exposure; the matching text properties convert them to
    ''' reciprocal seconds.
    ''' </summary>
    Public Property AEMaxExposureClock() As UInteger
        Get
            Dim maxExposureClock As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetAEMaxExposureClock(m_hCamera, maxExposureClock)
            End If
            Return maxExposureClock
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StTrg.SetAEMaxExposureClock(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property AEMinExposureClock() As UInteger
        Get
            Dim minExposureClock As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetAEMinExposureClock(m_hCamera, minExposureClock)
            End If
            Return minExposureClock
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StTrg.SetAEMinExposureClock(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same conversion as ExposureTimeText, applied to the AE limit; zero gives an empty string.
    ''' </summary>
    Public ReadOnly Property AEMaxExposureTimeText() As String
        Get
            Dim strExposureTime As String = ""
            If IsOpened() = True Then
                Dim exposureTime As Single = 0
                StTrg.GetExposureTimeFromClock(m_hCamera, AEMaxExposureClock, exposureTime)
                If 0 <> exposureTime Then
                    Dim ret As Double = 1 / exposureTime
                    strExposureTime = "1/" + ret.ToString("N2") + " s"

                End If
            End If
            Return strExposureTime
        End Get
    End Property
    Public ReadOnly Property AEMinExposureTimeText() As String
        Get
            Dim strExposureTime As String = ""
            If IsOpened() = True Then
                Dim exposureTime As Single = 0
                StTrg.GetExposureTimeFromClock(m_hCamera, AEMinExposureClock, exposureTime)
                If 0 <> exposureTime Then
                    Dim ret As Double = 1 / exposureTime
                    strExposureTime = "1/" + ret.ToString("N2") + " s"

                End If
            End If
            Return strExposureTime
        End Get
    End Property
    Protected Property AdjustmentMode() As UInteger
        Get
            ' Protected raw access to the adjustment bit field. Only EnableAdjustmentDigitalGain
            ' uses it, and its setter raises no SettingUpdated.
            Dim dwAdjustmentMode As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetAdjustmentMode(m_hCamera, dwAdjustmentMode)
            End If
            Return dwAdjustmentMode
        End Get

        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StTrg.SetAdjustmentMode(m_hCamera, value)
            End If
        End Set
    End Property
    Public Property EnableAdjustmentDigitalGain() As Boolean
        Get
            ' Bit 0 of AdjustmentMode; False whenever the camera lacks the feature.
            Dim isEnabled As Boolean = False
            If HasAdjustmentModeDigitalGain() Then
                isEnabled = ((AdjustmentMode And &H1) <> &H0)
            End If
            Return isEnabled
        End Get

        Set(ByVal value As Boolean)
            ' Read-modify-write keeps the other bits as the camera had them; mode &H6 with value
            ' True becomes &H7.
            If HasAdjustmentModeDigitalGain() Then
                Dim dwMode As UInteger
                dwMode = AdjustmentMode
                If value Then
                    dwMode = dwMode Or &H1UI
                Else
                    dwMode = dwMode And Not &H1UI
                End If
                AdjustmentMode = dwMode
            End If
        End Set
    End Property

    'Trigger
    'A part of trigger mode(replace from table)
    Private Property TriggerMode(ByVal mask As UInteger) As UInteger
        Get
            ' Masked view of the whole trigger-mode word. The getter returns the bits in place
            ' without shifting, so ExposureEnd yields 0 or &H100. The setter keeps bits outside
            ' the mask: with &H0130 on the camera, mask &H30 and value &H10, the word becomes
            ' &H0110.
            Dim ret As UInteger = 0

            If IsOpened() = True Then
                Dim dwTriggerMode As UInteger = 0
                StTrg.GetTriggerMode(m_hCamera, dwTriggerMode)
                ret = dwTriggerMode And mask
            End If
            Return ret
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StopTransfer()
                Dim dwTriggerMode As UInteger = 0
                StTrg.GetTriggerMode(m_hCamera, dwTriggerMode)
                dwTriggerMode = dwTriggerMode And Not mask
                dwTriggerMode = dwTriggerMode Or (value And mask)
                StTrg.SetTriggerMode(m_hCamera, dwTriggerMode)
                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    'ExposureEnd
    Public Property ExposureEnd() As UInteger
        Get
            ' Pass &H100 to set the bit; a value of 1 lies outside the mask and clears it.
            Return TriggerMode(&H100)

        End Get
        Set(ByVal value As UInteger)
            TriggerMode(&H100) = value
        End Set
    End Property
    'CameraMemory storage strobe
    Public Property CameraMemory() As UInteger
        Get
            ' Two-bit field at &H30. Values must already be shifted into place, such as &H10 or
            ' &H20.
            Return TriggerMode(&H30)

        End Get
        Set(ByVal value As UInteger)
            TriggerMode(&H30) = value
        End Set
    End Property
    Public Property SensorShutterMode() As UInteger
        Get
            ' Written on a stopped stream that is restarted afterwards;
            ' GetSupportedSensorShutterMode tells which modes the camera reports.
            Dim mode As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetSensorShutterMode(m_hCamera, mode)
            End If
            Return mode
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StopTransfer()
                StTrg.SetSensorShutterMode(m_hCamera, value)
                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property ExposureMode() As UInteger
        Get
            Dim mode As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetExposureMode(m_hCamera, mode)
            End If
            Return mode
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StopTransfer()
                StTrg.SetExposureMode(m_hCamera, value)
                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    'GenICam property
    Protected m_nTriggerSelector As UInteger = 0
    ''' <summary>
    ''' Local selection only. It sends nothing to the camera but decides which trigger TriggerMode,
    ''' TriggerSource, TriggerDelay and TriggerOverlap read and write.
    ''' </summary>
    Public Property TriggerSelector() As UInteger
        Get
            Return m_nTriggerSelector
        End Get
        Set(ByVal value As UInteger)
            m_nTriggerSelector = value
        End Set
    End Property

    Public Property TriggerMode() As UInteger
        Get
            ' Per-selector trigger mode, separate from the private TriggerMode(mask) overload that
            ' edits the whole trigger word.
            Dim dwTriggerMode As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetTriggerMode2(m_hCamera, m_nTriggerSelector, dwTriggerMode)
            End If
            Return dwTriggerMode
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StopTransfer()
                StTrg.SetTriggerMode2(m_hCamera, m_nTriggerSelector, value)
                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property TriggerSource() As UInteger
        Get
            Dim dwTriggerSource As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetTriggerSource(m_hCamera, m_nTriggerSelector, dwTriggerSource)
            End If
            Return dwTriggerSource
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StopTransfer()
                StTrg.SetTriggerSource(m_hCamera, m_nTriggerSelector, value)
                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Probe for code &amp;HA000C; nonzero means supported.
    ''' </summary>
    Public Function HasGenICamIO() As Boolean
        Dim hasGenICam As Integer
        StTrg.HasFunction(m_hCamera, &HA000C, hasGenICam)
        Return (0 <> hasGenICam)
    End Function
    'Trigger Delay
    Public Property TriggerDelay() As UInteger
        Get
            Dim dwTriggerDelay As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetTriggerDelay(m_hCamera, m_nTriggerSelector, dwTriggerDelay)
            End If
            Return dwTriggerDelay
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StopTransfer()
                StTrg.SetTriggerDelay(m_hCamera, m_nTriggerSelector, value)
                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public ReadOnly Property TriggerDelayText() As String
        Get
            Dim strDelay As String = ""
            ' In clock units the delay is divided by the pixel clock and scaled to the largest
            ' unit that gives at least 1. For example, 500 clocks at 1,000,000 give 0.0005 s, then
            ' 0.5 ms, then 500.0us. A zero pixel clock leaves ret at 0, which falls through to
            ' 0.0ns.
            Dim dwTriggerDelay As UInteger = TriggerDelay
            If IsIOUnitUs() Then
                strDelay = dwTriggerDelay.ToString() + "us"
            Else
                Dim clock As UInteger = 0
                Dim clocks As UInteger = 0
                StTrg.GetClock(m_hCamera, clock, clocks)
                Dim ret As Double = 0
                If 0 <> clocks Then
                    ret = dwTriggerDelay / clocks
                End If
                If 1 <= ret Then
                    strDelay = String.Format("{0:N1}s", ret)
                Else
                    ret *= 1000
                    If 1 <= ret Then
                        strDelay = String.Format("{0:N1}ms", ret)
                    Else
                        ret *= 1000
                        If 1 <= ret Then
                            strDelay = String.Format("{0:N1}us", ret)
                        Else
                            ret *= 1000
                            strDelay = String.Format("{0:N1}ns", ret)
                        End If
                    End If
                End If
            End If
            Return strDelay
        End Get
    End Property
    Public Property TriggerOverlap() As UInteger
        Get
            Dim dwTriggerOverlap As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetTriggerOverlap(m_hCamera, m_nTriggerSelector, dwTriggerOverlap)
            End If
            Return dwTriggerOverlap
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StopTransfer()
                StTrg.SetTriggerOverlap(m_hCamera, m_nTriggerSelector, value)
                StartTransfer()
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Scans selectors 0 to 4, skipping those the camera does not support, and returns at the first
    ''' one whose mode equals 1; other nonzero modes do not count.
    ''' </summary>
    Public Function IsAnyTriggerModeON() As Boolean
        If Not HasTriggerFunction() Then
            Return False
        End If

        Dim aySelector As UInteger() = {0, 1, 2, 3, 4}
        For i As Integer = 0 To aySelector.GetLength(0) - 1 Step 1
            Dim hasTriggerSelector As Integer = 0
            Call StTrg.IsTriggerSelectorSupported(m_hCamera, aySelector(i), hasTriggerSelector)
            If 0 <> hasTriggerSelector Then
                Dim dwTriggerMode As UInteger = 0
                Call StTrg.GetTriggerMode2(m_hCamera, aySelector(i), dwTriggerMode)
                If 1 = dwTriggerMode Then
                    Return True
                End If
            End If

        Next
        Return False
    End Function
    Public Property ExposureWaitHD() As UInteger
        Get
            Return TriggerMode(&H4000)
        End Get
        Set(ByVal value As UInteger)
            TriggerMode(&H4000) = value
        End Set
    End Property
    Public Property ExposureWaitReadOut() As UInteger
        Get
            Return TriggerMode(&H8000)
        End Get
        Set(ByVal value As UInteger)
            TriggerMode(&H8000) = value
        End Set
    End Property

    'Auto trigger
    Public Property AutoTriggerDueTime() As Integer
        Get
            ' Milliseconds until the next automatic trigger. A new value takes effect at the next
            ' re-arm in TriggerSoftware, not on a tick already scheduled.
            Return m_AutoTriggerDueTime
        End Get
        Set(ByVal value As Integer)
            m_AutoTriggerDueTime = value
            RaiseEvent SettingUpdated(Me, New EventArgs)
        End Set
    End Property
    Public ReadOnly Property AutoTriggerDueTimeText() As String
        Get
            Dim sb As New System.Text.StringBuilder()
            ' Splits milliseconds into minutes, seconds and remainder, dropping zero parts: 61500
            ' gives 1min 1s 500ms, and 60000 gives 1min with a trailing space.
            Dim nDueTime As Integer = AutoTriggerDueTime
            Dim nNum As Integer = 0
            If 0 = nDueTime Then
                sb.Append("0ms")
            Else
                nNum = nDueTime \ (60 * 1000)
                If 0 < nNum Then
                    nDueTime = nDueTime Mod (60 * 1000)
                    sb.Append(nNum.ToString() + "min ")
                End If

                nNum = nDueTime \ (1000)
                If 0 < nNum Then
                    nDueTime = nDueTime Mod (1000)
                    sb.Append(nNum.ToString() + "s ")
                End If

                If 0 < nDueTime Then
                    sb.Append(nDueTime.ToString() + "ms")
                End If
            End If
            Return sb.ToString()
        End Get
    End Property
    Public Property IsAutoTriggerMode() As Boolean
        Get
            ' Turning this on fires no trigger; the loop starts with the next TriggerSoftware
            ' call.
            Return m_isAutoTriggerMode
        End Get
        Set(ByVal value As Boolean)
            m_isAutoTriggerMode = value
            RaiseEvent SettingUpdated(Me, New EventArgs)
        End Set
    End Property
    Public Function TriggerSoftware(ByVal dwTriggerSelector As UInteger) As Boolean
        ' In auto mode the one-shot timer is re-armed after every trigger, whether or not the
        ' trigger succeeded. The tick then calls TriggerSoftware(3), which re-arms it again.
        Dim ret As Integer = 0
        If IsOpened() = True Then
            ret = StTrg.TriggerSoftware(m_hCamera, dwTriggerSelector)
            If m_isAutoTriggerMode Then
                m_AutoTriggerTimer.Change(m_AutoTriggerDueTime, System.Threading.Timeout.Infinite)
            End If
        End If
        Return (0 <> ret)
    End Function
    ''' <summary>
    ''' A software trigger counts as usable only when the trigger function exists, the selector's
    ''' mode is nonzero and its source is 1.
    ''' </summary>
    Public Function IsEnableTriggerSoftware(ByVal dwTriggerSelector As UInteger) As Boolean
        If Not HasTriggerFunction() Then
            Return False
        End If
        Dim dwTriggerMode As UInteger = 0
        StTrg.GetTriggerMode2(m_hCamera, dwTriggerSelector, dwTriggerMode)
        If 0 = dwTriggerMode Then
            Return False
        End If

        Dim dwTriggerSource As UInteger = 0
        StTrg.GetTriggerSource(m_hCamera, dwTriggerSelector, dwTriggerSource)
        If 1 <> dwTriggerSource Then
            Return False
        End If

        Dim dwExposureMode As UInteger
        ' Selector 3 adds two checks: auto-trigger mode must be off and exposure mode must be 3.
        ' Selector 2 enters this block but has no extra test.
        If 2 = dwTriggerSelector Or 3 = dwTriggerSelector Then
            If 3 = dwTriggerSelector Then
                If IsAutoTriggerMode Then
                    Return False
                End If
                StTrg.GetExposureMode(m_hCamera, dwExposureMode)
                If 3 <> dwExposureMode Then
                    Return False
                End If
            End If
        End If

        Return True
    End Function
    Public Function IsTriggerSelectorSupported(ByVal dwTriggerSelector As UInteger) As Boolean
        If Not IsOpened() Then
            Return False
        End If

        If Not HasTriggerFunction() Then
            Return False
        End If
        Dim dwResult As Integer
        StTrg.IsTriggerSelectorSupported(m_hCamera, dwTriggerSelector, dwResult)
        Return (0 <> dwResult)
    End Function
    ''' <summary>
    ''' Stops, clears and restarts, so the stream is running afterwards even if it was not before.
    ''' </summary>
    Public Function ClearBuffer() As Boolean
        Dim result As Integer = 0
        If IsOpened() = True Then
            StopTransfer()
            result = StTrg.ClearBuffer(m_hCamera)
            StartTransfer()
        End If
        Return (0 <> result)
    End Function
    Public Function ResetCounter() As Boolean
        Dim result As Integer = 0
        If IsOpened() = True Then
            result = StTrg.ResetCounter(m_hCamera)
        End If
        Return (0 <> result)


    End Function
    ''' <summary>
    ''' Bit 0 of the LED status word, returned in place as 0 or 1; the setter keeps the other bits.
    ''' </summary>
    Public Property LEDGreen() As UInteger
        Get
            Dim ret As UInteger = 0
            If IsOpened() = True Then
                Dim leds As UInteger = 0
                StTrg.GetLEDStatus(m_hCamera, leds)
                ret = leds And &H1UI
            End If
            Return ret
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                Dim leds As UInteger = 0
                StTrg.GetLEDStatus(m_hCamera, leds)
                leds = leds And Not &H1UI
                leds = leds Or (value And &H1UI)
                StTrg.SetLEDStatus(m_hCamera, leds)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property LEDRed() As UInteger
        Get
            ' Bit 1, returned in place as 0 or 2. The setter masks the value with &H2, so passing
            ' 1 turns the red LED off; pass 2 to turn it on.
            Dim ret As UInteger = 0
            If IsOpened() = True Then
                Dim leds As UInteger = 0
                StTrg.GetLEDStatus(m_hCamera, leds)
                ret = leds And &H2UI
            End If
            Return ret
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                Dim leds As UInteger = 0
                StTrg.GetLEDStatus(m_hCamera, leds)
                leds = leds And Not &H2UI
                leds = leds Or (value And &H2UI)
                StTrg.SetLEDStatus(m_hCamera, leds)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property ResetSwitchEnabled() As Boolean
        Get
            Dim ret As Integer = 0
            If IsOpened() = True Then
                StTrg.GetResetSwitchEnabled(m_hCamera, ret)
            End If
            Return (0 <> ret)
        End Get
        Set(ByVal value As Boolean)
            If IsOpened() = True Then
                ' True is written as -1 and False as 0; the getter treats any nonzero value as
                ' enabled.
                StTrg.SetResetSwitchEnabled(m_hCamera, IIf(value, -1, 0))
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public ReadOnly Property DeviceTemperatureMainBoard() As Integer
        Get
            ' Returns 0 when the board temperature is not supported, the same value as a reading
            ' of 0.
            Dim ret As Integer = 0
            If HasDeviceTemperatureMainBoard() Then
                StTrg.GetDeviceTemperature(m_hCamera, 1, ret)
            End If
            Return ret
        End Get
    End Property

    Public Property WBRGain() As UShort
        Get
            ' The four white balance gains travel together, so each setter reads all four,
            ' replaces one and writes all four back, keeping the camera's other three values.
            ' WBGrGain, WBGbGain and WBBGain follow the same pattern.
            Dim ret As UShort = 0

            If IsOpened() = True Then
                Dim rgain As UShort = 0
                Dim grgain As UShort = 0
                Dim gbgain As UShort = 0
                Dim bgain As UShort = 0

                StTrg.GetWhiteBalanceGain(m_hCamera, rgain, grgain, gbgain, bgain)
                ret = rgain
            End If
            Return ret
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                Dim rgain As UShort = 0
                Dim grgain As UShort = 0
                Dim gbgain As UShort = 0
                Dim bgain As UShort = 0

                StTrg.GetWhiteBalanceGain(m_hCamera, rgain, grgain, gbgain, bgain)
                rgain = value
                StTrg.SetWhiteBalanceGain(m_hCamera, rgain, grgain, gbgain, bgain)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property WBGrGain() As UShort
        Get
            Dim ret As UShort = 0

            If IsOpened() = True Then
                Dim rgain As UShort = 0
                Dim grgain As UShort = 0
                Dim gbgain As UShort = 0
                Dim bgain As UShort = 0

                StTrg.GetWhiteBalanceGain(m_hCamera, rgain, grgain, gbgain, bgain)
                ret = grgain
            End If
            Return ret
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                Dim rgain As UShort = 0
                Dim grgain As UShort = 0
                Dim gbgain As UShort = 0
                Dim bgain As UShort = 0

                StTrg.GetWhiteBalanceGain(m_hCamera, rgain, grgain, gbgain, bgain)
                grgain = value
                StTrg.SetWhiteBalanceGain(m_hCamera, rgain, grgain, gbgain, bgain)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property WBGbGain() As UShort
        Get
            Dim ret As UShort = 0

            If IsOpened() = True Then
                Dim rgain As UShort = 0
                Dim grgain As UShort = 0
                Dim gbgain As UShort = 0
                Dim bgain As UShort = 0

                StTrg.GetWhiteBalanceGain(m_hCamera, rgain, grgain, gbgain, bgain)
                ret = gbgain
            End If
            Return ret
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                Dim rgain As UShort = 0
                Dim grgain As UShort = 0
                Dim gbgain As UShort = 0
                Dim bgain As UShort = 0

                StTrg.GetWhiteBalanceGain(m_hCamera, rgain, grgain, gbgain, bgain)
                gbgain = value
                StTrg.SetWhiteBalanceGain(m_hCamera, rgain, grgain, gbgain, bgain)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property

    Public Property WBBGain() As UShort
        Get
            Dim ret As UShort = 0

            If IsOpened() = True Then
                Dim rgain As UShort = 0
                Dim grgain As UShort = 0
                Dim gbgain As UShort = 0
                Dim bgain As UShort = 0

                StTrg.GetWhiteBalanceGain(m_hCamera, rgain, grgain, gbgain, bgain)
                ret = bgain
            End If
            Return ret
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                Dim rgain As UShort = 0
                Dim grgain As UShort = 0
                Dim gbgain As UShort = 0
                Dim bgain As UShort = 0

                StTrg.GetWhiteBalanceGain(m_hCamera, rgain, grgain, gbgain, bgain)
                bgain = value
                StTrg.SetWhiteBalanceGain(m_hCamera, rgain, grgain, gbgain, bgain)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property

    Public Property WhiteBalanceMode() As Byte
        Get
            Dim ret As Byte = 0
            If IsOpened() = True Then
                StTrg.GetWhiteBalanceMode(m_hCamera, ret)
            End If
            Return ret
        End Get
        Set(ByVal value As Byte)
            If IsOpened() = True Then
                StTrg.SetWhiteBalanceMode(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property Hue() As Short
        Get
            ' Hue, Saturation and HueSaturationMode share one call, and each setter reads all
            ' three, replaces one and writes them back. On a closed camera Saturation returns its
            ' preset 100 and the other two return 0.
            Dim byteMode As Byte = 0
            Dim nHue As Short = 0
            Dim wSaturation As UShort = 100
            If IsOpened() = True Then
                StTrg.GetHueSaturationMode(m_hCamera, byteMode, nHue, wSaturation)
            End If
            Return nHue
        End Get
        Set(ByVal value As Short)
            If IsOpened() = True Then
                Dim byteMode As Byte = 0
                Dim nHue As Short = 0
                Dim wSaturation As UShort = 100
                StTrg.GetHueSaturationMode(m_hCamera, byteMode, nHue, wSaturation)
                nHue = value
                StTrg.SetHueSaturationMode(m_hCamera, byteMode, nHue, wSaturation)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property Saturation() As UShort
        Get
            Dim byteMode As Byte = 0
            Dim nHue As Short = 0
            Dim wSaturation As UShort = 100
            If IsOpened() = True Then
                StTrg.GetHueSaturationMode(m_hCamera, byteMode, nHue, wSaturation)
            End If
            Return wSaturation
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                Dim byteMode As Byte = 0
                Dim nHue As Short = 0
                Dim wSaturation As UShort = 100
                StTrg.GetHueSaturationMode(m_hCamera, byteMode, nHue, wSaturation)
                wSaturation = value
                StTrg.SetHueSaturationMode(m_hCamera, byteMode, nHue, wSaturation)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property HueSaturationMode() As Byte
        Get
            Dim byteMode As Byte = 0
            Dim nHue As Short = 0
            Dim wSaturation As UShort = 100
            If IsOpened() = True Then
                StTrg.GetHueSaturationMode(m_hCamera, byteMode, nHue, wSaturation)
            End If
            Return byteMode
        End Get
        Set(ByVal value As Byte)
            If IsOpened() = True Then
                Dim byteMode As Byte = 0
                Dim nHue As Short = 0
                Dim wSaturation As UShort = 100
                StTrg.GetHueSaturationMode(m_hCamera, byteMode, nHue, wSaturation)
                byteMode = value
                StTrg.SetHueSaturationMode(m_hCamera, byteMode, nHue, wSaturation)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property

    Public Property HighChromaSuppressionStartLevel() As UShort
        Get
            ' Each setter fetches the other level through its getter, a second camera read, and
            ' passes it unchanged. On a closed camera the start level reads 255 and the
            ' suppression level reads 0.
            Dim startLevel As UShort = 255
            Dim suppressLevel As UShort = 0
            If IsOpened() = True Then
                StTrg.GetChromaSuppression(m_hCamera, startLevel, suppressLevel)
            End If
            Return startLevel
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                StTrg.SetChromaSuppression(m_hCamera, value, HighChromaSuppressionSuppressionLevel)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property HighChromaSuppressionSuppressionLevel() As UShort
        Get
            Dim startLevel As UShort = 255
            Dim suppressLevel As UShort = 0
            If IsOpened() = True Then
                StTrg.GetChromaSuppression(m_hCamera, startLevel, suppressLevel)
            End If
            Return suppressLevel
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                StTrg.SetChromaSuppression(m_hCamera, HighChromaSuppressionStartLevel, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as the high-chroma pair, using the low-chroma suppression call.
    ''' </summary>
    Public Property LowChromaSuppressionStartLevel() As UShort
        Get
            Dim startLevel As UShort = 255
            Dim suppressLevel As UShort = 0
            If IsOpened() = True Then
                StTrg.GetLowChromaSuppression(m_hCamera, startLevel, suppressLevel)
            End If
            Return startLevel
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                StTrg.SetLowChromaSuppression(m_hCamera, value, LowChromaSuppressionSuppressionLevel)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property LowChromaSuppressionSuppressionLevel() As UShort
        Get
            Dim startLevel As UShort = 255
            Dim suppressLevel As UShort = 0
            If IsOpened() = True Then
                StTrg.GetLowChromaSuppression(m_hCamera, startLevel, suppressLevel)
            End If
            Return suppressLevel
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                StTrg.SetLowChromaSuppression(m_hCamera, LowChromaSuppressionStartLevel, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    'HDR 
    Protected m_dwHDRType As UInteger = 0
    ''' <summary>
    ''' HDR state cached by ReadHDRSetting: the type, the parameter block size in bytes, and the
    ''' block as 32-bit words. With type 0 no block is read, and WriteHDRSetting refuses to write.
    ''' </summary>
    Protected m_dwHDRParameterSize As UInteger = 0
    Protected m_pdwHDRParameterBuffer As UInteger() = Nothing
    Protected Function ReadHDRSetting() As Boolean
        ' Two-phase read. The first call, made without a buffer, gets only the byte size; the
        ' array is then sized to size / 4 words (8 bytes give 2 words), and a second call fills it
        ' through a pinned pointer. With type 0 it returns True at once and leaves any earlier
        ' buffer as it was.
        Dim ret As Boolean = False
        Dim handleHDRParameter As System.Runtime.InteropServices.GCHandle
        Dim hdrParamAddress As IntPtr

        If Not IsOpened() Then
            Return False
        End If

        'Get HDR type
        ret = (0 <> StTrg.GetHDRType(m_hCamera, m_dwHDRType))
        If Not ret Then
            Return False
        End If

        If 0 = m_dwHDRType Then
            Return True
        End If

        'Get HDR Parameter
        'First, only get the size
        ret = (0 <> StTrg.GetHDRParameter(m_hCamera, Nothing, m_dwHDRParameterSize))
        If Not ret Then
            Return False
        End If
        ReDim m_pdwHDRParameterBuffer(CInt(m_dwHDRParameterSize / 4) - 1)

        handleHDRParameter = System.Runtime.InteropServices.GCHandle.Alloc(m_pdwHDRParameterBuffer, System.Runtime.InteropServices.GCHandleType.Pinned)
        hdrParamAddress = handleHDRParameter.AddrOfPinnedObject()
        ret = (0 <> StTrg.GetHDRParameter(m_hCamera, hdrParamAddress, m_dwHDRParameterSize))
        handleHDRParameter.Free()

        Return ret
    End Function
    ''' <summary>
    ''' Sends the whole cached block, pinned for the call. Every HDR property setter calls this
    ''' right after changing its bits, so one property change rewrites every field.
    ''' </summary>
    Protected Function WriteHDRSetting() As Boolean
        Dim ret As Boolean = False
        Dim handleHDRParameter As System.Runtime.InteropServices.GCHandle
        Dim hdrParamAddress As IntPtr


        If Not IsOpened() Then
            Return False
        End If

        If 0 = m_dwHDRType Then
            Return False
        End If

        handleHDRParameter = System.Runtime.InteropServices.GCHandle.Alloc(m_pdwHDRParameterBuffer, System.Runtime.InteropServices.GCHandleType.Pinned)
        hdrParamAddress = handleHDRParameter.AddrOfPinnedObject()
        ret = (0 <> StTrg.SetHDRParameter(m_hCamera, hdrParamAddress, m_dwHDRParameterSize))
        handleHDRParameter.Free()
        Return ret
    End Function
    Public ReadOnly Property HDRType() As UInteger
        Get
            Return m_dwHDRType
        End Get
    End Property
    'CMOSIS 4M HDR
    Public Property HDR_CMOSIS4M_Mode() As Byte
        Get
            ' Bit 0 of word 0. Every HDR property reads 0 and ignores writes when no block has
            ' been read or the block is too short for its word.
            Dim byteMode As Byte = 0
            If Not IsNothing(m_pdwHDRParameterBuffer) AndAlso 1 <= m_pdwHDRParameterBuffer.Length Then
                byteMode = m_pdwHDRParameterBuffer(0) And &H1UI
            End If
            Return byteMode
        End Get
        Set(ByVal value As Byte)
            If Not IsNothing(m_pdwHDRParameterBuffer) AndAlso 1 <= m_pdwHDRParameterBuffer.Length Then
                If 0 < value Then
                    ' Any nonzero value sets the bit, and 0 clears it.
                    m_pdwHDRParameterBuffer(0) = m_pdwHDRParameterBuffer(0) Or &H1UI
                Else
                    m_pdwHDRParameterBuffer(0) = m_pdwHDRParameterBuffer(0) And &HFFFFFFFEUI
                End If
                Call WriteHDRSetting()
            End If
        End Set
    End Property
    Public Property HDR_CMOSIS4M_SlopeNum() As Byte
        Get
            ' Bits 8 and 9 of word 0, read as 0 to 3. The setter clears them with &HFFFFFCFF and
            ' ORs in the value shifted by 8, so 2 becomes &H200.
            Dim byteSlopeNum As Byte = 0
            If Not IsNothing(m_pdwHDRParameterBuffer) AndAlso 1 <= m_pdwHDRParameterBuffer.Length Then
                byteSlopeNum = (m_pdwHDRParameterBuffer(0) >> 8) And &H3UI
            End If
            Return byteSlopeNum
        End Get
        Set(ByVal value As Byte)
            If Not IsNothing(m_pdwHDRParameterBuffer) AndAlso 1 <= m_pdwHDRParameterBuffer.Length Then
                m_pdwHDRParameterBuffer(0) = m_pdwHDRParameterBuffer(0) And &HFFFFFCFFUI
                m_pdwHDRParameterBuffer(0) = m_pdwHDRParameterBuffer(0) Or (CType(value, UInteger) << 8)
                Call WriteHDRSetting()
            End If
        End Set
    End Property
    Public Property HDR_CMOSIS4M_Vlow3() As Byte
        Get
            ' Word 1 holds four byte fields: this one in bits 0-7, Vlow2 in 8-15, Knee2 in 16-23
            ' and Knee1 in 24-31. Each setter clears its own byte and ORs the new value in; Knee2
            ' = &H40 on &H11223344 gives &H11403344.
            Dim byteVlow3 As Byte = 0
            If Not IsNothing(m_pdwHDRParameterBuffer) AndAlso 2 <= m_pdwHDRParameterBuffer.Length Then
                byteVlow3 = m_pdwHDRParameterBuffer(1) And &HFFUI
            End If
            Return byteVlow3
        End Get
        Set(ByVal value As Byte)
            If Not IsNothing(m_pdwHDRParameterBuffer) AndAlso 2 <= m_pdwHDRParameterBuffer.Length Then
                m_pdwHDRParameterBuffer(1) = m_pdwHDRParameterBuffer(1) And &HFFFFFF00UI
                m_pdwHDRParameterBuffer(1) = m_pdwHDRParameterBuffer(1) Or CType(value, UInteger)
                Call WriteHDRSetting()
            End If
        End Set
    End Property
    Public Property HDR_CMOSIS4M_Vlow2() As Byte
        Get
            Dim byteVlow2 As Byte = 0
            If Not IsNothing(m_pdwHDRParameterBuffer) AndAlso 2 <= m_pdwHDRParameterBuffer.Length Then
                byteVlow2 = (m_pdwHDRParameterBuffer(1) >> 8) And &HFFUI
            End If
            Return byteVlow2
        End Get
        Set(ByVal value As Byte)
            If Not IsNothing(m_pdwHDRParameterBuffer) AndAlso 2 <= m_pdwHDRParameterBuffer.Length Then
                m_pdwHDRParameterBuffer(1) = m_pdwHDRParameterBuffer(1) And &HFFFF00FFUI
                m_pdwHDRParameterBuffer(1) = m_pdwHDRParameterBuffer(1) Or (CType(value, UInteger) << 8)
                Call WriteHDRSetting()
            End If
        End Set
    End Property
    Public Property HDR_CMOSIS4M_Knee2() As Byte
        Get
            Dim byteKnee2 As Byte = 0
            If Not IsNothing(m_pdwHDRParameterBuffer) AndAlso 2 <= m_pdwHDRParameterBuffer.Length Then
                byteKnee2 = (m_pdwHDRParameterBuffer(1) >> 16) And &HFFUI
            End If
            Return byteKnee2
        End Get
        Set(ByVal value As Byte)
            If Not IsNothing(m_pdwHDRParameterBuffer) AndAlso 2 <= m_pdwHDRParameterBuffer.Length Then
                m_pdwHDRParameterBuffer(1) = m_pdwHDRParameterBuffer(1) And &HFF00FFFFUI
                m_pdwHDRParameterBuffer(1) = m_pdwHDRParameterBuffer(1) Or (CType(value, UInteger) << 16)
                Call WriteHDRSetting()
            End If
        End Set
    End Property
    Public Property HDR_CMOSIS4M_Knee1() As Byte
        Get
            Dim byteKnee1 As Byte = 0
            If Not IsNothing(m_pdwHDRParameterBuffer) AndAlso 2 <= m_pdwHDRParameterBuffer.Length Then
                byteKnee1 = (m_pdwHDRParameterBuffer(1) >> 24) And &HFFUI
            End If
            Return byteKnee1
        End Get
        Set(ByVal value As Byte)
            If Not IsNothing(m_pdwHDRParameterBuffer) AndAlso 2 <= m_pdwHDRParameterBuffer.Length Then
                ' &HFFFFFF keeps the lower three bytes and clears the top one before the new value
                ' is shifted in.
                m_pdwHDRParameterBuffer(1) = m_pdwHDRParameterBuffer(1) And &HFFFFFFUI
                m_pdwHDRParameterBuffer(1) = m_pdwHDRParameterBuffer(1) Or (CType(value, UInteger) << 24)
                Call WriteHDRSetting()
            End If
        End Set
    End Property
    'Save image.
    Public Function SaveImage(ByVal dwWidth As UInteger, ByVal dwHeight As UInteger, ByVal dwPreviewPixelFormat As UInteger, ByVal pbyteData As IntPtr, ByVal szFileName As String, ByVal dwParam As UInteger) As Boolean
        ' Saves a buffer the caller supplies rather than the display bitmap. hr starts at 0, so a
        ' closed camera gives False.
        Dim hr As Integer
        If IsOpened() = True Then
            hr = StTrg.SaveImage(dwWidth, dwHeight, dwPreviewPixelFormat, pbyteData, szFileName, dwParam)
        End If
        Return (0 <> hr)
    End Function
    Private Function SettingFilePlus(ByVal fileName As String, ByVal isRead As Boolean) As Boolean
        ' Adds this class's own preview parameters to the same file, in a section named Other-
        ' plus the product ID as four hex digits, such as Other-0123. When reading, the current
        ' field value is the default, so a missing key leaves the setting unchanged. The result is
        ' always True.
        Dim ret As Boolean = True
        Dim strSection As String
        Dim strKey As String
        strSection = String.Format("Other-{0:X4}", m_wUSBProductID)
        strKey = "ColorInterpolationMethod"
        If isRead Then
            m_byteColorInterpolationMode = Native.GetPrivateProfileInt(strSection, strKey, m_byteColorInterpolationMode, fileName)
        Else
            Dim strValue As String = m_byteColorInterpolationMode.ToString()
            Native.WritePrivateProfileString(strSection, strKey, strValue, fileName)
        End If
        strKey = "MirrorMode"
        If isRead Then
            m_byteMirrorMode = Native.GetPrivateProfileInt(strSection, strKey, m_byteMirrorMode, fileName)
        Else
            Dim strValue As String = m_byteMirrorMode.ToString()
            Native.WritePrivateProfileString(strSection, strKey, strValue, fileName)
        End If
        strKey = "RotationMode"
        If isRead Then
            m_byteRotationMode = Native.GetPrivateProfileInt(strSection, strKey, m_byteRotationMode, fileName)
        Else
            Dim strValue As String = m_byteRotationMode.ToString()
            Native.WritePrivateProfileString(strSection, strKey, strValue, fileName)
        End If
        Return ret
    End Function
    'Backup the SDK parameter. 
    Public Function WriteSettingFile(ByVal fileName As String) As Boolean
        ' The library writes its part first, and the extra section is added only if that succeeds.
        ' The stream is stopped during both writes and restarted afterwards.
        Dim ret As Boolean = False
        If IsOpened() Then
            StopTransfer()
            ret = (0 <> StTrg.WriteSettingFile(m_hCamera, fileName))
            If ret Then
                ret = SettingFilePlus(fileName, False)
            End If
            StartTransfer()
        End If
        Return ret
    End Function
    'Restore  SDK parameter from the backup file
    Public Function ReadSettingFile(ByVal fileName As String) As Boolean
        ' After the library loads the file, the local extras are read and ReadCurrentSetting
        ' refreshes the caches, so region, depth and HDR values match the camera again.
        ' SettingUpdated is raised even when the read fails.
        Dim ret As Boolean = False
        If IsOpened() Then
            StopTransfer()
            ret = (0 <> StTrg.ReadSettingFile(m_hCamera, fileName))
            If ret Then
                ret = SettingFilePlus(fileName, True)
                ReadCurrentSetting()
            End If
            StartTransfer()
            RaiseEvent SettingUpdated(Me, New EventArgs())
        End If
        Return ret
    End Function
    'Camera dependent initialize.
    Public Function CameraSetting(ByVal wMode As UShort) As Boolean
        ' Applies a library preset selected by wMode and, on success, refreshes the caches the
        ' same way ReadSettingFile does.
        Dim ret As Boolean = False
        If IsOpened() Then
            StopTransfer()
            ret = (0 <> StTrg.CameraSetting(m_hCamera, wMode))
            If ret Then
                ReadCurrentSetting()
            End If
            StartTransfer()
            RaiseEvent SettingUpdated(Me, New EventArgs())
        End If
        Return ret
    End Function
    'Read the current camera setting by the SDK.
    Protected Function ReadCurrentSetting() As Boolean
        ' Refreshes the cached settings in a fixed order and stops at the first failure, leaving
        ' later caches as they were. Region arrays come first because GetScanMode also allocates
        ' them, then skipping and binning. Bits per pixel is written straight into its field,
        ' because the property getter would keep an old nonzero value. Then comes the VBlank
        ' maximum, whose result is not tested, and finally HDR.
        Dim ret As Boolean = True
        ret = GetScanMode()
        If Not ret Then
            Return False
        End If
        ret = GetSkippingBinning()
        If Not ret Then
            Return False
        End If
        ret = (0 <> StTrg.GetTransferBitsPerPixel(m_hCamera, m_dwTransferBitsPerPixel))
        If Not ret Then
            Return False
        End If
        StTrg.GetMaxVBlankForFPS(m_hCamera, m_dwMaxVBlankForFPS)
        ret = ReadHDRSetting()
        If Not ret Then
            Return False
        End If
        Return ret
    End Function

    'Get and Set Correction diable, enable, and enable with target
    Public Property ShadingCorrectionMode() As UInteger
        Get
            ' Written without restarting the stream. ImageProcessingRaw calls ShadingCorrection
            ' for every frame whatever this mode is.
            Dim mode As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetShadingCorrectionMode(m_hCamera, mode)
            End If
            Return mode
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StTrg.SetShadingCorrectionMode(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property

    Public Property ShadingCorrectionTarget() As UShort
        Get
            Dim target As UShort = 0
            If IsOpened() = True Then
                StTrg.GetShadingCorrectionTarget(m_hCamera, target)
            End If
            Return target
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                StTrg.SetShadingCorrectionTarget(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    'Sharpness
    Public Property SharpnessMode() As Byte
        Get
            ' Mode, gain and coring share one call; each setter reads all three and writes them
            ' back with one replaced.
            Dim ret As Byte = 0
            If IsOpened() = True Then
                Dim mode As Byte = 0
                Dim gain As UShort = 0
                Dim coring As Byte = 0
                StTrg.GetSharpnessMode(m_hCamera, mode, gain, coring)
                ret = mode
            End If
            Return ret
        End Get
        Set(ByVal value As Byte)
            If IsOpened() = True Then
                Dim mode As Byte = 0
                Dim gain As UShort = 0
                Dim coring As Byte = 0
                StTrg.GetSharpnessMode(m_hCamera, mode, gain, coring)
                mode = value
                StTrg.SetSharpnessMode(m_hCamera, mode, gain, coring)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property

    Public Property SharpnessGain() As UShort
        Get
            Dim ret As UShort = 0
            If IsOpened() = True Then
                Dim mode As Byte = 0
                Dim gain As UShort = 0
                Dim coring As Byte = 0
                StTrg.GetSharpnessMode(m_hCamera, mode, gain, coring)
                ret = gain
            End If
            Return ret
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                Dim mode As Byte = 0
                Dim gain As UShort = 0
                Dim coring As Byte = 0
                StTrg.GetSharpnessMode(m_hCamera, mode, gain, coring)
                gain = value
                StTrg.SetSharpnessMode(m_hCamera, mode, gain, coring)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public Property SharpnessCoring() As Byte
        Get
            Dim ret As Byte = 0
            If IsOpened() = True Then
                Dim mode As Byte = 0
                Dim gain As UShort = 0
                Dim coring As Byte = 0
                StTrg.GetSharpnessMode(m_hCamera, mode, gain, coring)
                ret = coring
            End If
            Return ret
        End Get
        Set(ByVal value As Byte)
            If IsOpened() = True Then
                Dim mode As Byte = 0
                Dim gain As UShort = 0
                Dim coring As Byte = 0
                StTrg.GetSharpnessMode(m_hCamera, mode, gain, coring)
                coring = value
                StTrg.SetSharpnessMode(m_hCamera, mode, gain, coring)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property

    'about IO Unit
    Public Property IOPinInOut(ByVal pinNo As Byte) As UInteger
        Get
            ' Direction, polarity and status are bit masks with one bit per pin. Getters return
            ' bit pinNo as 0 or 1, and setters change only that bit, so pin 3 uses mask 8. These
            ' pin members call the camera without the IsOpened guard.
            Dim direction As UInteger = 0
            StTrg.GetIOPinDirection(m_hCamera, direction)
            Return (direction >> pinNo) And &H1
        End Get
        Set(ByVal value As UInteger)
            Dim direction As UInteger = 0
            StTrg.GetIOPinDirection(m_hCamera, direction)
            If 0 <> value Then
                direction = direction Or CType(&H1 << pinNo, UInteger)
            Else
                direction = direction And Not CType(&H1 << pinNo, UInteger)
            End If
            StTrg.SetIOPinDirection(m_hCamera, direction)
            RaiseEvent SettingUpdated(Me, New EventArgs)
        End Set
    End Property
    Public Property IOPinMode(ByVal pinNo As Byte) As UInteger
        Get
            ' Unlike the mask-based pin properties, the mode is read and written for one pin by
            ' number.
            Dim mode As UInteger = 0
            StTrg.GetIOPinMode(m_hCamera, pinNo, mode)
            Return mode
        End Get
        Set(ByVal value As UInteger)
            StTrg.SetIOPinMode(m_hCamera, pinNo, value)
            RaiseEvent SettingUpdated(Me, New EventArgs)
        End Set
    End Property
    Public Property IOPinPolarity(ByVal pinNo As Byte) As UInteger
        Get
            Dim polarity As UInteger = 0
            StTrg.GetIOPinPolarity(m_hCamera, polarity)
            Return (polarity >> pinNo) And &H1
        End Get
        Set(ByVal value As UInteger)
            Dim polarity As UInteger = 0
            StTrg.GetIOPinPolarity(m_hCamera, polarity)
            If 0 <> value Then
                polarity = polarity Or CType(&H1 << pinNo, UInteger)
            Else
                polarity = polarity And Not CType(&H1 << pinNo, UInteger)
            End If
            StTrg.SetIOPinPolarity(m_hCamera, polarity)
            RaiseEvent SettingUpdated(Me, New EventArgs)
        End Set
    End Property
    Public Property IOPinStatus(ByVal pinNo As Byte) As UInteger
        Get
            Dim status As UInteger = 0
            StTrg.GetIOPinStatus(m_hCamera, status)
            Return (status >> pinNo) And &H1
        End Get
        Set(ByVal value As UInteger)
            Dim status As UInteger = 0
            StTrg.GetIOPinStatus(m_hCamera, status)
            If 0 <> value Then
                status = status Or CType(&H1 << pinNo, UInteger)
            Else
                status = status And Not CType(&H1 << pinNo, UInteger)
            End If
            StTrg.SetIOPinStatus(m_hCamera, status)
            RaiseEvent SettingUpdated(Me, New EventArgs)
        End Set
    End Property
    Public ReadOnly Property IOExistence(ByVal pinNo As Byte) As Boolean
        Get
            ' Tests the mask read in the constructor rather than asking the camera.
            Dim ret As Boolean = (((1 << pinNo) And m_dwIOExistence) <> 0)
            Return ret
        End Get
    End Property
    Public ReadOnly Property SwStatus(ByVal pinNo As Byte) As UInteger
        Get
            ' Same bit extraction as the pin getters, applied to the switch status word.
            Dim status As UInteger = 0
            StTrg.GetSwStatus(m_hCamera, status)
            Return (status >> pinNo) And &H1
        End Get
    End Property
    Public Property TimeOut(ByVal timeOutType As UInteger) As UInteger
        Get
            ' Timeout for the given type, passed straight through to the library; written without
            ' restarting the stream.
            Dim dwTimeOut As UInteger = 0
            If IsOpened() = True Then
                StTrg.GetTimeOut(m_hCamera, timeOutType, dwTimeOut)
            End If
            Return dwTimeOut
        End Get
        Set(ByVal value As UInteger)
            If IsOpened() = True Then
                StTrg.SetTimeOut(m_hCamera, timeOutType, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Raw timing value per type, with no IsOpened guard; TriggerTimingText converts it to a
    ''' readable duration.
    ''' </summary>
    Public Property TriggerTiming(ByVal type As UInteger) As UInteger
        Get
            Dim timing As UInteger = 0
            StTrg.GetTriggerTiming(m_hCamera, type, timing)
            Return timing
        End Get
        Set(ByVal value As UInteger)
            StTrg.SetTriggerTiming(m_hCamera, type, value)
            RaiseEvent SettingUpdated(Me, New EventArgs)
        End Set
    End Property
    Public ReadOnly Property TriggerTimingText(ByVal type As UInteger) As String
        Get
            ' For type &H5 the timing is multiplied by the second output of GetFrameClock before
            ' dividing by the pixel clock; other types divide plain clock counts. For example,
            ' timing 10 with 1000 from that output at 50,000,000 clocks gives 0.0002 s, shown as
            ' 200.0us.
            Dim strTiming As String = ""
            Dim timing As UInteger = 0
            StTrg.GetTriggerTiming(m_hCamera, type, timing)
            If IsIOUnitUs() Then
                strTiming = timing.ToString() + "us"
            Else
                Dim clock As UInteger = 0
                Dim clocks As UInteger = 0
                StTrg.GetClock(m_hCamera, clock, clocks)
                Dim ret As Double = 0
                If 0 <> clocks Then

                    If &H5 = type Then
                        'frame
                        Dim clocksPerLine As UShort = 0
                        Dim lines As UShort = 0
                        StTrg.GetFrameClock(m_hCamera, clocksPerLine, lines)
                        ret = (timing * lines) / clocks
                    Else
                        ret = timing / clocks
                    End If

                End If
                If 1 <= ret Then
                    strTiming = String.Format("{0:N1}s", ret)
                Else
                    ret *= 1000
                    If 1 <= ret Then
                        strTiming = String.Format("{0:N1}ms", ret)
                    Else
                        ret *= 1000
                        If 1 <= ret Then
                            strTiming = String.Format("{0:N1}us", ret)
                        Else
                            ret *= 1000
                            strTiming = String.Format("{0:N1}ns", ret)
                        End If
                    End If
                End If
            End If
            Return strTiming
        End Get
    End Property
    'Gamma mode, value
    Public Property GammaValue(ByVal target As Byte) As UShort
        Get
            ' Gamma value and mode for each target share GetGammaModeEx. Each setter reads mode,
            ' value and clips, replaces one part and writes them back, passing Nothing as the last
            ' argument both ways.
            Dim mode As Byte = 0
            Dim value As UShort = 0
            Dim blackClip As Short = 0
            Dim whiteClip As Byte = 0
            StTrg.GetGammaModeEx(m_hCamera, target, mode, value, blackClip, whiteClip, Nothing)
            Return value
        End Get
        Set(ByVal value As UShort)
            Dim mode As Byte = 0
            Dim oldValue As UShort = 0
            Dim blackClip As Short = 0
            Dim whiteClip As Byte = 0
            StTrg.GetGammaModeEx(m_hCamera, target, mode, oldValue, blackClip, whiteClip, Nothing)
            oldValue = value
            StTrg.SetGammaModeEx(m_hCamera, target, mode, oldValue, blackClip, whiteClip, Nothing)
            RaiseEvent SettingUpdated(Me, New EventArgs)
        End Set
    End Property
    Public Property GammaMode(ByVal target As Byte) As Byte
        Get
            Dim mode As Byte = 0
            Dim value As UShort = 0
            Dim blackClip As Short = 0
            Dim whiteClip As Byte = 0
            StTrg.GetGammaModeEx(m_hCamera, target, mode, value, blackClip, whiteClip, Nothing)
            Return mode
        End Get
        Set(ByVal value As Byte)
            Dim mode As Byte = 0
            Dim oldValue As UShort = 0
            Dim blackClip As Short = 0
            Dim whiteClip As Byte = 0
            StTrg.GetGammaModeEx(m_hCamera, target, mode, oldValue, blackClip, whiteClip, Nothing)
            mode = value
            StTrg.SetGammaModeEx(m_hCamera, target, mode, oldValue, blackClip, whiteClip, Nothing)
            RaiseEvent SettingUpdated(Me, New EventArgs)
        End Set
    End Property
    ''' <summary>
    ''' The getter asks the camera without the IsOpened guard, while the setter is guarded;
    ''' HasCameraGamma tells whether the camera reports this feature.
    ''' </summary>
    Public Property CameraGamma() As UShort
        Get
            Dim ret As UShort = 0
            StTrg.GetCameraGammaValue(m_hCamera, ret)
            Return ret
        End Get
        Set(ByVal value As UShort)
            If IsOpened() = True Then
                StTrg.SetCameraGammaValue(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same split as CameraGamma: the getter is unguarded and the setter is guarded.
    ''' MaxDigitalClamp gives the upper limit.
    ''' </summary>
    Public Property DigitalClamp() As UShort
        Get
            Dim ret As UShort = 0
            StTrg.GetDigitalClamp(m_hCamera, ret)
            Return ret
        End Get
        Set(ByVal value As UShort)

            If IsOpened() = True Then
                StTrg.SetDigitalClamp(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property
    Public ReadOnly Property MaxDigitalClamp() As UShort
        Get
            Dim ret As UShort = 0
            StTrg.GetMaxDigitalClamp(m_hCamera, ret)
            Return ret
        End Get
    End Property
    ''' <summary>
    ''' Same split: the getter is unguarded and the setter is guarded. MaxAnalogBlackLevel gives the
    ''' upper limit.
    ''' </summary>
    Public Property AnalogBlackLevel() As UShort
        Get
            Dim ret As UShort = 0
            StTrg.GetAnalogBlackLevel(m_hCamera, ret)
            Return ret
        End Get
        Set(ByVal value As UShort)

            If IsOpened() = True Then
                StTrg.SetAnalogBlackLevel(m_hCamera, value)
                RaiseEvent SettingUpdated(Me, New EventArgs)
            End If
        End Set
    End Property

    Public ReadOnly Property MaxAnalogBlackLevel() As UShort
        Get
            Dim ret As UShort = 0
            StTrg.GetMaxAnalogBlackLevel(m_hCamera, ret)
            Return ret
        End Get

    End Property

End Class
