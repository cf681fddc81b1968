''' <summary>
''' Form class with no members of its own here.
''' </summary>
Public Class FormVersion

End Class
