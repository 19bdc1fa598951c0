''' <summary>
''' The Logger page (007) as the main window joins it, behind the licence.
''' </summary>
Public Class LoggerTests
    Implements IDisposable

    Private sql As TB_sql.TB_sql = SeedCopy()
    Private knx As New KNX_gateway.KNX_connection
    Private dpt As New DPT_info.DPT_info.DPT_conversion
    Private page As scLogger.Logger
    Private window As Form

    Public Sub New()
        ' Under licence A, init tops Logger_object up to five rows.
        Licence("A")
        ' DataPoint3 is disabled, so only Temp and Count are monitored.
        Exec("INSERT INTO Logger_object VALUES ('DataPoint1', 'True', 'Temp', '5/1/1', '9.001', @0)", Chr(176) & "C")
        Exec("INSERT INTO Logger_object VALUES ('DataPoint2', 'True', 'Count', '5/1/2', '12.001', 'pcs')")
        Exec("INSERT INTO Logger_object VALUES ('DataPoint3', 'False', 'Spare', '5/1/3', '1.001', '')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If window IsNot Nothing Then window.Close()
        sql.closeSql()
        NoLicence()
    End Sub

    Private Sub Start()
        page = New scLogger.Logger
        page.init("softDesk", New langLib.Translation, sql, knx, dpt, TempLog())
        window = Host(page)
        page.showMe(1)
    End Sub

    Private Function Logged() As String()()
        Return Rows("SELECT LogName, Address, LogValue FROM Logger_data ORDER BY ObjectID")
    End Function

    <Fact>
    Public Sub InitMonitorsEnabledDataPointsAndTopsUpToTheRestriction()
        Start()
        Assert.Equal({"Temp", "Count"}, CType(Member(page, "loggerSets"), ArrayList).Cast(Of Object).Select(Function(s) CStr(s.logName)).ToArray())
        Assert.Equal(5, Rows("SELECT ObjectName FROM Logger_object").Length)
    End Sub

    <Fact>
    Public Sub TelegramIsDecodedLoggedAndListedOnTop()
        Start()
        ' Each value is logged with a space and its unit: 22 °C and 70000 pcs.
        knx.write("5/1/1", dpt.toDPT("9.001", "22"), False)
        knx.write("5/1/2", dpt.toDPT("12.001", "70000"), False)
        Pump(Function() Logged().Length = 2)
        Assert.Equal({"Temp", "5/1/1", "22 " & Chr(176) & "C"}, Logged()(0))
        Assert.Equal({"Count", "5/1/2", "70000 pcs"}, Logged()(1))
        ' The newest entry is listed on top, so Count comes before Temp.
        Assert.StartsWith("Count  -  70000 pcs" & vbNewLine & "Temp  -  22", Member(page, "L_list").Text)
    End Sub

    <Fact>
    Public Sub SetsOnOneAddressEachLogTheTelegram()
        ' DataPoint3 now watches 5/1/1 with an empty unit, so one telegram gives two rows and the
        ' copy's value ends in a bare space.
        Exec("UPDATE Logger_object SET Enable = 'True', LogName = 'Temp copy', Address = '5/1/1', DPT = '9.001' WHERE ObjectName = 'DataPoint3'")
        Start()
        knx.write("5/1/1", dpt.toDPT("9.001", "22"), False)
        Pump(Function() Logged().Length = 2)
        Assert.Equal({"Temp copy", "5/1/1", "22 "}, Logged()(1))
    End Sub

    <Fact>
    Public Sub MenuShowsExportsAndDeletesTheData()
        ' Angle brackets and the ampersand must come back unchanged from the parsed export and
        ' stay as typed in the list.
        Exec("UPDATE Logger_object SET LogName = 'Temp <in & out>' WHERE ObjectName = 'DataPoint1'")
        Start()
        knx.write("5/1/1", dpt.toDPT("9.001", "22"), False)
        Pump(Function() Logged().Length = 1)
        Dim listed() As String = Nothing
        Dim exported As String = MenuJobs(page, listed)
        Assert.Equal("Temp <in & out>", Xml.Linq.XDocument.Parse(exported).Root.Element("LOG_ITEM").Element("NAME").Value)
        Assert.Equal(3, listed.Length)
        Assert.Equal({"LogList1x", "Date|Time|Name|Address|Value"}, listed.Take(2))
        Assert.EndsWith("|Temp <in & out>|5/1/1|22 " & Chr(176) & "C", listed(2))
        ' The table and the list are empty afterwards, so the menu jobs delete as well.
        Assert.Empty(Logged())
        Assert.Equal("", Member(page, "L_list").Text)
    End Sub

    <Fact>
    Public Sub ZoomShowAndHide()
        Start()
        page.showMe(2)
        Assert.Equal(New Size(764, 430), page.Size)
        ' At zoom 2 the list measures 684 by 340.
        Assert.Equal(New Size(684, 340), CType(Member(page, "L_list"), Control).Size)
        page.hideMe()
        Assert.False(page.Visible)
    End Sub
End Class
