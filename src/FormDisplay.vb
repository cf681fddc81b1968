''' <summary>
''' Opens a camera when the form loads, sizes the form to the camera image, and shows frames in
''' PanelDisplay. Each preview event from the camera counts a received frame and asks for a delayed
''' repaint of the panel handle. The Paint handler then draws through the camera and refreshes the
''' FPS, frame, receive and drop labels. An access-denied error enables TimerReOpen on the UI
''' thread, and its tick closes and reopens the camera, closing the form if that fails.
''' Software-trigger menu items and buttons carry a trigger ID in their Tag, and their enabled state
''' is rebuilt whenever the camera reports updated settings.
''' </summary>
Public Class FormDisplay

    ''' <summary>
    ''' Nothing until OpenCamera succeeds and again after CloseCamera, so the UI handlers test it
    ''' before any use.
    ''' </summary>
    Private WithEvents m_Camera As StCamera = Nothing
    Private m_DispFrameNo As UInteger = 0
    Private m_RcvCount As Long = 0
    ''' <summary>
    ''' Cached in Load so OnPreviewImageUpdated can hand the handle to the camera without reading
    ''' PanelDisplay.Handle itself.
    ''' </summary>
    Private m_hDisplayWnd As IntPtr = IntPtr.Zero

    Private Sub PanelDisplay_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelDisplay.Paint
        If IsNothing(m_Camera) Then
            Exit Sub
        End If

        ' The flag is cleared only once the camera has an image, and that first image also enables
        ' the save menu item and button, so saving stays unavailable until a frame has been shown.
        If (PanelDisplay.EraseBackGround = True) AndAlso (m_Camera.HasDisplayImage) Then
            ' Erase BackGround
            PanelDisplay.EraseBackGround = False
            Me.SaveBitmapToolStripMenuItem.Enabled = True
            Me.ToolStripButtonSaveBitmapFile.Enabled = True
        End If
        ' Draw
        m_Camera.Draw(PanelDisplay.Handle, m_DispFrameNo)

        ' The labels are refreshed only on paint, so they change at the repaint rate; with N1, a
        ' rate of 29.97 shows as "30.0 FPS".
        Me.labelFPS.Text = String.Format("{0:N1}", m_Camera.GetFPS()) + " FPS"
        Me.labelFrameNo.Text = "No." + m_DispFrameNo.ToString()
        Me.labelRcvCount.Text = "Receive " + m_RcvCount.ToString
        Me.labelDrop.Text = "Dropped " & m_Camera.GetDroppedFrameCount
    End Sub

    Private Sub FormDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_hDisplayWnd = PanelDisplay.Handle
        OpenCamera()
    End Sub

    ' Camera Open
    Private Sub OpenCamera()
        ' If Open returns Nothing, nothing else runs and the form keeps its designer size;
        ' TimerReOpen_Tick relies on the field staying Nothing to close the form.
        m_Camera = StCamera.Open
        If IsNothing(m_Camera) = False Then
            m_Camera.AddPreviewImageUpdatedEventHandler(New StCamera.delPreviewImageUpdated(AddressOf OnPreviewImageUpdated))
            m_Camera.AddErrRcvedEventHandler(New StCamera.delErrorRcved(AddressOf OnErrorRcved))
            AddHandler m_Camera.SettingUpdated, AddressOf OnSettingUpdated

            ' Called directly so the trigger controls match the new camera before any
            ' SettingUpdated event arrives.
            OnSettingUpdated(Me, New System.EventArgs)
            Dim imgWidth As UInteger = m_Camera.ImageWidth
            Dim imgHeight As UInteger = m_Camera.ImageHeight
            ' Set PanelDisplay's Size
            PanelDisplay.Width = imgWidth
            PanelDisplay.Height = imgHeight
            ' Set FormSize
            Dim szClient As Size = New Size(imgWidth, imgHeight)

            ' Each visible strip adds its height so the panel still gets the full image height: a
            ' 640x480 image with a 24-pixel menu, a 22-pixel status bar and a hidden toolbar gives
            ' a 640x526 client area.
            If Me.MenuStripDisplay.Visible Then
                szClient.Height += Me.MenuStripDisplay.Height
            End If
            If Me.StatusStripDisplay.Visible Then
                szClient.Height += Me.StatusStripDisplay.Height
            End If
            If Me.ToolStripDisplay.Visible Then
                szClient.Height += Me.ToolStripDisplay.Height
            End If

            Me.ClientSize = szClient
            Dim rectWorkArea As Rectangle = Screen.GetWorkingArea(Me)
            ' The window is first clamped to the working area and then centred; the centring uses
            ' only the area's size, and the Top and Left checks only pull the window forward when
            ' that result falls before the area's start.
            If rectWorkArea.Width < Me.Width Then Me.Width = rectWorkArea.Width
            If rectWorkArea.Height < Me.Height Then Me.Height = rectWorkArea.Height

            Me.Top = (rectWorkArea.Height - Me.Height) / 2
            If Me.Top < rectWorkArea.Top Then
                Me.Top = rectWorkArea.Top
            End If
            Me.Left = (rectWorkArea.Width - Me.Width) / 2
            If Me.Left < rectWorkArea.Left Then
                Me.Left = rectWorkArea.Left
            End If

            ' Transfer starts only after the handlers are registered and the form is sized, so the
            ' first preview event finds the panel at its final size.
            m_Camera.StartTransfer()
        End If
    End Sub

    ' CloseCamera
    Private Sub CloseCamera()
        If IsNothing(m_Camera) = False Then
            ' Transfer is stopped before Close, and the field is reset so later handlers see no
            ' camera and OpenCamera can assign a fresh one.
            m_Camera.StopTransfer()

            m_Camera.Close()
            m_Camera = Nothing
        End If

    End Sub

    ' Receive PreviewImageUpdated Event From Camera
    Public Sub OnPreviewImageUpdated(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Counts every preview event, not only painted frames; the repaint goes through the
        ' camera's delayed request using the cached handle rather than invalidating the panel
        ' here.
        m_RcvCount += 1
        m_Camera.DelayedInvalidateRequest(m_hDisplayWnd)
    End Sub

    Public Sub EnabledReOpenTimer()
        TimerReOpen.Enabled = True
    End Sub

    ' Receive ErrorRcved Event from Camera
    Public Sub OnErrorRcved(ByVal dwErrorCode As UInteger)
        ' Only ERROR_ACCESS_DENIED starts a reopen; all other codes are ignored. The call goes
        ' through Invoke so the timer is enabled on the UI thread, and the caller waits until
        ' that is done.
        If dwErrorCode = Native.ERROR_ACCESS_DENIED Then
            Dim dlgt As MethodInvoker = AddressOf EnabledReOpenTimer
            Me.Invoke(dlgt)
        End If
    End Sub

    ' Exit Menu
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        Me.StatusStripDisplay.Visible = Not Me.StatusStripDisplay.Visible
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        Me.ToolStripDisplay.Visible = Not Me.ToolStripDisplay.Visible
    End Sub

    Private Sub ViewToolStripMenuItem_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewToolStripMenuItem.DropDownOpening
        Me.StatusBarToolStripMenuItem.Checked = Me.StatusStripDisplay.Visible
        Me.ToolBarToolStripMenuItem.Checked = Me.ToolStripDisplay.Visible
    End Sub

    ' Save Bitmap
    Private Sub SaveBitmapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveBitmapToolStripMenuItem.Click

        If IsNothing(m_Camera) Then Exit Sub

        Using sfd As SaveFileDialog = New SaveFileDialog
            ' The chosen filter only shapes the dialog; SaveImage receives just the file name, and
            ' DefaultExt adds ".bmp" when the user types no extension.
            sfd.Filter = "Bitmap(*.bmp)|*.bmp|Tiff(*.tif)|*.tif|JPEG(*.jpg)|*.jpg|All Files(*.*)|*.*"
            sfd.DefaultExt = "bmp"

            If DialogResult.OK = sfd.ShowDialog Then
                m_Camera.SaveImage(sfd.FileName)
            End If
        End Using

    End Sub

    Private Sub SettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingToolStripMenuItem.Click
        If IsNothing(m_Camera) Then Exit Sub
        m_Camera.ShowSettingDlg()
    End Sub

    Private Sub CameraIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CameraIDToolStripMenuItem.Click

        If IsNothing(m_Camera) Then Exit Sub
        m_Camera.ShowCameraIDDlg()
    End Sub


    Private Sub FormDisplay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        CloseCamera()
    End Sub

    Private Sub ToolStripButtonSaveBitmapFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSaveBitmapFile.Click
        ' Reuses the menu item's handler so the camera check and dialog logic exist in one place.
        Me.SaveBitmapToolStripMenuItem.PerformClick()
    End Sub

    Private Sub OnSettingUpdated(ByVal sender As Object, ByVal e As System.EventArgs)
        ' All four items start disabled, so with no camera or no trigger function they stay off;
        ' the toolbar buttons below then copy the menu states, making the menu items the single
        ' source.
        ToolStripMenuItemTrigger_FrameStart.Enabled = False
        ToolStripMenuItemTrigger_ExposureStart.Enabled = False
        ToolStripMenuItemTrigger_ExposureEnd.Enabled = False
        ToolStripMenuItemTrigger_SensorReadOutStart.Enabled = False
        If IsNothing(m_Camera) = False Then
            If m_Camera.HasTriggerFunction Then ' TriggerSoftware
                ' Each Tag holds the trigger ID as text; UInteger.Parse throws if a Tag is not a
                ' non-negative integer, and ToString fails on a Nothing Tag.
                ToolStripMenuItemTrigger_FrameStart.Enabled = m_Camera.IsEnableTriggerSoftware(UInteger.Parse(ToolStripMenuItemTrigger_FrameStart.Tag.ToString))
                ToolStripMenuItemTrigger_ExposureStart.Enabled = m_Camera.IsEnableTriggerSoftware(UInteger.Parse(ToolStripMenuItemTrigger_ExposureStart.Tag.ToString))
                ToolStripMenuItemTrigger_ExposureEnd.Enabled = m_Camera.IsEnableTriggerSoftware(UInteger.Parse(ToolStripMenuItemTrigger_ExposureEnd.Tag.ToString))
                ToolStripMenuItemTrigger_SensorReadOutStart.Enabled = m_Camera.IsEnableTriggerSoftware(UInteger.Parse(ToolStripMenuItemTrigger_SensorReadOutStart.Tag.ToString))
            End If
        End If
        ToolStripButtonTrigger_FrameStart.Enabled = ToolStripMenuItemTrigger_FrameStart.Enabled
        ToolStripButtonTrigger_ExposureStart.Enabled = ToolStripMenuItemTrigger_ExposureStart.Enabled
        ToolStripButtonTrigger_ExposureEnd.Enabled = ToolStripMenuItemTrigger_ExposureEnd.Enabled
        ToolStripButtonTrigger_SensorReadOutStart.Enabled = ToolStripMenuItemTrigger_SensorReadOutStart.Enabled
    End Sub

    Private Sub AboutStTrgDisplayVB2005ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutStTrgDisplayVB2005ToolStripMenuItem.Click
        Using formVersion As New FormVersion()
            formVersion.ShowDialog()
        End Using
    End Sub

    Private Sub TimerReOpen_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerReOpen.Tick
        ' Disabled first so each error request causes one reopen; if OpenCamera fails the form
        ' closes, and the CloseCamera in FormClosing then does nothing because the field is
        ' already Nothing.
        TimerReOpen.Enabled = False
        CloseCamera()
        OpenCamera()
        If IsNothing(m_Camera) Then
            Me.Close()
        End If
    End Sub

    Private Sub ToolStripMenuItemTriggerSoftware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTrigger_FrameStart.Click, ToolStripButtonTrigger_ExposureEnd.Click, ToolStripMenuItemTrigger_FrameStart.Click, ToolStripMenuItemTrigger_ExposureEnd.Click, ToolStripMenuItemTrigger_SensorReadOutStart.Click, ToolStripButtonTrigger_ExposureStart.Click, ToolStripMenuItemTrigger_ExposureStart.Click, ToolStripButtonTrigger_SensorReadOutStart.Click
        If IsNothing(m_Camera) Then Exit Sub

        Dim uiTrigerID As UInteger = 0
        ' Menu items are tried first, then any ToolStripItem covers the toolbar buttons; both read
        ' the Tag the same way, and if the sender is neither, ID 0 is still sent to
        ' TriggerSoftware.
        Dim Item As System.Windows.Forms.ToolStripMenuItem = TryCast(sender, System.Windows.Forms.ToolStripMenuItem)
        If Not IsNothing(Item) Then
            uiTrigerID = UInteger.Parse(Item.Tag.ToString)
        Else
            Dim ItemButton As System.Windows.Forms.ToolStripItem = TryCast(sender, System.Windows.Forms.ToolStripItem)
            If Not IsNothing(ItemButton) Then
                uiTrigerID = UInteger.Parse(ItemButton.Tag.ToString)
            End If
        End If
        m_Camera.TriggerSoftware(uiTrigerID)
    End Sub

End Class
