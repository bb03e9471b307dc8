<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test drives a new main window, made as the program makes it (My.Forms), under Xvfb with
''' the stand-ins from stubs/ on PATH and LD_LIBRARY_PATH.
''' </summary>
Public Class LauncherTests
    Implements IDisposable

    ''' <summary>
    ''' My.Forms hands back the default instance and builds a new one when the last was disposed;
    ''' xUnit makes a new class instance per test, so each test reads a fresh window here.
    ''' </summary>
    Private ReadOnly main As frmMain = Launcher.My.Forms.frmMain

    ''' <summary>
    ''' Returns the thread's previous execution-state flags, which is how the keep-awake test reads
    ''' what the window set.
    ''' </summary>
    Declare Function SetThreadExecutionState Lib "kernel32" (ByVal esFlags As Integer) As Integer

    Public Sub New()
        ' Showing the form runs its Load handler, so every test starts from the state Load sets
        ' up.
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            ' Ends any program a test left running so it does not outlive the test.
            main.Process1.Kill()
        Catch ex As Exception
            ' nothing was started, or it has ended
        End Try
        ' Closing a form shown with Show disposes it, so the next read of My.Forms.frmMain builds
        ' a new window.
        main.Close()
        ' Setting a default instance to Nothing disposes it, so later dialogs keep no stop time or
        ' cancelled countdown from this test.
        Launcher.My.Forms.frmSetStopTime = Nothing
        Launcher.My.Forms.frmShutdown = Nothing
    End Sub

    ''' <summary>Pumps the window messages until done holds or the seconds run out.</summary>
    Private Shared Function PumpUntil(ByVal done As Func(Of Boolean), ByVal seconds As Double) As Boolean
        ' DoEvents lets queued messages such as timer ticks and posted events run while waiting,
        ' and Sleep keeps the loop from spinning; False on timeout lets callers Assert.True the
        ' result.
        Dim limit As Date = Now.AddSeconds(seconds)
        ' The condition is checked first, so one already true returns True without pumping.
        Do Until done()
            If Now > limit Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>Runs answer on the window with this title once it is open, while it is modal.</summary>
    Private Shared Sub WhenOpen(ByVal title As String, ByVal answer As Action(Of Form))
        ' A WinForms Timer ticks through the message loop, so its handler still runs while a modal
        ' ShowDialog on this thread blocks the caller.
        Dim poll As New Timer With {.Interval = 100}
        AddHandler poll.Tick, Sub()
                                  ' Matches on exact caption and visibility, so a form that has
                                  ' been created but not yet shown is skipped.
                                  Dim open As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.Text = title)
                                  If open IsNot Nothing Then
                                      ' Disposing before answer stops further ticks, so answer
                                      ' runs once even when it pumps messages itself while the
                                      ' dialog stays open.
                                      poll.Dispose()
                                      answer(open)
                                  End If
                              End Sub
        ' Callers set this up before the action that opens the dialog, because that action returns
        ' only once the dialog closes.
        poll.Start()
    End Sub

    Private Sub Launch(ByVal program As String, ByVal arguments As String)
        main.txtFilename.Text = program
        main.txtCommandLineArguments.Text = arguments
        ' With the start time at the current moment, the tests expect the program to start within
        ' seconds.
        main.DateTimePicker1.Value = Now
        ' The outcome shows up later in txtStatus, which callers poll with PumpUntil.
        main.btnStart.PerformClick()
    End Sub

    Private Function Unlocked() As Boolean
        ' True only when all three controls are enabled again, which the tests treat as the window
        ' being idle.
        Return main.btnStart.Enabled And main.btnSelectFile.Enabled And main.DateTimePicker1.Enabled
    End Function

    ''' <summary>Answers Set → Stop time; returns the time the dialog shows after Set.</summary>
    Private Function ChooseStopTime(ByVal stopAt As Date, ByVal shutdown As Boolean) As String
        Dim shown As String = Nothing
        WhenOpen("Set Stop Time", Sub(f)
                                      Dim dialog As frmSetStopTime = DirectCast(f, frmSetStopTime)
                                      dialog.DateTimePicker1.Value = stopAt
                                      dialog.chkShutdown.Checked = shutdown
                                      dialog.btnSet.PerformClick()
                                      shown = dialog.lblStopTime.Text
                                      dialog.btnExit.PerformClick()
                                  End Sub)
        ' Opens the dialog modally and returns only after btnExit closes it, so shown has already
        ' been filled in.
        main.StopTimeToolStripMenuItem.PerformClick()
        Return shown
    End Function

    <Fact>
    Sub ProgramNameSavedOnExitComesBackInNextWindow()
        ' A GUID path makes the name unique, so a match can only come from this run's saved
        ' setting.
        Dim name As String = "/tmp/" & Guid.NewGuid().ToString()
        main.txtFilename.Text = name
        main.ExitToolStripMenuItem.PerformClick()

        ' main is disposed by Exit, so this builds a new window whose Load must restore the saved
        ' name.
        Dim nextMain As frmMain = Launcher.My.Forms.frmMain
        nextMain.Show()
        Assert.NotSame(main, nextMain)
        Assert.Equal(name, nextMain.txtFilename.Text)
        nextMain.Close()
    End Sub

    <Fact>
    Sub SelectedProgramLandsInFileNameBox()
        main.txtFilename.Text = ""
        WhenOpen("Select Program", Sub(dialog)
                                       ' The file dialog's name field is its first editable
                                       ' DropDown combo box; its Open button is matched by text.
                                       dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = "/bin/sleep"
                                       dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                   End Sub)
        ' The handler must copy the chosen file into txtFilename before the click returns.
        main.btnSelectFile.PerformClick()
        Assert.Equal("/bin/sleep", main.txtFilename.Text)
    End Sub

    <Fact>
    Sub StartLaunchesProgramWithArgumentsAtSetTime()
        main.txtFilename.Text = ""
        ' With an empty name Start does nothing: no status text and no controls locked.
        main.btnStart.PerformClick()
        Assert.Equal("", main.txtStatus.Text)
        Assert.True(Unlocked())

        Launch("/nonexistent/program", "")
        ' Start locks all three controls at once; a missing path then reports an Error and unlocks
        ' them.
        Assert.False(main.btnStart.Enabled Or main.btnSelectFile.Enabled Or main.DateTimePicker1.Enabled)
        Assert.True(PumpUntil(Function() main.txtStatus.Text.Contains("Error: "), 5))
        Assert.True(Unlocked())

        Launch("/bin/sleep", "30")
        Assert.True(PumpUntil(Function() main.txtStatus.Text.Contains("Pid "), 5))
        Assert.Contains("Started /bin/sleep", main.txtStatus.Text)
        Dim pid As String = Regex.Match(main.txtStatus.Text, "Pid (\d+)").Groups(1).Value
        ' cmdline holds the arguments, each ended by a NUL, so "/bin/sleep\0" & "30\0" trims and
        ' splits into {"/bin/sleep", "30"}.
        Assert.Equal({"/bin/sleep", "30"}, File.ReadAllText("/proc/" & pid & "/cmdline").TrimEnd(vbNullChar).Split(vbNullChar))
        Assert.True(Unlocked())

        ' Arguments cleared from the box are not passed again: sleep without them ends at once.
        main.Process1.Kill()
        ' Waiting lets the kill finish before Process1 is started again.
        main.Process1.WaitForExit()
        Launch("/bin/sleep", "")
        ' Status text is appended, so a second Pid line means the second launch started.
        Assert.True(PumpUntil(Function() Regex.Matches(main.txtStatus.Text, "Pid ").Count = 2, 5))
        ' sleep with no argument exits at once, so an exit within 5 s shows the old 30 was not
        ' passed again.
        Assert.True(main.Process1.WaitForExit(5000))
    End Sub

    <Fact>
    Sub ExitAfterLaunchClosesWindow()
        main.chkExitAfterLaunch.Checked = True
        Launch("/bin/sleep", "30")
        Assert.True(PumpUntil(Function() main.IsDisposed, 5))
    End Sub

    <Fact>
    Sub StopTimeIsStoredAndShown()
        Dim stopAt As Date = Now.AddHours(1)
        ' The label must equal CStr(stopAt), the current culture's text for that date and time.
        Assert.Equal(CStr(stopAt), ChooseStopTime(stopAt, True))
        ' ChrW(8212) and ChrW(187) are an em dash and a right guillemet placed before the time.
        Assert.Contains("Stop time selected " & ChrW(8212) & ChrW(187) & " " & CStr(stopAt), main.txtStatus.Text)
        Assert.Contains("Shutdown computer after stop selected.", main.txtStatus.Text)

        ' Clearing first means the checks see only the second Set, where the unchecked box must
        ' leave out the shutdown line.
        main.txtStatus.Text = ""
        ChooseStopTime(stopAt, False)
        Assert.Contains("Stop time selected", main.txtStatus.Text)
        Assert.DoesNotContain("Shutdown computer", main.txtStatus.Text)
    End Sub

    <Fact>
    Sub ProgramIsStoppedAtStopTime()
        ' Stop time 3 s ahead of a 30 s sleep: Start stays locked while waiting, then the program
        ' is stopped and the controls unlock inside 10 s.
        ChooseStopTime(Now.AddSeconds(3), False)
        Launch("/bin/sleep", "30")
        Assert.True(PumpUntil(Function() main.txtStatus.Text.Contains("Waiting for Stop Time"), 5))
        Assert.False(main.btnStart.Enabled)
        Assert.True(PumpUntil(AddressOf Unlocked, 10))
        Assert.Contains("Attempting to stop program.", main.txtStatus.Text)
        Assert.True(main.Process1.WaitForExit(5000))

        ' A program that has already ended cannot be stopped.
        main.txtStatus.Text = ""
        ChooseStopTime(Now.AddSeconds(3), False)
        ' /bin/true ends at once, so at the stop time there is nothing to stop; an Error is
        ' reported but the controls still unlock.
        Launch("/bin/true", "")
        Assert.True(PumpUntil(Function() main.txtStatus.Text.Contains("Attempting to stop program."), 10))
        Assert.Contains("Error: ", main.txtStatus.Text)
        Assert.True(Unlocked())

        ' A passed stop time does not stop a later launch.
        main.txtStatus.Text = ""
        ' The stop time set above has passed, so this launch runs without waiting for it.
        Launch("/bin/sleep", "30")
        Assert.True(PumpUntil(Function() main.txtStatus.Text.Contains("Pid "), 5))
        Assert.DoesNotContain("Waiting for Stop Time", main.txtStatus.Text)
        Assert.True(Unlocked())
    End Sub

    <Fact>
    Sub ShutdownFollowsStopUnlessCancelled()
        Dim record As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Environment.SetEnvironmentVariable("SHUTDOWN_RECORD", record)
        ' Only a non-empty file counts, so one that exists but is still empty is not taken as
        ' done.
        Dim recorded As Func(Of Boolean) = Function() File.Exists(record) AndAlso File.ReadAllText(record) <> ""

        Dim afterCancel As String = Nothing
        WhenOpen("Shutdown Computer", Sub(f)
                                          Dim dialog As frmShutdown = DirectCast(f, frmShutdown)
                                          dialog.btnCancel.PerformClick()
                                          ' Pumps 2.5 s after Cancel so that any countdown still
                                          ' running would have changed the label before it is
                                          ' read.
                                          PumpUntil(Function() False, 2.5)
                                          afterCancel = dialog.lblShutdown.Text
                                          dialog.Close()
                                      End Sub)
        ' Shows the dialog directly, with no launch, to test Cancel alone; the answer above closes
        ' it.
        Launcher.My.Forms.frmShutdown.ShowDialog()
        Assert.Equal("Shutting the computer down in 20 seconds", afterCancel)
        Assert.False(File.Exists(record))

        ' Drops the cancelled instance so the shutdown after the stop time gets a fresh dialog.
        Launcher.My.Forms.frmShutdown = Nothing
        ChooseStopTime(Now.AddSeconds(2), True)
        Launch("/bin/sleep", "30")
        WhenOpen("Shutdown Computer", Sub(dialog)
                                          ' Waits up to 25 s inside the modal dialog, longer than
                                          ' its 20 s countdown, then closes it.
                                          PumpUntil(recorded, 25)
                                          dialog.Close()
                                      End Sub)
        ' The 40 s limit covers the 2 s stop time, the 20 s countdown and the wait for the dialog
        ' to open.
        Assert.True(PumpUntil(recorded, 40))
        ' The recorded command must be shutdown with the /s switch.
        Assert.Equal("shutdown /s", File.ReadAllText(record).Trim())
        File.Delete(record)
    End Sub

    <Fact>
    Sub AboutShowsNameAndVersion()
        Dim name As String = Nothing, version As String = Nothing
        ' The caption is "About " plus the assembly title, so this match needs the title Launcher.
        WhenOpen("About Launcher", Sub(f)
                                       Dim box As AboutBox1 = DirectCast(f, AboutBox1)
                                       name = box.lblProductName.Text
                                       version = box.lblVersion.Text
                                       box.btnOK.PerformClick()
                                   End Sub)
        main.AboutToolStripMenuItem.PerformClick()
        ' Both values come from assembly attributes, so these expectations change with the product
        ' name or version.
        Assert.Equal("Launcher", name)
        Assert.Equal("Version 1.0.0.0", version)
    End Sub

    <Fact>
    Sub MachineIsKeptAwakeWhileWindowIsOpen()
        ' Each read through the stand-in sets 0, so the next read shows only what came after it.
        Assert.Equal(&H80000003, SetThreadExecutionState(0))
        ' &H80000003 is ES_CONTINUOUS with ES_SYSTEM_REQUIRED and ES_DISPLAY_REQUIRED while the
        ' window is open; after Close only ES_CONTINUOUS, &H80000000, may remain.
        main.Close()
        Assert.Equal(&H80000000, SetThreadExecutionState(0))
    End Sub

End Class
