''' <summary>
''' The settings program (Configuration.exe) started from the program folder, on the program's
''' data file, with each plug-in's settings page and the licence page.
''' </summary>
Public Class ConfigurationTests
    Implements IDisposable

    ''' <summary>
    ''' Set by Start. Dispose closes it unless the test has already closed it, as the edit test
    ''' does.
    ''' </summary>
    Private form As Global.Configuration.Configuration

    Public Sub New()
        ' The data file as the main program's first start leaves it.
        FreshData()
        ' The seed database from the program folder is copied to the data file path, which the
        ' shared DataFile value then names.
        IO.Directory.CreateDirectory(DataPath & "Data")
        DataFile = DataPath & "Data/BuildingPortalSuite_data.mdb"
        IO.File.Copy(Folder & "Src/BPSd.mdb", DataFile)
        ' Under licence A each plug-in gets five numbered groups, as the first test lists.
        Licence("A")
        ' These tests run as Configuration.exe, and the edit test switches to
        ' BuildingPortalSuite.exe before it opens the main window.
        StartedAs("Configuration.exe")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing AndAlso Not form.IsDisposed Then form.Close()
        NoLicence()
    End Sub

    Private Sub Start()
        form = New Global.Configuration.Configuration
        form.Show()
        Pump(Function() form.Visible)
    End Sub

    ''' <summary>
    ''' Selecting the item is what brings its page up. Single throws if the title is missing or
    ''' listed twice, and the wait ends once a page is visible.
    ''' </summary>
    Private Function Open(ByVal titel As String) As Control
        Dim list As ListView = Member(form, "L_pages")
        list.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = titel).Selected = True
        Pump(Function() Shown() IsNot Nothing)
        Return Shown()
    End Function

    ''' <summary>
    ''' SingleOrDefault gives Nothing while no page is visible and throws if two are, so every call
    ''' also checks that only one page shows at a time.
    ''' </summary>
    Private Function Shown() As Control
        Return CType(Member(form, "pages"), ArrayList).Cast(Of Control).SingleOrDefault(Function(p) p.Visible)
    End Function

    Private Function Groups(ByVal page As Control) As String()
        Return CType(Member(page, "Pan_grp"), Control).Controls.Cast(Of Control).Select(Function(c) c.Text.Trim()).ToArray()
    End Function

    <Fact>
    Public Sub EachSettingsPageListsItsGroupsUpToTheRestriction()
        Start()
        ' License comes last, after the four plug-in pages.
        Assert.Equal({"Alarm", "Controller", "Logger", "Meter", "License"}, CType(Member(form, "L_pages"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        Assert.Equal({"General", "Audio", "Alarm 1", "Alarm 2", "Alarm 3", "Alarm 4", "Alarm 5"}, Groups(Open("Alarm")))
        Assert.Equal({"General", "Temperature", "Light", "Wind", "Rain", "Button 1", "Button 2", "Button 3", "Button 4", "Button 5"}, Groups(Open("Controller")))
        Assert.Equal({"DataPoint 1", "DataPoint 2", "DataPoint 3", "DataPoint 4", "DataPoint 5"}, Groups(Open("Logger")))
        Assert.Equal({"General", "Meter 1", "Meter 2", "Meter 3", "Meter 4", "Meter 5"}, Groups(Open("Meter")))
    End Sub

    <Fact>
    Public Sub EditsAreSavedOnLeavingAndReadBackByThePluginOnTheNextStart()
        Start()
        Dim page As Control = Open("Logger")
        Dim point As Control = CType(Member(page, "setArr"), ArrayList)(0)
        CType(Member(point, "P_0a"), RadioButton).Checked = True
        Member(point, "P_1").Text = "Outdoor"
        ' The handler is set before the click that opens the address dialog. It sets M to 5, Mi to
        ' 1 and S to 7, then adds and confirms, so P_2 reads 5/1/7.
        OnDialog(Sub(d)
                     CType(Member(d, "M"), NumericUpDown).Value = 5
                     CType(Member(d, "Mi"), NumericUpDown).Value = 1
                     CType(Member(d, "S"), NumericUpDown).Value = 7
                     Click(Member(d, "B_add"))
                     Click(Member(d, "B_ok"))
                 End Sub)
        Click(Member(point, "P_2"))
        Assert.Equal("5/1/7", Member(point, "P_2").Text)
        ' Picking 9 stores the type as 9.001.
        CType(Member(point, "P_3a"), ComboBox).SelectedItem = "9"
        Member(point, "P_4").Text = "C"
        ' Going to the next group saves this one.
        Click(CType(Member(page, "Pan_grp"), Control).Controls(1))
        ' Enable True comes from P_0a, followed by the name, address, type and unit typed above.
        Assert.Equal({"True", "Outdoor", "5/1/7", "9.001", "C"}, Rows("SELECT Enable, LogName, Address, DPT, Unit FROM Logger_object WHERE ObjectName = 'DataPoint1'").Single())
        Dim second As Control = CType(Member(page, "setArr"), ArrayList)(1)
        Member(second, "P_1").Text = "Spare"
        ' Leaving the page saves the group shown.
        Open("Meter")
        Assert.Equal("Spare", Rows("SELECT LogName FROM Logger_object WHERE ObjectName = 'DataPoint2'").Single()(0))
        ' The settings program is closed before the main window starts on the same data file.
        form.Close()
        StartedAs("BuildingPortalSuite.exe")
        Dim main As New Global.BuildingPortalSuite.BuildingPortalSuite
        main.Show()
        Try
            Dim logger As Object = CType(Member(main, "tabArr"), ArrayList)(3)
            Dim points As ArrayList = Member(logger, "loggerSets")
            ' Only DataPoint1 is enabled, so one set loads, with the address the settings page
            ' saved.
            Assert.Equal("5/1/7", points.Cast(Of Object).Single().address)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LicencePageWithoutTheInstalledProductIsLocked()
        NoLicence()
        Start()
        Assert.Equal("Installed product not found!", Texts(Open("License")))
    End Sub

    <Fact>
    Public Sub LicencePageShowsDemoModeAndRefusesAWrongKey()
        NoLicence()
        Installed("bpsk10")
        Start()
        Dim page As Control = Open("License")
        Assert.StartsWith("Your KNX software runs in demo mode.", Member(page, "L_licStatus").Text)
        Member(page, "T_user").Text = "Tester"
        ' This key does not match user Tester. The handler keeps the message text and closes the
        ' box so that PerformClick returns.
        Member(page, "T_licenseKey").Text = "120-340-560"
        Dim answer As String = ""
        OnDialog(Sub(d)
                     answer = Member(d, "msgbox_text")
                     d.Close()
                 End Sub)
        CType(Member(page, "B_activatePaste"), Button).PerformClick()
        Assert.Contains("Wrong user name or license number!", answer)
        Assert.Null(RegValue("", "LicId"))
    End Sub

    <Fact>
    Public Sub ComponentToolSetsTheRestrictionsThePluginsHonour()
        NoLicence()
        Installed("bpsk10")
        Start()
        Dim page As Control = Open("License")
        OnDialog(Sub(tool)
                     For Each panel As Control In Member(tool, "P_comp").Controls
                         ' Index 2 for the Logger panel, index 1 for every other panel.
                         CType(Member(panel, "C_antal"), ComboBox).SelectedIndex = If(Member(panel, "L_name").Text = "Logger", 2, 1)
                     Next
                     CType(Member(tool, "OK_Button"), Button).PerformClick()
                 End Sub)
        CType(Member(page, "B_bps"), Button).PerformClick()
        ' Index 2 gives suffix 0B and index 1 gives 0A, both under each plug-in's key and in
        ' LicApp.
        Assert.Equal("0B", RegValue("\scLogger", "Suffix"))
        Assert.Equal("0A", RegValue("\scAlarm", "Suffix"))
        Assert.Contains("L0B", RegValue("", "LicApp"))
        Assert.Contains("M0A", RegValue("", "LicApp"))
        ' A new Logger on a fresh seed copy reads the suffix: with 0B it tops Logger_object up to
        ' ten rows, against five under licence A in LoggerTests.
        Dim sql As TB_sql.TB_sql = SeedCopy()
        Try
            Dim logger As New scLogger.Logger
            logger.init("softDesk", New langLib.Translation, sql, New KNX_gateway.KNX_connection, New DPT_info.DPT_info.DPT_conversion, TempLog())
            Assert.Equal(10, Rows("SELECT ObjectName FROM Logger_object").Length)
        Finally
            sql.closeSql()
        End Try
    End Sub
End Class
