''' <summary>
''' Sets a numeric minimum, maximum and current value, and reads the value back.
''' </summary>
Public Interface IRange
    Sub SetRange(ByVal min As Decimal, ByVal max As Decimal, ByVal value As Decimal)
    Function GetValue() As Decimal
End Interface
