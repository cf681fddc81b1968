''' <summary>
''' The rules the camera pick and the live view rest on.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' InitList selects the item whose value matches, here &amp;H8000 at index 1. A value of 5 that
    ''' matches no item, passed with True as the third argument, leaves SelectedIndex at -1 and the
    ''' box disabled.
    ''' </summary>
    <Fact>
    Public Sub StComboBox_InitListSelectsTheItemWithTheValueOrNone()
        Ui.Run(Sub()
                   Dim combo As New StComboBox()
                   Dim items() As CStComboBoxItem(Of UShort) = {New CStComboBoxItem(Of UShort)("Normal", 0), New CStComboBoxItem(Of UShort)("ROI", &H8000US)}
                   combo.InitList(items, &H8000US)
                   Assert.Equal(1, combo.SelectedIndex)
                   Assert.Equal(&H8000US, combo.GetValue(Of UShort)())
                   Assert.True(combo.Enabled)
                   combo.InitList(items, 5US, True)
                   Assert.Equal(-1, combo.SelectedIndex)
                   Assert.False(combo.Enabled)
               End Sub)
    End Sub

    ''' <summary>
    ''' A new list holds one camera with nothing selected. RefreshItems pulls an out-of-range index
    ''' of 5 back to 0.
    ''' </summary>
    <Fact>
    Public Sub CameraListItem_KeepsTheSelectionInRangeAndHandsTheChosenCameraOver()
        Ui.Run(Sub()
                   Dim list As New CameraListItem()
                   Assert.Equal(1, list.GetItems().Count)
                   Assert.Equal(-1, list.SelectedIndex)
                   list.SelectedIndex = 5
                   list.RefreshItems()
                   Assert.Equal(0, list.SelectedIndex)
                   Dim camera As StCamera = list.GetSelectedItem()
                   ' The camera handed out by GetSelectedItem stays open after the list is closed,
                   ' so the caller must close it.
                   list.Close()
                   Assert.True(camera.IsOpened())
                   camera.Close()
                   Assert.False(camera.IsOpened())
               End Sub)
    End Sub

    ''' <summary>
    ''' An ISelectItem stub that starts with no items, so the dialog can be tested with an empty
    ''' list and then with one that refresh fills.
    ''' </summary>
    Private Class EmptyList
        Implements ISelectItem
        Public Refreshed As Integer
        Private m_Items As New Collection()
        Public Function GetItems() As Collection Implements ISelectItem.GetItems
            Return m_Items
        End Function
        Public Sub RefreshItems() Implements ISelectItem.RefreshItems
            Refreshed += 1
            ' The first call adds nothing because 1 < 1 is False; each later call adds one string.
            If 1 < Refreshed Then m_Items.Add("Camera on refresh")
        End Sub
        Public Property SelectedIndex As Integer = -1 Implements ISelectItem.SelectedIndex
    End Class

    <Fact>
    Public Sub FormSelectCamera_OKNeedsAPickAndRefreshListsAgain()
        Ui.Run(Sub()
                   Dim list As New EmptyList()
                   Dim result As DialogResult
                   Using dialog As New FormSelectCamera()
                       dialog.SelectItem = list
                       ' Clicking OK with nothing picked must keep the dialog open; DoEvents lets
                       ' that click be processed before Visible is checked.
                       Ui.Answer(Of FormSelectCamera)(Sub(d)
                                                          d.ButtonOK.PerformClick()
                                                          Application.DoEvents()
                                                          Assert.True(d.Visible)
                                                          d.ButtonRefresh.PerformClick()
                                                          d.ButtonRefresh.PerformClick()
                                                          Assert.Equal(1, d.ListBoxCamera.Items.Count)
                                                          d.ListBoxCamera.SelectedIndex = 0
                                                          d.ButtonOK.PerformClick()
                                                      End Sub)
                       result = dialog.ShowDialog()
                   End Using
                   Assert.Equal(DialogResult.OK, result)
                   ' Clicking OK must write the picked index back to the ISelectItem.
                   Assert.Equal(0, list.SelectedIndex)
               End Sub)
    End Sub

    <Fact>
    Public Sub FramePerSec_CountsIntervalsOfTheLatestStamps()
        ' Built to keep three stamps. With none or one stamp there is no interval, and GetFPS must
        ' return 0.
        Dim fps As New FramePerSec(3)
        Assert.Equal(0.0, fps.GetFPS())
        fps.OnReceiveImage()
        Assert.Equal(0.0, fps.GetFPS())
        For i As Integer = 1 To 4
            ' The first two waits are 200 ms and the last two are 25 ms. If older stamps stayed in
            ' the calculation, the rate would fall below 15.
            Threading.Thread.Sleep(If(i < 3, 200, 25))
            fps.OnReceiveImage()
        Next
        ' The buffer holds the last three stamps, 25 ms apart: two intervals in about 50 ms.
        Assert.InRange(fps.GetFPS(), 15.0, 45.0)
    End Sub
End Class
