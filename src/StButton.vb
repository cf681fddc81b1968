' Re-raises each Click of the base control as the Changed event, passing the original sender and
' arguments through unchanged, and holds a Fields value for callers.
Option Explicit On 
Option Strict On

Public Class StButton
    Implements IField, IChanged

#Region " Interface IField"
    'Use with interface IField
    Private m_Field As Fields

    ''' <summary>
    ''' Only stores and returns the value; setting it raises no Changed event.
    ''' </summary>
    Public Property Field() As Fields Implements IField.Field
        Get
            Field = Me.m_Field
        End Get
        Set(ByVal Value As Fields)
            Me.m_Field = Value
        End Set
    End Property
#End Region

#Region "IChanged"
    Public Event Changed As IChanged.ChangedEventHandler Implements IChanged.Changed
#End Region

    Private Sub StButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        RaiseEvent Changed(sender, e)
    End Sub
End Class
