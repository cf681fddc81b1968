''' <summary>
''' Edits the camera's user name and number. Both properties read and write the dialog's fields.
''' </summary>
Public Class FormSetCameraID

    Public Property CameraName() As String
        Get
            Return TextBoxName.Text
        End Get
        Set(ByVal value As String)
            TextBoxName.Text = value
        End Set
    End Property

    Public Property CameraNo() As UInteger
        Get
            Return CUInt(NumericUpDownNo.Value)
        End Get
        Set(ByVal value As UInteger)
            NumericUpDownNo.Value = value
        End Set
    End Property
End Class
