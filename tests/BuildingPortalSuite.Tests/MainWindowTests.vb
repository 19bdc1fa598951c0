''' <summary>
''' The program's main window (002), started as the program starts it, from its own folder.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' The window under test. Dispose closes it only if a test left it open and not yet disposed.
    ''' </summary>
    Private form As Global.BuildingPortalSuite.BuildingPortalSuite

    ''' <summary>
    ''' The test framework builds a new instance for each test. So every test starts with an empty
    ''' data folder and no licence key, and with the process looking as if started from the program
    ''' folder. That last step is what lets the window find its Src files when a test creates it.
    ''' </summary>
    Public Sub New()
        FreshData()
        NoLicence()
        StartedAs("BuildingPortalSuite.exe")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing AndAlso Not form.IsDisposed Then form.Close()
    End Sub

    Private Sub Start()
        form = New Global.BuildingPortalSuite.BuildingPortalSuite
        form.Show()
        ' Waits until the window is visible. Pump fails the test if that takes more than five
        ' seconds.
        Pump(Function() form.Visible)
    End Sub

    Private Function LogLines() As String()
        ' Reads today's dated event log and drops the text before the first tab on each line, so
        ' entries compare as "source<tab>message". For example, "t<tab>Sys<tab>KNX loaded ok"
        ' becomes "Sys<tab>KNX loaded ok". A line without a tab is kept whole, since IndexOf gives
        ' -1 and the substring starts at 0.
        Return IO.File.ReadAllLines(DataPath & "Logs/BuildingPortalSuite_events_" & Now.ToString("yyyy-MM-dd") & ".log").Select(Function(s) s.Substring(s.IndexOf(vbTab) + 1)).ToArray()
    End Function

    Private Function Pages() As ArrayList
        ' The window's private page list: the home page at index 0, then each plug-in in loading
        ' order.
        Return Member(form, "tabArr")
    End Function

    Private Function Titel() As String
        Return Member(form, "L_titel").Text
    End Function

    Private Sub ClickOn(ByVal name As String)
        Click(Member(form, name))
    End Sub

    <Fact>
    Public Sub StartSeedsDataAndLoadsEveryPlugin()
        Start()
        Assert.True(IO.File.Exists(DataPath & "Data/BuildingPortalSuite_data.mdb"))
        Assert.Equal({"HomeTab", "Alarm", "Controller", "Logger", "Meter"}, Pages().Cast(Of Object).Select(Function(t) t.GetType().Name).ToArray())
        Assert.Equal("Home", Titel())
        Assert.True(CType(Pages()(0), Control).Visible)
        Dim home As Control = Pages()(0)
        ' The home page has one button per plug-in, in page order. Button 2 is Logger's, which the
        ' navigation test relies on.
        Assert.Equal({"Alarm", "Controller", "Logger", "Meter"}, home.Controls.Cast(Of Control).Select(Function(c) c.Text).ToArray())
        Assert.Equal(New Size(384, 320), form.Size)
        ' Closing the window first means the asserts run against the log as the session left it.
        form.Close()
        Dim log() As String = LogLines()
        Assert.Contains("Sys" & vbTab & "BuildingPortalSuite loading...", log)
        Assert.Contains("Sys" & vbTab & "SQL database loaded ok", log)
        Assert.Contains("Sys" & vbTab & "KNX loaded ok", log)
        Assert.Contains("Sys" & vbTab & "Component found and loaded [Meter]", log)
        Assert.Contains("Sys" & vbTab & "Components loaded ok (4 components found)", log)
    End Sub

    <Fact>
    Public Sub MissingSeedIsReported()
        ' Moving the seed aside makes initialising fail. The Finally puts it back even when an
        ' assert fails, because later tests copy this file.
        IO.File.Move(Folder & "Src/BPSd.mdb", Folder & "Src/BPSd.mdb.away")
        Try
            Dim report As String = ""
            ' Closed(d)(1) is the error box's texts joined with "|".
            OnDialog(Sub(d) report = Closed(d)(1))
            form = New Global.BuildingPortalSuite.BuildingPortalSuite
            form.Show()
            Pump(Function() report <> "")
            Assert.Contains("Error initialising", report)
            ' After its error box is closed, the window disposes of itself.
            Pump(Function() form.IsDisposed)
        Finally
            IO.File.Move(Folder & "Src/BPSd.mdb.away", Folder & "Src/BPSd.mdb")
        End Try
    End Sub

    <Fact>
    Public Sub PreviousNextWrapAndHomeJumps()
        Start()
        ' Pages are Home 0, Alarm 1, Controller 2, Logger 3, Meter 4. Next from Home goes to
        ' Alarm, and the page-menu button shows there but not on Controller.
        ClickOn("Bs_next")
        Assert.Equal("Alarm", Titel())
        Assert.True(CType(Pages()(1), Control).Visible)
        Assert.False(CType(Pages()(0), Control).Visible)
        Assert.True(Member(form, "Bs_tabMenu").Visible)
        ClickOn("Bs_next")
        Assert.Equal("Controller", Titel())
        Assert.False(Member(form, "Bs_tabMenu").Visible)
        ClickOn("Bs_home")
        Assert.Equal("Home", Titel())
        ' Previous from Home wraps round to Meter at index 4, and Next from Meter wraps back to
        ' Home.
        ClickOn("Bs_prev")
        Assert.Equal("Meter", Titel())
        ClickOn("Bs_next")
        Assert.Equal("Home", Titel())
        ' The home page's buttons jump to their page.
        Click(CType(Pages()(0), Control).Controls(2))
        ' The Logger button jumps straight to index 3.
        Assert.Equal("Logger", Titel())
        Assert.True(CType(Pages()(3), Control).Visible)
    End Sub

    <Fact>
    Public Sub PageMenuButtonOpensThePagesMenu()
        Start()
        ClickOn("Bs_next")
        ' The Alarm page's own menu, which the window's Bs_tabMenu button toggles.
        Dim menu As Control = Member(Pages()(1), "P_menu")
        Assert.False(menu.Visible)
        ClickOn("Bs_tabMenu")
        Assert.True(menu.Visible)
        ClickOn("Bs_tabMenu")
        Assert.False(menu.Visible)
    End Sub

    <Fact>
    Public Sub ZoomDoublesAndRestoresTheWindow()
        Start()
        ClickOn("Bs_next")
        ClickOn("Bs_zoom")
        ' Zoom doubles everything. The window goes from 384x320 to 768x640, the title font from 8
        ' to 16, and the page from 382x215 to 764x430.
        Assert.Equal(New Size(768, 640), form.Size)
        Assert.Equal(16, CType(Member(form, "TopTitel"), Control).Font.Size)
        Assert.Equal(New Size(764, 430), CType(Pages()(1), Control).Size)
        ' A page shown later takes the zoom too.
        ClickOn("Bs_next")
        Assert.Equal(New Size(764, 430), CType(Pages()(2), Control).Size)
        ClickOn("Bs_zoom")
        Assert.Equal(New Size(384, 320), form.Size)
        Assert.Equal(8, CType(Member(form, "TopTitel"), Control).Font.Size)
        ' Page 2 was first shown while zoomed, yet un-zooming still shrinks it.
        Assert.Equal(New Size(382, 215), CType(Pages()(2), Control).Size)
    End Sub

    <Fact>
    Public Sub LogButtonListsTheSessionsLogAt1xAnd2x()
        Start()
        ' The first pass runs at normal size. The Bs_zoom click at the end of that pass makes the
        ' second log list open at double size, which the dialog's type name shows.
        For Each list As String In {"LogList1x", "LogList2x"}
            Dim shown() As String = Nothing
            OnDialog(Sub(d) shown = Closed(d))
            ClickOn("Bs_status")
            ' Element 0 is the dialog's type name and element 1 its column header.
            Assert.Equal({list, "Date & time|Source|Log entry"}, shown.Take(2))
            Assert.Contains(shown, Function(r) r.EndsWith("|Sys|KNX loaded ok"))
            Assert.EndsWith("|Sys|Components loaded ok (4 components found)", shown.Last())
            ClickOn("Bs_zoom")
        Next
    End Sub

    <Fact>
    Public Sub AboutButtonShowsTheAboutTextAndVersion()
        Start()
        Dim shown() As String = Nothing
        OnDialog(Sub(d) shown = Closed(d))
        ClickOn("Bs_om")
        Assert.Equal("About1x", shown(0))
        Assert.Contains("About BuildingPortalSuite", shown(1))
        Assert.Contains("BuildingPortalSuite is a product from PeldeLor.", shown(1))
        Assert.StartsWith("v 1.0.0.0|", shown(1))
    End Sub

    <Fact>
    Public Sub SettingsButtonStartsTheSettingsProgram()
        Start()
        ' A snapshot of the process ids, so that only a process started by the click can match.
        Dim before As Integer() = Process.GetProcesses().Select(Function(p) p.Id).ToArray()
        ClickOn("Bs_settings")
        Dim settings As Process = Nothing
        Pump(Function()
                 ' Finds the new process by the command line in its /proc entry, which must name
                 ' the program folder's Configuration.exe. It is killed at the end so that nothing
                 ' outlives the test.
                 settings = Process.GetProcesses().FirstOrDefault(Function(p) Not before.Contains(p.Id) AndAlso IO.File.Exists("/proc/" & p.Id & "/cmdline") AndAlso IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(Folder & "Configuration.exe"))
                 Return settings IsNot Nothing
             End Function)
        settings.Kill()
    End Sub

    <Fact>
    Public Sub FrameHidesToTrayAndTrayMenuShowsAndCloses()
        Start()
        Dim sys As Control = Member(form, "sys")
        ' The frame's close button only hides the window.
        Click(Find(sys, "B_close"))
        Assert.False(form.Visible)
        ' While the window is hidden, the tray menu offers Open and not Hide.
        Assert.True(Member(form, "TaskMenuOpen").Enabled)
        Assert.False(Member(form, "TaskMenuHide").Enabled)
        CType(Member(form, "TaskMenuOpen"), ToolStripItem).PerformClick()
        Assert.True(form.Visible)
        Assert.Equal(FormWindowState.Normal, form.WindowState)
        CType(Member(form, "TaskMenuHide"), ToolStripItem).PerformClick()
        Assert.False(form.Visible)
        CType(Member(form, "TaskMenuClose"), ToolStripItem).PerformClick()
        ' Close in the tray menu, unlike the frame button, really disposes of the window.
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub TopPaneDragsTheWindow()
        Start()
        Dim pane As Control = Member(form, "TopPane")
        Dim at As Point = form.Location
        ' Press at (10,10) and drag to (40,30), which moves the window by (30,20). The move after
        ' the release, with no button held, must not move it further.
        Run(pane, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Run(pane, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 40, 30, 0))
        Run(pane, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 40, 30, 0))
        Run(pane, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 90, 90, 0))
        Assert.Equal(New Point(at.X + 30, at.Y + 20), form.Location)
    End Sub

    <Fact>
    Public Sub CloseClosesPagesDatabaseKnxAndLog()
        Start()
        form.Close()
        Dim log() As String = LogLines()
        Assert.Contains("Alarm" & vbTab & "Component closed", log)
        Assert.Contains("Meter" & vbTab & "Component closed", log)
        Assert.Contains("Sys" & vbTab & "SQL Database closed", log)
        Assert.Contains("Sys" & vbTab & "KNX closed", log)
        ' The session must end with exactly these two lines, in this order.
        Assert.Equal("Sys" & vbTab & "BuildingPortalSuite closed", log(log.Length - 2))
        Assert.Equal("Sys" & vbTab & "- - - - - SESSION END - - - - -", log(log.Length - 1))
    End Sub
End Class
