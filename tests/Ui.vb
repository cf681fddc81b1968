Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one long-lived UI thread, as the program runs on its own, and plays the
''' user: answers modal dialogs, changes controls and waits while messages are pumped.
''' </summary>
Public Module Ui
    ''' <summary>
    ''' Work queue for the UI thread. Run adds one action per test, and the thread runs them one at
    ''' a time in the order added.
    ''' </summary>
    Private ReadOnly m_Work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    ''' <summary>
    ''' Created on the first Run and kept for each later test, so all forms and timers of every test
    ''' live on one thread.
    ''' </summary>
    Private m_Thread As Thread

    Public Sub Run(ByVal body As Action)
        ' The lock stops two callers from both seeing no thread and starting two consumers.
        SyncLock m_Work
            If m_Thread Is Nothing Then
                m_Thread = New Thread(Sub()
                                          ' GetConsumingEnumerable blocks while the queue is
                                          ' empty, so the thread waits for the next test instead
                                          ' of ending.
                                          For Each work As Action In m_Work.GetConsumingEnumerable()
                                              work()
                                          Next
                                      End Sub)
                ' Windows Forms and its dialogs need a single-threaded apartment, and the
                ' apartment must be set before Start.
                m_Thread.SetApartmentState(ApartmentState.STA)
                ' A background thread does not keep the process alive after the last test.
                m_Thread.IsBackground = True
                m_Thread.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            m_Work.Add(Sub()
                           Try
                               body()
                           Catch ex As Exception
                               ' The exception is kept instead of thrown, so the cleanup still
                               ' runs and the failure can be raised on the calling thread.
                               failure = ex
                           Finally
                               ' Closes each window the test left open. The list is copied first
                               ' because closing a form removes it from Application.OpenForms
                               ' during the loop.
                               For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                                   f.Close()
                               Next
                               ' The stub variables a test may set are cleared, so the next test
                               ' starts without them.
                               Environment.SetEnvironmentVariable("STTRG_STUB_RCVERROR", Nothing)
                               Environment.SetEnvironmentVariable("STTRG_STUB_COLORARRAY", Nothing)
                               done.Set()
                           End Try
                       End Sub)
            ' The test thread blocks until the UI thread has run the body and its cleanup.
            done.Wait()
        End Using
        ' ExceptionDispatchInfo rethrows with the stack trace from the UI thread, so a failed
        ' assertion points at the test line.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Pumps messages until the condition holds or the time is up.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 5000) As Boolean
        ' Pumps messages between checks, so timers, camera updates and label changes can run. The
        ' condition is tested once more after the loop, so a change during the last sleep still
        ' counts.
        Dim clock As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        While Not condition() AndAlso clock.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return condition()
    End Function

    Public Sub Pump(ByVal milliseconds As Integer)
        ' The condition never holds, so this pumps for the whole time and drops the False result.
        WaitFor(Function() False, milliseconds)
    End Sub

    ''' <summary>Answers the next shown dialog of type T, as the user would, once it is visible.</summary>
    Public Sub Answer(Of T As Form)(ByVal user As Action(Of T), Optional ByVal which As Func(Of T, Boolean) = Nothing)
        ' A Windows Forms timer ticks on this thread, and the modal loop of ShowDialog also pumps
        ' its ticks. The answer must therefore be armed before the call that shows the dialog.
        Dim timer As New Windows.Forms.Timer()
        timer.Interval = 50
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       Dim dialog As T = TryCast(f, T)
                                       If dialog IsNot Nothing AndAlso dialog.Visible AndAlso (which Is Nothing OrElse which(dialog)) Then
                                           ' Disposed before acting, so a tick pumped during the
                                           ' user action cannot answer a second time.
                                           timer.Dispose()
                                           user(dialog)
                                           ' Returns at once, so the loop over OpenForms ends
                                           ' before a closed dialog can change the collection.
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Answers the next file dialog with the file name, or cancels it when it is Nothing.</summary>
    Public Sub AnswerFileDialog(ByVal fileName As String)
        ' Only forms from a namespace other than the program's own are answered, so the program's
        ' own windows are never taken for the file dialog.
        Answer(Of Form)(Sub(dialog)
                            Dim controls As New List(Of Control)
                            ' A depth-first walk that gathers the dialog and every control nested
                            ' in it.
                            Dim walk As Action(Of Control) = Sub(c)
                                                                 controls.Add(c)
                                                                 For Each child As Control In c.Controls
                                                                     walk(child)
                                                                 Next
                                                             End Sub
                            walk(dialog)
                            If fileName Is Nothing Then
                                ' Cancelling presses the first button whose text contains
                                ' "Cancel".
                                controls.OfType(Of Button)().First(Function(b) b.Text.Contains("Cancel")).PerformClick()
                                Return
                            End If
                            ' The file name goes into the first editable combo box, and the first
                            ' button labelled Save or Open confirms it.
                            controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                            controls.OfType(Of Button)().First(Function(b) b.Text.Contains("Save") OrElse b.Text.Contains("Open")).PerformClick()
                        End Sub, Function(dialog) dialog.GetType().Namespace <> GetType(FormDisplay).Namespace)
    End Sub

    ''' <summary>Starts the main window; the camera dialog is answered by picking the first camera.</summary>
    Public Function OpenDisplay() As FormDisplay
        ' Armed before the window is created, so the answer is ready whenever the camera selection
        ' appears. The first listed camera is chosen.
        Answer(Of FormSelectCamera)(Sub(d)
                                        d.ListBoxCamera.SelectedIndex = 0
                                        d.ButtonOK.PerformClick()
                                    End Sub)
        Dim form As New FormDisplay()
        form.Show()
        ' Each test starts from the camera's defaults, whatever the one before it changed.
        CameraOf(form).CameraSetting(&H8000US)
        Return form
    End Function

    Public Function CameraOf(ByVal form As FormDisplay) As StCamera
        ' Reads the window's non-public instance property m_Camera by reflection.
        Return DirectCast(GetType(FormDisplay).GetProperty("m_Camera", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form, Nothing), StCamera)
    End Function

    ''' <summary>The status bar's "Receive N", 0 before the first image is shown.</summary>
    Public Function ReceiveCount(ByVal form As FormDisplay) As Long
        Dim count As Long
        ' "Receive 12" gives 12. Text that does not parse leaves the count at 0.
        Long.TryParse(form.labelRcvCount.Text.Replace("Receive ", ""), count)
        Return count
    End Function

    ''' <summary>The status bar's "No.N", 0 before the first image is shown.</summary>
    Public Function FrameNo(ByVal form As FormDisplay) As Long
        Dim number As Long
        ' "No.7" gives 7. Text that does not parse leaves the number at 0.
        Long.TryParse(form.labelFrameNo.Text.Replace("No.", ""), number)
        Return number
    End Function

    Public Function OpenSetting(ByVal form As FormDisplay) As FormSetting
        form.SettingToolStripMenuItem.PerformClick()
        ' Takes the first open FormSetting, whether the click created it or it was already open.
        Dim setting As FormSetting = Application.OpenForms.OfType(Of FormSetting)().FirstOrDefault()
        Assert.NotNull(setting)
        Return setting
    End Function

    ''' <summary>The control of type T on the page that shows the field.</summary>
    Public Function FieldControl(Of T As Control)(ByVal parent As Control, ByVal field As Fields) As T
        ' A depth-first search. Several controls can show one field, such as the track bar,
        ' numeric box and text box of Exposure, so T picks which one. Returns Nothing when none
        ' match.
        For Each ctrl As Control In parent.Controls
            If TypeOf ctrl Is T AndAlso TypeOf ctrl Is IField AndAlso DirectCast(ctrl, IField).Field = field Then Return DirectCast(ctrl, T)
            Dim found As T = FieldControl(Of T)(ctrl, field)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>Changes a control of the settings dialog as the user does, so that it reports the change.</summary>
    Public Sub UserSets(ByVal ctrl As Control, ByVal value As Object)
        If TypeOf ctrl Is StComboBox Then
            Dim combo As StComboBox = DirectCast(ctrl, StComboBox)
            ' Cleared first, so the assertion below fails when no item matches.
            combo.SelectedIndex = -1
            For i As Integer = 0 To combo.Items.Count - 1
                Dim item As Object = combo.Items(i)
                ' Equals compares boxed values, so the type must match each item's Value: CByte(1)
                ' does not match 1UI. If several items match, the last one stays selected.
                If value.Equals(item.GetType().GetProperty("Value").GetValue(item, Nothing)) Then combo.SelectedIndex = i
            Next
            Assert.NotEqual(-1, combo.SelectedIndex)
            ' Windows Forms raises SelectionChangeCommitted only for user changes, not for
            ' SelectedIndex set in code. The protected handler is therefore called directly.
            Raise(combo, "OnSelectionChangeCommitted")
        ElseIf TypeOf ctrl Is StTrackBar Then
            DirectCast(ctrl, StTrackBar).Value = CInt(value)
            ' Setting Value raises ValueChanged but not Scroll, so the user's scroll is raised by
            ' hand.
            Raise(ctrl, "OnScroll")
        ElseIf TypeOf ctrl Is StNumericUpDown Then
            ' NumericUpDown and CheckBox raise their change events from the setter, so nothing
            ' more is raised.
            DirectCast(ctrl, StNumericUpDown).Value = CDec(value)
        ElseIf TypeOf ctrl Is CheckBox Then
            DirectCast(ctrl, CheckBox).Checked = CBool(value)
        End If
        ' Lets messages posted by the change run before the test checks the result.
        Application.DoEvents()
    End Sub

    Private Sub Raise(ByVal ctrl As Control, ByVal method As String)
        ' Calls the control's protected On method by name with empty event arguments.
        ctrl.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, New Object() {EventArgs.Empty})
    End Sub
End Module
