' Holds one converted frame as a managed byte buffer together with its width, height, pixel format
' code and frame number. The two conversion methods size the buffer through CreateBuffer, pin it,
' and have the StTrg routines write the result into it. Gamma, hue/saturation, sharpness, saving
' and drawing then act on that buffer in place, using the cached dimensions and format from the
' last conversion. Each native call pins the array with a GCHandle so the garbage collector cannot
' move it while native code holds its address.
Imports System.Runtime.InteropServices
Imports System.IO

Public Class StBitmap
#Region "Constructors"
    Public Sub New()
    End Sub
#End Region

#Region "Properties"
    Public ReadOnly Property Width() As UInt32
        Get
            Return m_Width
        End Get
    End Property
    Public ReadOnly Property Height() As UInt32
        Get
            Return m_Height
        End Get
    End Property
    Public ReadOnly Property StPixelFormat() As UInt32
        Get
            Return m_PixelFormat
        End Get
    End Property
    Public ReadOnly Property FrameNo() As UInt32
        Get
            Return m_dwFrameNo
        End Get
    End Property

    Public ReadOnly Property PixelData() As Byte()
        Get
            Return m_PixelData
        End Get
    End Property
#End Region

#Region "Operations"
    ' Color Interpolation
    Public Sub ColorInterpolation( _
        ByVal frameNo As UInt32, _
        ByVal width As UInt32, _
        ByVal height As UInt32, _
        ByVal colorArray As UInt16, _
        ByVal pvRaw As IntPtr, _
        ByVal colorInterpolationMethod As Byte, _
        ByVal stPixelFormat As UInt32 _
       )
        ' Reallocates only if the size or format differs from the previous frame; otherwise the
        ' existing array is reused.
        CreateBuffer(width, height, stPixelFormat)
        m_dwFrameNo = frameNo

        ' Pinned for the duration of the native call, which writes the interpolated pixels through
        ' pbyteRgb. The handle is freed afterward.
        Dim gchandle As GCHandle = GCHandle.Alloc(m_PixelData, GCHandleType.Pinned)
        Dim pbyteRgb As IntPtr = gchandle.AddrOfPinnedObject()

        StTrg.ColorInterpolation( _
           width, _
           height, _
           colorArray, _
           pvRaw, _
           pbyteRgb, _
           colorInterpolationMethod, _
           stPixelFormat _
        )
        gchandle.Free()
    End Sub
    ' Color Convertion
    Public Sub ConvYUVOrBGRToBGR( _
        ByVal frameNo As UInt32, _
        ByVal width As UInt32, _
        ByVal height As UInt32, _
        ByVal dwTransferBitsPerPixel As UInt32, _
        ByVal pbyteYUV As IntPtr, _
        ByVal stPixelFormat As UInt32 _
        )
        CreateBuffer(width, height, stPixelFormat)
        m_dwFrameNo = frameNo

        Dim gchandle As GCHandle = GCHandle.Alloc(m_PixelData, GCHandleType.Pinned)
        Dim pbyteBGR As IntPtr = gchandle.AddrOfPinnedObject()

        StTrg.ConvYUVOrBGRToBGRImage( _
            width, _
            height, _
            dwTransferBitsPerPixel, _
            pbyteYUV, _
            stPixelFormat, _
            pbyteBGR _
        )
        gchandle.Free()
    End Sub
    ' Gamma
    Public Sub BGRGamma(ByVal hCamera As IntPtr)
        Dim gchandle As GCHandle = GCHandle.Alloc(m_PixelData, GCHandleType.Pinned)
        Dim pbyteBGR As IntPtr = gchandle.AddrOfPinnedObject()

        ' Processes the buffer in place using the cached Width, Height and format, so it acts on
        ' whatever the last conversion produced.
        StTrg.BGRGamma( _
            hCamera, _
            Me.Width, _
            Me.Height, _
            Me.StPixelFormat, _
            pbyteBGR _
        )
        gchandle.Free()
    End Sub
    ' Hue/Saturation
    Public Sub HueSaturationColorMatrix(ByVal hCamera As IntPtr)
        Dim gchandle As GCHandle = GCHandle.Alloc(m_PixelData, GCHandleType.Pinned)
        Dim pbyteBGR As IntPtr = gchandle.AddrOfPinnedObject()

        StTrg.HueSaturationColorMatrix( _
            hCamera, _
            Me.Width, _
            Me.Height, _
            Me.StPixelFormat, _
            pbyteBGR _
        )
        gchandle.Free()
    End Sub
    ' Sharpness
    Public Sub Sharpness(ByVal hCamera As IntPtr)
        Dim gchandle As GCHandle = GCHandle.Alloc(m_PixelData, GCHandleType.Pinned)
        Dim pbyteBGR As IntPtr = gchandle.AddrOfPinnedObject()

        StTrg.Sharpness( _
            hCamera, _
            Me.Width, _
            Me.Height, _
            Me.StPixelFormat, _
            pbyteBGR _
        )
        gchandle.Free()
    End Sub

