''' <summary>
''' Combo box that holds CStComboBoxItem(Of t) entries and reads or selects them by their Value.
''' InitList replaces the items and then selects the given value through SetValue. Every later
''' GetValue or SetValue call must use the same t, or the casts throw. Only a committed user
''' selection raises Changed; programmatic selection does not.
''' </summary>
Public Class StComboBox
    Implements IField
    Implements IValue
    Implements ISelection
    Implements IChanged

    Private m_Field As Fields
    Public Property Field() As Fields Implements IField.Field
        Get
            Return m_Field
        End Get
        Set(ByVal value As Fields)
            m_Field = value
        End Set
    End Property

    Public Function GetValue(Of t)() As t Implements IValue.GetValue
        Dim value As t
        ' With no items or no selection (index -1), the default of t is returned, such as Nothing
        ' or 0.
        If 0 < Me.Items.Count AndAlso 0 <= Me.SelectedIndex Then
            value = CType(Me.Items(Me.SelectedIndex), CStComboBoxItem(Of t)).Value
        End If
        Return value
    End Function

    ''' <summary>
    ''' Selects the item whose Value equals value; with none, nothing is selected.
    ''' </summary>
    Public Sub SetValue(Of t)(ByVal value As t) Implements IValue.SetValue
        Me.SelectedIndex = -1
        For index As Integer = 0 To Me.Items.Count - 1
            If value.Equals(CType(Me.Items(index), CStComboBoxItem(Of t)).Value) Then
                Me.SelectedIndex = index
                Exit For
            End If
        Next
    End Sub


    Public Sub InitList(Of t)(ByVal aStItem() As CStComboBoxItem(Of t), ByVal value As t, Optional ByVal forceDisabled As Boolean = False) Implements ISelection.InitList
        ' A missing or empty array only disables the control, and the old items and selection
        ' stay.
        If IsNothing(aStItem) OrElse aStItem.GetLength(0) <= 0 Then
            Me.Enabled = False
            Return
        End If

        Me.Items.Clear()
        Me.Items.AddRange(aStItem)

        SetValue(Of t)(value)
        Me.Enabled = Not forceDisabled
        Return
    End Sub

    Public Event Changed(ByVal sender As Object, ByVal e As System.EventArgs) Implements IChanged.Changed
    Private Sub StComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SelectionChangeCommitted
        RaiseEvent Changed(sender, e)
    End Sub

End Class
