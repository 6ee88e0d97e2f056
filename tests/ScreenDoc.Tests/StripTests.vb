''' <summary>
''' The jobs of the strip, each through frmScreenDock as the program creates and shows it, with the
''' settings cleared first. The tests run one at a time on one thread.
''' </summary>
Public Class StripTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this clearing runs before every test, not once
    ''' for the class.
    ''' </summary>
    Public Sub New()
        ' DeleteSetting raises ArgumentException when no ScreenDock settings exist yet, which is
        ' already the cleared state, so that case is swallowed.
        Try
            DeleteSetting("ScreenDock")
        Catch ex As ArgumentException
        End Try
    End Sub

    ''' <summary>
    ''' Every strip a test has shown, kept here so that Dispose can still stop each one's hotkey
    ''' timer after the strip itself is disposed and has left OpenForms.
    ''' </summary>
    Private ReadOnly m_Strips As New List(Of ScreenDoc.frmScreenDock)

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied with ToList first because disposing a form removes it from that
        ' collection while it is being walked; this also closes any box a failed test left open.
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
        ' Disposed strips are no longer in OpenForms, so their timers are reached through
        ' m_Strips.
        m_Strips.ForEach(AddressOf StopHotkeyTimer)
    End Sub

    Private Function ShowStrip() As ScreenDoc.frmScreenDock
        Dim strip As New ScreenDoc.frmScreenDock
        m_Strips.Add(strip)
        strip.Show()
        ' DoEvents runs the work queued by Show, such as the Shown event and the first layout,
        ' before the test reads sizes, visibility or settings.
        Application.DoEvents()
        Return strip
    End Function

    ''' <summary>
    ''' A closed strip's hotkey timer runs on, since in the program the process ends with the strip.
    ''' Here it is stopped, so that it takes no keys meant for the next strip.
    ''' </summary>
    Private Shared Sub StopHotkeyTimer(ByVal strip As ScreenDoc.frmScreenDock)
        ' The timer is a private field, so it is read by reflection; if the field is renamed,
        ' GetField returns Nothing and this line throws.
        DirectCast(GetType(ScreenDoc.frmScreenDock).GetField("tmrHotKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(strip), Timer).Stop()
    End Sub

    Private Shared Function TrayIcon(ByVal strip As ScreenDoc.frmScreenDock) As NotifyIcon
        ' The tray icon is private too, so it is read by reflection for the tests that check its
        ' Visible and Disposed.
        Return GetType(ScreenDoc.frmScreenDock).GetField("_trayIcon", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(strip)
    End Function

    Private Shared Function DaysBack(ByVal days As Integer) As String
        ' Midnight of the day that many days ago, as a FILETIME number in text, which is the form
        ' in which the trial start is stored under x; for example, DaysBack(0) is the value the
        ' first test expects right after a fresh start.
        Return Now.Date.AddDays(-days).ToFileTime.ToString
    End Function

    ''' <summary>
    ''' Runs action and hands the modal window that it opens to handle.
    ''' </summary>
    Private Shared Sub WhileModal(ByVal action As Action, ByVal handle As Action(Of Form))
        ' The timer ticks on this thread's message loop, and the modal's own loop keeps pumping
        ' that loop while action blocks, so the tick handler runs while the modal window is open.
        Dim watch As New Timer With {.Interval = 20}
        AddHandler watch.Tick, Sub()
                                   ' Any open form that is not a strip is taken to be the modal,
                                   ' which holds only while the tests open nothing else.
                                   Dim modal As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(form) Not TypeOf form Is ScreenDoc.frmScreenDock)
                                   If modal IsNot Nothing Then
                                       ' Stopping before handle runs keeps a later tick from
                                       ' handing the same window over a second time.
                                       watch.Stop()
                                       handle(modal)
                                   End If
                               End Sub
        watch.Start()
        ' Returns once handle has closed the modal, or at once if action opens none, as when the
        ' hotkey is saved off.
        action()
        ' Disposing also stops the timer when no modal ever appeared, so it cannot fire during a
        ' later test.
        watch.Dispose()
    End Sub

    ''' <summary>
    ''' Runs action, clicks away the message box that it shows and returns the message.
    ''' </summary>
    Private Shared Function ClickMessageAway(ByVal action As Action) As String
        ' Stays Nothing when action shows no box, and the hotkey test relies on that to show that
        ' no sort ran.
        Dim message As String = Nothing
        WhileModal(action, Sub(box)
                               ' The text is read from a private field of the box's form by that
                               ' name, so this depends on the message box being a form that has
                               ' such a field.
                               message = box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                               ' Clicking the first button closes a box that has only OK; on a box
                               ' with several buttons, whichever comes first in Controls is the
                               ' one pressed.
                               box.Controls.OfType(Of Button).First.PerformClick()
                           End Sub)
        Return message
    End Function

    ''' <summary>
    ''' Holds Alt and then Q down on the X server, once the strip's timer has seen them up, and lets
    ''' the timer run for two seconds or until the strip closes.
    ''' </summary>
    Private Shared Sub PressAltQ(ByVal strip As Form)
        ' xdotool runs on its own, and its 0.2 s sleep lets the loop below pump the strip's timer
        ' while the keys are still up; the keys are then held for 0.3 s.
        Using xdotool As Process = Process.Start("xdotool", "sleep 0.2 keydown alt keydown q sleep 0.3 keyup q keyup alt")
            Dim until As Date = Now.AddSeconds(2)
            ' DoEvents keeps the strip's hotkey timer and the message box watcher running on this
            ' thread; the loop ends early once a sort past the trial has disposed the strip.
            Do Until strip.IsDisposed OrElse Now > until
                Application.DoEvents()
                Threading.Thread.Sleep(1)
            Loop
            ' Waiting for xdotool makes sure Alt and Q are released before the next step, so no
            ' key stays held down into another test.
            xdotool.WaitForExit()
        End Using
    End Sub

    <Fact>
    Public Sub StartPlacesTheStripReadsTheSettingsAndKeepsTheTrialStart()
        Dim strip As ScreenDoc.frmScreenDock = ShowStrip()
        ' A new strip is 25 by 90, the same size the More tests fold back to.
        Assert.Equal(New Size(25, 90), strip.Size)
        Assert.Equal(0, strip.Top)
        ' The strip is expected at the left edge of the working area of a screen that is not the
        ' primary one, so First throws on a machine with a single screen.
        Assert.Equal(Screen.AllScreens.First(Function(scrn) Not scrn.Primary).WorkingArea.Left, strip.Left)
        ' With the settings cleared, starting writes today's date as the trial start; the second
        ' strip below shows that a saved start is kept.
        Assert.Equal(Now.Date.ToFileTime.ToString, GetSetting("ScreenDock", "settings", "x"))
        strip.Dispose()

        SaveSetting("ScreenDock", "settings", "x", DaysBack(10))
        SaveSetting("ScreenDock", "settings", "KeyListen", "False")
        SaveSetting("ScreenDock", "settings", "Horizontal", "False")
        ' ListenKey holds a key code, and 87 is shown as the letter W in the key field.
        SaveSetting("ScreenDock", "settings", "ListenKey", "87")
        SaveSetting("ScreenDock", "settings", "RegKey", "123")
        SaveSetting("ScreenDock", "settings", "RegKey2", "4")
        strip = ShowStrip()
        Assert.Equal(DaysBack(10), GetSetting("ScreenDock", "settings", "x"))
        Assert.Equal("W", strip.txtListenFor.Text)
        Assert.False(strip.chkHotKey.Checked)
        Assert.True(strip.optVertical.Checked)
        Assert.False(strip.optHorizontal.Checked)
        ' No Minimize value was saved, so the box stays unchecked.
        Assert.False(strip.chkMinimizeOnStart.Checked)
        Assert.Equal("123", strip.txtRegKey.Text)
        Assert.Equal("4", strip.txtRegKey2.Text)
    End Sub

    <Fact>
    Public Sub MinimizeOnStartupHidesTheStripWhenShown()
        SaveSetting("ScreenDock", "settings", "Minimize", "True")
        Assert.False(ShowStrip().Visible)
    End Sub

    <Fact>
    Public Sub MoreTogglesTheStrip()
        Dim strip As ScreenDoc.frmScreenDock = ShowStrip()
        strip.btnScreenDockMore.PerformClick()
        Assert.Equal(New Size(25, 250), strip.Size)
        Assert.Equal("Screen Doc", strip.hgDock.ValuesPrimary.Heading)
        Assert.True(strip.btnScreenDocSettings.Visible AndAlso strip.btnScreenDocExit.Visible AndAlso strip.btnScreenDocAbout.Visible)

        strip.btnScreenDockMore.PerformClick()
        Assert.Equal(New Size(25, 90), strip.Size)
        Assert.Equal("", strip.hgDock.ValuesPrimary.Heading)
        Assert.False(strip.btnScreenDocSettings.Visible OrElse strip.btnScreenDocExit.Visible OrElse strip.btnScreenDocAbout.Visible)
    End Sub

    <Fact>
    Public Sub SettingsGrowsTheStripToTheSettingsPage()
        Dim strip As ScreenDoc.frmScreenDock = ShowStrip()
        strip.btnScreenDockMore.PerformClick()
        strip.btnScreenDocSettings.PerformClick()
        Assert.Equal(New Size(426, 324), strip.Size)
        Assert.Equal({"Docking", "General"}, strip.tabSettings.TabPages.Cast(Of TabPage).Select(Function(page) page.Text))
        Assert.True(strip.hgSettings.Visible AndAlso strip.hgSettings.Width > 300)

        ' What the user must reach lies wholly inside every parent, up to the strip, with the key fields' tab shown.
        strip.tabSettings.SelectedTab = strip.tpGeneral
        ' DoEvents lets the newly selected tab lay out before any bounds are read.
        Application.DoEvents()
        For Each control As Control In {strip.btnSave, strip.txtRegKey, strip.txtRegKey2}
            ' Bounds are relative to the parent, so they are converted to screen coordinates
            ' through the parent, and each ancestor's client area is compared in screen
            ' coordinates as well.
            Dim onScreen As Rectangle = control.Parent.RectangleToScreen(control.Bounds)
            Dim parent As Control = control.Parent
            Do While parent IsNot Nothing
                Assert.True(parent.RectangleToScreen(parent.ClientRectangle).Contains(onScreen), control.Name & " is cut off by " & parent.Name)
                parent = parent.Parent
            Loop
        Next
    End Sub

    <Fact>
    Public Sub SaveStoresTheSettingsPageAndAStripCreatedAnewShowsThem()
        Dim strip As ScreenDoc.frmScreenDock = ShowStrip()
        ' A lower-case w is typed; the save shows it as W and stores key code 87.
        strip.txtListenFor.Text = "w"
        strip.optVertical.Checked = True
        strip.chkMinimizeOnStart.Checked = True
        strip.chkHotKey.Checked = False
        strip.btnSave.PerformClick()
        ' Unlike a failing registration key, this save leaves the strip open.
        Assert.False(strip.IsDisposed)
        Assert.Equal("W", strip.txtListenFor.Text)
        Assert.Equal("87", GetSetting("ScreenDock", "settings", "ListenKey"))
        Assert.Equal("False", GetSetting("ScreenDock", "settings", "Horizontal"))
        Assert.Equal("True", GetSetting("ScreenDock", "settings", "Minimize"))
        Assert.Equal("False", GetSetting("ScreenDock", "settings", "KeyListen"))

        ' An empty key field keeps the key saved before.
        strip.txtListenFor.Text = ""
        strip.btnSave.PerformClick()
        Assert.Equal("87", GetSetting("ScreenDock", "settings", "ListenKey"))
        strip.Dispose()

        strip = ShowStrip()
        Assert.Equal("W", strip.txtListenFor.Text)
        Assert.True(strip.optVertical.Checked)
        Assert.True(strip.chkMinimizeOnStart.Checked)
        Assert.False(strip.chkHotKey.Checked)
    End Sub

    ''' <summary>
    ''' Also while short-lived processes start and end beside it, as on any desktop: one that ends
    ''' between the sort's listing and its reading of the name is passed over.
    ''' </summary>
    <Fact>
    Public Sub SortWithinTheTrialLeavesTheStripOpen()
        ' Thirty days back is still inside the trial, while 31 days back, in the next test, ends
        ' it.
        SaveSetting("ScreenDock", "settings", "x", DaysBack(30))
        Dim strip As ScreenDoc.frmScreenDock = ShowStrip()
        strip.btnScreenDockDock.PerformClick()
        Assert.False(strip.IsDisposed)

        Dim churning As Boolean = True
        ' A thread starts /bin/true over and over, so processes keep appearing and ending while
        ' the 200 sorts run.
        Dim churn As New Threading.Thread(Sub()
                                              While churning
                                                  Process.Start(New ProcessStartInfo("/bin/true") With {.UseShellExecute = False}).WaitForExit()
                                              End While
                                          End Sub)
        churn.Start()
        Try
            For i As Integer = 1 To 200
                strip.btnScreenDockDock.PerformClick()
            Next
        Finally
            ' Finally stops the churning thread even if a sort throws, so that it does not outlive
            ' the test.
            churning = False
            churn.Join()
        End Try
        Assert.False(strip.IsDisposed)
    End Sub

    <Fact>
    Public Sub SortPastTheTrialShowsTheDemoMessageAndCloses()
        SaveSetting("ScreenDock", "settings", "x", DaysBack(31))
        Dim strip As ScreenDoc.frmScreenDock = ShowStrip()
        ' The sort is started from the menu item; the strip is disposed once the box is clicked
        ' away.
        Assert.Contains("30 day demo period", ClickMessageAway(AddressOf strip.SortToolStripMenuItem.PerformClick))
        Assert.True(strip.IsDisposed)
    End Sub

    ''' <summary>
    ''' A key that does not parse, and one that parses but does not check out, are both refused;
    ''' the key is saved as typed.
    ''' </summary>
    <Theory>
    <InlineData("not a key", "1")>
    <InlineData("0", "1")>
    Public Sub SaveWithARegistrationKeyThatFailsShowsTheDemoMessageAndCloses(ByVal key As String, ByVal key2 As String)
        Dim strip As ScreenDoc.frmScreenDock = ShowStrip()
        strip.txtRegKey.Text = key
        strip.txtRegKey2.Text = key2
        Assert.Contains("demo period", ClickMessageAway(AddressOf strip.btnSave.PerformClick))
        Assert.True(strip.IsDisposed)
        Assert.Equal(key, GetSetting("ScreenDock", "settings", "RegKey"))
        Assert.Equal(key2, GetSetting("ScreenDock", "settings", "RegKey2"))
    End Sub

    <Fact>
    Public Sub MinimizeHidesTheStripToTheTrayAndRestoreShowsIt()
        Dim strip As ScreenDoc.frmScreenDock = ShowStrip()
        ' The header's close button hides the strip and shows the tray icon, rather than closing
        ' it.
        strip.btnHGScreenDockClose.PerformClick()
        Assert.False(strip.Visible)
        Assert.True(TrayIcon(strip).Visible)

        strip.RestoreToolStripMenuItem.PerformClick()
        Assert.True(strip.Visible)
        Assert.Equal(FormWindowState.Normal, strip.WindowState)
    End Sub

    <Fact>
    Public Sub AltAndTheListenKeySortUnlessTheHotkeyIsSavedOff()
        SaveSetting("ScreenDock", "settings", "x", DaysBack(31))
        Dim strip As ScreenDoc.frmScreenDock = ShowStrip()
        ' With the trial over, a hotkey sort ends in the demo box, which shows that Alt+Q reached
        ' the sort.
        Assert.Contains("30 day demo period", ClickMessageAway(Sub() PressAltQ(strip)))
        Assert.True(strip.IsDisposed)
        ' The closed strip's timer is stopped now, before the second strip listens for the same
        ' keys.
        StopHotkeyTimer(strip)

        SaveSetting("ScreenDock", "settings", "KeyListen", "False")
        strip = ShowStrip()
        ' With KeyListen False no box appears, so the message stays Nothing and the strip stays
        ' open.
        Assert.Null(ClickMessageAway(Sub() PressAltQ(strip)))
        Assert.False(strip.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelpHandsTheViewerTheHelpFileBesideTheProgram()
        ' A temporary shell script serves as the help viewer and writes the argument it is given
        ' into a second temporary file.
        Dim viewer As String = IO.Path.GetTempFileName()
        Dim handed As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" > " & handed & vbLf)
        Process.Start("chmod", "+x " & viewer).WaitForExit()
        ' The help request is expected to start the program named by this variable, with the help
        ' file's path as its first argument.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        ShowStrip().btnHelp.PerformClick()
        Dim until As Date = Now.AddSeconds(5)
        ' The viewer runs in another process, so the test polls the output file for up to five
        ' seconds.
        Do While IO.File.ReadAllText(handed) = "" AndAlso Now < until
            Threading.Thread.Sleep(20)
        Loop
        Dim helpFile As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ScreenDoc.frmScreenDock).Assembly.Location), "screendoc.hlp")
        Assert.Equal(helpFile, IO.File.ReadAllText(handed).Trim())
        ' The help file must exist beside the assembly and describe the Alt hotkey.
        Assert.Contains("Alt+", IO.File.ReadAllText(helpFile))
    End Sub

    <Fact>
    Public Sub ExitClosesTheStripAndReleasesTheTrayIcon()
        Dim strip As ScreenDoc.frmScreenDock = ShowStrip()
        strip.btnScreenDocExit.PerformClick()
        Assert.True(strip.IsDisposed)

        strip = ShowStrip()
        ' The second strip is first hidden to the tray, so that Exit is taken from the tray menu.
        strip.btnHGScreenDockClose.PerformClick()
        Dim released As Boolean = False
        ' The Disposed handler shows that the tray icon was disposed, not only hidden.
        AddHandler TrayIcon(strip).Disposed, Sub() released = True
        strip.ExitToolStripMenuItem.PerformClick()
        Assert.True(strip.IsDisposed)
        Assert.True(released)
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblyInformationAndOKClosesIt()
        Dim strip As ScreenDoc.frmScreenDock = ShowStrip()
        Dim about As ScreenDoc.frmAbout = Nothing
        ' The About window is modal, so it is checked inside the handler: the click does not
        ' return until OK has closed the window.
        WhileModal(AddressOf strip.btnScreenDocAbout.PerformClick, Sub(form)
                                                                       about = form
                                                                       Assert.Equal("About ScreenDoc", about.Text)
                                                                       Assert.Equal("ScreenDoc", about.LabelProductName.Text)
                                                                       Assert.Equal("Version 1.0.0.0", about.LabelVersion.Text)
                                                                       Assert.StartsWith("ScreenDoc sorts the windows", about.TextBoxDescription.Text)
                                                                       about.OKButton.PerformClick()
                                                                   End Sub)
        ' about is set only if the window appeared; if it never did, about is Nothing and this
        ' line throws, which fails the test.
        Assert.False(about.Visible)
    End Sub
End Class
