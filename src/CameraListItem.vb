''' <summary>
''' Keeps a list of StCamera objects built from handles returned by StTrg.Open, with a zero-based
''' selected index. RefreshItems adds a camera and keeps the selection in range. GetSelectedItem
''' hands a camera out of the list, and Close closes whichever cameras remain.
''' </summary>
Public Class CameraListItem
    Implements ISelectItem

    Sub New()
        RefreshItems()
    End Sub

    Public Function GetItems() As Microsoft.VisualBasic.Collection Implements ISelectItem.GetItems
        Return m_CameraCollection
    End Function

    Public Sub RefreshItems() Implements ISelectItem.RefreshItems
        Dim CamHandle As IntPtr

        CamHandle = StTrg.Open()

        ' A handle of -1 adds nothing; the list is not cleared, so each successful call appends a
        ' camera.
        If INVALID_HANDLE_VALUE.Equals(CamHandle) Then
        Else
            m_CameraCollection.Add(New StCamera(CamHandle))
        End If

        ' With 2 cameras, a selection of 5 becomes 1; an empty list gives -1.
        If 1 > m_CameraCollection.Count Then
            m_SelectedIndex = -1
        ElseIf m_CameraCollection.Count <= m_SelectedIndex Then
            m_SelectedIndex = m_CameraCollection.Count - 1
        End If

    End Sub

    Private Sub Clear()
        Dim Cam As StCamera

        ' Item 1 each pass, since removal shifts the rest down.
        Do While 0 < m_CameraCollection.Count
            Cam = m_CameraCollection.Item(1)
            Cam.Close()
            m_CameraCollection.Remove(1)
        Loop

    End Sub

    Public Property SelectedIndex() As Integer Implements ISelectItem.SelectedIndex
        Get
            Return m_SelectedIndex
        End Get
        Set(ByVal value As Integer)
            m_SelectedIndex = value
        End Set
    End Property

    Public Sub Close()
        Clear()
    End Sub

    Public Function GetSelectedItem() As StCamera
        Dim Cam As StCamera

        ' Collection is 1-based, hence +1; the removed camera is left for the caller to close.
        Cam = m_CameraCollection.Item(m_SelectedIndex + 1)
        m_CameraCollection.Remove(m_SelectedIndex + 1)

        Return Cam
    End Function

    Private INVALID_HANDLE_VALUE As IntPtr = CType(-1, IntPtr)
    Private m_CameraCollection As Microsoft.VisualBasic.Collection = New Microsoft.VisualBasic.Collection()
    Private m_SelectedIndex As Integer = -1
End Class
