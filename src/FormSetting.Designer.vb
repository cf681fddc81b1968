Partial Class FormSetting
    Inherits System.Windows.Forms.Form

    '''<summary>
    '''Erforderliche Methode für die Designerunterstützung.
    '''Der Inhalt der Methode kann nicht mit dem Code-Editor geändert werden.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabCtrl = New System.Windows.Forms.TabControl
        Me.TabPageShutterGain = New System.Windows.Forms.TabPage
        Me.LabelAdjustmentDigitalGain = New System.Windows.Forms.Label
        Me.TabPageWB = New System.Windows.Forms.TabPage
        Me.TabPageY = New System.Windows.Forms.TabPage
        Me.TabPageHDR_CMOSIS4M = New System.Windows.Forms.TabPage
        Me.TabPageColorGamma = New System.Windows.Forms.TabPage
        Me.TabPageTriggerMode = New System.Windows.Forms.TabPage
        Me.Label97 = New System.Windows.Forms.Label
        Me.TabPageTriggerTiming = New System.Windows.Forms.TabPage
        Me.Label48 = New System.Windows.Forms.Label
        Me.TabPageIO = New System.Windows.Forms.TabPage
        Me.LabelTemperature = New System.Windows.Forms.Label
        Me.TabPageEEPROM = New System.Windows.Forms.TabPage
        Me.ButtonWriteCameraSettingDPP = New System.Windows.Forms.Button
        Me.ButtonReadCameraSettingDPP = New System.Windows.Forms.Button
        Me.ButtonInitCameraSetting = New System.Windows.Forms.Button
        Me.ButtonWriteCameraSetting = New System.Windows.Forms.Button
        Me.ButtonReadCameraSetting = New System.Windows.Forms.Button
        Me.TabPageOther = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonRefresh = New System.Windows.Forms.Button
        Me.ButtonLoad = New System.Windows.Forms.Button
        Me.ButtonSave = New System.Windows.Forms.Button
        Dim WBModeLabel As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim ScanModeLabel As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim TransferBitsPerPixelLabel As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim ClockModeLabel As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim ColorInterpolationLabel As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim MirrorLabel As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim RotationLabel As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label18 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label20 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label21 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label22 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label23 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label24 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label26 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label27 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label28 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label29 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label30 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label31 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label32 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label33 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label34 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label35 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label36 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label37 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label38 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label39 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label40 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label41 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label42 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label43 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label44 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label45 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label46 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label47 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label49 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label50 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label52 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label53 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label54 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label55 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label56 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim ButtonOK As System.Windows.Forms.Button = New System.Windows.Forms.Button
        Dim Label61 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label62 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label63 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label64 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label65 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label66 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label67 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label68 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label69 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label70 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label71 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label72 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label73 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label74 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label75 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label77 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label76 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label59 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label60 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label58 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label57 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label78 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label79 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label80 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label81 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label82 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label83 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label84 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label85 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label86 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label87 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim StComboBox53 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StReadOnlyTextBox30 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown33 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar33 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StReadOnlyTextBox29 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown32 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar32 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StReadOnlyTextBox28 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown31 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar31 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StReadOnlyTextBox27 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown30 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar30 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown29 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar29 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StComboBox46 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StReadOnlyTextBox11 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StReadOnlyTextBox10 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StReadOnlyTextBox9 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown3 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar3 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown2 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar2 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown1 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar1 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown36 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar36 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown37 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar37 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StReadOnlyTextBox17 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown9 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar9 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StReadOnlyTextBox16 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown8 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar8 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StComboBox27 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StReadOnlyTextBox15 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown7 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar7 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StReadOnlyTextBox14 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown6 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar6 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StReadOnlyTextBox13 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown5 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar5 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StReadOnlyTextBox12 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown4 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar4 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StComboBox1 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StNumericUpDown39 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar39 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StComboBox51 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StNumericUpDown38 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar38 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown35 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar35 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown34 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar34 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown23 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar23 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StComboBox41 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StNumericUpDown22 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar22 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown21 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar21 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StComboBox8 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StNumericUpDown13 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar13 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StComboBox31 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StNumericUpDown12 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar12 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StComboBox30 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StNumericUpDown11 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar11 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StComboBox29 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StNumericUpDown10 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar10 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StComboBox28 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox45 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox42 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox40 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox39 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox37 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox36 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox35 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StReadOnlyTextBox18 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown14 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar14 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StCheckBox1 As Global.StTrgDisplayVB2005.StCheckBox = New Global.StTrgDisplayVB2005.StCheckBox
        Dim StComboBox34 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox33 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StButton4 As Global.StTrgDisplayVB2005.StButton = New Global.StTrgDisplayVB2005.StButton
        Dim StButton3 As Global.StTrgDisplayVB2005.StButton = New Global.StTrgDisplayVB2005.StButton
        Dim StButton2 As Global.StTrgDisplayVB2005.StButton = New Global.StTrgDisplayVB2005.StButton
        Dim StButton1 As Global.StTrgDisplayVB2005.StButton = New Global.StTrgDisplayVB2005.StButton
        Dim StComboBox32 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StReadOnlyTextBox24 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown20 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar20 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StReadOnlyTextBox23 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown19 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar19 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StReadOnlyTextBox22 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown18 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar18 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StReadOnlyTextBox21 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown17 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar17 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StReadOnlyTextBox20 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown16 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar16 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StComboBox52 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StReadOnlyTextBox8 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StReadOnlyTextBox7 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StReadOnlyTextBox6 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StReadOnlyTextBox5 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StComboBox26 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox25 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StReadOnlyTextBox4 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StReadOnlyTextBox3 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StReadOnlyTextBox2 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StReadOnlyTextBox1 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StComboBox21 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox22 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox23 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox24 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox17 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox18 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox19 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox20 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox13 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox14 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox15 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox16 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox12 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox11 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox10 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox9 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox49 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox50 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox48 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox47 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StReadOnlyTextBox25 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown28 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar28 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StComboBox44 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox43 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StNumericUpDown26 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar26 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown27 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar27 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown24 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar24 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown25 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar25 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StComboBox7 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox6 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox5 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox4 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox3 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StComboBox2 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim StReadOnlyTextBox26 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim Label88 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim StComboBox54 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim Label89 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim StComboBox55 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim Label90 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim StNumericUpDown40 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar40 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim Label91 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim StNumericUpDown41 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar41 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim Label92 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim StNumericUpDown42 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar42 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim Label93 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim StNumericUpDown43 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar43 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim Label94 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim StComboBox56 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim Label95 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim StTrackBar44 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown44 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim Label96 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim StTrackBar45 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StNumericUpDown45 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StButton5 As Global.StTrgDisplayVB2005.StButton = New Global.StTrgDisplayVB2005.StButton
        Dim StComboBox57 As Global.StTrgDisplayVB2005.StComboBox = New Global.StTrgDisplayVB2005.StComboBox
        Dim Label51 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim StReadOnlyTextBox19 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown15 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar15 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        Dim StReadOnlyTextBox31 As Global.StTrgDisplayVB2005.StReadOnlyTextBox = New Global.StTrgDisplayVB2005.StReadOnlyTextBox
        Dim StNumericUpDown46 As Global.StTrgDisplayVB2005.StNumericUpDown = New Global.StTrgDisplayVB2005.StNumericUpDown
        Dim StTrackBar46 As Global.StTrgDisplayVB2005.StTrackBar = New Global.StTrgDisplayVB2005.StTrackBar
        CType(StNumericUpDown33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StNumericUpDown46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StTrackBar46, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCtrl.SuspendLayout()
        Me.TabPageShutterGain.SuspendLayout()
        Me.TabPageWB.SuspendLayout()
        Me.TabPageY.SuspendLayout()
        Me.TabPageHDR_CMOSIS4M.SuspendLayout()
        Me.TabPageColorGamma.SuspendLayout()
        Me.TabPageTriggerMode.SuspendLayout()
        Me.TabPageTriggerTiming.SuspendLayout()
        Me.TabPageIO.SuspendLayout()
        Me.TabPageEEPROM.SuspendLayout()
        Me.TabPageOther.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WBModeLabel
        '
        WBModeLabel.AutoSize = True
        WBModeLabel.Location = New System.Drawing.Point(8, 9)
        WBModeLabel.Name = "Label1"
        WBModeLabel.Size = New System.Drawing.Size(53, 12)
        WBModeLabel.TabIndex = 0
        WBModeLabel.Text = "WB Mode"
        '
        'ScanModeLabel
        '
        ScanModeLabel.AutoSize = True
        ScanModeLabel.Location = New System.Drawing.Point(8, 11)
        ScanModeLabel.Name = "Label2"
        ScanModeLabel.Size = New System.Drawing.Size(61, 12)
        ScanModeLabel.TabIndex = 0
        ScanModeLabel.Text = "Scan Mode"
        '
        'TransferBitsPerPixelLabel
        '
        TransferBitsPerPixelLabel.AutoSize = True
        TransferBitsPerPixelLabel.Location = New System.Drawing.Point(8, 222)
        TransferBitsPerPixelLabel.Name = "Label3"
        TransferBitsPerPixelLabel.Size = New System.Drawing.Size(104, 12)
        TransferBitsPerPixelLabel.TabIndex = 26
        TransferBitsPerPixelLabel.Text = "Transfer Bits/Pixel"
        '
        'ClockModeLabel
        '
        ClockModeLabel.AutoSize = True
        ClockModeLabel.Location = New System.Drawing.Point(8, 303)
        ClockModeLabel.Name = "Label4"
        ClockModeLabel.Size = New System.Drawing.Size(34, 12)
        ClockModeLabel.TabIndex = 33
        ClockModeLabel.Text = "Clock"
        '
        'ColorInterpolationLabel
        '
        ColorInterpolationLabel.AutoSize = True
        ColorInterpolationLabel.Location = New System.Drawing.Point(8, 329)
        ColorInterpolationLabel.Name = "Label5"
        ColorInterpolationLabel.Size = New System.Drawing.Size(99, 12)
        ColorInterpolationLabel.TabIndex = 36
        ColorInterpolationLabel.Text = "Color Interpolation"
        '
        'MirrorLabel
        '
        MirrorLabel.AutoSize = True
        MirrorLabel.Location = New System.Drawing.Point(8, 356)
        MirrorLabel.Name = "Label6"
        MirrorLabel.Size = New System.Drawing.Size(35, 12)
        MirrorLabel.TabIndex = 38
        MirrorLabel.Text = "Mirror"
        '
        'RotationLabel
        '
        RotationLabel.AutoSize = True
        RotationLabel.Location = New System.Drawing.Point(8, 381)
        RotationLabel.Name = "Label7"
        RotationLabel.Size = New System.Drawing.Size(48, 12)
        RotationLabel.TabIndex = 40
        RotationLabel.Text = "Rotation"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Location = New System.Drawing.Point(8, 28)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(22, 12)
        Label9.TabIndex = 4
        Label9.Text = "IO0"
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(63, 10)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(45, 12)
        Label10.TabIndex = 0
        Label10.Text = "IN/OUT"
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Location = New System.Drawing.Point(134, 10)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(47, 12)
        Label11.TabIndex = 1
        Label11.Text = "IO Mode"
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(384, 10)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(67, 12)
        Label12.TabIndex = 2
        Label12.Text = "NEGA/POSI"
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Location = New System.Drawing.Point(468, 10)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(38, 12)
        Label13.TabIndex = 3
        Label13.Text = "Status"
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Location = New System.Drawing.Point(8, 54)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(22, 12)
        Label14.TabIndex = 9
        Label14.Text = "IO1"
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.Location = New System.Drawing.Point(8, 80)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(22, 12)
        Label15.TabIndex = 14
        Label15.Text = "IO2"
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.Location = New System.Drawing.Point(8, 106)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(22, 12)
        Label16.TabIndex = 19
        Label16.Text = "IO3"
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.Location = New System.Drawing.Point(8, 163)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(21, 12)
        Label17.TabIndex = 26
        Label17.Text = "SW"
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Location = New System.Drawing.Point(8, 201)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(60, 12)
        Label18.TabIndex = 29
        Label18.Text = "LED Green"
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.Location = New System.Drawing.Point(8, 227)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(50, 12)
        Label19.TabIndex = 31
        Label19.Text = "LED Red"
        '
        'Label20
        '
        Label20.AutoSize = True
        Label20.Location = New System.Drawing.Point(9, 253)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(73, 12)
        Label20.TabIndex = 33
        Label20.Text = "Camera Type"
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.Location = New System.Drawing.Point(9, 278)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(78, 12)
        Label21.TabIndex = 35
        Label21.Text = "FPGA Version"
        '
        'Label22
        '
        Label22.AutoSize = True
        Label22.Location = New System.Drawing.Point(9, 303)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(71, 12)
        Label22.TabIndex = 37
        Label22.Text = "Firm Version"
        '
        'Label23
        '
        Label23.AutoSize = True
        Label23.Location = New System.Drawing.Point(9, 328)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(70, 12)
        Label23.TabIndex = 39
        Label23.Text = "SDK Version"
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Location = New System.Drawing.Point(8, 17)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(52, 12)
        Label24.TabIndex = 0
        Label24.Text = "Exposure"
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Location = New System.Drawing.Point(8, 42)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(28, 12)
        Label25.TabIndex = 4
        Label25.Text = "Gain"
        '
        'Label26
        '
        Label26.AutoSize = True
        Label26.Location = New System.Drawing.Point(8, 67)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(65, 12)
        Label26.TabIndex = 8
        Label26.Text = "Digital Gain"
        '
        'Label27
        '
        Label27.AutoSize = True
        Label27.Location = New System.Drawing.Point(7, 34)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(40, 12)
        Label27.TabIndex = 2
        Label27.Text = "R Gain"
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.Location = New System.Drawing.Point(7, 59)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(44, 12)
        Label28.TabIndex = 6
        Label28.Text = "Gr Gain"
        '
        'Label29
        '
        Label29.AutoSize = True
        Label29.Location = New System.Drawing.Point(7, 84)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(46, 12)
        Label29.TabIndex = 10
        Label29.Text = "Gb Gain"
        '
        'Label30
        '
        Label30.AutoSize = True
        Label30.Location = New System.Drawing.Point(7, 109)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(40, 12)
        Label30.TabIndex = 14
        Label30.Text = "B Gain"
        '
        'Label31
        '
        Label31.AutoSize = True
        Label31.Location = New System.Drawing.Point(8, 139)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(83, 12)
        Label31.TabIndex = 18
        Label31.Text = "Hue/Saturation"
        '
        'Label32
        '
        Label32.AutoSize = True
        Label32.Location = New System.Drawing.Point(7, 164)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(25, 12)
        Label32.TabIndex = 20
        Label32.Text = "Hue"
        '
        'Label33
        '
        Label33.AutoSize = True
        Label33.Location = New System.Drawing.Point(7, 189)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(57, 12)
        Label33.TabIndex = 24
        Label33.Text = "Saturation"
        '
        'Label34
        '
        Label34.AutoSize = True
        Label34.Location = New System.Drawing.Point(7, 37)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(55, 12)
        Label34.TabIndex = 2
        Label34.Text = "R Gamma"
        '
        'Label35
        '
        Label35.AutoSize = True
        Label35.Location = New System.Drawing.Point(8, 12)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(86, 12)
        Label35.TabIndex = 0
        Label35.Text = "R Gamma Mode"
        '
        'Label36
        '
        Label36.AutoSize = True
        Label36.Location = New System.Drawing.Point(7, 101)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(63, 12)
        Label36.TabIndex = 7
        Label36.Text = "GR Gamma"
        '
        'Label37
        '
        Label37.AutoSize = True
        Label37.Location = New System.Drawing.Point(8, 76)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(94, 12)
        Label37.TabIndex = 5
        Label37.Text = "GR Gamma Mode"
        '
        'Label38
        '
        Label38.AutoSize = True
        Label38.Location = New System.Drawing.Point(7, 165)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(63, 12)
        Label38.TabIndex = 12
        Label38.Text = "GB Gamma"
        '
        'Label39
        '
        Label39.AutoSize = True
        Label39.Location = New System.Drawing.Point(8, 140)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(94, 12)
        Label39.TabIndex = 10
        Label39.Text = "GB Gamma Mode"
        '
        'Label40
        '
        Label40.AutoSize = True
        Label40.Location = New System.Drawing.Point(7, 228)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(55, 12)
        Label40.TabIndex = 17
        Label40.Text = "B Gamma"
        '
        'Label41
        '
        Label41.AutoSize = True
        Label41.Location = New System.Drawing.Point(8, 203)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(86, 12)
        Label41.TabIndex = 15
        Label41.Text = "B Gamma Mode"
        '
        'Label42
        '
        Label42.AutoSize = True
        Label42.Location = New System.Drawing.Point(112, 69)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(72, 12)
        Label42.TabIndex = 4
        Label42.Text = "Trigger Mode"
        '
        'Label43
        '
        Label43.AutoSize = True
        Label43.Location = New System.Drawing.Point(112, 95)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(80, 12)
        Label43.TabIndex = 6
        Label43.Text = "Trigger Source"
        '
        'Label44
        '
        Label44.AutoSize = True
        Label44.Location = New System.Drawing.Point(8, 17)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(83, 12)
        Label44.TabIndex = 0
        Label44.Text = "Exposure Mode"
        '
        'Label45
        '
        Label45.AutoSize = True
        Label45.Location = New System.Drawing.Point(8, 302)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(89, 12)
        Label45.TabIndex = 22
        Label45.Text = "Noise Reduction"
        '
        'Label46
        '
        Label46.AutoSize = True
        Label46.Location = New System.Drawing.Point(8, 328)
        Label46.Name = "Label46"
        Label46.Size = New System.Drawing.Size(47, 12)
        Label46.TabIndex = 24
        Label46.Text = "Wait HD"
        '
        'Label47
        '
        Label47.AutoSize = True
        Label47.Location = New System.Drawing.Point(8, 354)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(79, 12)
        Label47.TabIndex = 26
        Label47.Text = "Wait Read Out"
        '
        'Label49
        '
        Label49.AutoSize = True
        Label49.Location = New System.Drawing.Point(8, 381)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(75, 12)
        Label49.TabIndex = 28
        Label49.Text = "Exposure End"
        '
        'Label50
        '
        Label50.AutoSize = True
        Label50.Location = New System.Drawing.Point(8, 407)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(88, 12)
        Label50.TabIndex = 30
        Label50.Text = "Camera Memory"
        '
        'Label52
        '
        Label52.AutoSize = True
        Label52.Location = New System.Drawing.Point(8, 9)
        Label52.Name = "Label52"
        Label52.Size = New System.Drawing.Size(100, 12)
        Label52.TabIndex = 4
        Label52.Text = "Strobe Start Delay"
        '
        'Label53
        '
        Label53.AutoSize = True
        Label53.Location = New System.Drawing.Point(8, 34)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(94, 12)
        Label53.TabIndex = 8
        Label53.Text = "Strobe End Delay"
        '
        'Label54
        '
        Label54.AutoSize = True
        Label54.Location = New System.Drawing.Point(8, 59)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(104, 12)
        Label54.TabIndex = 12
        Label54.Text = "Output Pulse Delay"
        '
        'Label55
        '
        Label55.AutoSize = True
        Label55.Location = New System.Drawing.Point(8, 84)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(118, 12)
        Label55.TabIndex = 16
        Label55.Text = "Output Pulse Duration"
        '
        'Label56
        '
        Label56.AutoSize = True
        Label56.Location = New System.Drawing.Point(8, 109)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(86, 12)
        Label56.TabIndex = 20
        Label56.Text = "Read Out Delay"
        '
        'ButtonOK
        '
        ButtonOK.Location = New System.Drawing.Point(258, 6)
        ButtonOK.Name = "ButtonOK"
        ButtonOK.Size = New System.Drawing.Size(75, 23)
        ButtonOK.TabIndex = 0
        ButtonOK.Text = "OK"
        ButtonOK.UseVisualStyleBackColor = True
        AddHandler ButtonOK.Click, AddressOf Me.ButtonOK_Click
        '
        'Label61
        '
        Label61.AutoSize = True
        Label61.Location = New System.Drawing.Point(112, 172)
        Label61.Name = "Label61"
        Label61.Size = New System.Drawing.Size(84, 12)
        Label61.TabIndex = 12
        Label61.Text = "Trigger Overlap"
        '
        'Label62
        '
        Label62.AutoSize = True
        Label62.Location = New System.Drawing.Point(8, 141)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(44, 12)
        Label62.TabIndex = 17
        Label62.Text = "OffsetY"
        '
        'Label63
        '
        Label63.AutoSize = True
        Label63.Location = New System.Drawing.Point(8, 116)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(44, 12)
        Label63.TabIndex = 14
        Label63.Text = "OffsetX"
        '
        'Label64
        '
        Label64.AutoSize = True
        Label64.Location = New System.Drawing.Point(8, 191)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(38, 12)
        Label64.TabIndex = 23
        Label64.Text = "Height"
        '
        'Label65
        '
        Label65.AutoSize = True
        Label65.Location = New System.Drawing.Point(8, 166)
        Label65.Name = "Label65"
        Label65.Size = New System.Drawing.Size(33, 12)
        Label65.TabIndex = 20
        Label65.Text = "Width"
        '
        'Label66
        '
        Label66.AutoSize = True
        Label66.Location = New System.Drawing.Point(8, 37)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(102, 12)
        Label66.TabIndex = 2
        Label66.Text = "H Binning Skipping"
        '
        'Label67
        '
        Label67.AutoSize = True
        Label67.Location = New System.Drawing.Point(247, 40)
        Label67.Name = "Label67"
        Label67.Size = New System.Drawing.Size(102, 12)
        Label67.TabIndex = 4
        Label67.Text = "V Binning Skipping"
        '
        'Label68
        '
        Label68.AutoSize = True
        Label68.Location = New System.Drawing.Point(8, 277)
        Label68.Name = "Label68"
        Label68.Size = New System.Drawing.Size(89, 12)
        Label68.TabIndex = 30
        Label68.Text = "V Blank for FPS"
        '
        'Label69
        '
        Label69.AutoSize = True
        Label69.Location = New System.Drawing.Point(8, 427)
        Label69.Name = "Label69"
        Label69.Size = New System.Drawing.Size(112, 12)
        Label69.TabIndex = 32
        Label69.Text = "Sensor Shutter Mode"
        '
        'Label70
        '
        Label70.AutoSize = True
        Label70.Location = New System.Drawing.Point(8, 110)
        Label70.Name = "Label70"
        Label70.Size = New System.Drawing.Size(58, 12)
        Label70.TabIndex = 12
        Label70.Text = "ALC Mode"
        '
        'Label71
        '
        Label71.AutoSize = True
        Label71.Location = New System.Drawing.Point(8, 135)
        Label71.Name = "Label71"
        Label71.Size = New System.Drawing.Size(64, 12)
        Label71.TabIndex = 14
        Label71.Text = "ALC Target"
        '
        'Label72
        '
        Label72.AutoSize = True
        Label72.Location = New System.Drawing.Point(8, 160)
        Label72.Name = "Label72"
        Label72.Size = New System.Drawing.Size(93, 12)
        Label72.TabIndex = 18
        Label72.Text = "AE Min Exposure"
        '
        'Label73
        '
        Label73.AutoSize = True
        Label73.Location = New System.Drawing.Point(8, 185)
        Label73.Name = "Label73"
        Label73.Size = New System.Drawing.Size(96, 12)
        Label73.TabIndex = 22
        Label73.Text = "AE Max Exposure"
        '
        'Label74
        '
        Label74.AutoSize = True
        Label74.Location = New System.Drawing.Point(8, 210)
        Label74.Name = "Label74"
        Label74.Size = New System.Drawing.Size(78, 12)
        Label74.TabIndex = 26
        Label74.Text = "AGC Min Gain"
        '
        'Label75
        '
        Label75.AutoSize = True
        Label75.Location = New System.Drawing.Point(8, 235)
        Label75.Name = "Label75"
        Label75.Size = New System.Drawing.Size(81, 12)
        Label75.TabIndex = 30
        Label75.Text = "AGC Max Gain"
        '
        'Label77
        '
        Label77.AutoSize = True
        Label77.Location = New System.Drawing.Point(8, 63)
        Label77.Name = "Label77"
        Label77.Size = New System.Drawing.Size(81, 12)
        Label77.TabIndex = 6
        Label77.Text = "H Binning Sum"
        '
        'Label76
        '
        Label76.AutoSize = True
        Label76.Location = New System.Drawing.Point(8, 145)
        Label76.Name = "Label76"
        Label76.Size = New System.Drawing.Size(90, 12)
        Label76.TabIndex = 13
        Label76.Text = "Gamma[Camera]"
        '
        'Label59
        '
        Label59.AutoSize = True
        Label59.Location = New System.Drawing.Point(8, 120)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(43, 12)
        Label59.TabIndex = 10
        Label59.Text = "Gamma"
        '
        'Label60
        '
        Label60.AutoSize = True
        Label60.Location = New System.Drawing.Point(8, 95)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(74, 12)
        Label60.TabIndex = 8
        Label60.Text = "Gamma Mode"
        '
        'Label58
        '
        Label58.AutoSize = True
        Label58.Location = New System.Drawing.Point(8, 59)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(95, 12)
        Label58.TabIndex = 5
        Label58.Text = "Sharpness Coring"
        '
        'Label57
        '
        Label57.AutoSize = True
        Label57.Location = New System.Drawing.Point(8, 34)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(85, 12)
        Label57.TabIndex = 2
        Label57.Text = "Sharpness Gain"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(8, 9)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(89, 12)
        Label8.TabIndex = 0
        Label8.Text = "Sharpness Mode"
        '
        'Label78
        '
        Label78.AutoSize = True
        Label78.Location = New System.Drawing.Point(8, 185)
        Label78.Name = "Label78"
        Label78.Size = New System.Drawing.Size(74, 12)
        Label78.TabIndex = 16
        Label78.Text = "Digital Clamp"
        '
        'Label79
        '
        Label79.AutoSize = True
        Label79.Location = New System.Drawing.Point(247, 63)
        Label79.Name = "Label79"
        Label79.Size = New System.Drawing.Size(81, 12)
        Label79.TabIndex = 8
        Label79.Text = "V Binning Sum"
        '
        'Label80
        '
        Label80.AutoSize = True
        Label80.Location = New System.Drawing.Point(247, 89)
        Label80.Name = "Label80"
        Label80.Size = New System.Drawing.Size(71, 12)
        Label80.TabIndex = 12
        Label80.Text = "Region Mode"
        '
        'Label81
        '
        Label81.AutoSize = True
        Label81.Location = New System.Drawing.Point(8, 89)
        Label81.Name = "Label81"
        Label81.Size = New System.Drawing.Size(82, 12)
        Label81.TabIndex = 10
        Label81.Text = "Current Region"
        '
        'Label82
        '
        Label82.AutoSize = True
        Label82.Location = New System.Drawing.Point(8, 273)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(234, 12)
        Label82.TabIndex = 31
        Label82.Text = "High Chroma Suppression Suppression Level"
        '
        'Label83
        '
        Label83.AutoSize = True
        Label83.Location = New System.Drawing.Point(8, 221)
        Label83.Name = "Label83"
        Label83.Size = New System.Drawing.Size(197, 12)
        Label83.TabIndex = 28
        Label83.Text = "High Chroma Suppression Start Level"
        '
        'Label84
        '
        Label84.AutoSize = True
        Label84.Location = New System.Drawing.Point(8, 242)
        Label84.Name = "Label84"
        Label84.Size = New System.Drawing.Size(139, 12)
        Label84.TabIndex = 22
        Label84.Text = "Shading Correction Target"
        '
        'Label85
        '
        Label85.AutoSize = True
        Label85.Location = New System.Drawing.Point(8, 285)
        Label85.Name = "Label85"
        Label85.Size = New System.Drawing.Size(133, 12)
        Label85.TabIndex = 25
        Label85.Text = "Shading Correction Mode"
        '
        'Label86
        '
        Label86.AutoSize = True
        Label86.Location = New System.Drawing.Point(8, 210)
        Label86.Name = "Label86"
        Label86.Size = New System.Drawing.Size(104, 12)
        Label86.TabIndex = 19
        Label86.Text = "Analog Black Level"
        '
        'Label87
        '
        Label87.AutoSize = True
        Label87.Location = New System.Drawing.Point(8, 132)
        Label87.Name = "Label87"
        Label87.Size = New System.Drawing.Size(73, 12)
        Label87.TabIndex = 24
        Label87.Text = "Reset Switch"
        '
        'StComboBox53
        '
        StComboBox53.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox53.Field = Global.StTrgDisplayVB2005.Fields.AdjustmentDigitalGain
        StComboBox53.FormattingEnabled = True
        StComboBox53.Location = New System.Drawing.Point(155, 261)
        StComboBox53.Name = "StComboBox53"
        StComboBox53.Size = New System.Drawing.Size(203, 20)
        StComboBox53.TabIndex = 35
        '
        'StReadOnlyTextBox30
        '
        StReadOnlyTextBox30.Field = Global.StTrgDisplayVB2005.Fields.AGCMaxGain
        StReadOnlyTextBox30.Location = New System.Drawing.Point(481, 232)
        StReadOnlyTextBox30.Name = "StReadOnlyTextBox30"
        StReadOnlyTextBox30.ReadOnly = True
        StReadOnlyTextBox30.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox30.TabIndex = 33
        '
        'StNumericUpDown33
        '
        StNumericUpDown33.Field = Global.StTrgDisplayVB2005.Fields.AGCMaxGain
        StNumericUpDown33.Location = New System.Drawing.Point(392, 233)
        StNumericUpDown33.Name = "StNumericUpDown33"
        StNumericUpDown33.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown33.TabIndex = 32
        StNumericUpDown33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar33
        '
        StTrackBar33.AutoSize = False
        StTrackBar33.Field = Global.StTrgDisplayVB2005.Fields.AGCMaxGain
        StTrackBar33.Location = New System.Drawing.Point(117, 233)
        StTrackBar33.Name = "StTrackBar33"
        StTrackBar33.Size = New System.Drawing.Size(268, 19)
        StTrackBar33.TabIndex = 31
        '
        'StReadOnlyTextBox29
        '
        StReadOnlyTextBox29.Field = Global.StTrgDisplayVB2005.Fields.AGCMinGain
        StReadOnlyTextBox29.Location = New System.Drawing.Point(481, 207)
        StReadOnlyTextBox29.Name = "StReadOnlyTextBox29"
        StReadOnlyTextBox29.ReadOnly = True
        StReadOnlyTextBox29.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox29.TabIndex = 29
        '
        'StNumericUpDown32
        '
        StNumericUpDown32.Field = Global.StTrgDisplayVB2005.Fields.AGCMinGain
        StNumericUpDown32.Location = New System.Drawing.Point(392, 208)
        StNumericUpDown32.Name = "StNumericUpDown32"
        StNumericUpDown32.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown32.TabIndex = 28
        StNumericUpDown32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar32
        '
        StTrackBar32.AutoSize = False
        StTrackBar32.Field = Global.StTrgDisplayVB2005.Fields.AGCMinGain
        StTrackBar32.Location = New System.Drawing.Point(117, 208)
        StTrackBar32.Name = "StTrackBar32"
        StTrackBar32.Size = New System.Drawing.Size(268, 19)
        StTrackBar32.TabIndex = 27
        '
        'StReadOnlyTextBox28
        '
        StReadOnlyTextBox28.Field = Global.StTrgDisplayVB2005.Fields.AEMaxExposure
        StReadOnlyTextBox28.Location = New System.Drawing.Point(481, 182)
        StReadOnlyTextBox28.Name = "StReadOnlyTextBox28"
        StReadOnlyTextBox28.ReadOnly = True
        StReadOnlyTextBox28.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox28.TabIndex = 25
        '
        'StNumericUpDown31
        '
        StNumericUpDown31.Field = Global.StTrgDisplayVB2005.Fields.AEMaxExposure
        StNumericUpDown31.Location = New System.Drawing.Point(392, 183)
        StNumericUpDown31.Name = "StNumericUpDown31"
        StNumericUpDown31.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown31.TabIndex = 24
        StNumericUpDown31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar31
        '
        StTrackBar31.AutoSize = False
        StTrackBar31.Field = Global.StTrgDisplayVB2005.Fields.AEMaxExposure
        StTrackBar31.Location = New System.Drawing.Point(117, 183)
        StTrackBar31.Name = "StTrackBar31"
        StTrackBar31.Size = New System.Drawing.Size(268, 19)
        StTrackBar31.TabIndex = 23
        '
        'StReadOnlyTextBox27
        '
        StReadOnlyTextBox27.Field = Global.StTrgDisplayVB2005.Fields.AEMinExposure
        StReadOnlyTextBox27.Location = New System.Drawing.Point(481, 157)
        StReadOnlyTextBox27.Name = "StReadOnlyTextBox27"
        StReadOnlyTextBox27.ReadOnly = True
        StReadOnlyTextBox27.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox27.TabIndex = 21
        '
        'StNumericUpDown30
        '
        StNumericUpDown30.Field = Global.StTrgDisplayVB2005.Fields.AEMinExposure
        StNumericUpDown30.Location = New System.Drawing.Point(392, 158)
        StNumericUpDown30.Name = "StNumericUpDown30"
        StNumericUpDown30.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown30.TabIndex = 20
        StNumericUpDown30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar30
        '
        StTrackBar30.AutoSize = False
        StTrackBar30.Field = Global.StTrgDisplayVB2005.Fields.AEMinExposure
        StTrackBar30.Location = New System.Drawing.Point(117, 158)
        StTrackBar30.Name = "StTrackBar30"
        StTrackBar30.Size = New System.Drawing.Size(268, 19)
        StTrackBar30.TabIndex = 19
        '
        'StNumericUpDown29
        '
        StNumericUpDown29.Field = Global.StTrgDisplayVB2005.Fields.ALCTarget
        StNumericUpDown29.Location = New System.Drawing.Point(392, 133)
        StNumericUpDown29.Name = "StNumericUpDown29"
        StNumericUpDown29.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown29.TabIndex = 16
        StNumericUpDown29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar29
        '
        StTrackBar29.AutoSize = False
        StTrackBar29.Field = Global.StTrgDisplayVB2005.Fields.ALCTarget
        StTrackBar29.Location = New System.Drawing.Point(117, 133)
        StTrackBar29.Name = "StTrackBar29"
        StTrackBar29.Size = New System.Drawing.Size(268, 19)
        StTrackBar29.TabIndex = 15
        '
        'StComboBox46
        '
        StComboBox46.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox46.Field = Global.StTrgDisplayVB2005.Fields.ALCMode
        StComboBox46.FormattingEnabled = True
        StComboBox46.Location = New System.Drawing.Point(117, 107)
        StComboBox46.Name = "StComboBox46"
        StComboBox46.Size = New System.Drawing.Size(241, 20)
        StComboBox46.TabIndex = 13
        '
        'StReadOnlyTextBox11
        '
        StReadOnlyTextBox11.Field = Global.StTrgDisplayVB2005.Fields.DigitalGain
        StReadOnlyTextBox11.Location = New System.Drawing.Point(481, 64)
        StReadOnlyTextBox11.Name = "StReadOnlyTextBox11"
        StReadOnlyTextBox11.ReadOnly = True
        StReadOnlyTextBox11.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox11.TabIndex = 11
        '
        'StReadOnlyTextBox10
        '
        StReadOnlyTextBox10.Field = Global.StTrgDisplayVB2005.Fields.Gain
        StReadOnlyTextBox10.Location = New System.Drawing.Point(481, 39)
        StReadOnlyTextBox10.Name = "StReadOnlyTextBox10"
        StReadOnlyTextBox10.ReadOnly = True
        StReadOnlyTextBox10.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox10.TabIndex = 7
        '
        'StReadOnlyTextBox9
        '
        StReadOnlyTextBox9.Field = Global.StTrgDisplayVB2005.Fields.Exposure
        StReadOnlyTextBox9.Location = New System.Drawing.Point(481, 14)
        StReadOnlyTextBox9.Name = "StReadOnlyTextBox9"
        StReadOnlyTextBox9.ReadOnly = True
        StReadOnlyTextBox9.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox9.TabIndex = 3
        '
        'StNumericUpDown3
        '
        StNumericUpDown3.Field = Global.StTrgDisplayVB2005.Fields.DigitalGain
        StNumericUpDown3.Location = New System.Drawing.Point(392, 65)
        StNumericUpDown3.Name = "StNumericUpDown3"
        StNumericUpDown3.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown3.TabIndex = 10
        StNumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar3
        '
        StTrackBar3.AutoSize = False
        StTrackBar3.Field = Global.StTrgDisplayVB2005.Fields.DigitalGain
        StTrackBar3.Location = New System.Drawing.Point(117, 65)
        StTrackBar3.Name = "StTrackBar3"
        StTrackBar3.Size = New System.Drawing.Size(268, 19)
        StTrackBar3.TabIndex = 9
        '
        'StNumericUpDown2
        '
        StNumericUpDown2.Field = Global.StTrgDisplayVB2005.Fields.Gain
        StNumericUpDown2.Location = New System.Drawing.Point(392, 40)
        StNumericUpDown2.Name = "StNumericUpDown2"
        StNumericUpDown2.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown2.TabIndex = 6
        StNumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar2
        '
        StTrackBar2.AutoSize = False
        StTrackBar2.Field = Global.StTrgDisplayVB2005.Fields.Gain
        StTrackBar2.Location = New System.Drawing.Point(117, 40)
        StTrackBar2.Name = "StTrackBar2"
        StTrackBar2.Size = New System.Drawing.Size(268, 19)
        StTrackBar2.TabIndex = 5
        '
        'StNumericUpDown1
        '
        StNumericUpDown1.Field = Global.StTrgDisplayVB2005.Fields.Exposure
        StNumericUpDown1.Location = New System.Drawing.Point(392, 15)
        StNumericUpDown1.Name = "StNumericUpDown1"
        StNumericUpDown1.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown1.TabIndex = 2
        StNumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar1
        '
        StTrackBar1.AutoSize = False
        StTrackBar1.Field = Global.StTrgDisplayVB2005.Fields.Exposure
        StTrackBar1.Location = New System.Drawing.Point(117, 15)
        StTrackBar1.Name = "StTrackBar1"
        StTrackBar1.Size = New System.Drawing.Size(268, 19)
        StTrackBar1.TabIndex = 1
        '
        'StNumericUpDown36
        '
        StNumericUpDown36.Field = Global.StTrgDisplayVB2005.Fields.HighChromaSuppressionSuppressionLevel
        StNumericUpDown36.Location = New System.Drawing.Point(403, 288)
        StNumericUpDown36.Name = "StNumericUpDown36"
        StNumericUpDown36.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown36.TabIndex = 33
        StNumericUpDown36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar36
        '
        StTrackBar36.AutoSize = False
        StTrackBar36.Field = Global.StTrgDisplayVB2005.Fields.HighChromaSuppressionSuppressionLevel
        StTrackBar36.Location = New System.Drawing.Point(95, 288)
        StTrackBar36.Name = "StTrackBar36"
        StTrackBar36.Size = New System.Drawing.Size(301, 19)
        StTrackBar36.TabIndex = 32
        '
        'StNumericUpDown37
        '
        StNumericUpDown37.Field = Global.StTrgDisplayVB2005.Fields.HighChromaSuppressionStartLevel
        StNumericUpDown37.Location = New System.Drawing.Point(403, 236)
        StNumericUpDown37.Name = "StNumericUpDown37"
        StNumericUpDown37.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown37.TabIndex = 30
        StNumericUpDown37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar37
        '
        StTrackBar37.AutoSize = False
        StTrackBar37.Field = Global.StTrgDisplayVB2005.Fields.HighChromaSuppressionStartLevel
        StTrackBar37.Location = New System.Drawing.Point(95, 236)
        StTrackBar37.Name = "StTrackBar37"
        StTrackBar37.Size = New System.Drawing.Size(301, 19)
        StTrackBar37.TabIndex = 29
        '
        'StReadOnlyTextBox17
        '
        StReadOnlyTextBox17.Field = Global.StTrgDisplayVB2005.Fields.Saturation
        StReadOnlyTextBox17.Location = New System.Drawing.Point(493, 186)
        StReadOnlyTextBox17.Name = "StReadOnlyTextBox17"
        StReadOnlyTextBox17.ReadOnly = True
        StReadOnlyTextBox17.Size = New System.Drawing.Size(61, 19)
        StReadOnlyTextBox17.TabIndex = 27
        '
        'StNumericUpDown9
        '
        StNumericUpDown9.Field = Global.StTrgDisplayVB2005.Fields.Saturation
        StNumericUpDown9.Location = New System.Drawing.Point(404, 187)
        StNumericUpDown9.Name = "StNumericUpDown9"
        StNumericUpDown9.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown9.TabIndex = 26
        StNumericUpDown9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar9
        '
        StTrackBar9.AutoSize = False
        StTrackBar9.Field = Global.StTrgDisplayVB2005.Fields.Saturation
        StTrackBar9.Location = New System.Drawing.Point(96, 187)
        StTrackBar9.Name = "StTrackBar9"
        StTrackBar9.Size = New System.Drawing.Size(301, 19)
        StTrackBar9.TabIndex = 25
        '
        'StReadOnlyTextBox16
        '
        StReadOnlyTextBox16.Field = Global.StTrgDisplayVB2005.Fields.Hue
        StReadOnlyTextBox16.Location = New System.Drawing.Point(493, 161)
        StReadOnlyTextBox16.Name = "StReadOnlyTextBox16"
        StReadOnlyTextBox16.ReadOnly = True
        StReadOnlyTextBox16.Size = New System.Drawing.Size(61, 19)
        StReadOnlyTextBox16.TabIndex = 23
        '
        'StNumericUpDown8
        '
        StNumericUpDown8.Field = Global.StTrgDisplayVB2005.Fields.Hue
        StNumericUpDown8.Location = New System.Drawing.Point(404, 162)
        StNumericUpDown8.Name = "StNumericUpDown8"
        StNumericUpDown8.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown8.TabIndex = 22
        StNumericUpDown8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar8
        '
        StTrackBar8.AutoSize = False
        StTrackBar8.Field = Global.StTrgDisplayVB2005.Fields.Hue
        StTrackBar8.Location = New System.Drawing.Point(96, 162)
        StTrackBar8.Name = "StTrackBar8"
        StTrackBar8.Size = New System.Drawing.Size(301, 19)
        StTrackBar8.TabIndex = 21
        '
        'StComboBox27
        '
        StComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox27.Field = Global.StTrgDisplayVB2005.Fields.HueSaturationMode
        StComboBox27.FormattingEnabled = True
        StComboBox27.Location = New System.Drawing.Point(96, 136)
        StComboBox27.Name = "StComboBox27"
        StComboBox27.Size = New System.Drawing.Size(241, 20)
        StComboBox27.TabIndex = 19
        '
        'StReadOnlyTextBox15
        '
        StReadOnlyTextBox15.Field = Global.StTrgDisplayVB2005.Fields.WBBGain
        StReadOnlyTextBox15.Location = New System.Drawing.Point(493, 106)
        StReadOnlyTextBox15.Name = "StReadOnlyTextBox15"
        StReadOnlyTextBox15.ReadOnly = True
        StReadOnlyTextBox15.Size = New System.Drawing.Size(61, 19)
        StReadOnlyTextBox15.TabIndex = 17
        '
        'StNumericUpDown7
        '
        StNumericUpDown7.Field = Global.StTrgDisplayVB2005.Fields.WBBGain
        StNumericUpDown7.Location = New System.Drawing.Point(404, 107)
        StNumericUpDown7.Name = "StNumericUpDown7"
        StNumericUpDown7.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown7.TabIndex = 16
        StNumericUpDown7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar7
        '
        StTrackBar7.AutoSize = False
        StTrackBar7.Field = Global.StTrgDisplayVB2005.Fields.WBBGain
        StTrackBar7.Location = New System.Drawing.Point(96, 107)
        StTrackBar7.Name = "StTrackBar7"
        StTrackBar7.Size = New System.Drawing.Size(301, 19)
        StTrackBar7.TabIndex = 15
        '
        'StReadOnlyTextBox14
        '
        StReadOnlyTextBox14.Field = Global.StTrgDisplayVB2005.Fields.WBGBGain
        StReadOnlyTextBox14.Location = New System.Drawing.Point(493, 81)
        StReadOnlyTextBox14.Name = "StReadOnlyTextBox14"
        StReadOnlyTextBox14.ReadOnly = True
        StReadOnlyTextBox14.Size = New System.Drawing.Size(61, 19)
        StReadOnlyTextBox14.TabIndex = 13
        '
        'StNumericUpDown6
        '
        StNumericUpDown6.Field = Global.StTrgDisplayVB2005.Fields.WBGBGain
        StNumericUpDown6.Location = New System.Drawing.Point(404, 82)
        StNumericUpDown6.Name = "StNumericUpDown6"
        StNumericUpDown6.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown6.TabIndex = 12
        StNumericUpDown6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar6
        '
        StTrackBar6.AutoSize = False
        StTrackBar6.Field = Global.StTrgDisplayVB2005.Fields.WBGBGain
        StTrackBar6.Location = New System.Drawing.Point(96, 82)
        StTrackBar6.Name = "StTrackBar6"
        StTrackBar6.Size = New System.Drawing.Size(301, 19)
        StTrackBar6.TabIndex = 11
        '
        'StReadOnlyTextBox13
        '
        StReadOnlyTextBox13.Field = Global.StTrgDisplayVB2005.Fields.WBGRGain
        StReadOnlyTextBox13.Location = New System.Drawing.Point(493, 56)
        StReadOnlyTextBox13.Name = "StReadOnlyTextBox13"
        StReadOnlyTextBox13.ReadOnly = True
        StReadOnlyTextBox13.Size = New System.Drawing.Size(61, 19)
        StReadOnlyTextBox13.TabIndex = 9
        '
        'StNumericUpDown5
        '
        StNumericUpDown5.Field = Global.StTrgDisplayVB2005.Fields.WBGRGain
        StNumericUpDown5.Location = New System.Drawing.Point(404, 57)
        StNumericUpDown5.Name = "StNumericUpDown5"
        StNumericUpDown5.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown5.TabIndex = 8
        StNumericUpDown5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar5
        '
        StTrackBar5.AutoSize = False
        StTrackBar5.Field = Global.StTrgDisplayVB2005.Fields.WBGRGain
        StTrackBar5.Location = New System.Drawing.Point(96, 57)
        StTrackBar5.Name = "StTrackBar5"
        StTrackBar5.Size = New System.Drawing.Size(301, 19)
        StTrackBar5.TabIndex = 7
        '
        'StReadOnlyTextBox12
        '
        StReadOnlyTextBox12.Field = Global.StTrgDisplayVB2005.Fields.WBRGain
        StReadOnlyTextBox12.Location = New System.Drawing.Point(493, 31)
        StReadOnlyTextBox12.Name = "StReadOnlyTextBox12"
        StReadOnlyTextBox12.ReadOnly = True
        StReadOnlyTextBox12.Size = New System.Drawing.Size(61, 19)
        StReadOnlyTextBox12.TabIndex = 5
        '
        'StNumericUpDown4
        '
        StNumericUpDown4.Field = Global.StTrgDisplayVB2005.Fields.WBRGain
        StNumericUpDown4.Location = New System.Drawing.Point(404, 32)
        StNumericUpDown4.Name = "StNumericUpDown4"
        StNumericUpDown4.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown4.TabIndex = 4
        StNumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar4
        '
        StTrackBar4.AutoSize = False
        StTrackBar4.Field = Global.StTrgDisplayVB2005.Fields.WBRGain
        StTrackBar4.Location = New System.Drawing.Point(96, 32)
        StTrackBar4.Name = "StTrackBar4"
        StTrackBar4.Size = New System.Drawing.Size(301, 19)
        StTrackBar4.TabIndex = 3
        '
        'StComboBox1
        '
        StComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox1.Field = Global.StTrgDisplayVB2005.Fields.WBMode
        StComboBox1.FormattingEnabled = True
        StComboBox1.Location = New System.Drawing.Point(96, 6)
        StComboBox1.Name = "StComboBox1"
        StComboBox1.Size = New System.Drawing.Size(241, 20)
        StComboBox1.TabIndex = 1
        '
        'StNumericUpDown39
        '
        StNumericUpDown39.Field = Global.StTrgDisplayVB2005.Fields.AnalogBlackLevel
        StNumericUpDown39.Location = New System.Drawing.Point(435, 208)
        StNumericUpDown39.Name = "StNumericUpDown39"
        StNumericUpDown39.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown39.TabIndex = 21
        StNumericUpDown39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar39
        '
        StTrackBar39.AutoSize = False
        StTrackBar39.Field = Global.StTrgDisplayVB2005.Fields.AnalogBlackLevel
        StTrackBar39.Location = New System.Drawing.Point(127, 208)
        StTrackBar39.Name = "StTrackBar39"
        StTrackBar39.Size = New System.Drawing.Size(301, 19)
        StTrackBar39.TabIndex = 20
        '
        'StComboBox51
        '
        StComboBox51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox51.Field = Global.StTrgDisplayVB2005.Fields.ShadingCorrectionMode
        StComboBox51.FormattingEnabled = True
        StComboBox51.Location = New System.Drawing.Point(127, 300)
        StComboBox51.Name = "StComboBox51"
        StComboBox51.Size = New System.Drawing.Size(241, 20)
        StComboBox51.TabIndex = 26
        '
        'StNumericUpDown38
        '
        StNumericUpDown38.Field = Global.StTrgDisplayVB2005.Fields.ShadingCorrectionTarget
        StNumericUpDown38.Location = New System.Drawing.Point(435, 257)
        StNumericUpDown38.Name = "StNumericUpDown38"
        StNumericUpDown38.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown38.TabIndex = 24
        StNumericUpDown38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar38
        '
        StTrackBar38.AutoSize = False
        StTrackBar38.Field = Global.StTrgDisplayVB2005.Fields.ShadingCorrectionTarget
        StTrackBar38.Location = New System.Drawing.Point(127, 257)
        StTrackBar38.Name = "StTrackBar38"
        StTrackBar38.Size = New System.Drawing.Size(301, 19)
        StTrackBar38.TabIndex = 23
        '
        'StNumericUpDown35
        '
        StNumericUpDown35.Field = Global.StTrgDisplayVB2005.Fields.DigitalClamp
        StNumericUpDown35.Location = New System.Drawing.Point(435, 183)
        StNumericUpDown35.Name = "StNumericUpDown35"
        StNumericUpDown35.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown35.TabIndex = 18
        StNumericUpDown35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar35
        '
        StTrackBar35.AutoSize = False
        StTrackBar35.Field = Global.StTrgDisplayVB2005.Fields.DigitalClamp
        StTrackBar35.Location = New System.Drawing.Point(127, 183)
        StTrackBar35.Name = "StTrackBar35"
        StTrackBar35.Size = New System.Drawing.Size(301, 19)
        StTrackBar35.TabIndex = 17
        '
        'StNumericUpDown34
        '
        StNumericUpDown34.Field = Global.StTrgDisplayVB2005.Fields.CameraGamma
        StNumericUpDown34.Location = New System.Drawing.Point(435, 143)
        StNumericUpDown34.Name = "StNumericUpDown34"
        StNumericUpDown34.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown34.TabIndex = 15
        StNumericUpDown34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar34
        '
        StTrackBar34.AutoSize = False
        StTrackBar34.Field = Global.StTrgDisplayVB2005.Fields.CameraGamma
        StTrackBar34.Location = New System.Drawing.Point(127, 143)
        StTrackBar34.Name = "StTrackBar34"
        StTrackBar34.Size = New System.Drawing.Size(301, 19)
        StTrackBar34.TabIndex = 14
        '
        'StNumericUpDown23
        '
        StNumericUpDown23.Field = Global.StTrgDisplayVB2005.Fields.YGamma
        StNumericUpDown23.Location = New System.Drawing.Point(435, 118)
        StNumericUpDown23.Name = "StNumericUpDown23"
        StNumericUpDown23.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown23.TabIndex = 12
        StNumericUpDown23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar23
        '
        StTrackBar23.AutoSize = False
        StTrackBar23.Field = Global.StTrgDisplayVB2005.Fields.YGamma
        StTrackBar23.Location = New System.Drawing.Point(127, 118)
        StTrackBar23.Name = "StTrackBar23"
        StTrackBar23.Size = New System.Drawing.Size(301, 19)
        StTrackBar23.TabIndex = 11
        '
        'StComboBox41
        '
        StComboBox41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox41.Field = Global.StTrgDisplayVB2005.Fields.YGammaMode
        StComboBox41.FormattingEnabled = True
        StComboBox41.Location = New System.Drawing.Point(127, 92)
        StComboBox41.Name = "StComboBox41"
        StComboBox41.Size = New System.Drawing.Size(241, 20)
        StComboBox41.TabIndex = 9
        '
        'StNumericUpDown22
        '
        StNumericUpDown22.Field = Global.StTrgDisplayVB2005.Fields.SharpnessCoring
        StNumericUpDown22.Location = New System.Drawing.Point(435, 57)
        StNumericUpDown22.Name = "StNumericUpDown22"
        StNumericUpDown22.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown22.TabIndex = 7
        StNumericUpDown22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar22
        '
        StTrackBar22.AutoSize = False
        StTrackBar22.Field = Global.StTrgDisplayVB2005.Fields.SharpnessCoring
        StTrackBar22.Location = New System.Drawing.Point(127, 57)
        StTrackBar22.Name = "StTrackBar22"
        StTrackBar22.Size = New System.Drawing.Size(301, 19)
        StTrackBar22.TabIndex = 6
        '
        'StNumericUpDown21
        '
        StNumericUpDown21.Field = Global.StTrgDisplayVB2005.Fields.SharpnessGain
        StNumericUpDown21.Location = New System.Drawing.Point(435, 32)
        StNumericUpDown21.Name = "StNumericUpDown21"
        StNumericUpDown21.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown21.TabIndex = 4
        StNumericUpDown21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar21
        '
        StTrackBar21.AutoSize = False
        StTrackBar21.Field = Global.StTrgDisplayVB2005.Fields.SharpnessGain
        StTrackBar21.Location = New System.Drawing.Point(127, 32)
        StTrackBar21.Name = "StTrackBar21"
        StTrackBar21.Size = New System.Drawing.Size(301, 19)
        StTrackBar21.TabIndex = 3
        '
        'StComboBox8
        '
        StComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox8.Field = Global.StTrgDisplayVB2005.Fields.SharpnessMode
        StComboBox8.FormattingEnabled = True
        StComboBox8.Location = New System.Drawing.Point(127, 6)
        StComboBox8.Name = "StComboBox8"
        StComboBox8.Size = New System.Drawing.Size(241, 20)
        StComboBox8.TabIndex = 1
        '
        'StNumericUpDown13
        '
        StNumericUpDown13.Field = Global.StTrgDisplayVB2005.Fields.BGamma
        StNumericUpDown13.Location = New System.Drawing.Point(404, 226)
        StNumericUpDown13.Name = "StNumericUpDown13"
        StNumericUpDown13.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown13.TabIndex = 19
        StNumericUpDown13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar13
        '
        StTrackBar13.AutoSize = False
        StTrackBar13.Field = Global.StTrgDisplayVB2005.Fields.BGamma
        StTrackBar13.Location = New System.Drawing.Point(96, 226)
        StTrackBar13.Name = "StTrackBar13"
        StTrackBar13.Size = New System.Drawing.Size(301, 19)
        StTrackBar13.TabIndex = 18
        '
        'StComboBox31
        '
        StComboBox31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox31.Field = Global.StTrgDisplayVB2005.Fields.BGammaMode
        StComboBox31.FormattingEnabled = True
        StComboBox31.Location = New System.Drawing.Point(96, 200)
        StComboBox31.Name = "StComboBox31"
        StComboBox31.Size = New System.Drawing.Size(241, 20)
        StComboBox31.TabIndex = 16
        '
        'StNumericUpDown12
        '
        StNumericUpDown12.Field = Global.StTrgDisplayVB2005.Fields.GBGamma
        StNumericUpDown12.Location = New System.Drawing.Point(404, 163)
        StNumericUpDown12.Name = "StNumericUpDown12"
        StNumericUpDown12.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown12.TabIndex = 14
        StNumericUpDown12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar12
        '
        StTrackBar12.AutoSize = False
        StTrackBar12.Field = Global.StTrgDisplayVB2005.Fields.GBGamma
        StTrackBar12.Location = New System.Drawing.Point(96, 163)
        StTrackBar12.Name = "StTrackBar12"
        StTrackBar12.Size = New System.Drawing.Size(301, 19)
        StTrackBar12.TabIndex = 13
        '
        'StComboBox30
        '
        StComboBox30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox30.Field = Global.StTrgDisplayVB2005.Fields.GBGammaMode
        StComboBox30.FormattingEnabled = True
        StComboBox30.Location = New System.Drawing.Point(96, 137)
        StComboBox30.Name = "StComboBox30"
        StComboBox30.Size = New System.Drawing.Size(241, 20)
        StComboBox30.TabIndex = 11
        '
        'StNumericUpDown11
        '
        StNumericUpDown11.Field = Global.StTrgDisplayVB2005.Fields.GRGamma
        StNumericUpDown11.Location = New System.Drawing.Point(404, 99)
        StNumericUpDown11.Name = "StNumericUpDown11"
        StNumericUpDown11.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown11.TabIndex = 9
        StNumericUpDown11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar11
        '
        StTrackBar11.AutoSize = False
        StTrackBar11.Field = Global.StTrgDisplayVB2005.Fields.GRGamma
        StTrackBar11.Location = New System.Drawing.Point(96, 99)
        StTrackBar11.Name = "StTrackBar11"
        StTrackBar11.Size = New System.Drawing.Size(301, 19)
        StTrackBar11.TabIndex = 8
        '
        'StComboBox29
        '
        StComboBox29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox29.Field = Global.StTrgDisplayVB2005.Fields.GRGammaMode
        StComboBox29.FormattingEnabled = True
        StComboBox29.Location = New System.Drawing.Point(96, 73)
        StComboBox29.Name = "StComboBox29"
        StComboBox29.Size = New System.Drawing.Size(241, 20)
        StComboBox29.TabIndex = 6
        '
        'StNumericUpDown10
        '
        StNumericUpDown10.Field = Global.StTrgDisplayVB2005.Fields.RGamma
        StNumericUpDown10.Location = New System.Drawing.Point(404, 35)
        StNumericUpDown10.Name = "StNumericUpDown10"
        StNumericUpDown10.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown10.TabIndex = 4
        StNumericUpDown10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar10
        '
        StTrackBar10.AutoSize = False
        StTrackBar10.Field = Global.StTrgDisplayVB2005.Fields.RGamma
        StTrackBar10.Location = New System.Drawing.Point(96, 35)
        StTrackBar10.Name = "StTrackBar10"
        StTrackBar10.Size = New System.Drawing.Size(301, 19)
        StTrackBar10.TabIndex = 3
        '
        'StComboBox28
        '
        StComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox28.Field = Global.StTrgDisplayVB2005.Fields.RGammaMode
        StComboBox28.FormattingEnabled = True
        StComboBox28.Location = New System.Drawing.Point(96, 9)
        StComboBox28.Name = "StComboBox28"
        StComboBox28.Size = New System.Drawing.Size(241, 20)
        StComboBox28.TabIndex = 1
        '
        'StComboBox45
        '
        StComboBox45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox45.Field = Global.StTrgDisplayVB2005.Fields.SensorShutterMode
        StComboBox45.FormattingEnabled = True
        StComboBox45.Location = New System.Drawing.Point(114, 442)
        StComboBox45.Name = "StComboBox45"
        StComboBox45.Size = New System.Drawing.Size(241, 20)
        StComboBox45.TabIndex = 33
        '
        'StComboBox42
        '
        StComboBox42.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox42.Field = Global.StTrgDisplayVB2005.Fields.TriggerOverlap
        StComboBox42.FormattingEnabled = True
        StComboBox42.Location = New System.Drawing.Point(218, 169)
        StComboBox42.Name = "StComboBox42"
        StComboBox42.Size = New System.Drawing.Size(241, 20)
        StComboBox42.TabIndex = 13
        '
        'StComboBox40
        '
        StComboBox40.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox40.Field = Global.StTrgDisplayVB2005.Fields.CameraMemory
        StComboBox40.FormattingEnabled = True
        StComboBox40.Location = New System.Drawing.Point(114, 404)
        StComboBox40.Name = "StComboBox40"
        StComboBox40.Size = New System.Drawing.Size(241, 20)
        StComboBox40.TabIndex = 31
        '
        'StComboBox39
        '
        StComboBox39.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox39.Field = Global.StTrgDisplayVB2005.Fields.ExposureEnd
        StComboBox39.FormattingEnabled = True
        StComboBox39.Location = New System.Drawing.Point(114, 378)
        StComboBox39.Name = "StComboBox39"
        StComboBox39.Size = New System.Drawing.Size(241, 20)
        StComboBox39.TabIndex = 29
        '
        'StComboBox37
        '
        StComboBox37.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox37.Field = Global.StTrgDisplayVB2005.Fields.ExposureWaitReadOut
        StComboBox37.FormattingEnabled = True
        StComboBox37.Location = New System.Drawing.Point(114, 351)
        StComboBox37.Name = "StComboBox37"
        StComboBox37.Size = New System.Drawing.Size(241, 20)
        StComboBox37.TabIndex = 27
        '
        'StComboBox36
        '
        StComboBox36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox36.Field = Global.StTrgDisplayVB2005.Fields.ExposureWaitHD
        StComboBox36.FormattingEnabled = True
        StComboBox36.Location = New System.Drawing.Point(114, 325)
        StComboBox36.Name = "StComboBox36"
        StComboBox36.Size = New System.Drawing.Size(241, 20)
        StComboBox36.TabIndex = 25
        '
        'StComboBox35
        '
        StComboBox35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox35.Field = Global.StTrgDisplayVB2005.Fields.NoiseReduction
        StComboBox35.FormattingEnabled = True
        StComboBox35.Location = New System.Drawing.Point(114, 299)
        StComboBox35.Name = "StComboBox35"
        StComboBox35.Size = New System.Drawing.Size(241, 20)
        StComboBox35.TabIndex = 23
        '
        'StReadOnlyTextBox18
        '
        StReadOnlyTextBox18.Field = Global.StTrgDisplayVB2005.Fields.AutoTriggerTime
        StReadOnlyTextBox18.Location = New System.Drawing.Point(297, 213)
        StReadOnlyTextBox18.Name = "StReadOnlyTextBox18"
        StReadOnlyTextBox18.ReadOnly = True
        StReadOnlyTextBox18.Size = New System.Drawing.Size(100, 19)
        StReadOnlyTextBox18.TabIndex = 15
        '
        'StNumericUpDown14
        '
        StNumericUpDown14.Field = Global.StTrgDisplayVB2005.Fields.AutoTriggerTime
        StNumericUpDown14.Location = New System.Drawing.Point(421, 238)
        StNumericUpDown14.Name = "StNumericUpDown14"
        StNumericUpDown14.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown14.TabIndex = 17
        StNumericUpDown14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar14
        '
        StTrackBar14.AutoSize = False
        StTrackBar14.Field = Global.StTrgDisplayVB2005.Fields.AutoTriggerTime
        StTrackBar14.Location = New System.Drawing.Point(114, 238)
        StTrackBar14.Name = "StTrackBar14"
        StTrackBar14.Size = New System.Drawing.Size(301, 19)
        StTrackBar14.TabIndex = 16
        '
        'StCheckBox1
        '
        StCheckBox1.AutoSize = True
        StCheckBox1.Field = Global.StTrgDisplayVB2005.Fields.IsAutoTrigger
        StCheckBox1.Location = New System.Drawing.Point(114, 212)
        StCheckBox1.Name = "StCheckBox1"
        StCheckBox1.Size = New System.Drawing.Size(158, 16)
        StCheckBox1.TabIndex = 14
        StCheckBox1.Text = "Auto ExposureEnd Trigger"
        StCheckBox1.UseVisualStyleBackColor = True
        '
        'StComboBox34
        '
        StComboBox34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox34.Field = Global.StTrgDisplayVB2005.Fields.ExposureMode
        StComboBox34.FormattingEnabled = True
        StComboBox34.Location = New System.Drawing.Point(114, 14)
        StComboBox34.Name = "StComboBox34"
        StComboBox34.Size = New System.Drawing.Size(241, 20)
        StComboBox34.TabIndex = 1
        '
        'StComboBox33
        '
        StComboBox33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox33.Field = Global.StTrgDisplayVB2005.Fields.TriggerSource
        StComboBox33.FormattingEnabled = True
        StComboBox33.Location = New System.Drawing.Point(218, 92)
        StComboBox33.Name = "StComboBox33"
        StComboBox33.Size = New System.Drawing.Size(241, 20)
        StComboBox33.TabIndex = 7
        '
        'StButton4
        '
        StButton4.Field = Global.StTrgDisplayVB2005.Fields.ResetFrameNo
        StButton4.Location = New System.Drawing.Point(114, 468)
        StButton4.Name = "StButton4"
        StButton4.Size = New System.Drawing.Size(119, 23)
        StButton4.TabIndex = 34
        StButton4.Text = "Reset Frame No"
        StButton4.UseVisualStyleBackColor = True
        '
        'StButton3
        '
        StButton3.Field = Global.StTrgDisplayVB2005.Fields.TriggerSoftware_SensorReadOutStart
        StButton3.Location = New System.Drawing.Point(384, 263)
        StButton3.Name = "StButton3"
        StButton3.Size = New System.Drawing.Size(119, 23)
        StButton3.TabIndex = 21
        StButton3.Tag = "4"
        StButton3.Text = "SensorReadOut Trigger"
        StButton3.UseVisualStyleBackColor = True
        '
        'StButton2
        '
        StButton2.Field = Global.StTrgDisplayVB2005.Fields.TriggerSoftware_ExposureEnd
        StButton2.Location = New System.Drawing.Point(260, 263)
        StButton2.Name = "StButton2"
        StButton2.Size = New System.Drawing.Size(119, 23)
        StButton2.TabIndex = 20
        StButton2.Tag = "3"
        StButton2.Text = "ExposureEnd Trigger"
        StButton2.UseVisualStyleBackColor = True
        '
        'StButton1
        '
        StButton1.Field = Global.StTrgDisplayVB2005.Fields.TriggerSoftware_FrameStart
        StButton1.Location = New System.Drawing.Point(10, 263)
        StButton1.Name = "StButton1"
        StButton1.Size = New System.Drawing.Size(119, 23)
        StButton1.TabIndex = 18
        StButton1.Tag = "0"
        StButton1.Text = "FrameStart Trigger"
        StButton1.UseVisualStyleBackColor = True
        '
        'StComboBox32
        '
        StComboBox32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox32.Field = Global.StTrgDisplayVB2005.Fields.TriggerMode
        StComboBox32.FormattingEnabled = True
        StComboBox32.Location = New System.Drawing.Point(218, 66)
        StComboBox32.Name = "StComboBox32"
        StComboBox32.Size = New System.Drawing.Size(241, 20)
        StComboBox32.TabIndex = 5
        '
        'StReadOnlyTextBox24
        '
        StReadOnlyTextBox24.Field = Global.StTrgDisplayVB2005.Fields.ReadOutDelay
        StReadOnlyTextBox24.Location = New System.Drawing.Point(481, 106)
        StReadOnlyTextBox24.Name = "StReadOnlyTextBox24"
        StReadOnlyTextBox24.ReadOnly = True
        StReadOnlyTextBox24.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox24.TabIndex = 23
        '
        'StNumericUpDown20
        '
        StNumericUpDown20.Field = Global.StTrgDisplayVB2005.Fields.ReadOutDelay
        StNumericUpDown20.Location = New System.Drawing.Point(392, 107)
        StNumericUpDown20.Name = "StNumericUpDown20"
        StNumericUpDown20.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown20.TabIndex = 22
        StNumericUpDown20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar20
        '
        StTrackBar20.AutoSize = False
        StTrackBar20.Field = Global.StTrgDisplayVB2005.Fields.ReadOutDelay
        StTrackBar20.Location = New System.Drawing.Point(147, 107)
        StTrackBar20.Name = "StTrackBar20"
        StTrackBar20.Size = New System.Drawing.Size(238, 19)
        StTrackBar20.TabIndex = 21
        '
        'StReadOnlyTextBox23
        '
        StReadOnlyTextBox23.Field = Global.StTrgDisplayVB2005.Fields.OutputPulseDuration
        StReadOnlyTextBox23.Location = New System.Drawing.Point(481, 81)
        StReadOnlyTextBox23.Name = "StReadOnlyTextBox23"
        StReadOnlyTextBox23.ReadOnly = True
        StReadOnlyTextBox23.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox23.TabIndex = 19
        '
        'StNumericUpDown19
        '
        StNumericUpDown19.Field = Global.StTrgDisplayVB2005.Fields.OutputPulseDuration
        StNumericUpDown19.Location = New System.Drawing.Point(392, 82)
        StNumericUpDown19.Name = "StNumericUpDown19"
        StNumericUpDown19.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown19.TabIndex = 18
        StNumericUpDown19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar19
        '
        StTrackBar19.AutoSize = False
        StTrackBar19.Field = Global.StTrgDisplayVB2005.Fields.OutputPulseDuration
        StTrackBar19.Location = New System.Drawing.Point(147, 82)
        StTrackBar19.Name = "StTrackBar19"
        StTrackBar19.Size = New System.Drawing.Size(238, 19)
        StTrackBar19.TabIndex = 17
        '
        'StReadOnlyTextBox22
        '
        StReadOnlyTextBox22.Field = Global.StTrgDisplayVB2005.Fields.OutputPulseDelay
        StReadOnlyTextBox22.Location = New System.Drawing.Point(481, 56)
        StReadOnlyTextBox22.Name = "StReadOnlyTextBox22"
        StReadOnlyTextBox22.ReadOnly = True
        StReadOnlyTextBox22.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox22.TabIndex = 15
        '
        'StNumericUpDown18
        '
        StNumericUpDown18.Field = Global.StTrgDisplayVB2005.Fields.OutputPulseDelay
        StNumericUpDown18.Location = New System.Drawing.Point(392, 57)
        StNumericUpDown18.Name = "StNumericUpDown18"
        StNumericUpDown18.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown18.TabIndex = 14
        StNumericUpDown18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar18
        '
        StTrackBar18.AutoSize = False
        StTrackBar18.Field = Global.StTrgDisplayVB2005.Fields.OutputPulseDelay
        StTrackBar18.Location = New System.Drawing.Point(147, 57)
        StTrackBar18.Name = "StTrackBar18"
        StTrackBar18.Size = New System.Drawing.Size(238, 19)
        StTrackBar18.TabIndex = 13
        '
        'StReadOnlyTextBox21
        '
        StReadOnlyTextBox21.Field = Global.StTrgDisplayVB2005.Fields.StrobeEndDelay
        StReadOnlyTextBox21.Location = New System.Drawing.Point(481, 31)
        StReadOnlyTextBox21.Name = "StReadOnlyTextBox21"
        StReadOnlyTextBox21.ReadOnly = True
        StReadOnlyTextBox21.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox21.TabIndex = 11
        '
        'StNumericUpDown17
        '
        StNumericUpDown17.Field = Global.StTrgDisplayVB2005.Fields.StrobeEndDelay
        StNumericUpDown17.Location = New System.Drawing.Point(392, 32)
        StNumericUpDown17.Name = "StNumericUpDown17"
        StNumericUpDown17.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown17.TabIndex = 10
        StNumericUpDown17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar17
        '
        StTrackBar17.AutoSize = False
        StTrackBar17.Field = Global.StTrgDisplayVB2005.Fields.StrobeEndDelay
        StTrackBar17.Location = New System.Drawing.Point(147, 32)
        StTrackBar17.Name = "StTrackBar17"
        StTrackBar17.Size = New System.Drawing.Size(238, 19)
        StTrackBar17.TabIndex = 9
        '
        'StReadOnlyTextBox20
        '
        StReadOnlyTextBox20.Field = Global.StTrgDisplayVB2005.Fields.StrobeStartDelay
        StReadOnlyTextBox20.Location = New System.Drawing.Point(481, 6)
        StReadOnlyTextBox20.Name = "StReadOnlyTextBox20"
        StReadOnlyTextBox20.ReadOnly = True
        StReadOnlyTextBox20.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox20.TabIndex = 7
        '
        'StNumericUpDown16
        '
        StNumericUpDown16.Field = Global.StTrgDisplayVB2005.Fields.StrobeStartDelay
        StNumericUpDown16.Location = New System.Drawing.Point(392, 7)
        StNumericUpDown16.Name = "StNumericUpDown16"
        StNumericUpDown16.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown16.TabIndex = 6
        StNumericUpDown16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar16
        '
        StTrackBar16.AutoSize = False
        StTrackBar16.Field = Global.StTrgDisplayVB2005.Fields.StrobeStartDelay
        StTrackBar16.Location = New System.Drawing.Point(147, 7)
        StTrackBar16.Name = "StTrackBar16"
        StTrackBar16.Size = New System.Drawing.Size(238, 19)
        StTrackBar16.TabIndex = 5
        '
        'StComboBox52
        '
        StComboBox52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox52.Field = Global.StTrgDisplayVB2005.Fields.ResetSwitch
        StComboBox52.FormattingEnabled = True
        StComboBox52.Location = New System.Drawing.Point(125, 129)
        StComboBox52.Name = "StComboBox52"
        StComboBox52.Size = New System.Drawing.Size(255, 20)
        StComboBox52.TabIndex = 25
        '
        'StReadOnlyTextBox8
        '
        StReadOnlyTextBox8.Field = Global.StTrgDisplayVB2005.Fields.SDKVersion
        StReadOnlyTextBox8.Location = New System.Drawing.Point(116, 325)
        StReadOnlyTextBox8.Name = "StReadOnlyTextBox8"
        StReadOnlyTextBox8.ReadOnly = True
        StReadOnlyTextBox8.Size = New System.Drawing.Size(145, 19)
        StReadOnlyTextBox8.TabIndex = 40
        '
        'StReadOnlyTextBox7
        '
        StReadOnlyTextBox7.Field = Global.StTrgDisplayVB2005.Fields.FirmVersion
        StReadOnlyTextBox7.Location = New System.Drawing.Point(116, 300)
        StReadOnlyTextBox7.Name = "StReadOnlyTextBox7"
        StReadOnlyTextBox7.ReadOnly = True
        StReadOnlyTextBox7.Size = New System.Drawing.Size(145, 19)
        StReadOnlyTextBox7.TabIndex = 38
        '
        'StReadOnlyTextBox6
        '
        StReadOnlyTextBox6.Field = Global.StTrgDisplayVB2005.Fields.FPGAVersion
        StReadOnlyTextBox6.Location = New System.Drawing.Point(116, 275)
        StReadOnlyTextBox6.Name = "StReadOnlyTextBox6"
        StReadOnlyTextBox6.ReadOnly = True
        StReadOnlyTextBox6.Size = New System.Drawing.Size(145, 19)
        StReadOnlyTextBox6.TabIndex = 36
        '
        'StReadOnlyTextBox5
        '
        StReadOnlyTextBox5.Field = Global.StTrgDisplayVB2005.Fields.CameraType
        StReadOnlyTextBox5.Location = New System.Drawing.Point(116, 250)
        StReadOnlyTextBox5.Name = "StReadOnlyTextBox5"
        StReadOnlyTextBox5.ReadOnly = True
        StReadOnlyTextBox5.Size = New System.Drawing.Size(145, 19)
        StReadOnlyTextBox5.TabIndex = 34
        '
        'StComboBox26
        '
        StComboBox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox26.Field = Global.StTrgDisplayVB2005.Fields.LEDRed
        StComboBox26.FormattingEnabled = True
        StComboBox26.Location = New System.Drawing.Point(116, 224)
        StComboBox26.Name = "StComboBox26"
        StComboBox26.Size = New System.Drawing.Size(65, 20)
        StComboBox26.TabIndex = 32
        '
        'StComboBox25
        '
        StComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox25.Field = Global.StTrgDisplayVB2005.Fields.LEDGreen
        StComboBox25.FormattingEnabled = True
        StComboBox25.Location = New System.Drawing.Point(116, 198)
        StComboBox25.Name = "StComboBox25"
        StComboBox25.Size = New System.Drawing.Size(65, 20)
        StComboBox25.TabIndex = 30
        '
        'StReadOnlyTextBox4
        '
        StReadOnlyTextBox4.Field = Global.StTrgDisplayVB2005.Fields.SwStatus3
        StReadOnlyTextBox4.Location = New System.Drawing.Point(267, 160)
        StReadOnlyTextBox4.Name = "StReadOnlyTextBox4"
        StReadOnlyTextBox4.ReadOnly = True
        StReadOnlyTextBox4.Size = New System.Drawing.Size(65, 19)
        StReadOnlyTextBox4.TabIndex = 30
        '
        'StReadOnlyTextBox3
        '
        StReadOnlyTextBox3.Field = Global.StTrgDisplayVB2005.Fields.SwStatus2
        StReadOnlyTextBox3.Location = New System.Drawing.Point(196, 160)
        StReadOnlyTextBox3.Name = "StReadOnlyTextBox3"
        StReadOnlyTextBox3.ReadOnly = True
        StReadOnlyTextBox3.Size = New System.Drawing.Size(65, 19)
        StReadOnlyTextBox3.TabIndex = 29
        '
        'StReadOnlyTextBox2
        '
        StReadOnlyTextBox2.Field = Global.StTrgDisplayVB2005.Fields.SwStatus1
        StReadOnlyTextBox2.Location = New System.Drawing.Point(125, 160)
        StReadOnlyTextBox2.Name = "StReadOnlyTextBox2"
        StReadOnlyTextBox2.ReadOnly = True
        StReadOnlyTextBox2.Size = New System.Drawing.Size(65, 19)
        StReadOnlyTextBox2.TabIndex = 28
        '
        'StReadOnlyTextBox1
        '
        StReadOnlyTextBox1.Field = Global.StTrgDisplayVB2005.Fields.SwStatus0
        StReadOnlyTextBox1.Location = New System.Drawing.Point(54, 160)
        StReadOnlyTextBox1.Name = "StReadOnlyTextBox1"
        StReadOnlyTextBox1.ReadOnly = True
        StReadOnlyTextBox1.Size = New System.Drawing.Size(65, 19)
        StReadOnlyTextBox1.TabIndex = 27
        '
        'StComboBox21
        '
        StComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox21.Field = Global.StTrgDisplayVB2005.Fields.IOStatus3
        StComboBox21.FormattingEnabled = True
        StComboBox21.Location = New System.Drawing.Point(457, 103)
        StComboBox21.Name = "StComboBox21"
        StComboBox21.Size = New System.Drawing.Size(65, 20)
        StComboBox21.TabIndex = 23
        '
        'StComboBox22
        '
        StComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox22.Field = Global.StTrgDisplayVB2005.Fields.IOPolarity3
        StComboBox22.FormattingEnabled = True
        StComboBox22.Location = New System.Drawing.Point(386, 103)
        StComboBox22.Name = "StComboBox22"
        StComboBox22.Size = New System.Drawing.Size(65, 20)
        StComboBox22.TabIndex = 22
        '
        'StComboBox23
        '
        StComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox23.Field = Global.StTrgDisplayVB2005.Fields.IOMode3
        StComboBox23.FormattingEnabled = True
        StComboBox23.Location = New System.Drawing.Point(125, 103)
        StComboBox23.Name = "StComboBox23"
        StComboBox23.Size = New System.Drawing.Size(255, 20)
        StComboBox23.TabIndex = 21
        '
        'StComboBox24
        '
        StComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox24.Field = Global.StTrgDisplayVB2005.Fields.IOInOut3
        StComboBox24.FormattingEnabled = True
        StComboBox24.Location = New System.Drawing.Point(54, 103)
        StComboBox24.Name = "StComboBox24"
        StComboBox24.Size = New System.Drawing.Size(65, 20)
        StComboBox24.TabIndex = 20
        '
        'StComboBox17
        '
        StComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox17.Field = Global.StTrgDisplayVB2005.Fields.IOStatus2
        StComboBox17.FormattingEnabled = True
        StComboBox17.Location = New System.Drawing.Point(457, 77)
        StComboBox17.Name = "StComboBox17"
        StComboBox17.Size = New System.Drawing.Size(65, 20)
        StComboBox17.TabIndex = 18
        '
        'StComboBox18
        '
        StComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox18.Field = Global.StTrgDisplayVB2005.Fields.IOPolarity2
        StComboBox18.FormattingEnabled = True
        StComboBox18.Location = New System.Drawing.Point(386, 77)
        StComboBox18.Name = "StComboBox18"
        StComboBox18.Size = New System.Drawing.Size(65, 20)
        StComboBox18.TabIndex = 17
        '
        'StComboBox19
        '
        StComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox19.Field = Global.StTrgDisplayVB2005.Fields.IOMode2
        StComboBox19.FormattingEnabled = True
        StComboBox19.Location = New System.Drawing.Point(125, 77)
        StComboBox19.Name = "StComboBox19"
        StComboBox19.Size = New System.Drawing.Size(255, 20)
        StComboBox19.TabIndex = 16
        '
        'StComboBox20
        '
        StComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox20.Field = Global.StTrgDisplayVB2005.Fields.IOInOut2
        StComboBox20.FormattingEnabled = True
        StComboBox20.Location = New System.Drawing.Point(54, 77)
        StComboBox20.Name = "StComboBox20"
        StComboBox20.Size = New System.Drawing.Size(65, 20)
        StComboBox20.TabIndex = 15
        '
        'StComboBox13
        '
        StComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox13.Field = Global.StTrgDisplayVB2005.Fields.IOStatus1
        StComboBox13.FormattingEnabled = True
        StComboBox13.Location = New System.Drawing.Point(457, 51)
        StComboBox13.Name = "StComboBox13"
        StComboBox13.Size = New System.Drawing.Size(65, 20)
        StComboBox13.TabIndex = 13
        '
        'StComboBox14
        '
        StComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox14.Field = Global.StTrgDisplayVB2005.Fields.IOPolarity1
        StComboBox14.FormattingEnabled = True
        StComboBox14.Location = New System.Drawing.Point(386, 51)
        StComboBox14.Name = "StComboBox14"
        StComboBox14.Size = New System.Drawing.Size(65, 20)
        StComboBox14.TabIndex = 12
        '
        'StComboBox15
        '
        StComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox15.Field = Global.StTrgDisplayVB2005.Fields.IOMode1
        StComboBox15.FormattingEnabled = True
        StComboBox15.Location = New System.Drawing.Point(125, 51)
        StComboBox15.Name = "StComboBox15"
        StComboBox15.Size = New System.Drawing.Size(255, 20)
        StComboBox15.TabIndex = 11
        '
        'StComboBox16
        '
        StComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox16.Field = Global.StTrgDisplayVB2005.Fields.IOInOut1
        StComboBox16.FormattingEnabled = True
        StComboBox16.Location = New System.Drawing.Point(54, 51)
        StComboBox16.Name = "StComboBox16"
        StComboBox16.Size = New System.Drawing.Size(65, 20)
        StComboBox16.TabIndex = 10
        '
        'StComboBox12
        '
        StComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox12.Field = Global.StTrgDisplayVB2005.Fields.IOStatus0
        StComboBox12.FormattingEnabled = True
        StComboBox12.Location = New System.Drawing.Point(457, 25)
        StComboBox12.Name = "StComboBox12"
        StComboBox12.Size = New System.Drawing.Size(65, 20)
        StComboBox12.TabIndex = 8
        '
        'StComboBox11
        '
        StComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox11.Field = Global.StTrgDisplayVB2005.Fields.IOPolarity0
        StComboBox11.FormattingEnabled = True
        StComboBox11.Location = New System.Drawing.Point(386, 25)
        StComboBox11.Name = "StComboBox11"
        StComboBox11.Size = New System.Drawing.Size(65, 20)
        StComboBox11.TabIndex = 7
        '
        'StComboBox10
        '
        StComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox10.Field = Global.StTrgDisplayVB2005.Fields.IOMode0
        StComboBox10.FormattingEnabled = True
        StComboBox10.Location = New System.Drawing.Point(125, 25)
        StComboBox10.Name = "StComboBox10"
        StComboBox10.Size = New System.Drawing.Size(255, 20)
        StComboBox10.TabIndex = 6
        '
        'StComboBox9
        '
        StComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox9.Field = Global.StTrgDisplayVB2005.Fields.IOInOut0
        StComboBox9.FormattingEnabled = True
        StComboBox9.Location = New System.Drawing.Point(54, 25)
        StComboBox9.Name = "StComboBox9"
        StComboBox9.Size = New System.Drawing.Size(65, 20)
        StComboBox9.TabIndex = 5
        '
        'StComboBox49
        '
        StComboBox49.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox49.Field = Global.StTrgDisplayVB2005.Fields.RegionMode
        StComboBox49.FormattingEnabled = True
        StComboBox49.Location = New System.Drawing.Point(366, 86)
        StComboBox49.Name = "StComboBox49"
        StComboBox49.Size = New System.Drawing.Size(100, 20)
        StComboBox49.TabIndex = 13
        '
        'StComboBox50
        '
        StComboBox50.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox50.Field = Global.StTrgDisplayVB2005.Fields.CurrentRegion
        StComboBox50.FormattingEnabled = True
        StComboBox50.Location = New System.Drawing.Point(127, 86)
        StComboBox50.Name = "StComboBox50"
        StComboBox50.Size = New System.Drawing.Size(100, 20)
        StComboBox50.TabIndex = 11
        '
        'StComboBox48
        '
        StComboBox48.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox48.Field = Global.StTrgDisplayVB2005.Fields.VBinningSumMode
        StComboBox48.FormattingEnabled = True
        StComboBox48.Location = New System.Drawing.Point(366, 60)
        StComboBox48.Name = "StComboBox48"
        StComboBox48.Size = New System.Drawing.Size(100, 20)
        StComboBox48.TabIndex = 9
        '
        'StComboBox47
        '
        StComboBox47.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox47.Field = Global.StTrgDisplayVB2005.Fields.HBinningSumMode
        StComboBox47.FormattingEnabled = True
        StComboBox47.Location = New System.Drawing.Point(127, 60)
        StComboBox47.Name = "StComboBox47"
        StComboBox47.Size = New System.Drawing.Size(100, 20)
        StComboBox47.TabIndex = 7
        '
        'StReadOnlyTextBox25
        '
        StReadOnlyTextBox25.Field = Global.StTrgDisplayVB2005.Fields.VBlankForFPS
        StReadOnlyTextBox25.Location = New System.Drawing.Point(435, 300)
        StReadOnlyTextBox25.Name = "StReadOnlyTextBox25"
        StReadOnlyTextBox25.ReadOnly = True
        StReadOnlyTextBox25.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox25.TabIndex = 35
        '
        'StNumericUpDown28
        '
        StNumericUpDown28.Field = Global.StTrgDisplayVB2005.Fields.VBlankForFPS
        StNumericUpDown28.Location = New System.Drawing.Point(435, 275)
        StNumericUpDown28.Name = "StNumericUpDown28"
        StNumericUpDown28.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown28.TabIndex = 32
        StNumericUpDown28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar28
        '
        StTrackBar28.AutoSize = False
        StTrackBar28.Field = Global.StTrgDisplayVB2005.Fields.VBlankForFPS
        StTrackBar28.Location = New System.Drawing.Point(127, 275)
        StTrackBar28.Name = "StTrackBar28"
        StTrackBar28.Size = New System.Drawing.Size(301, 19)
        StTrackBar28.TabIndex = 31
        '
        'StComboBox44
        '
        StComboBox44.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox44.Field = Global.StTrgDisplayVB2005.Fields.VBinningSkipping
        StComboBox44.FormattingEnabled = True
        StComboBox44.Location = New System.Drawing.Point(366, 37)
        StComboBox44.Name = "StComboBox44"
        StComboBox44.Size = New System.Drawing.Size(100, 20)
        StComboBox44.TabIndex = 5
        '
        'StComboBox43
        '
        StComboBox43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox43.Field = Global.StTrgDisplayVB2005.Fields.HBinningSkipping
        StComboBox43.FormattingEnabled = True
        StComboBox43.Location = New System.Drawing.Point(127, 34)
        StComboBox43.Name = "StComboBox43"
        StComboBox43.Size = New System.Drawing.Size(100, 20)
        StComboBox43.TabIndex = 3
        '
        'StNumericUpDown26
        '
        StNumericUpDown26.Field = Global.StTrgDisplayVB2005.Fields.ImageHeight
        StNumericUpDown26.Location = New System.Drawing.Point(435, 189)
        StNumericUpDown26.Name = "StNumericUpDown26"
        StNumericUpDown26.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown26.TabIndex = 25
        StNumericUpDown26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar26
        '
        StTrackBar26.AutoSize = False
        StTrackBar26.Field = Global.StTrgDisplayVB2005.Fields.ImageHeight
        StTrackBar26.Location = New System.Drawing.Point(127, 189)
        StTrackBar26.Name = "StTrackBar26"
        StTrackBar26.Size = New System.Drawing.Size(301, 19)
        StTrackBar26.TabIndex = 24
        '
        'StNumericUpDown27
        '
        StNumericUpDown27.Field = Global.StTrgDisplayVB2005.Fields.ImageWidth
        StNumericUpDown27.Location = New System.Drawing.Point(435, 164)
        StNumericUpDown27.Name = "StNumericUpDown27"
        StNumericUpDown27.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown27.TabIndex = 22
        StNumericUpDown27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar27
        '
        StTrackBar27.AutoSize = False
        StTrackBar27.Field = Global.StTrgDisplayVB2005.Fields.ImageWidth
        StTrackBar27.Location = New System.Drawing.Point(127, 164)
        StTrackBar27.Name = "StTrackBar27"
        StTrackBar27.Size = New System.Drawing.Size(301, 19)
        StTrackBar27.TabIndex = 21
        '
        'StNumericUpDown24
        '
        StNumericUpDown24.Field = Global.StTrgDisplayVB2005.Fields.ImageOffsetY
        StNumericUpDown24.Location = New System.Drawing.Point(435, 139)
        StNumericUpDown24.Name = "StNumericUpDown24"
        StNumericUpDown24.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown24.TabIndex = 19
        StNumericUpDown24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar24
        '
        StTrackBar24.AutoSize = False
        StTrackBar24.Field = Global.StTrgDisplayVB2005.Fields.ImageOffsetY
        StTrackBar24.Location = New System.Drawing.Point(127, 139)
        StTrackBar24.Name = "StTrackBar24"
        StTrackBar24.Size = New System.Drawing.Size(301, 19)
        StTrackBar24.TabIndex = 18
        '
        'StNumericUpDown25
        '
        StNumericUpDown25.Field = Global.StTrgDisplayVB2005.Fields.ImageOffsetX
        StNumericUpDown25.Location = New System.Drawing.Point(435, 114)
        StNumericUpDown25.Name = "StNumericUpDown25"
        StNumericUpDown25.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown25.TabIndex = 16
        StNumericUpDown25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar25
        '
        StTrackBar25.AutoSize = False
        StTrackBar25.Field = Global.StTrgDisplayVB2005.Fields.ImageOffsetX
        StTrackBar25.Location = New System.Drawing.Point(127, 114)
        StTrackBar25.Name = "StTrackBar25"
        StTrackBar25.Size = New System.Drawing.Size(301, 19)
        StTrackBar25.TabIndex = 15
        '
        'StComboBox7
        '
        StComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox7.Field = Global.StTrgDisplayVB2005.Fields.Rotation
        StComboBox7.FormattingEnabled = True
        StComboBox7.Location = New System.Drawing.Point(127, 378)
        StComboBox7.Name = "StComboBox7"
        StComboBox7.Size = New System.Drawing.Size(241, 20)
        StComboBox7.TabIndex = 41
        '
        'StComboBox6
        '
        StComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox6.Field = Global.StTrgDisplayVB2005.Fields.Mirror
        StComboBox6.FormattingEnabled = True
        StComboBox6.Location = New System.Drawing.Point(127, 352)
        StComboBox6.Name = "StComboBox6"
        StComboBox6.Size = New System.Drawing.Size(241, 20)
        StComboBox6.TabIndex = 39
        '
        'StComboBox5
        '
        StComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox5.Field = Global.StTrgDisplayVB2005.Fields.ColorInterpolation
        StComboBox5.FormattingEnabled = True
        StComboBox5.Location = New System.Drawing.Point(127, 326)
        StComboBox5.Name = "StComboBox5"
        StComboBox5.Size = New System.Drawing.Size(241, 20)
        StComboBox5.TabIndex = 37
        '
        'StComboBox4
        '
        StComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox4.Field = Global.StTrgDisplayVB2005.Fields.ClockMode
        StComboBox4.FormattingEnabled = True
        StComboBox4.Location = New System.Drawing.Point(127, 300)
        StComboBox4.Name = "StComboBox4"
        StComboBox4.Size = New System.Drawing.Size(241, 20)
        StComboBox4.TabIndex = 34
        '
        'StComboBox3
        '
        StComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox3.Field = Global.StTrgDisplayVB2005.Fields.TransferBitsPerPixel
        StComboBox3.FormattingEnabled = True
        StComboBox3.Location = New System.Drawing.Point(127, 219)
        StComboBox3.Name = "StComboBox3"
        StComboBox3.Size = New System.Drawing.Size(241, 20)
        StComboBox3.TabIndex = 27
        '
        'StComboBox2
        '
        StComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox2.Field = Global.StTrgDisplayVB2005.Fields.ScanMode
        StComboBox2.FormattingEnabled = True
        StComboBox2.Location = New System.Drawing.Point(127, 8)
        StComboBox2.Name = "StComboBox2"
        StComboBox2.Size = New System.Drawing.Size(241, 20)
        StComboBox2.TabIndex = 1
        '
        'StReadOnlyTextBox26
        '
        StReadOnlyTextBox26.Field = Global.StTrgDisplayVB2005.Fields.Temperature
        StReadOnlyTextBox26.Location = New System.Drawing.Point(116, 350)
        StReadOnlyTextBox26.Name = "StReadOnlyTextBox26"
        StReadOnlyTextBox26.ReadOnly = True
        StReadOnlyTextBox26.Size = New System.Drawing.Size(145, 19)
        StReadOnlyTextBox26.TabIndex = 42
        '
        'Label88
        '
        Label88.AutoSize = True
        Label88.Location = New System.Drawing.Point(8, 9)
        Label88.Name = "Label88"
        Label88.Size = New System.Drawing.Size(60, 12)
        Label88.TabIndex = 2
        Label88.Text = "HDR Mode"
        '
        'StComboBox54
        '
        StComboBox54.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox54.Field = Global.StTrgDisplayVB2005.Fields.HDR_CMOSIS4M_Mode
        StComboBox54.FormattingEnabled = True
        StComboBox54.Location = New System.Drawing.Point(127, 6)
        StComboBox54.Name = "StComboBox54"
        StComboBox54.Size = New System.Drawing.Size(241, 20)
        StComboBox54.TabIndex = 3
        '
        'Label89
        '
        Label89.AutoSize = True
        Label89.Location = New System.Drawing.Point(8, 35)
        Label89.Name = "Label89"
        Label89.Size = New System.Drawing.Size(88, 12)
        Label89.TabIndex = 4
        Label89.Text = "HDR Slope Num"
        '
        'StComboBox55
        '
        StComboBox55.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox55.Field = Global.StTrgDisplayVB2005.Fields.HDR_CMOSIS4M_SlopeNum
        StComboBox55.FormattingEnabled = True
        StComboBox55.Location = New System.Drawing.Point(127, 32)
        StComboBox55.Name = "StComboBox55"
        StComboBox55.Size = New System.Drawing.Size(241, 20)
        StComboBox55.TabIndex = 5
        '
        'Label90
        '
        Label90.AutoSize = True
        Label90.Location = New System.Drawing.Point(8, 60)
        Label90.Name = "Label90"
        Label90.Size = New System.Drawing.Size(36, 12)
        Label90.TabIndex = 6
        Label90.Text = "Knee1"
        '
        'StNumericUpDown40
        '
        StNumericUpDown40.Field = Global.StTrgDisplayVB2005.Fields.HDR_CMOSIS4M_Knee1
        StNumericUpDown40.Location = New System.Drawing.Point(435, 58)
        StNumericUpDown40.Name = "StNumericUpDown40"
        StNumericUpDown40.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown40.TabIndex = 8
        StNumericUpDown40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar40
        '
        StTrackBar40.AutoSize = False
        StTrackBar40.Field = Global.StTrgDisplayVB2005.Fields.HDR_CMOSIS4M_Knee1
        StTrackBar40.Location = New System.Drawing.Point(127, 58)
        StTrackBar40.Name = "StTrackBar40"
        StTrackBar40.Size = New System.Drawing.Size(301, 19)
        StTrackBar40.TabIndex = 7
        '
        'Label91
        '
        Label91.AutoSize = True
        Label91.Location = New System.Drawing.Point(8, 85)
        Label91.Name = "Label91"
        Label91.Size = New System.Drawing.Size(36, 12)
        Label91.TabIndex = 9
        Label91.Text = "Vlow2"
        '
        'StNumericUpDown41
        '
        StNumericUpDown41.Field = Global.StTrgDisplayVB2005.Fields.HDR_CMOSIS4M_Vlow2
        StNumericUpDown41.Location = New System.Drawing.Point(435, 83)
        StNumericUpDown41.Name = "StNumericUpDown41"
        StNumericUpDown41.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown41.TabIndex = 11
        StNumericUpDown41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar41
        '
        StTrackBar41.AutoSize = False
        StTrackBar41.Field = Global.StTrgDisplayVB2005.Fields.HDR_CMOSIS4M_Vlow2
        StTrackBar41.Location = New System.Drawing.Point(127, 83)
        StTrackBar41.Name = "StTrackBar41"
        StTrackBar41.Size = New System.Drawing.Size(301, 19)
        StTrackBar41.TabIndex = 10
        '
        'Label92
        '
        Label92.AutoSize = True
        Label92.Location = New System.Drawing.Point(8, 110)
        Label92.Name = "Label92"
        Label92.Size = New System.Drawing.Size(36, 12)
        Label92.TabIndex = 12
        Label92.Text = "Knee2"
        '
        'StNumericUpDown42
        '
        StNumericUpDown42.Field = Global.StTrgDisplayVB2005.Fields.HDR_CMOSIS4M_Knee2
        StNumericUpDown42.Location = New System.Drawing.Point(435, 108)
        StNumericUpDown42.Name = "StNumericUpDown42"
        StNumericUpDown42.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown42.TabIndex = 14
        StNumericUpDown42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar42
        '
        StTrackBar42.AutoSize = False
        StTrackBar42.Field = Global.StTrgDisplayVB2005.Fields.HDR_CMOSIS4M_Knee2
        StTrackBar42.Location = New System.Drawing.Point(127, 108)
        StTrackBar42.Name = "StTrackBar42"
        StTrackBar42.Size = New System.Drawing.Size(301, 19)
        StTrackBar42.TabIndex = 13
        '
        'Label93
        '
        Label93.AutoSize = True
        Label93.Location = New System.Drawing.Point(8, 135)
        Label93.Name = "Label93"
        Label93.Size = New System.Drawing.Size(36, 12)
        Label93.TabIndex = 15
        Label93.Text = "Vlow3"
        '
        'StNumericUpDown43
        '
        StNumericUpDown43.Field = Global.StTrgDisplayVB2005.Fields.HDR_CMOSIS4M_Vlow3
        StNumericUpDown43.Location = New System.Drawing.Point(435, 133)
        StNumericUpDown43.Name = "StNumericUpDown43"
        StNumericUpDown43.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown43.TabIndex = 17
        StNumericUpDown43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar43
        '
        StTrackBar43.AutoSize = False
        StTrackBar43.Field = Global.StTrgDisplayVB2005.Fields.HDR_CMOSIS4M_Vlow3
        StTrackBar43.Location = New System.Drawing.Point(127, 133)
        StTrackBar43.Name = "StTrackBar43"
        StTrackBar43.Size = New System.Drawing.Size(301, 19)
        StTrackBar43.TabIndex = 16
        '
        'Label94
        '
        Label94.AutoSize = True
        Label94.Location = New System.Drawing.Point(8, 248)
        Label94.Name = "Label94"
        Label94.Size = New System.Drawing.Size(112, 12)
        Label94.TabIndex = 28
        Label94.Text = "Display Pixel Format"
        '
        'StComboBox56
        '
        StComboBox56.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox56.Field = Global.StTrgDisplayVB2005.Fields.DisplayPixelFormat
        StComboBox56.FormattingEnabled = True
        StComboBox56.Location = New System.Drawing.Point(127, 245)
        StComboBox56.Name = "StComboBox56"
        StComboBox56.Size = New System.Drawing.Size(241, 20)
        StComboBox56.TabIndex = 29
        '
        'Label95
        '
        Label95.AutoSize = True
        Label95.Location = New System.Drawing.Point(8, 319)
        Label95.Name = "Label95"
        Label95.Size = New System.Drawing.Size(194, 12)
        Label95.TabIndex = 34
        Label95.Text = "Low Chroma Suppression Start Level"
        '
        'StTrackBar44
        '
        StTrackBar44.AutoSize = False
        StTrackBar44.Field = Global.StTrgDisplayVB2005.Fields.LowChromaSuppressionStartLevel
        StTrackBar44.Location = New System.Drawing.Point(96, 334)
        StTrackBar44.Name = "StTrackBar44"
        StTrackBar44.Size = New System.Drawing.Size(301, 19)
        StTrackBar44.TabIndex = 35
        '
        'StNumericUpDown44
        '
        StNumericUpDown44.Field = Global.StTrgDisplayVB2005.Fields.LowChromaSuppressionStartLevel
        StNumericUpDown44.Location = New System.Drawing.Point(403, 334)
        StNumericUpDown44.Name = "StNumericUpDown44"
        StNumericUpDown44.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown44.TabIndex = 36
        StNumericUpDown44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label96
        '
        Label96.AutoSize = True
        Label96.Location = New System.Drawing.Point(8, 367)
        Label96.Name = "Label96"
        Label96.Size = New System.Drawing.Size(231, 12)
        Label96.TabIndex = 37
        Label96.Text = "Low Chroma Suppression Suppression Level"
        '
        'StTrackBar45
        '
        StTrackBar45.AutoSize = False
        StTrackBar45.Field = Global.StTrgDisplayVB2005.Fields.LowChromaSuppressionSuppressionLevel
        StTrackBar45.Location = New System.Drawing.Point(95, 382)
        StTrackBar45.Name = "StTrackBar45"
        StTrackBar45.Size = New System.Drawing.Size(301, 19)
        StTrackBar45.TabIndex = 38
        '
        'StNumericUpDown45
        '
        StNumericUpDown45.Field = Global.StTrgDisplayVB2005.Fields.LowChromaSuppressionSuppressionLevel
        StNumericUpDown45.Location = New System.Drawing.Point(404, 382)
        StNumericUpDown45.Name = "StNumericUpDown45"
        StNumericUpDown45.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown45.TabIndex = 39
        StNumericUpDown45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StButton5
        '
        StButton5.Field = Global.StTrgDisplayVB2005.Fields.TriggerSoftware_FrameStart
        StButton5.Location = New System.Drawing.Point(135, 263)
        StButton5.Name = "StButton5"
        StButton5.Size = New System.Drawing.Size(119, 23)
        StButton5.TabIndex = 19
        StButton5.Tag = "2"
        StButton5.Text = "ExposureStart Trigger"
        StButton5.UseVisualStyleBackColor = True
        '
        'StComboBox57
        '
        StComboBox57.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StComboBox57.Field = Global.StTrgDisplayVB2005.Fields.TriggerSelector
        StComboBox57.FormattingEnabled = True
        StComboBox57.Location = New System.Drawing.Point(114, 40)
        StComboBox57.Name = "StComboBox57"
        StComboBox57.Size = New System.Drawing.Size(241, 20)
        StComboBox57.TabIndex = 3
        '
        'Label51
        '
        Label51.AutoSize = True
        Label51.Location = New System.Drawing.Point(112, 122)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(74, 12)
        Label51.TabIndex = 8
        Label51.Text = "Trigger Delay"
        '
        'StReadOnlyTextBox19
        '
        StReadOnlyTextBox19.Field = Global.StTrgDisplayVB2005.Fields.TriggerDelay
        StReadOnlyTextBox19.Location = New System.Drawing.Point(472, 119)
        StReadOnlyTextBox19.Name = "StReadOnlyTextBox19"
        StReadOnlyTextBox19.ReadOnly = True
        StReadOnlyTextBox19.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox19.TabIndex = 9
        '
        'StNumericUpDown15
        '
        StNumericUpDown15.Field = Global.StTrgDisplayVB2005.Fields.TriggerDelay
        StNumericUpDown15.Location = New System.Drawing.Point(472, 144)
        StNumericUpDown15.Name = "StNumericUpDown15"
        StNumericUpDown15.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown15.TabIndex = 11
        StNumericUpDown15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar15
        '
        StTrackBar15.AutoSize = False
        StTrackBar15.Field = Global.StTrgDisplayVB2005.Fields.TriggerDelay
        StTrackBar15.Location = New System.Drawing.Point(192, 144)
        StTrackBar15.Name = "StTrackBar15"
        StTrackBar15.Size = New System.Drawing.Size(267, 19)
        StTrackBar15.TabIndex = 10
        '
        'StReadOnlyTextBox31
        '
        StReadOnlyTextBox31.Field = Global.StTrgDisplayVB2005.Fields.LineDebounceTime
        StReadOnlyTextBox31.Location = New System.Drawing.Point(481, 131)
        StReadOnlyTextBox31.Name = "StReadOnlyTextBox31"
        StReadOnlyTextBox31.ReadOnly = True
        StReadOnlyTextBox31.Size = New System.Drawing.Size(80, 19)
        StReadOnlyTextBox31.TabIndex = 27
        '
        'StNumericUpDown46
        '
        StNumericUpDown46.Field = Global.StTrgDisplayVB2005.Fields.LineDebounceTime
        StNumericUpDown46.Location = New System.Drawing.Point(392, 132)
        StNumericUpDown46.Name = "StNumericUpDown46"
        StNumericUpDown46.Size = New System.Drawing.Size(82, 19)
        StNumericUpDown46.TabIndex = 26
        StNumericUpDown46.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StTrackBar46
        '
        StTrackBar46.AutoSize = False
        StTrackBar46.Field = Global.StTrgDisplayVB2005.Fields.LineDebounceTime
        StTrackBar46.Location = New System.Drawing.Point(147, 132)
        StTrackBar46.Name = "StTrackBar46"
        StTrackBar46.Size = New System.Drawing.Size(238, 19)
        StTrackBar46.TabIndex = 25
        '
        'tabCtrl
        '
        Me.tabCtrl.Controls.Add(Me.TabPageShutterGain)
        Me.tabCtrl.Controls.Add(Me.TabPageWB)
        Me.tabCtrl.Controls.Add(Me.TabPageY)
        Me.tabCtrl.Controls.Add(Me.TabPageHDR_CMOSIS4M)
        Me.tabCtrl.Controls.Add(Me.TabPageColorGamma)
        Me.tabCtrl.Controls.Add(Me.TabPageTriggerMode)
        Me.tabCtrl.Controls.Add(Me.TabPageTriggerTiming)
        Me.tabCtrl.Controls.Add(Me.TabPageIO)
        Me.tabCtrl.Controls.Add(Me.TabPageEEPROM)
        Me.tabCtrl.Controls.Add(Me.TabPageOther)
        Me.tabCtrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabCtrl.Location = New System.Drawing.Point(0, 0)
        Me.tabCtrl.Name = "tabCtrl"
        Me.tabCtrl.SelectedIndex = 0
        Me.tabCtrl.Size = New System.Drawing.Size(580, 526)
        Me.tabCtrl.TabIndex = 0
        '
        'TabPageShutterGain
        '
        Me.TabPageShutterGain.Controls.Add(Me.LabelAdjustmentDigitalGain)
        Me.TabPageShutterGain.Controls.Add(StComboBox53)
        Me.TabPageShutterGain.Controls.Add(StReadOnlyTextBox30)
        Me.TabPageShutterGain.Controls.Add(StNumericUpDown33)
        Me.TabPageShutterGain.Controls.Add(StTrackBar33)
        Me.TabPageShutterGain.Controls.Add(Label75)
        Me.TabPageShutterGain.Controls.Add(StReadOnlyTextBox29)
        Me.TabPageShutterGain.Controls.Add(StNumericUpDown32)
        Me.TabPageShutterGain.Controls.Add(StTrackBar32)
        Me.TabPageShutterGain.Controls.Add(Label74)
        Me.TabPageShutterGain.Controls.Add(StReadOnlyTextBox28)
        Me.TabPageShutterGain.Controls.Add(StNumericUpDown31)
        Me.TabPageShutterGain.Controls.Add(StTrackBar31)
        Me.TabPageShutterGain.Controls.Add(Label73)
        Me.TabPageShutterGain.Controls.Add(StReadOnlyTextBox27)
        Me.TabPageShutterGain.Controls.Add(StNumericUpDown30)
        Me.TabPageShutterGain.Controls.Add(StTrackBar30)
        Me.TabPageShutterGain.Controls.Add(Label72)
        Me.TabPageShutterGain.Controls.Add(StNumericUpDown29)
        Me.TabPageShutterGain.Controls.Add(StTrackBar29)
        Me.TabPageShutterGain.Controls.Add(Label71)
        Me.TabPageShutterGain.Controls.Add(Label70)
        Me.TabPageShutterGain.Controls.Add(StComboBox46)
        Me.TabPageShutterGain.Controls.Add(StReadOnlyTextBox11)
        Me.TabPageShutterGain.Controls.Add(StReadOnlyTextBox10)
        Me.TabPageShutterGain.Controls.Add(StReadOnlyTextBox9)
        Me.TabPageShutterGain.Controls.Add(StNumericUpDown3)
        Me.TabPageShutterGain.Controls.Add(StTrackBar3)
        Me.TabPageShutterGain.Controls.Add(Label26)
        Me.TabPageShutterGain.Controls.Add(StNumericUpDown2)
        Me.TabPageShutterGain.Controls.Add(StTrackBar2)
        Me.TabPageShutterGain.Controls.Add(Label25)
        Me.TabPageShutterGain.Controls.Add(StNumericUpDown1)
        Me.TabPageShutterGain.Controls.Add(StTrackBar1)
        Me.TabPageShutterGain.Controls.Add(Label24)
        Me.TabPageShutterGain.Location = New System.Drawing.Point(4, 22)
        Me.TabPageShutterGain.Name = "TabPageShutterGain"
        Me.TabPageShutterGain.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageShutterGain.Size = New System.Drawing.Size(572, 500)
        Me.TabPageShutterGain.TabIndex = 0
        Me.TabPageShutterGain.Text = "Shutter/Gain"
        Me.TabPageShutterGain.UseVisualStyleBackColor = True
        '
        'LabelAdjustmentDigitalGain
        '
        Me.LabelAdjustmentDigitalGain.AutoSize = True
        Me.LabelAdjustmentDigitalGain.Location = New System.Drawing.Point(8, 264)
        Me.LabelAdjustmentDigitalGain.Name = "LabelAdjustmentDigitalGain"
        Me.LabelAdjustmentDigitalGain.Size = New System.Drawing.Size(127, 12)
        Me.LabelAdjustmentDigitalGain.TabIndex = 34
        Me.LabelAdjustmentDigitalGain.Text = "Adjustment Digital Gain"
        '
        'TabPageWB
        '
        Me.TabPageWB.Controls.Add(StNumericUpDown45)
        Me.TabPageWB.Controls.Add(StTrackBar45)
        Me.TabPageWB.Controls.Add(Label96)
        Me.TabPageWB.Controls.Add(StNumericUpDown44)
        Me.TabPageWB.Controls.Add(StTrackBar44)
        Me.TabPageWB.Controls.Add(Label95)
        Me.TabPageWB.Controls.Add(StNumericUpDown36)
        Me.TabPageWB.Controls.Add(StTrackBar36)
        Me.TabPageWB.Controls.Add(Label82)
        Me.TabPageWB.Controls.Add(Label83)
        Me.TabPageWB.Controls.Add(Label33)
        Me.TabPageWB.Controls.Add(Label32)
        Me.TabPageWB.Controls.Add(Label31)
        Me.TabPageWB.Controls.Add(Label30)
        Me.TabPageWB.Controls.Add(Label29)
        Me.TabPageWB.Controls.Add(Label28)
        Me.TabPageWB.Controls.Add(Label27)
        Me.TabPageWB.Controls.Add(WBModeLabel)
        Me.TabPageWB.Controls.Add(StNumericUpDown37)
        Me.TabPageWB.Controls.Add(StTrackBar37)
        Me.TabPageWB.Controls.Add(StReadOnlyTextBox17)
        Me.TabPageWB.Controls.Add(StNumericUpDown9)
        Me.TabPageWB.Controls.Add(StTrackBar9)
        Me.TabPageWB.Controls.Add(StReadOnlyTextBox16)
        Me.TabPageWB.Controls.Add(StNumericUpDown8)
        Me.TabPageWB.Controls.Add(StTrackBar8)
        Me.TabPageWB.Controls.Add(StComboBox27)
        Me.TabPageWB.Controls.Add(StReadOnlyTextBox15)
        Me.TabPageWB.Controls.Add(StNumericUpDown7)
        Me.TabPageWB.Controls.Add(StTrackBar7)
        Me.TabPageWB.Controls.Add(StReadOnlyTextBox14)
        Me.TabPageWB.Controls.Add(StNumericUpDown6)
        Me.TabPageWB.Controls.Add(StTrackBar6)
        Me.TabPageWB.Controls.Add(StReadOnlyTextBox13)
        Me.TabPageWB.Controls.Add(StNumericUpDown5)
        Me.TabPageWB.Controls.Add(StTrackBar5)
        Me.TabPageWB.Controls.Add(StReadOnlyTextBox12)
        Me.TabPageWB.Controls.Add(StNumericUpDown4)
        Me.TabPageWB.Controls.Add(StTrackBar4)
        Me.TabPageWB.Controls.Add(StComboBox1)
        Me.TabPageWB.Location = New System.Drawing.Point(4, 22)
        Me.TabPageWB.Name = "TabPageWB"
        Me.TabPageWB.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageWB.Size = New System.Drawing.Size(572, 500)
        Me.TabPageWB.TabIndex = 1
        Me.TabPageWB.Text = "WB"
        Me.TabPageWB.UseVisualStyleBackColor = True
        '
        'TabPageY
        '
        Me.TabPageY.Controls.Add(Label86)
        Me.TabPageY.Controls.Add(Label85)
        Me.TabPageY.Controls.Add(Label84)
        Me.TabPageY.Controls.Add(Label78)
        Me.TabPageY.Controls.Add(Label76)
        Me.TabPageY.Controls.Add(Label59)
        Me.TabPageY.Controls.Add(Label60)
        Me.TabPageY.Controls.Add(Label58)
        Me.TabPageY.Controls.Add(Label57)
        Me.TabPageY.Controls.Add(Label8)
        Me.TabPageY.Controls.Add(StNumericUpDown39)
        Me.TabPageY.Controls.Add(StTrackBar39)
        Me.TabPageY.Controls.Add(StComboBox51)
        Me.TabPageY.Controls.Add(StNumericUpDown38)
        Me.TabPageY.Controls.Add(StTrackBar38)
        Me.TabPageY.Controls.Add(StNumericUpDown35)
        Me.TabPageY.Controls.Add(StTrackBar35)
        Me.TabPageY.Controls.Add(StNumericUpDown34)
        Me.TabPageY.Controls.Add(StTrackBar34)
        Me.TabPageY.Controls.Add(StNumericUpDown23)
        Me.TabPageY.Controls.Add(StTrackBar23)
        Me.TabPageY.Controls.Add(StComboBox41)
        Me.TabPageY.Controls.Add(StNumericUpDown22)
        Me.TabPageY.Controls.Add(StTrackBar22)
        Me.TabPageY.Controls.Add(StNumericUpDown21)
        Me.TabPageY.Controls.Add(StTrackBar21)
        Me.TabPageY.Controls.Add(StComboBox8)
        Me.TabPageY.Location = New System.Drawing.Point(4, 22)
        Me.TabPageY.Name = "TabPageY"
        Me.TabPageY.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageY.Size = New System.Drawing.Size(572, 500)
        Me.TabPageY.TabIndex = 7
        Me.TabPageY.Text = "Y"
        Me.TabPageY.UseVisualStyleBackColor = True
        '
        'TabPageHDR_CMOSIS4M
        '
        Me.TabPageHDR_CMOSIS4M.Controls.Add(Label93)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(StNumericUpDown43)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(StTrackBar43)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(Label92)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(StNumericUpDown42)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(StTrackBar42)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(Label91)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(StNumericUpDown41)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(StTrackBar41)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(Label90)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(StNumericUpDown40)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(StTrackBar40)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(Label89)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(StComboBox55)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(Label88)
        Me.TabPageHDR_CMOSIS4M.Controls.Add(StComboBox54)
        Me.TabPageHDR_CMOSIS4M.Location = New System.Drawing.Point(4, 22)
        Me.TabPageHDR_CMOSIS4M.Name = "TabPageHDR_CMOSIS4M"
        Me.TabPageHDR_CMOSIS4M.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageHDR_CMOSIS4M.Size = New System.Drawing.Size(572, 500)
        Me.TabPageHDR_CMOSIS4M.TabIndex = 9
        Me.TabPageHDR_CMOSIS4M.Text = "HDR"
        Me.TabPageHDR_CMOSIS4M.UseVisualStyleBackColor = True
        '
        'TabPageColorGamma
        '
        Me.TabPageColorGamma.Controls.Add(StNumericUpDown13)
        Me.TabPageColorGamma.Controls.Add(StTrackBar13)
        Me.TabPageColorGamma.Controls.Add(Label40)
        Me.TabPageColorGamma.Controls.Add(Label41)
        Me.TabPageColorGamma.Controls.Add(Label38)
        Me.TabPageColorGamma.Controls.Add(Label39)
        Me.TabPageColorGamma.Controls.Add(Label36)
        Me.TabPageColorGamma.Controls.Add(Label37)
        Me.TabPageColorGamma.Controls.Add(Label34)
        Me.TabPageColorGamma.Controls.Add(Label35)
        Me.TabPageColorGamma.Controls.Add(StComboBox31)
        Me.TabPageColorGamma.Controls.Add(StNumericUpDown12)
        Me.TabPageColorGamma.Controls.Add(StTrackBar12)
        Me.TabPageColorGamma.Controls.Add(StComboBox30)
        Me.TabPageColorGamma.Controls.Add(StNumericUpDown11)
        Me.TabPageColorGamma.Controls.Add(StTrackBar11)
        Me.TabPageColorGamma.Controls.Add(StComboBox29)
        Me.TabPageColorGamma.Controls.Add(StNumericUpDown10)
        Me.TabPageColorGamma.Controls.Add(StTrackBar10)
        Me.TabPageColorGamma.Controls.Add(StComboBox28)
        Me.TabPageColorGamma.Location = New System.Drawing.Point(4, 22)
        Me.TabPageColorGamma.Name = "TabPageColorGamma"
        Me.TabPageColorGamma.Size = New System.Drawing.Size(572, 500)
        Me.TabPageColorGamma.TabIndex = 2
        Me.TabPageColorGamma.Text = "Color Gamma"
        Me.TabPageColorGamma.UseVisualStyleBackColor = True
        '
        'TabPageTriggerMode
        '
        Me.TabPageTriggerMode.Controls.Add(Label51)
        Me.TabPageTriggerMode.Controls.Add(StReadOnlyTextBox19)
        Me.TabPageTriggerMode.Controls.Add(StNumericUpDown15)
        Me.TabPageTriggerMode.Controls.Add(StTrackBar15)
        Me.TabPageTriggerMode.Controls.Add(StComboBox57)
        Me.TabPageTriggerMode.Controls.Add(Me.Label97)
        Me.TabPageTriggerMode.Controls.Add(StButton5)
        Me.TabPageTriggerMode.Controls.Add(StComboBox45)
        Me.TabPageTriggerMode.Controls.Add(Label69)
        Me.TabPageTriggerMode.Controls.Add(Label61)
        Me.TabPageTriggerMode.Controls.Add(Label50)
        Me.TabPageTriggerMode.Controls.Add(Label49)
        Me.TabPageTriggerMode.Controls.Add(Label47)
        Me.TabPageTriggerMode.Controls.Add(Label46)
        Me.TabPageTriggerMode.Controls.Add(Label45)
        Me.TabPageTriggerMode.Controls.Add(Label44)
        Me.TabPageTriggerMode.Controls.Add(Label43)
        Me.TabPageTriggerMode.Controls.Add(Label42)
        Me.TabPageTriggerMode.Controls.Add(StComboBox42)
        Me.TabPageTriggerMode.Controls.Add(StComboBox40)
        Me.TabPageTriggerMode.Controls.Add(StComboBox39)
        Me.TabPageTriggerMode.Controls.Add(StComboBox37)
        Me.TabPageTriggerMode.Controls.Add(StComboBox36)
        Me.TabPageTriggerMode.Controls.Add(StComboBox35)
        Me.TabPageTriggerMode.Controls.Add(StReadOnlyTextBox18)
        Me.TabPageTriggerMode.Controls.Add(StNumericUpDown14)
        Me.TabPageTriggerMode.Controls.Add(StTrackBar14)
        Me.TabPageTriggerMode.Controls.Add(StCheckBox1)
        Me.TabPageTriggerMode.Controls.Add(StComboBox34)
        Me.TabPageTriggerMode.Controls.Add(StComboBox33)
        Me.TabPageTriggerMode.Controls.Add(StButton4)
        Me.TabPageTriggerMode.Controls.Add(StButton3)
        Me.TabPageTriggerMode.Controls.Add(StButton2)
        Me.TabPageTriggerMode.Controls.Add(StButton1)
        Me.TabPageTriggerMode.Controls.Add(StComboBox32)
        Me.TabPageTriggerMode.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTriggerMode.Name = "TabPageTriggerMode"
        Me.TabPageTriggerMode.Size = New System.Drawing.Size(572, 500)
        Me.TabPageTriggerMode.TabIndex = 3
        Me.TabPageTriggerMode.Text = "Trigger Mode"
        Me.TabPageTriggerMode.UseVisualStyleBackColor = True
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(8, 43)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(87, 12)
        Me.Label97.TabIndex = 2
        Me.Label97.Text = "Trigger Selector"
        '
        'TabPageTriggerTiming
        '
        Me.TabPageTriggerTiming.Controls.Add(StReadOnlyTextBox31)
        Me.TabPageTriggerTiming.Controls.Add(StNumericUpDown46)
        Me.TabPageTriggerTiming.Controls.Add(StTrackBar46)
        Me.TabPageTriggerTiming.Controls.Add(Me.Label48)
        Me.TabPageTriggerTiming.Controls.Add(StReadOnlyTextBox24)
        Me.TabPageTriggerTiming.Controls.Add(StNumericUpDown20)
        Me.TabPageTriggerTiming.Controls.Add(StTrackBar20)
        Me.TabPageTriggerTiming.Controls.Add(Label56)
        Me.TabPageTriggerTiming.Controls.Add(Label55)
        Me.TabPageTriggerTiming.Controls.Add(Label54)
        Me.TabPageTriggerTiming.Controls.Add(Label53)
        Me.TabPageTriggerTiming.Controls.Add(Label52)
        Me.TabPageTriggerTiming.Controls.Add(StReadOnlyTextBox23)
        Me.TabPageTriggerTiming.Controls.Add(StNumericUpDown19)
        Me.TabPageTriggerTiming.Controls.Add(StTrackBar19)
        Me.TabPageTriggerTiming.Controls.Add(StReadOnlyTextBox22)
        Me.TabPageTriggerTiming.Controls.Add(StNumericUpDown18)
        Me.TabPageTriggerTiming.Controls.Add(StTrackBar18)
        Me.TabPageTriggerTiming.Controls.Add(StReadOnlyTextBox21)
        Me.TabPageTriggerTiming.Controls.Add(StNumericUpDown17)
        Me.TabPageTriggerTiming.Controls.Add(StTrackBar17)
        Me.TabPageTriggerTiming.Controls.Add(StReadOnlyTextBox20)
        Me.TabPageTriggerTiming.Controls.Add(StNumericUpDown16)
        Me.TabPageTriggerTiming.Controls.Add(StTrackBar16)
        Me.TabPageTriggerTiming.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTriggerTiming.Name = "TabPageTriggerTiming"
        Me.TabPageTriggerTiming.Size = New System.Drawing.Size(572, 500)
        Me.TabPageTriggerTiming.TabIndex = 4
        Me.TabPageTriggerTiming.Text = "Trigger Timing"
        Me.TabPageTriggerTiming.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(8, 134)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(109, 12)
        Me.Label48.TabIndex = 24
        Me.Label48.Text = "Line Debounce Time"
        '
        'TabPageIO
        '
        Me.TabPageIO.Controls.Add(Me.LabelTemperature)
        Me.TabPageIO.Controls.Add(StReadOnlyTextBox26)
        Me.TabPageIO.Controls.Add(Label87)
        Me.TabPageIO.Controls.Add(Label23)
        Me.TabPageIO.Controls.Add(Label22)
        Me.TabPageIO.Controls.Add(Label21)
        Me.TabPageIO.Controls.Add(Label20)
        Me.TabPageIO.Controls.Add(Label19)
        Me.TabPageIO.Controls.Add(Label18)
        Me.TabPageIO.Controls.Add(Label17)
        Me.TabPageIO.Controls.Add(Label16)
        Me.TabPageIO.Controls.Add(Label15)
        Me.TabPageIO.Controls.Add(Label14)
        Me.TabPageIO.Controls.Add(Label13)
        Me.TabPageIO.Controls.Add(Label12)
        Me.TabPageIO.Controls.Add(Label11)
        Me.TabPageIO.Controls.Add(Label10)
        Me.TabPageIO.Controls.Add(Label9)
        Me.TabPageIO.Controls.Add(StComboBox52)
        Me.TabPageIO.Controls.Add(StReadOnlyTextBox8)
        Me.TabPageIO.Controls.Add(StReadOnlyTextBox7)
        Me.TabPageIO.Controls.Add(StReadOnlyTextBox6)
        Me.TabPageIO.Controls.Add(StReadOnlyTextBox5)
        Me.TabPageIO.Controls.Add(StComboBox26)
        Me.TabPageIO.Controls.Add(StComboBox25)
        Me.TabPageIO.Controls.Add(StReadOnlyTextBox4)
        Me.TabPageIO.Controls.Add(StReadOnlyTextBox3)
        Me.TabPageIO.Controls.Add(StReadOnlyTextBox2)
        Me.TabPageIO.Controls.Add(StReadOnlyTextBox1)
        Me.TabPageIO.Controls.Add(StComboBox21)
        Me.TabPageIO.Controls.Add(StComboBox22)
        Me.TabPageIO.Controls.Add(StComboBox23)
        Me.TabPageIO.Controls.Add(StComboBox24)
        Me.TabPageIO.Controls.Add(StComboBox17)
        Me.TabPageIO.Controls.Add(StComboBox18)
        Me.TabPageIO.Controls.Add(StComboBox19)
        Me.TabPageIO.Controls.Add(StComboBox20)
        Me.TabPageIO.Controls.Add(StComboBox13)
        Me.TabPageIO.Controls.Add(StComboBox14)
        Me.TabPageIO.Controls.Add(StComboBox15)
        Me.TabPageIO.Controls.Add(StComboBox16)
        Me.TabPageIO.Controls.Add(StComboBox12)
        Me.TabPageIO.Controls.Add(StComboBox11)
        Me.TabPageIO.Controls.Add(StComboBox10)
        Me.TabPageIO.Controls.Add(StComboBox9)
        Me.TabPageIO.Location = New System.Drawing.Point(4, 22)
        Me.TabPageIO.Name = "TabPageIO"
        Me.TabPageIO.Size = New System.Drawing.Size(572, 500)
        Me.TabPageIO.TabIndex = 5
        Me.TabPageIO.Text = "IO"
        Me.TabPageIO.UseVisualStyleBackColor = True
        '
        'LabelTemperature
        '
        Me.LabelTemperature.AutoSize = True
        Me.LabelTemperature.Location = New System.Drawing.Point(9, 353)
        Me.LabelTemperature.Name = "LabelTemperature"
        Me.LabelTemperature.Size = New System.Drawing.Size(69, 12)
        Me.LabelTemperature.TabIndex = 41
        Me.LabelTemperature.Text = "Temperature"
        '
        'TabPageEEPROM
        '
        Me.TabPageEEPROM.Controls.Add(Me.ButtonWriteCameraSettingDPP)
        Me.TabPageEEPROM.Controls.Add(Me.ButtonReadCameraSettingDPP)
        Me.TabPageEEPROM.Controls.Add(Me.ButtonInitCameraSetting)
        Me.TabPageEEPROM.Controls.Add(Me.ButtonWriteCameraSetting)
        Me.TabPageEEPROM.Controls.Add(Me.ButtonReadCameraSetting)
        Me.TabPageEEPROM.Location = New System.Drawing.Point(4, 22)
        Me.TabPageEEPROM.Name = "TabPageEEPROM"
        Me.TabPageEEPROM.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageEEPROM.Size = New System.Drawing.Size(572, 500)
        Me.TabPageEEPROM.TabIndex = 8
        Me.TabPageEEPROM.Text = "EEPROM"
        Me.TabPageEEPROM.UseVisualStyleBackColor = True
        '
        'ButtonWriteCameraSettingDPP
        '
        Me.ButtonWriteCameraSettingDPP.Location = New System.Drawing.Point(8, 122)
        Me.ButtonWriteCameraSettingDPP.Name = "ButtonWriteCameraSettingDPP"
        Me.ButtonWriteCameraSettingDPP.Size = New System.Drawing.Size(257, 23)
        Me.ButtonWriteCameraSettingDPP.TabIndex = 4
        Me.ButtonWriteCameraSettingDPP.Tag = "2400"
        Me.ButtonWriteCameraSettingDPP.Text = "Save[DefectPixelPosition]"
        Me.ButtonWriteCameraSettingDPP.UseVisualStyleBackColor = True
        '
        'ButtonReadCameraSettingDPP
        '
        Me.ButtonReadCameraSettingDPP.Location = New System.Drawing.Point(8, 93)
        Me.ButtonReadCameraSettingDPP.Name = "ButtonReadCameraSettingDPP"
        Me.ButtonReadCameraSettingDPP.Size = New System.Drawing.Size(257, 23)
        Me.ButtonReadCameraSettingDPP.TabIndex = 3
        Me.ButtonReadCameraSettingDPP.Tag = "1400"
        Me.ButtonReadCameraSettingDPP.Text = "Load[DefectPixelPosition]"
        Me.ButtonReadCameraSettingDPP.UseVisualStyleBackColor = True
        '
        'ButtonInitCameraSetting
        '
        Me.ButtonInitCameraSetting.Location = New System.Drawing.Point(8, 64)
        Me.ButtonInitCameraSetting.Name = "ButtonInitCameraSetting"
        Me.ButtonInitCameraSetting.Size = New System.Drawing.Size(257, 23)
        Me.ButtonInitCameraSetting.TabIndex = 2
        Me.ButtonInitCameraSetting.Tag = "8000"
        Me.ButtonInitCameraSetting.Text = "Reset Factory Default"
        Me.ButtonInitCameraSetting.UseVisualStyleBackColor = True
        '
        'ButtonWriteCameraSetting
        '
        Me.ButtonWriteCameraSetting.Location = New System.Drawing.Point(8, 35)
        Me.ButtonWriteCameraSetting.Name = "ButtonWriteCameraSetting"
        Me.ButtonWriteCameraSetting.Size = New System.Drawing.Size(257, 23)
        Me.ButtonWriteCameraSetting.TabIndex = 1
        Me.ButtonWriteCameraSetting.Tag = "2800"
        Me.ButtonWriteCameraSetting.Text = "Save[Standard]"
        Me.ButtonWriteCameraSetting.UseVisualStyleBackColor = True
        '
        'ButtonReadCameraSetting
        '
        Me.ButtonReadCameraSetting.Location = New System.Drawing.Point(8, 6)
        Me.ButtonReadCameraSetting.Name = "ButtonReadCameraSetting"
        Me.ButtonReadCameraSetting.Size = New System.Drawing.Size(257, 23)
        Me.ButtonReadCameraSetting.TabIndex = 0
        Me.ButtonReadCameraSetting.Tag = "1800"
        Me.ButtonReadCameraSetting.Text = "Load[Standard]"
        Me.ButtonReadCameraSetting.UseVisualStyleBackColor = True
        '
        'TabPageOther
        '
        Me.TabPageOther.Controls.Add(Label94)
        Me.TabPageOther.Controls.Add(StComboBox56)
        Me.TabPageOther.Controls.Add(Label80)
        Me.TabPageOther.Controls.Add(Label81)
        Me.TabPageOther.Controls.Add(Label79)
        Me.TabPageOther.Controls.Add(Label77)
        Me.TabPageOther.Controls.Add(Label68)
        Me.TabPageOther.Controls.Add(Label67)
        Me.TabPageOther.Controls.Add(Label66)
        Me.TabPageOther.Controls.Add(Label64)
        Me.TabPageOther.Controls.Add(Label65)
        Me.TabPageOther.Controls.Add(Label62)
        Me.TabPageOther.Controls.Add(Label63)
        Me.TabPageOther.Controls.Add(RotationLabel)
        Me.TabPageOther.Controls.Add(MirrorLabel)
        Me.TabPageOther.Controls.Add(ColorInterpolationLabel)
        Me.TabPageOther.Controls.Add(ClockModeLabel)
        Me.TabPageOther.Controls.Add(TransferBitsPerPixelLabel)
        Me.TabPageOther.Controls.Add(ScanModeLabel)
        Me.TabPageOther.Controls.Add(StComboBox49)
        Me.TabPageOther.Controls.Add(StComboBox50)
        Me.TabPageOther.Controls.Add(StComboBox48)
        Me.TabPageOther.Controls.Add(StComboBox47)
        Me.TabPageOther.Controls.Add(StReadOnlyTextBox25)
        Me.TabPageOther.Controls.Add(StNumericUpDown28)
        Me.TabPageOther.Controls.Add(StTrackBar28)
        Me.TabPageOther.Controls.Add(StComboBox44)
        Me.TabPageOther.Controls.Add(StComboBox43)
        Me.TabPageOther.Controls.Add(StNumericUpDown26)
        Me.TabPageOther.Controls.Add(StTrackBar26)
        Me.TabPageOther.Controls.Add(StNumericUpDown27)
        Me.TabPageOther.Controls.Add(StTrackBar27)
        Me.TabPageOther.Controls.Add(StNumericUpDown24)
        Me.TabPageOther.Controls.Add(StTrackBar24)
        Me.TabPageOther.Controls.Add(StNumericUpDown25)
        Me.TabPageOther.Controls.Add(StTrackBar25)
        Me.TabPageOther.Controls.Add(StComboBox7)
        Me.TabPageOther.Controls.Add(StComboBox6)
        Me.TabPageOther.Controls.Add(StComboBox5)
        Me.TabPageOther.Controls.Add(StComboBox4)
        Me.TabPageOther.Controls.Add(StComboBox3)
        Me.TabPageOther.Controls.Add(StComboBox2)
        Me.TabPageOther.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOther.Name = "TabPageOther"
        Me.TabPageOther.Size = New System.Drawing.Size(572, 500)
        Me.TabPageOther.TabIndex = 6
        Me.TabPageOther.Text = "Other"
        Me.TabPageOther.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ButtonRefresh)
        Me.Panel1.Controls.Add(Me.ButtonLoad)
        Me.Panel1.Controls.Add(Me.ButtonSave)
        Me.Panel1.Controls.Add(ButtonOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 526)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(580, 42)
        Me.Panel1.TabIndex = 1
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(501, 6)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(75, 23)
        Me.ButtonRefresh.TabIndex = 3
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonLoad
        '
        Me.ButtonLoad.Location = New System.Drawing.Point(420, 6)
        Me.ButtonLoad.Name = "ButtonLoad"
        Me.ButtonLoad.Size = New System.Drawing.Size(75, 23)
        Me.ButtonLoad.TabIndex = 2
        Me.ButtonLoad.Text = "&Load..."
        Me.ButtonLoad.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(339, 6)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSave.TabIndex = 1
        Me.ButtonSave.Text = "&Save..."
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'FormSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 568)
        Me.Controls.Add(Me.tabCtrl)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FormSetting"
        Me.Text = "Setting"
        CType(StNumericUpDown33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StNumericUpDown46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StTrackBar46, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCtrl.ResumeLayout(False)
        Me.TabPageShutterGain.ResumeLayout(False)
        Me.TabPageShutterGain.PerformLayout()
        Me.TabPageWB.ResumeLayout(False)
        Me.TabPageWB.PerformLayout()
        Me.TabPageY.ResumeLayout(False)
        Me.TabPageY.PerformLayout()
        Me.TabPageHDR_CMOSIS4M.ResumeLayout(False)
        Me.TabPageHDR_CMOSIS4M.PerformLayout()
        Me.TabPageColorGamma.ResumeLayout(False)
        Me.TabPageColorGamma.PerformLayout()
        Me.TabPageTriggerMode.ResumeLayout(False)
        Me.TabPageTriggerMode.PerformLayout()
        Me.TabPageTriggerTiming.ResumeLayout(False)
        Me.TabPageTriggerTiming.PerformLayout()
        Me.TabPageIO.ResumeLayout(False)
        Me.TabPageIO.PerformLayout()
        Me.TabPageEEPROM.ResumeLayout(False)
        Me.TabPageOther.ResumeLayout(False)
        Me.TabPageOther.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