#Region "SaveFile"
    ' To Bitmap File
    Public Function SaveImageFile(ByVal fileName As String) As Boolean
        Dim isSuccess As Boolean = True

        Dim gchandle As GCHandle = GCHandle.Alloc(m_PixelData, GCHandleType.Pinned)
        Dim pbyteBGR As IntPtr = gchandle.AddrOfPinnedObject()

        Dim result As Integer = StTrg.SaveImage(Me.Width, Me.Height, Me.StPixelFormat, pbyteBGR, fileName, 0)
        ' A nonzero result from StTrg.SaveImage counts as success.
        isSuccess = (0 <> result)

        gchandle.Free()

        Return isSuccess
    End Function
#End Region

#Region "Draw"
    Public Function Draw(ByVal hCamera As IntPtr, ByVal hWnd As IntPtr) As Boolean
        Dim isSuccess As Boolean = True
        ' With no buffer yet, nothing is drawn and the method still returns True.
        If Not IsNothing(m_PixelData) Then
            ' Resizes the window to the image size while keeping its position and Z-order (flags 2
            ' + 4).
            Native.SetWindowPos(hWnd, IntPtr.Zero, 0, 0, Me.Width, Me.Height, Native.SWP_NOMOVE + Native.SWP_NOZORDER)

            Dim gchandle As GCHandle = GCHandle.Alloc(m_PixelData, GCHandleType.Pinned)
            Dim pbyteBGR As IntPtr = gchandle.AddrOfPinnedObject()
            Dim hDC As IntPtr = Native.GetDC(hWnd)
            ' Source and destination rectangles both cover the whole image from 0,0, so the image
            ' is drawn unscaled. The device context is released after the call.
            Dim result As Integer = StTrg.Draw _
                (hCamera, _
                hDC, _
                0, _
                0, _
                Me.Width, _
                Me.Height, _
                0, _
                0, _
                Me.Width, _
                Me.Height, _
                Me.Width, _
                Me.Height, _
                pbyteBGR, _
                Me.StPixelFormat _
                )
            isSuccess = (0 <> result)
            Native.ReleaseDC(hWnd, hDC)
            gchandle.Free()
        End If

        Return isSuccess
    End Function
#End Region

    Private Sub CreateBuffer(ByVal dwWidth As UInt32, ByVal dwHeight As UInt32, ByVal stPixelFormat As UInt32)
        ' Or evaluates every condition. A new array is made when there is none yet, or when the
        ' width, height or format code differs from the cached values.
        If IsNothing(m_PixelData) Or _
            Not Me.Width = dwWidth Or _
            Not Me.Height = dwHeight Or _
            Not Me.StPixelFormat = stPixelFormat Then

            Dim nPitch As Integer = dwWidth
            ' Format code 4 triples the row length in bytes and code 8 quadruples it. Any other
            ' code leaves one byte per pixel.
            Select Case stPixelFormat
                Case 4UI
                    nPitch *= 3
                Case 8UI
                    nPitch *= 4
            End Select
            ' Windows.Createbitmap makes 4bytes boudary.
            If 0 <> (nPitch And 3) Then
                ' Rounds the row length up to a multiple of 4. Example: width 641 with format 4
                ' gives 1923, and 1923 And 3 = 3, so 1 is added to reach 1924.
                nPitch += (4 - (nPitch And 3))
            End If
            ' Total size is row length times height, for example 1924 * 480 = 923520. ReDim with
            ' that upper bound allocates one extra element.
            Dim dwSize As Integer = nPitch * CInt(dwHeight)

            ' \0 Create (Last Byte) 
            ReDim m_PixelData(dwSize)

            ' update cached data
            m_Width = dwWidth
            ' The cached values are updated only on reallocation. They already match when the
            ' buffer is reused.
            m_Height = dwHeight
            m_PixelFormat = stPixelFormat
        End If
    End Sub
#End Region

#Region "Member Variables"
    Private m_Width As UInt32
    Private m_Height As UInt32
    Private m_PixelData() As Byte = Nothing
    Private m_PixelFormat As UInt32 = 0
    Private m_dwFrameNo As UInt32 = 0
#End Region
End Class
