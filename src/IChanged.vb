''' <summary>
''' Lets a control raise one Changed event that callers can subscribe to.
''' </summary>
Public Interface IChanged
    Event Changed(ByVal sender As Object, ByVal e As System.EventArgs)
End Interface
