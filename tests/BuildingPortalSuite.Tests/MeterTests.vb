''' <summary>
''' The Meter page (008) as the main window joins it, behind the licence.
''' </summary>
Public Class MeterTests
    Implements IDisposable

    ''' <summary>
    ''' Each test works on its own copy of the seed. SeedCopy also points DataFile at that copy, so
    ''' Exec and Rows read what the page writes.
    ''' </summary>
    Private sql As TB_sql.TB_sql = SeedCopy()
    Private knx As New KNX_gateway.KNX_connection
    Private dpt As New DPT_info.DPT_info.DPT_conversion
    Private page As scMeter.Meter
    Private window As Form

    Public Sub New()
        Licence("A")
        ' Meter1 has energy, power and fault addresses with a bar range of 100 to 1100. Meter2 has
        ' only an energy address and a range of 0 to 10000.
        Exec("INSERT INTO Meter_object VALUES ('Meter1', 'True', 'Main', '6/1/1', 'DPT 12.001 (4 byte)', '6/1/2', 'DPT 14.056 (4 byte)', '6/1/3', '100', '1100')")
        Exec("INSERT INTO Meter_object VALUES ('Meter2', 'True', 'Garage', '6/2/1', 'DPT 7.001 (2 byte)', '', 'DPT 7.001 (2 byte)', '', '0', '10000')")
        ' The values are put on the bus before the page starts, so its first read at init finds
        ' them.
        knx.write("6/1/1", dpt.toDPT("12.001", "12345"), False)
        knx.write("6/1/2", dpt.toDPT("14.056", "350"), False)
        knx.write("6/1/3", dpt.toDPT("1.001", "0"), False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If window IsNot Nothing Then window.Close()
        ' Closes the database copy and removes the licence, so the next test starts without one.
        sql.closeSql()
        NoLicence()
    End Sub

    Private Sub Start()
        page = New scMeter.Meter
        page.init("softDesk", New langLib.Translation, sql, knx, dpt, TempLog())
        window = Host(page)
        ' showMe(1) is normal size. showMe(2) gives the doubled 764x430 that other tests check.
        page.showMe(1)
    End Sub

    Private Function Text(ByVal name As String) As String
        Return Member(page, name).Text
    End Function

    Private Function Logged() As String()()
        ' Ordered by ObjectID, which is the order the rows were logged.
        Return Rows("SELECT LogType, MeterName, Address, LogValue FROM Meter_data ORDER BY ObjectID")
    End Function

    <Fact>
    Public Sub InitReadsEveryMeterFromTheBusAndShowsTheFirst()
        Start()
        Assert.Equal(5, Rows("SELECT ObjectName FROM Meter_object").Length)
        Assert.Equal("Main", Text("L_meterTitel"))
        Assert.Equal("12345", Text("L_energyValue"))
        Assert.Equal("350", Text("L_powerValue"))
        Assert.StartsWith(Now.ToString("yyyy-MM-dd") & "  ", Text("L_energyTime"))
        Assert.Equal("1(2)", Text("L_currentMeter"))
        ' 350 is a quarter of the way from 100 to 1100 on the 300 pixel bar.
        Assert.Equal(75, CType(Member(page, "L_bar"), Control).Width)
        ' Only Main logs power, since Garage has no power address.
        Assert.Equal({New String() {"Meter reading", "Main", "6/1/1", "12345"}, New String() {"Instantaneous power", "Main", "6/1/2", "350"}}, Logged())
    End Sub

    <Fact>
    Public Sub TelegramsUpdateReadingBarAndFault()
        Start()
        knx.write("6/1/2", dpt.toDPT("14.056", "5000"), False)
        Pump(Function() Text("L_powerValue") = "5000")
        ' 5000 is above the 1100 maximum, so the bar stops at the full 300. Below, 50 is under the
        ' 100 minimum and gives width 0.
        Assert.Equal(300, CType(Member(page, "L_bar"), Control).Width)
        knx.write("6/1/2", dpt.toDPT("14.056", "50"), False)
        Pump(Function() Text("L_powerValue") = "50")
        Assert.Equal(0, CType(Member(page, "L_bar"), Control).Width)
        knx.write("6/1/1", dpt.toDPT("12.001", "12400"), False)
        Pump(Function() Text("L_energyValue") = "12400")
        knx.write("6/1/3", dpt.toDPT("1.001", "1"), False)
        ' A 1 on Main's fault address adds an "Error indicated" row and sets that meter set's
        ' fault.
        Pump(Function() Logged().Last()(0) = "Error indicated")
        Assert.Equal("1", CType(Member(page, "meterSets"), ArrayList)(0).fault)
        ' After the two rows from init come the two power telegrams and then the reading, in
        ' arrival order.
        Assert.Equal({"Instantaneous power", "Instantaneous power", "Meter reading"}, Logged().Skip(2).Take(3).Select(Function(r) r(0)).ToArray())
    End Sub

    <Fact>
    Public Sub ArrowsStepThroughTheMeters()
        Start()
        ' Previous is hidden on the first meter and Next on the last.
        Assert.False(Member(page, "B_prev").Visible)
        Click(Member(page, "B_next"))
        Assert.Equal("Garage", Text("L_meterTitel"))
        Assert.Equal("2(2)", Text("L_currentMeter"))
        Assert.False(Member(page, "B_next").Visible)
        Click(Member(page, "B_prev"))
        Assert.Equal("Main", Text("L_meterTitel"))
    End Sub

    <Fact>
    Public Sub MenuShowsExportsAndDeletesTheData()
        Start()
        Dim rows As Integer = Logged().Length
        Dim listed() As String = Nothing
        ' MenuJobs shows, exports and deletes. The shown list holds the dialog type, the header
        ' and one line per row, hence rows + 2. The delete empties the table.
        Assert.Contains("<VALUE>12345</VALUE>", MenuJobs(page, listed))
        Assert.Equal(rows + 2, listed.Length)
        Assert.Equal({"LogList1x", "Date|Time|Type|Name|Address|Value"}, listed.Take(2))
        Assert.Contains(listed, Function(r) r.EndsWith("|Meter reading|Main|6/1/1|12345"))
        Assert.Empty(Logged())
    End Sub

    <Fact>
    Public Sub FailedExportIsReportedInTheInfoBoxAt2x()
        Start()
        page.showMe(2)
        ' The GUID folder is never created, so saving fails and the page shows its error box. At
        ' double size that box is Info2x.
        Dim shown() As String = Export(page, Function(offered) IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"), "x.xml"))
        Assert.Equal("Info2x", shown(0))
        Assert.Contains("Error Meter", shown(1))
        Assert.Contains("Error exporting data:", shown(1))
    End Sub

    <Fact>
    Public Sub ZoomWithNoMeterLoaded()
        ' Without a licence no meters load. Zoom still resizes the empty page both ways.
        NoLicence()
        Start()
        Assert.Equal("No meters found", Text("L_meterTitel"))
        page.showMe(2)
        Assert.Equal(New Size(764, 430), page.Size)
        page.zoomMe(1)
        Assert.Equal(New Size(382, 215), page.Size)
    End Sub
End Class
