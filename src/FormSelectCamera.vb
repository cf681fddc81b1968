''' <summary>
''' Lists SelectItem's items by their ToString. OK writes the picked index back to SelectItem and
''' closes with OK; with nothing picked it stays open.
''' </summary>
Public Class FormSelectCamera

    Private m_SelectItem As ISelectItem = Nothing
    Public Property SelectItem() As ISelectItem
        Get
            Return m_SelectItem
        End Get
        Set(ByVal value As ISelectItem)
            m_SelectItem = value
        End Set
    End Property

    Private Sub ShowItems()
        ListBoxCamera.Items.Clear()
        For Each item As Object In m_SelectItem.GetItems()
            ListBoxCamera.Items.Add(item.ToString())
        Next
        ListBoxCamera.SelectedIndex = m_SelectItem.SelectedIndex
    End Sub

    Private Sub FormSelectCamera_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowItems()
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        If 0 <= ListBoxCamera.SelectedIndex Then
            m_SelectItem.SelectedIndex = ListBoxCamera.SelectedIndex
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        m_SelectItem.RefreshItems()
        ShowItems()
    End Sub
End Class
