' Designer-managed part of a settings form that declares its tab pages, buttons and labels as
' event-capable fields, holds a private StCamera reference, and disposes the designer's component
' container before the base form's own cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormSetting
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), and the
            ' container can be Nothing when the designer added no non-visual components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the class bind to these controls with Handles clauses,
    ''' and Friend makes them reachable from the rest of the assembly.
    ''' </summary>
    Friend WithEvents tabCtrl As System.Windows.Forms.TabControl
    Friend WithEvents TabPageShutterGain As System.Windows.Forms.TabPage
    Friend WithEvents TabPageWB As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabPageColorGamma As System.Windows.Forms.TabPage
    Friend WithEvents TabPageTriggerMode As System.Windows.Forms.TabPage
    Friend WithEvents TabPageTriggerTiming As System.Windows.Forms.TabPage
    Friend WithEvents TabPageIO As System.Windows.Forms.TabPage
    Friend WithEvents TabPageOther As System.Windows.Forms.TabPage
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonLoad As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents TabPageY As System.Windows.Forms.TabPage
    Friend WithEvents TabPageEEPROM As System.Windows.Forms.TabPage
    Friend WithEvents ButtonReadCameraSetting As System.Windows.Forms.Button
    Friend WithEvents ButtonWriteCameraSettingDPP As System.Windows.Forms.Button
    Friend WithEvents ButtonReadCameraSettingDPP As System.Windows.Forms.Button
    Friend WithEvents ButtonInitCameraSetting As System.Windows.Forms.Button
    Friend WithEvents ButtonWriteCameraSetting As System.Windows.Forms.Button
    Friend WithEvents LabelAdjustmentDigitalGain As System.Windows.Forms.Label
    Friend WithEvents LabelTemperature As System.Windows.Forms.Label
    Friend WithEvents TabPageHDR_CMOSIS4M As System.Windows.Forms.TabPage
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes this field Private, and it stays Nothing until assigned.
    ''' </summary>
    Dim m_StCamera As StCamera

End Class
