''' <summary>
''' Fills a control with typed items and selects a given value.
''' </summary>
Public Interface ISelection
    Sub InitList(Of t)(ByVal aStComboBox() As CStComboBoxItem(Of t), ByVal value As t, Optional ByVal forceDisabled As Boolean = False)
End Interface
