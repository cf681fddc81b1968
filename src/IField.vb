''' <summary>
''' Attaches a Fields value to a control, readable and writable by callers.
''' </summary>
Public Interface IField
    Property Field() As Fields
End Interface
