''' <summary>
''' Read-only text box that shows the text of its camera parameter.
''' </summary>
Public Class StReadOnlyTextBox
    Inherits System.Windows.Forms.TextBox
    Implements IField

    Private m_Field As Fields
    Public Property Field() As Fields Implements IField.Field
        Get
            Return m_Field
        End Get
        Set(ByVal value As Fields)
            m_Field = value
        End Set
    End Property
End Class
