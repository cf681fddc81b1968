' Walks a form's control tree recursively, wiring change notifications to OnChanged and refreshing
' each custom control's display according to its type.
Option Explicit On 


Partial Public Class FormSetting
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal stCamera As StCamera)
        InitializeComponent()
        m_StCamera = stCamera
    End Sub

    ''' <summary>
    ''' Recursion reaches controls at any nesting depth, so every IChanged control is hooked, and
    ''' calling this twice on the same tree attaches OnChanged twice.
    ''' </summary>
    Public Sub SetChangeEvent(ByVal ctrls As Control.ControlCollection)
        For Each ctrl As Control In ctrls
            Dim i As IChanged = TryCast(ctrl, IChanged)
            If False = IsNothing(i) Then
                AddHandler i.Changed, AddressOf OnChanged
            End If

            If ctrl.HasChildren Then
                SetChangeEvent(ctrl.Controls)
            End If
        Next
    End Sub

    Public Sub UpdateDisplay(ByVal ctrls As Control.ControlCollection)
        For Each ctrl As Control In ctrls
            ' The first matching type wins, so a control of an earlier St type is never passed to
            ' UpdateDisplayRange even if it implements IRange.
            If TypeOf (ctrl) Is StComboBox Then
                UpdateDisplaySelection(DirectCast(ctrl, StComboBox))
            ElseIf TypeOf (ctrl) Is StReadOnlyTextBox Then
                UpdateDisplayReadOnly(DirectCast(ctrl, StReadOnlyTextBox))
            ElseIf TypeOf (ctrl) Is StButton Then
                UpdateDisplayButton(DirectCast(ctrl, StButton))
            ElseIf TypeOf (ctrl) Is StCheckBox Then
                UpdateDisplayCheckBox(DirectCast(ctrl, StCheckBox))
            ElseIf TypeOf (ctrl) Is IRange Then
                UpdateDisplayRange(ctrl)
            End If

            ' A parent is refreshed before its children, depth first.
            If ctrl.HasChildren Then
                UpdateDisplay(ctrl.Controls)
            End If
        Next
    End Sub

End Class
