''' <summary>
''' Track bar that carries a Fields value, takes its range through SetRange and forwards user
''' scrolling as Changed. SetRange widens the range to include the value and converts the Decimal
''' bounds to Integer. It then derives step and tick sizes from the span. Changed follows only the
''' Scroll event, so programmatic updates do not raise it.
''' </summary>
Public Class StTrackBar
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
        Me.Minimum = CType(min, Integer)
        ' CType rounds fractional Decimal bounds to the nearest integer with halves going to even,
        ' so 2.5 becomes 2.
        Me.Maximum = CType(max, Integer)
        Me.Value = CType(value, Integer)
        ' A span of 1000 gives 1000/25 = 40. Any span up to 137 rounds to 5 or less, so
        ' LargeChange stays 5.
        Dim lg As Integer = CType((Me.Maximum - Me.Minimum) / 25, Integer)
        Me.LargeChange = If(lg <= 5, 5, lg)
        ' A span of 1000 gives SmallChange 20. Spans of 25 or less round to 0 and fall back to 1.
        Dim sm As Integer = CType((Me.Maximum - Me.Minimum) / 50, Integer)
        Me.SmallChange = If(sm = 0, 1, sm)
        ' Ticks are drawn at each large step, for example every 40 on a 0 to 1000 range.
        Me.TickFrequency = Me.LargeChange

        'スキップしないようにフラグを開放する。
        m_Updatting = False
    End Sub


    Public Overloads Function GetValue() As Decimal Implements IRange.GetValue
        Return Me.Value
    End Function

    Public Event Changed(ByVal sender As Object, ByVal e As System.EventArgs) Implements IChanged.Changed
    Private Sub StTrackBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Scroll
        RaiseEvent Changed(sender, e)
    End Sub

End Class
