''' <summary>
''' Reads or sets a control's current value as a caller-chosen type.
''' </summary>
Public Interface IValue
    Function GetValue(Of t)() As t
    Sub SetValue(Of t)(ByVal value As t)
End Interface
