''' <summary>
''' Check box control that carries a Fields value and forwards its CheckedChanged notifications as
''' the Changed event.
''' </summary>
Public Class StCheckBox
    Implements IField
    Implements IChanged

    Private m_Field As Fields
    ''' <summary>
    ''' Starts True, so no Changed event fires until Field is first assigned, because its setter
    ''' clears the flag.
    ''' </summary>
    Private m_Updatting As Boolean = True
    Public Property Field() As Fields Implements IField.Field
        Get
            Return m_Field
        End Get
        Set(ByVal value As Fields)
            m_Updatting = True
            m_Field = value
            m_Updatting = False
        End Set
    End Property

    Public Event Changed(ByVal sender As Object, ByVal e As System.EventArgs) Implements IChanged.Changed
    Private Sub StCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.CheckedChanged
        If m_Updatting = True Then Return
        RaiseEvent Changed(sender, e)
    End Sub
End Class
