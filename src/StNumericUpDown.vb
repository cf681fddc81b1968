''' <summary>
''' Numeric up-down control that carries a Fields value, reads and sets its value as a Decimal
''' range, and forwards value changes as Changed. The m_Updatting flag starts True, and SetRange
''' keeps it True during its own assignments. As a result, Changed fires only after the first
''' SetRange and never for the range update itself.
''' </summary>
Public Class StNumericUpDown
    Implements IField
    Implements IRange
    Implements IChanged

    Private m_Field As Fields
    Private m_Updatting As Boolean = True
    Public Property Field() As Fields Implements IField.Field
        Get
            Return m_Field
        End Get
        Set(ByVal value As Fields)
            m_Field = value
        End Set
    End Property

    Public Overloads Sub SetRange(ByVal min As Decimal, ByVal max As Decimal, ByVal value As Decimal) Implements IRange.SetRange
        '範囲設定をスキップするフラグを立てる
        m_Updatting = True

        '最小値より、設定値が一番小さい場合は、最小値も設定値とする。
        If min > value Then min = value
        '最大値より、設定値が一番大きい場合は、最大値も設定値とする。
        If max < value Then max = value
        '設定された範囲をセットする。
        Me.Minimum = min
        Me.Maximum = max
        ' For min 0, max 10 and value 15, the range widens to 0 to 15 instead of clamping the
        ' value.
        Me.Value = value

        'スキップしないようにフラグを開放する。
        m_Updatting = False
    End Sub

    Public Overloads Function GetValue() As Decimal Implements IRange.GetValue
        Return Me.Value
    End Function


    Public Event Changed(ByVal sender As Object, ByVal e As System.EventArgs) Implements IChanged.Changed
    Private Sub StNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        If m_Updatting = True Then Return
        RaiseEvent Changed(sender, e)
    End Sub
End Class
