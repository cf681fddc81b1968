' Win32 declarations used elsewhere in the program. They cover SetWindowPos flag constants, the
' winmm millisecond timer and its resolution calls used by FramePerSec, the User32 device context
' and window positioning calls used by StBitmap.Draw, and the kernel32 profile (INI) read and
' write functions.
Imports System.Runtime.InteropServices

Public Class Native

    ''' <summary>
    ''' The SWP values are single bits meant to be combined. For example, SWP_NOMOVE + SWP_NOZORDER
    ''' = 6, as passed by StBitmap.Draw.
    ''' </summary>
    Public Const SWP_NOSIZE As Integer = 1
    Public Const SWP_NOMOVE As Integer = 2
    Public Const SWP_NOZORDER As Integer = 4
    Public Const SWP_NOREDRAW As Integer = 8
    Public Const SWP_NOACTIVATE As Integer = 16
    Public Const SWP_FRAMECHANGED As Integer = 32
    Public Const SWP_SHOWWINDOW As Integer = 64
    Public Const SWP_HIDEWINDOW As Integer = 128
    Public Const SWP_NOCOPYBITS As Integer = 256
    Public Const SWP_NOOWNERZORDER As Integer = 512
    Public Const SWP_NOSENDCHANGING As Integer = 1024

    Public Const ERROR_ACCESS_DENIED As Integer = 5

    ''' <summary>
    ''' timeGetTime returns an unsigned millisecond count declared here as Integer, so values past
    ''' Integer.MaxValue read as negative, which FramePerSec.GetFPS allows for.
    ''' </summary>
    Public Declare Function timeGetTime Lib "winmm.dll" () As Integer
    ''' <summary>
    ''' timeBeginPeriod and timeEndPeriod calls are paired, as FramePerSec does in its constructor
    ''' and finalizer.
    ''' </summary>
    Public Declare Function timeBeginPeriod Lib "winmm.dll" (ByVal uPeriod As Integer) As Integer
    Public Declare Function timeEndPeriod Lib "winmm.dll" (ByVal uPeriod As Integer) As Integer

    Public Declare Function GetDC Lib "User32.dll" (ByVal hWnd As IntPtr) As IntPtr
    Public Declare Function ReleaseDC Lib "User32.dll" (ByVal hWnd As IntPtr, ByVal hDC As IntPtr) As Integer
    Public Declare Function SetWindowPos Lib "User32.dll" (ByVal hWnd As IntPtr, ByVal hWndInsetAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Integer

    ''' <summary>
    ''' Declared under the name GetPrivateString but bound to GetPrivateProfileString. The caller
    ''' supplies a StringBuilder and passes its capacity as size. Auto selects the Unicode or ANSI
    ''' entry point.
    ''' </summary>
    Public Declare Auto Function GetPrivateString Lib "kernel32.dll" Alias "GetPrivateProfileString" ( _
    ByVal appName As String, _
    ByVal keyName As String, _
    ByVal defValue As String, _
    ByVal getValue As System.Text.StringBuilder, _
    ByVal size As Integer, _
    ByVal fileName As String) As Integer

    Public Declare Auto Function GetPrivateProfileInt Lib "kernel32.dll" ( _
    ByVal appName As String, _
    ByVal keyName As String, _
    ByVal defValue As Integer, _
    ByVal fileName As String) As Integer

    Public Declare Auto Function WritePrivateProfileString Lib "kernel32.dll" ( _
    ByVal appName As String, _
    ByVal keyName As String, _
    ByVal value As String, _
    ByVal fileName As String) As Integer
End Class
