' Measures frame rate from a ring buffer of frame arrival times. OnReceiveImage stores a
' millisecond stamp from timeGetTime and advances a wrapping insert index. GetFPS divides the
' number of intervals between the oldest and newest stored stamps by the time between them. A
' mutex guards the buffer and index, so recording and reading can run on different threads.
' CStComboBoxItem pairs display text with a typed value for combo box entries.
Imports System.Threading

Public Class FramePerSec

    ''' <summary>
    ''' Capacity is forced to at least 2 so that the buffer can always hold one interval. For
    ''' example, New(1) gives 2 slots.
    ''' </summary>
    Public Sub New(ByVal needCount As Integer)
        If 2 > needCount Then
            ' Set Min Value
            needCount = 2
        End If
        m_aRcvTimeList = New Integer(needCount - 1) {}
        ' Requests 1 ms timer resolution so the timeGetTime stamps are fine enough to measure
        ' frame intervals.
        Native.timeBeginPeriod(1)
    End Sub
    Protected Overrides Sub Finalize()
        ' Ends the timer resolution request made in New.
        Native.timeEndPeriod(1)
        MyBase.Finalize()
    End Sub
    Private Function GetTime() As Integer
        Return Native.timeGetTime()
    End Function
    Public Sub OnReceiveImage()
        m_Mutex.WaitOne()

        ' Once the index reaches the array length it wraps to 0 and the overwrite flag is set.
        ' From then on, the slot at the insert index always holds the oldest stamp.
        m_aRcvTimeList(m_InsertIndex) = GetTime()
        m_InsertIndex += 1
        If m_aRcvTimeList.GetLength(0) <= m_InsertIndex Then
            m_IsOverWrite = True
            m_InsertIndex = 0
        End If

        m_Mutex.ReleaseMutex()
    End Sub
    Private Function GetFirstTimeIndex() As Integer
        Dim firstIndex As Integer = 0
        If m_IsOverWrite Then
            ' Data is Overwrite
            firstIndex = m_InsertIndex
        End If
        Return firstIndex
    End Function
    ''' <summary>
    ''' The newest stamp is the slot just before the insert index, or the last slot when the index
    ''' has wrapped to 0. With no data, this returns 0, the same as the first index.
    ''' </summary>
    Private Function GetLatestTimeIndex() As Integer
        Dim latestIndex As Integer = 0
        If 0 <> m_InsertIndex Then
            ' Not Zero
            latestIndex = m_InsertIndex - 1
        ElseIf m_IsOverWrite Then
            ' Data is Overwrite
            latestIndex = m_aRcvTimeList.GetLength(0) - 1
        End If
        Return latestIndex
    End Function
    Public Function GetFPS() As Double
        m_Mutex.WaitOne()

        '------------------------------------------------------
        ' CheckTime (ms)
        '------------------------------------------------------
        Dim firstIndex As Integer = GetFirstTimeIndex()
        Dim firstTime As Integer
        Dim secondToLatestNum As Integer
        Dim fps As Double
        Dim latestIndex As Integer = GetLatestTimeIndex()
        Dim latestTime As Integer
        Dim checkTime As Integer

        secondToLatestNum = 0
        ' After a wrap the buffer is full and the newest slot sits just before the oldest, so the
        ' count is length - 1. With no stamps or only one, this branch also yields length - 1, but
        ' the elapsed time is then 0 and GetFPS returns 0. Example: 5 slots filled at 0, 33, 66,
        ' 100 and 133 ms gives 4 intervals over 133 ms, about 30.08 fps.
        If firstIndex < latestIndex Then
            ' (firstIndex) < (latestIndex) OR (insertIndex)
            secondToLatestNum = latestIndex - firstIndex
        Else
            secondToLatestNum = m_aRcvTimeList.GetLength(0) - 1
        End If

        firstTime = m_aRcvTimeList(firstIndex)
        latestTime = m_aRcvTimeList(latestIndex)

        ' Only the two stamps are copied under the lock, and the arithmetic runs after it is
        ' released.
        m_Mutex.ReleaseMutex()

        fps = 0
        If 0 <> secondToLatestNum Then
            checkTime = 0
            If firstTime <= latestTime Then
                ' Normal
                checkTime = latestTime - firstTime
            Else
                ' Overflow
                checkTime = Integer.MaxValue - firstTime
                ' Handles the millisecond counter wrapping past Integer.MaxValue. Example: first =
                ' MaxValue - 10 and latest = MinValue + 5 give 10 + 5 + 1 = 16 ms.
                checkTime = checkTime + (latestTime - Integer.MinValue) + 1 ' MAXより+1でオーバーフローする
            End If

            If 0 <> checkTime Then
                fps = (secondToLatestNum * 1000.0) / checkTime
            End If
        End If
        Return fps
    End Function

    Private m_Mutex As New System.Threading.Mutex(False)
    Private m_aRcvTimeList() As Integer
    Private m_InsertIndex As Integer = 0
    Private m_IsOverWrite As Boolean = False
End Class

''' <summary>
''' ToString returns the text so a combo box displays it, while Value hands back the typed value of
''' the selected entry.
''' </summary>
Public Class CStComboBoxItem(Of t)

    Private m_ItemText As String
    Private m_ItemValue As t

    Public Sub New(ByVal text As String, ByVal value As t)
        m_ItemText = text
        m_ItemValue = value
    End Sub
    Public Overrides Function ToString() As String
        Return m_ItemText
    End Function

    Public ReadOnly Property Value() As t
        Get
            Return m_ItemValue
        End Get
    End Property
End Class
