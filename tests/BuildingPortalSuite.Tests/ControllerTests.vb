''' <summary>
''' The Controller page (006) and its buttons as the main window joins them, behind the licence.
''' </summary>
Public Class ControllerTests
    Implements IDisposable

    Private sql As TB_sql.TB_sql = SeedCopy()
    Private knx As New KNX_gateway.KNX_connection
    Private dpt As New DPT_info.DPT_info.DPT_conversion
    Private page As scController.Controller
    Private window As Form

    Public Sub New()
        ' Under licence B, init tops Controller_object up to ten Button rows, as the first test
        ' counts.
        Licence("B")
        Dim row As Integer = 0
        ' Each array is one button: function, label, then up to three parameters. The switch keeps
        ' both its addresses in one parameter, the scene keeps address, scene number 3 and a flag,
        ' and the value button keeps its type and the value 21.
        For Each b As String() In {New String() {"Switch", "Lamp", "4/1/1, 4/1/2", "Toggle", ""},
                                   New String() {"Dimming", "Hall", "4/2/1", "4/2/2", "4/2/3"},
                                   New String() {"Shutter", "Blind", "4/3/1", "4/3/2", "4/3/3"},
                                   New String() {"Scene", "Evening", "4/4/1", "3", "True"},
                                   New String() {"Value", "Heat", "4/5/1", "DPT 9.00x (2 byte)", "21"},
                                   New String() {"RGB control", "Strip", "4/6/1", "4/6/2", "4/6/3"}}
            row += 1
            ' Rows are named Button1 to Button6 in list order.
            Exec("INSERT INTO Controller_object VALUES (@0, @1, @2, @3, @4, @5)", "Button" & row, b(0), b(1), b(2), b(3), b(4))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If window IsNot Nothing Then window.Close()
        sql.closeSql()
        NoLicence()
    End Sub

    Private Sub Start()
        page = New scController.Controller
        page.init("softDesk", New langLib.Translation, sql, knx, dpt, TempLog())
        window = Host(page)
        page.showMe(1)
    End Sub

    ''' <summary>
    ''' OfType filters by class and Single throws unless exactly one such button exists, so each
    ''' kind appears once.
    ''' </summary>
    Private Function Button(Of T As Control)() As T
        Return CType(Member(page, "P_controls"), Control).Controls.OfType(Of T)().Single()
    End Function

    ''' <summary>
    ''' The last telegram on the address, decoded; "" while there is none.
    ''' </summary>
    Private Function Sent(ByVal address As String, ByVal type As String) As String
        Try
            ' Any exception from the read or the decoding yields "", so a Pump waiting on a value
            ' keeps waiting instead of failing.
            Return dpt.fromDPT(type, knx.read(address))
        Catch ex As Exception
            Return ""
        End Try
    End Function

    <Fact>
    Public Sub InitReadsTheWeatherAndTelegramsKeepItCurrent()
        Dim n As Integer = 0
        ' Temperature, Wind, Light and Rain get 3/1/1 to 3/1/4, in that order.
        For Each w As String In {"Temperature", "Wind", "Light", "Rain"}
            n += 1
            Exec("UPDATE Controller_object SET Function = 'Enabled', Parameter1 = @1 WHERE ObjectName = @0", w, "3/1/" & n)
        Next
        ' Light, on 3/1/3, gets no value before Start, so it shows ?? lux.
        knx.write("3/1/1", dpt.toDPT("9.001", "21"), False)
        knx.write("3/1/2", dpt.toDPT("9.001", "4"), False)
        knx.write("3/1/4", dpt.toDPT("1.001", "1"), False)
        Start()
        Dim ws As Control = Member(page, "P_ws")
        Assert.Equal("21" & Chr(176) & "C", Member(ws, "L_temp").Text)
        Assert.Equal("4 m/s", Member(ws, "L_wind").Text)
        Assert.Equal("?? lux", Member(ws, "L_light").Text)
        Assert.True(Member(ws, "I_rain").Visible)
        ' Buttons up to the restriction: six configured, four more without function.
        Assert.Equal(10, Rows("SELECT ObjectName FROM Controller_object WHERE ObjectName LIKE 'Button%'").Length)
        ' Only the six configured rows get a control.
        Assert.Equal(6, CType(Member(page, "P_controls"), Control).Controls.Count)
        knx.write("3/1/1", dpt.toDPT("9.001", "-5"), False)
        knx.write("3/1/3", dpt.toDPT("9.001", "800"), False)
        knx.write("3/1/4", dpt.toDPT("1.001", "0"), False)
        ' Telegrams after Start update the panel. The wait ends on the rain icon, and the other
        ' values are then checked.
        Pump(Function() Not Member(ws, "I_rain").Visible)
        Assert.Equal("-5" & Chr(176) & "C", Member(ws, "L_temp").Text)
        Assert.Equal("800 lux", Member(ws, "L_light").Text)
    End Sub

    <Fact>
    Public Sub SwitchTogglesItsFirstAddressAndFollowsTheBus()
        Start()
        Dim b As scController.cBSwitch = Button(Of scController.cBSwitch)()
        Dim label As Label = Member(b, "L_button")
        Assert.Equal("Lamp", label.Text)
        ' The first click switches on: 1 on 4/1/1, and the lamp image shows.
        Click(label)
        Assert.Equal("1", Sent("4/1/1", "1.001"))
        Assert.NotNull(label.Image)
        ' The second address reports the lamp off, so the next click switches it on again.
        knx.write("4/1/2", dpt.toDPT("1.001", "0"), False)
        Pump(Function() label.Image Is Nothing)
        ' A 1 on the first address also sets the image, so this click switches off with 0.
        knx.write("4/1/1", dpt.toDPT("1.001", "1"), False)
        Pump(Function() label.Image IsNot Nothing)
        Click(label)
        Assert.Equal("0", Sent("4/1/1", "1.001"))
        Assert.Null(label.Image)
    End Sub

    <Fact>
    Public Sub DimmingSwitchesOnAShortPressAndDimsWhileHeld()
        ' The status address gives the 40% in the label.
        knx.write("4/2/3", dpt.toDPT("5.004", "40"), False)
        Start()
        Dim b As scController.cBDimming = Button(Of scController.cBDimming)()
        Dim up As Control = Member(b, "B_up")
        Dim down As Control = Member(b, "B_down")
        Assert.Equal("Hall 40%", Member(b, "L_button").Text)
        ' A press with an immediate release counts as short and switches with 1 on 4/2/1.
        Press(up)
        Release(up)
        Assert.Equal("1", Sent("4/2/1", "1.001"))
        Pump(Function() Member(b, "L_button").Image IsNot Nothing)
        ' Held, the button sends 1 on 4/2/2 within three seconds, and the release sends 0 there.
        Press(down)
        Pump(Function() Sent("4/2/2", "3.007") = "1", 3000)
        Release(down)
        Assert.Equal("0", Sent("4/2/2", "3.007"))
        knx.write("4/2/3", dpt.toDPT("5.004", "12"), False)
        Pump(Function() Member(b, "L_button").Text = "Hall 12%")
    End Sub

    <Fact>
    Public Sub ShutterSendsShortAndLongPressesToTheirAddresses()
        Start()
        Dim b As scController.cBShutter = Button(Of scController.cBShutter)()
        Dim up As Control = Member(b, "B_up")
        Dim down As Control = Member(b, "B_down")
        ' A click right after Press is short: 0 on 4/3/1.
        Press(up)
        Click(up)
        Assert.Equal("0", Sent("4/3/1", "1.001"))
        ' Held 1500 ms before the release, it is long: 1 on 4/3/2.
        Press(down)
        Pump(1500)
        Click(down)
        Assert.Equal("1", Sent("4/3/2", "1.001"))
    End Sub

    <Fact>
    Public Sub SceneRecallsOnAClickAndSavesOnAFiveSecondHold()
        Start()
        Dim label As Control = Member(Button(Of scController.cBScene)(), "L_button")
        ' With scene parameter 3, a click sends 2, and a hold of five seconds sends 130, which is
        ' 2 plus 128. Pump allows seven seconds.
        Press(label)
        Click(label)
        Assert.Equal("2", Sent("4/4/1", "5.004"))
        Press(label)
        Pump(Function() Sent("4/4/1", "5.004") = "130", 7000)
        Click(label)
        Assert.Equal("130", Sent("4/4/1", "5.004"))
    End Sub

    <Fact>
    Public Sub ValueButtonSendsItsValue()
        Start()
        Click(Member(Button(Of scController.cBValue)(), "L_button"))
        Assert.Equal("21", Sent("4/5/1", "9.001"))
    End Sub

    <Fact>
    Public Sub RgbButtonSendsThePickedColourAndShowsTheBusState()
        ' The three addresses carry red, green and blue, read back as the status colour 10, 20,
        ' 30.
        knx.write("4/6/1", dpt.toDPT("5.004", "10"), False)
        knx.write("4/6/2", dpt.toDPT("5.004", "20"), False)
        knx.write("4/6/3", dpt.toDPT("5.004", "30"), False)
        Start()
        Dim b As scController.cBRGBcontrol = Button(Of scController.cBRGBcontrol)()
        Dim status As Control = Member(b, "L_status")
        Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), status.BackColor.ToArgb())
        OnDialog(Sub(wheel)
                     Assert.IsType(Of toolLibRGB.ColorWheel1x)(wheel)
                     SetMember(wheel, "selectedColor", Color.FromArgb(200, 100, 50))
                     Click(Find(wheel, "B_ok"))
                 End Sub)
        Click(Member(b, "L_button"))
        Assert.Equal({"200", "100", "50"}, {Sent("4/6/1", "5.004"), Sent("4/6/2", "5.004"), Sent("4/6/3", "5.004")})
        ' A green change on the bus alone reaches the status colour.
        knx.write("4/6/2", dpt.toDPT("5.004", "77"), False)
        Pump(Function() status.BackColor.G = 77)
    End Sub

    <Fact>
    Public Sub PageArrowsScrollTheButtonPages()
        ' Licence C gives five button pages, shown as 1(5).
        Licence("C")
        Start()
        Dim pages As Control = Member(page, "P_controls")
        Assert.Equal("1(5)", Member(page, "L_currentPage").Text)
        Click(Member(page, "B_nextPage"))
        Assert.Equal("2(5)", Member(page, "L_currentPage").Text)
        ' One page step moves the panel up 140 pixels at zoom 1, and the previous arrow shows only
        ' off the first page.
        Assert.Equal(-140, pages.Top)
        Assert.True(Member(page, "B_prevPage").Visible)
        Click(Member(page, "B_prevPage"))
        Assert.Equal(0, pages.Top)
        Assert.False(Member(page, "B_prevPage").Visible)
    End Sub

    <Fact>
    Public Sub ZoomScalesThePageAndItsButtons()
        Start()
        page.showMe(2)
        Assert.Equal(New Size(764, 430), page.Size)
        ' At zoom 2 the dimming button measures 260 by 44.
        Assert.Equal(New Size(260, 44), Button(Of scController.cBDimming)().Size)
        page.hideMe()
        Assert.False(page.Visible)
    End Sub
End Class
