''' <summary>
''' Refreshes, lists and selects a control's items by index.
''' </summary>
Public Interface ISelectItem
    Sub RefreshItems()
    Function GetItems() As Collection
    Property SelectedIndex() As Integer
End Interface
