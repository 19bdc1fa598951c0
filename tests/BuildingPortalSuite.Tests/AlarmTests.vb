''' <summary>
''' The Alarm page (005) as the main window joins it: the real database on a copy of the seed, the
''' KNX stand-in, the datapoint types and a log, behind the licence values an installer writes.
''' </summary>
Public Class AlarmTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own copy of the seed
    ''' database, its own KNX connection and its own converter. Dispose releases them.
    ''' </summary>
    Private sql As TB_sql.TB_sql = SeedCopy()
    Private knx As New KNX_gateway.KNX_connection
    Private dpt As New DPT_info.DPT_info.DPT_conversion
    Private page As scAlarm.Alarm
    Private window As Form

    Public Sub New()
        ' Every test starts under licence A, and WithoutLicenceNoAlarmIsMonitored takes it away
        ' again before Start. Under A, init tops Alarm_object up to five rows.
        Licence("A")
    End Sub

    ''' <summary>
    ''' Closes in reverse order of use: the window hosting the page, the page, the database the page
    ''' was given in init, and last the licence. window and page stay Nothing in tests that never
    ''' call Start.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If window IsNot Nothing Then window.Close()
        If page IsNot Nothing Then
            page.closeMe()
            ' The class A sound repeats until the program ends; here the test ends it, as each
            ' sound played without a sound device holds a pool thread.
            CType(Member(page, "aTim"), Timers.Timer).Stop()
        End If
        sql.closeSql()
        NoLicence()
    End Sub

    ''' <summary>
    ''' Writes one enabled row. For example, AlarmRow(1, "Door", "A", "1/1/1", atAlarm:="2/2/2")
    ''' stores Alarm1, True, Door, A, 1/1/1, False, "Door message", True, 2/2/2, the 1-bit type with
    ''' value 1, then False, "" and the 1-bit type with value 0. The row's 1 is what the alarm
    ''' output sends, and its 0 is what the end output sends.
    ''' </summary>
    Private Sub AlarmRow(ByVal no As Integer, ByVal name As String, ByVal cls As String, ByVal address As String, Optional ByVal invert As Boolean = False, Optional ByVal atAlarm As String = "", Optional ByVal atEnd As String = "")
        Exec("INSERT INTO Alarm_object VALUES (@0, 'True', @1, @2, @3, @4, @5, @6, @7, 'DPT 1.00x (1 bit)', '1', @8, @9, 'DPT 1.00x (1 bit)', '0')",
             "Alarm" & no, name, cls, address, invert.ToString(), name & " message", (atAlarm <> "").ToString(), atAlarm, (atEnd <> "").ToString(), atEnd)
    End Sub

    Private Sub Start()
        page = New scAlarm.Alarm
        ' init hands the page this test's database, KNX connection and converter. The tests then
        ' drive the page through knx and read results back from sql.
        page.init("softDesk", New langLib.Translation, sql, knx, dpt, TempLog())
        window = Host(page)
        page.showMe(1)
    End Sub

    ''' <summary>
    ''' Encodes as DPT 1.001, so value is "0" or "1". The same call presets an address before Start
    ''' and sends telegrams after it.
    ''' </summary>
    Private Sub Bus(ByVal address As String, ByVal value As String)
        knx.write(address, dpt.toDPT("1.001", value), True)
    End Sub

    ''' <summary>
    ''' The name label of the alarm panel: the alarm on display, or "No active alarms" when none is
    ''' active.
    ''' </summary>
    Private Function Shown() As String
        Return Member(Member(page, "P_alarm"), "L_name").Text
    End Function

    ''' <summary>
    ''' Holds one class letter per active alarm in display order, so its Count is the number of
    ''' active alarms.
    ''' </summary>
    Private Function Active() As ArrayList
        Return Member(page, "activeAlarmClass")
    End Function

    Private Function Logged() As String()()
        Return Rows("SELECT LogType, AlarmName, Class FROM Alarm_data ORDER BY ObjectID")
    End Function

    <Fact>
    Public Sub InitTopsUpToTheRestrictionAndCountsAnUnansweredReadAsAlarm()
        AlarmRow(1, "Door", "A", "1/1/1")
        AlarmRow(2, "Window", "B", "1/1/2")
        ' Class C switches from the standard sound to the custom file, so audioC points at it
        ' while audioA stays Nothing.
        Exec("UPDATE Alarm_audio SET CStandard = 'No', CCustom = @0", "/tmp/bell.wav")
        ' Door's address answers 0, its idle value, while 1/1/2 gets no value at all before Start.
        Bus("1/1/1", "0")
        Start()
        ' Two rows were inserted, so init added Alarm3 to Alarm5.
        Assert.Equal({"Alarm1", "Alarm2", "Alarm3", "Alarm4", "Alarm5"}, Rows("SELECT ObjectName FROM Alarm_object ORDER BY ObjectName").Select(Function(r) r(0)).ToArray())
        Assert.Equal(2, CType(Member(page, "alarmSets"), ArrayList).Count)
        ' Nothing has answered on 1/1/2, so its alarm is raised at once.
        Assert.Equal("Window", Shown())
        ' Only Window was raised, so the log holds exactly one row.
        Assert.Equal({"Alarm set", "Window", "B"}, Logged().Single())
        Assert.True(CType(Member(page, "readTim"), Timers.Timer).Enabled)
        Assert.Equal("/tmp/bell.wav", CType(Member(page, "audioC"), Media.SoundPlayer).SoundLocation)
        Assert.Null(Member(page, "audioA"))
    End Sub

    <Fact>
    Public Sub WithoutLicenceNoAlarmIsMonitored()
        NoLicence()
        AlarmRow(1, "Door", "A", "1/1/1")
        Start()
        Bus("1/1/1", "1")
        ' A fixed wait, as there is no change to wait for.
        Pump(300)
        Assert.Empty(CType(Member(page, "alarmSets"), ArrayList))
        Assert.Empty(Logged())
        ' Without a licence the table is not topped up either.
        Assert.Single(Rows("SELECT ObjectName FROM Alarm_object"))
    End Sub

    <Fact>
    Public Sub TelegramRaisesAlarmAndReverseEndsIt()
        AlarmRow(1, "Door", "A", "1/1/1", atAlarm:="2/2/2", atEnd:="2/2/3")
        ' Presetting the idle value keeps init from raising Door, so the later 1 is what raises
        ' it.
        Bus("1/1/1", "0")
        Start()
        Bus("1/1/1", "1")
        Pump(Function() Shown() = "Door")
        Dim panel As Control = Member(page, "P_alarm")
        Assert.Equal("A-class alarm", Member(panel, "L_titel").Text)
        Assert.Equal("Door message", Member(panel, "L_text").Text)
        Assert.StartsWith("Door  -  Alarm set", Member(page, "L_list").Text)
        ' The position of the shown alarm, then the count in brackets.
        Assert.Equal("1(1)", Member(page, "L_currentAlarm").Text)
        Assert.True(CType(Member(page, "aTim"), Timers.Timer).Enabled)
        Assert.Equal("1", dpt.fromDPT("1.001", knx.read("2/2/2")))
        ' A 0 on the alarm's own address ends it, sends the row's 0 on 2/2/3 and stops the class A
        ' timer.
        Bus("1/1/1", "0")
        Pump(Function() Active().Count = 0)
        Assert.Equal("No active alarms", Shown())
        Assert.False(CType(Member(page, "aTim"), Timers.Timer).Enabled)
        Assert.Equal("0", dpt.fromDPT("1.001", knx.read("2/2/3")))
        ' Row 0 is the Alarm set entry.
        Assert.Equal({"Alarm acknowledged from bus", "Door", "A"}, Logged()(1))
    End Sub

    <Fact>
    Public Sub AlarmsOnOneAddressAreRaisedAndEndedTogether()
        AlarmRow(1, "Door", "A", "1/1/1")
        ' Two classes on one address, so a single telegram must raise and end both.
        AlarmRow(2, "Gate", "C", "1/1/1")
        Bus("1/1/1", "0")
        Start()
        Bus("1/1/1", "1")
        Pump(Function() Active().Count = 2)
        Bus("1/1/1", "0")
        Pump(Function() Active().Count = 0)
    End Sub

    <Fact>
    Public Sub PollRaisesAnAcknowledgedAlarmOnThePagesThread()
        AlarmRow(1, "Door", "A", "1/1/1")
        Bus("1/1/1", "1")
        Start()
        ' The value is already 1 at Start, so init raises Door, and acknowledging it ends the
        ' alarm although the bus still holds 1.
        Click(Member(page, "B_ack"))
        Assert.Empty(Active())
        ' System.Timers.Timer raises Elapsed on a pool thread, and with this check on, WinForms
        ' throws when a control is touched from another thread. Door can only reappear if the poll
        ' hands its update to the page's thread. Finally restores the process-wide flag.
        Dim checked As Boolean = Control.CheckForIllegalCrossThreadCalls
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            CType(Member(page, "readTim"), Timers.Timer).Interval = 50
            Pump(Function() Shown() = "Door")
        Finally
            Control.CheckForIllegalCrossThreadCalls = checked
        End Try
    End Sub

    <Fact>
    Public Sub InvertedAlarmIsRaisedByZero()
        ' Inverted, so 1 is idle and 0 raises the alarm.
        AlarmRow(1, "Pump", "C", "1/1/1", invert:=True)
        Bus("1/1/1", "1")
        Start()
        Assert.Empty(Active())
        Bus("1/1/1", "0")
        Pump(Function() Shown() = "Pump")
        Bus("1/1/1", "1")
        Pump(Function() Active().Count = 0)
    End Sub

    <Fact>
    Public Sub ClassAComesBeforeBBeforeCAndArrowsStepThroughThem()
        AlarmRow(1, "Door", "A", "1/1/1")
        AlarmRow(2, "Window", "B", "1/1/2")
        AlarmRow(3, "Pump", "C", "1/1/3")
        For Each a As String In {"1/1/1", "1/1/2", "1/1/3"}
            Bus(a, "0")
        Next
        Start()
        ' Raised in the order C, A, B. n is read before each telegram, so Pump waits for exactly
        ' one more alarm.
        For Each a As String In {"1/1/3", "1/1/1", "1/1/2"}
            Dim n As Integer = Active().Count
            Bus(a, "1")
            Pump(Function() Active().Count = n + 1)
        Next
        Assert.Equal({"A", "B", "C"}, Active().Cast(Of String).ToArray())
        Assert.Equal("Door", Shown())
        Assert.Equal("1(3)", Member(page, "L_currentAlarm").Text)
        ' The arrows hide at the ends: there is no previous arrow at 1(3) and no next arrow at
        ' 3(3).
        Assert.False(Member(page, "A_prev").Visible)
        Click(Member(page, "A_next"))
        Assert.Equal("Window", Shown())
        Click(Member(page, "A_next"))
        Assert.Equal("Pump", Shown())
        Assert.Equal("3(3)", Member(page, "L_currentAlarm").Text)
        Assert.False(Member(page, "A_next").Visible)
        Click(Member(page, "A_prev"))
        Assert.Equal("Window", Shown())
    End Sub

    <Fact>
    Public Sub ShownAlarmStaysShownWhileOthersComeAndGoBeforeIt()
        AlarmRow(1, "Door", "A", "1/1/1")
        AlarmRow(2, "Fire", "A", "1/1/4")
        AlarmRow(3, "Window", "B", "1/1/2")
        AlarmRow(4, "Pump", "B", "1/1/3")
        For Each a As String In {"1/1/1", "1/1/2", "1/1/3", "1/1/4"}
            Bus(a, "0")
        Next
        Start()
        ' Each entry is address, value, expected name and expected counter. Window alone shows
        ' 1(1). Pump, of the same class, lands before Window, which stays shown at 2(2). Door, of
        ' class A, takes the display at 1(3). Fire, also A, lands before Door, which stays at
        ' 2(4). Fire ending returns Door to 1(3).
        For Each change As String() In {({"1/1/2", "1", "Window", "1(1)"}), ({"1/1/3", "1", "Window", "2(2)"}), ({"1/1/1", "1", "Door", "1(3)"}), ({"1/1/4", "1", "Door", "2(4)"}), ({"1/1/4", "0", "Door", "1(3)"})}
            Bus(change(0), change(1))
            Pump(Function() Member(page, "L_currentAlarm").Text = change(3))
            Assert.Equal(change(2), Shown())
        Next
        ' Acknowledge acts on the shown alarm, Door.
        Click(Member(page, "B_ack"))
        Assert.Equal({"Alarm acknowledged manually", "Door", "A"}, Logged().Last())
    End Sub

    <Fact>
    Public Sub AcknowledgeEndsTheShownAlarmWhichTheBusCanRaiseAgain()
        AlarmRow(1, "Door", "A", "1/1/1")
        AlarmRow(2, "Window", "B", "1/1/2")
        Bus("1/1/1", "1")
        Bus("1/1/2", "1")
        Start()
        ' Both were raised at init, and class A is shown first.
        Assert.Equal("Door", Shown())
        Click(Member(page, "B_ack"))
        Assert.Equal("Window", Shown())
        Assert.Equal({"B"}, Active().Cast(Of String).ToArray())
        Assert.Equal({"Alarm acknowledged manually", "Door", "A"}, Logged().Last())
        ' The value was 1 already, yet a new telegram with it raises Door again.
        Bus("1/1/1", "1")
        Pump(Function() Shown() = "Door")
    End Sub

    <Fact>
    Public Sub MenuShowsExportsAndDeletesTheData()
        ' The ampersand must survive both the XML export and the list text.
        AlarmRow(1, "Door & Gate", "A", "1/1/1")
        Bus("1/1/1", "1")
        Start()
        Dim listed() As String = Nothing
        Dim exported As String = MenuJobs(page, listed)
        Assert.Equal(3, listed.Length)
        ' listed holds a format tag, the column header and one entry.
        Assert.Equal({"LogList1x", "Date|Time|Type|Class|Name|Address|Message"}, listed.Take(2))
        Assert.EndsWith("|Alarm set|A|Door & Gate|1/1/1|Door & Gate message", listed(2))
        Assert.Equal("Door & Gate", Xml.Linq.XDocument.Parse(exported).Root.Element("LOG_ITEM").Element("NAME").Value)
        ' The data table is empty and the list cleared afterwards, so the menu jobs delete as
        ' well.
        Assert.Empty(Logged())
        Assert.Equal("", Member(page, "L_list").Text)
    End Sub

    <Fact>
    Public Sub ZoomShowAndHideAsTheMainWindowCallsThem()
        Start()
        page.showMe(2)
        ' Zoom 2 doubles the 382 by 215 of zoom 1.
        Assert.Equal(New Size(764, 430), page.Size)
        Assert.Equal(New Size(168, 148), CType(Member(page, "P_menu"), Control).Size)
        page.hideMe()
        Assert.False(page.Visible)
        page.showMe(1)
        Assert.Equal(New Size(382, 215), page.Size)
        Assert.True(page.Visible)
    End Sub
End Class
