' Runs the main window of a building control portal. At load it prepares the data folder, opens
' the log, the database and the KNX connection, and reads the settings row. It then builds a row
' of pages: a home page followed by components loaded from DLLs that the database lists. tabArr
' and tabPara hold these pages side by side with the same index, currentTab picks the one shown,
' and scrollTab and jumpToTab switch between them. zoomMe switches the whole layout between single
' and double scale by multiplying fixed bounds by the zoom value. Closing the form runs
' HomeSuite_Close through FormClosing, which releases the log, database, KNX and every page.
Imports TB_sql
Imports KNX_gateway
Imports DPT_info

Public Partial Class BuildingPortalSuite
#Region "Programdata"
    ''' <summary>
    ''' Key handed to the KNX connection, the language library, every component and every dialog.
    ''' </summary>
    Private pKey As String = "softDesk"
    Private appPath As String
    Private dataPath As String
    Private produktFamilj As String = "BuildingPortalSuite"
    ''' <summary>
    ''' Sent to the KNX driver when it opens; checkProductVersion may replace it with a longer
    ''' registry value that starts with it.
    ''' </summary>
    Private produktVersion As String = "bpsk10"

    ''' <summary>
    ''' Created in HomeSuite_Load only after checkFiles succeeds, so it is still Nothing if that
    ''' check fails.
    ''' </summary>
    Private log As logTools.log

    ''' <summary>
    ''' Default only; getParameters overwrites it from the database before l.init uses it.
    ''' </summary>
    Private language As String = "English"
    ''' <summary>
    ''' After l.init, l.word returns the text for the chosen language.
    ''' </summary>
    Private l As New langLib.Translation
#End Region

#Region "Forminställningar"
    ''' <summary>
    ''' The values 1 and 2 double as the scale factor, since zoomMe multiplies every bound by the
    ''' current zoom.
    ''' </summary>
    Private Enum zoomE As Integer
        Size1x = 1
        Size2x = 2
    End Enum

    ''' <summary>
    ''' Offsets that centre the 768 by 640 layout on a maximised form; zoomMe sets them only in fill
    ''' mode and resets them to 0 when fill mode returns to single scale.
    ''' </summary>
    Private dx As Integer = 0
    Private dy As Integer = 0
    Private zoom As zoomE = zoomE.Size1x

    ''' <summary>
    ''' Each 2x font is twice the point size of its 1x partner, so text scales with the layout.
    ''' </summary>
    Private FontTopTitel1x As New Drawing.Font(New FontFamily("Arial"), 8, FontStyle.Regular)
    Private FontTopTitel2x As New Drawing.Font(New FontFamily("Arial"), 16, FontStyle.Regular)
    Private FontTitel1x As New Drawing.Font(New FontFamily("Arial"), 11, FontStyle.Bold)
    Private FontTitel2x As New Drawing.Font(New FontFamily("Arial"), 22, FontStyle.Bold)

    ''' <summary>
    ''' Raises sysControl, which SysEvents handles.
    ''' </summary>
    Private WithEvents sys As SysFrame
    ''' <summary>
    ''' Drag state for moving the window by its top pane; moveX and moveY hold the grab point inside
    ''' the pane.
    ''' </summary>
    Private moveStatus As Boolean
    Private moveX As Integer = 0
    Private moveY As Integer = 0
#End Region

#Region "Program"
    ''' <summary>
    ''' Window outlines: 1x and 2x cut the two top corners, and shapeFill covers the whole screen
    ''' for fill mode.
    ''' </summary>
    Dim shape1x As New Drawing2D.GraphicsPath
    Dim shape2x As New Drawing2D.GraphicsPath
    Dim shapeFill As New Drawing2D.GraphicsPath
    ''' <summary>
    ''' Both flags come from the database in getParameters; fillBg makes double scale maximise over
    ''' the screen.
    ''' </summary>
    Dim fillBg As Boolean = False
    Dim startHidden As Boolean = False

    Dim sql As TB_sql.TB_sql
    ''' <summary>
    ''' sqlOpened and knxOpened record whether each open succeeded, so the close path only closes
    ''' what opened.
    ''' </summary>
    Dim sqlOpened As Boolean = False
    Private WithEvents knx As KNX_gateway.KNX_connection
    Dim knxOpened As Boolean = False
    ''' <summary>
    ''' Created once and handed to every component together with sql, knx and log.
    ''' </summary>
    Dim dpt As New DPT_info.DPT_info.DPT_conversion

    Dim dataLoaded As Boolean = False
    ''' <summary>
    ''' tabsLoaded is set only when at least one component loaded besides home.
    ''' </summary>
    Dim tabsLoaded As Boolean = False

    ''' <summary>
    ''' Late-bound holder for the component being created in loadTabs, cleared after the loop.
    ''' </summary>
    Dim obj As Object
    ''' <summary>
    ''' currentTab indexes tabArr and tabPara; tabNo counts the pages loaded, home included.
    ''' </summary>
    Dim currentTab As Integer = 0
    Dim tabNo As Integer = 0

    'Arraylist
    Dim tabArr As New ArrayList
    ''' <summary>
    ''' Each entry is a string array whose item 1 is the page title and item 2 is "True" when the
    ''' page has its own menu.
    ''' </summary>
    Dim tabPara As New ArrayList
#End Region

#Region "Programstart"
    ''' <summary>
    ''' Startup order matters: the folders must exist before the log opens, checkProductVersion must
    ''' run before openKNX sends produktVersion, and getParameters must set language before l.init.
    ''' </summary>
    Private Sub HomeSuite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Mappstruktur
        appPath = Windows.Forms.Application.ExecutablePath
        ' Keeps the folder with its trailing separator. "C:\Apps\BPS\BPS.exe" becomes
        ' "C:\Apps\BPS\", and "/opt/BPS/BPS.exe" becomes "/opt/BPS/".
        appPath = appPath.Substring(0, appPath.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)
        ' Takes the drive root from the program path. A program on D: keeps its data under
        ' "D:\ProgramData\...", and one under Mono under "/ProgramData/...".
        dataPath = appPath.Substring(0, appPath.IndexOf(IO.Path.DirectorySeparatorChar) + 1) & "ProgramData\PeldeLor\BuildingPortalSuite\"

        'Kontrollera datafiler
        If checkFiles() = False Then
            info("Error initialising", "Error linking to data")
            Me.Close()
            ' Nothing below can run without the data and log folders.
            Exit Sub
        End If

        'Starta LOG
        makeShapes()
        ' The file name carries the current date in yyyy-MM-dd form, so each day gets its own log
        ' file.
        log = New logTools.log(dataPath, "BuildingPortalSuite_events_" & Now.Date.ToString("yyyy-MM-dd") & ".log")
        log.log("Sys", "BuildingPortalSuite loading...")

        'Kontrollera BuildingPortalSuite-version
        checkProductVersion()

        'Öppna databaskopplingar
        openSQL()
        ' Failures in openSQL and openKNX are only logged here; the check further down decides
        ' whether pages load.
        openKNX()

        'Starta program
        getParameters()
        Try
            l.init(pKey, language)
        Catch ex As Exception
            log.log("Sys-(eX)", "Sys-1: Error opening language support")
            info("Error initialising", "Error opening language support")
            Me.Close()
            ' The close has already closed the database and KNX, so no page is loaded.
            Exit Sub
        End Try
        'Initiera huvudformulär
        initForm()

        'Starta gränssnitt
        If sqlOpened = True And dataLoaded = True Then
            ' Pages need both an open database and the settings row; without them the window stays
            ' up with no pages.
            loadTabs()
        Else
            log.log("Sys-(eX)", "Sys-1: Error opening components")
            info("Error initialising", "Error opening components")
        End If
    End Sub
#End Region

#Region "Menystruktur"
    'Programnedläggning/avslut
    Private Sub HomeSuite_Close()
        'Börja nedläggning
        Try
            ' Wrapped because log is still Nothing when checkFiles failed before the log was
            ' created.
            log.log("Sys", "BuildingPortalSuite closing...")
        Catch ex As Exception
        End Try
        l.close()

        'Stäng anslutningar
        If sqlOpened = True Then
            Try
                sql.closeSql()
                log.log("Sys", "SQL Database closed")
            Catch ex As Exception
                log.log("Sys-(eX)", "SQL-1: Couldn't close database")
                log.log("Sys-(eX)", "SQL-2: " & ex.Message)
            End Try
        End If

        'KNX
        If knxOpened = True Then
            Try
                knx.close()
                log.log("Sys", "KNX closed")
            Catch ex As Exception
                log.log("Sys-(eX)", "KNX-1: Couldn't close KNX driver")
                log.log("Sys-(eX)", "KNX-2: " & ex.Message)
            End Try
        End If

        'Stäng alla program
        For i As Integer = 0 To tabArr.Count - 1
            ' Calls closeMe late-bound on the home page and on each loaded component, in load
            ' order.
            tabArr(i).closeMe()
        Next

        ' Removes the tray icon so it does not linger after exit.
        TaskIcon.Dispose()

        'Stäng LOG
        Try
            log.log("Sys", "BuildingPortalSuite closed")
            log.close()
        Catch ex As Exception
        End Try
    End Sub

    'Öppna databas
    Private Sub openSQL()
        Try
            sql = New TB_sql.TB_sql
            ' Opens the database file that checkFiles copied into the data folder if it was
            ' absent.
            sql.open(dataPath & "Data\", "BuildingPortalSuite_data.mdb", "<database-password>")
            sqlOpened = True
            log.log("Sys", "SQL database loaded ok")
        Catch ex As Exception
            sqlOpened = False
            log.log("Sys-(eX)", "SQL-1: Couldn't load database")
            log.log("Sys-(eX)", "SQL-2: " & ex.Message)
        End Try
    End Sub

    'Öppna KNX
    Private Sub openKNX()
        Try
            knx = New KNX_gateway.KNX_connection
            ' The driver's answer text goes straight into the log.
            Dim answer As String = knx.open(pKey, produktFamilj, produktVersion)
            log.log("Sys", answer)
            knxOpened = True
            log.log("Sys", "KNX loaded ok")
        Catch ex As Exception
            knxOpened = False
            log.log("Sys-(eX)", "KNX-1: Couldn't load KNX driver")
            log.log("Sys-(eX)", "KNX-2: " & ex.Message)
        End Try
    End Sub

    'Läs inställningar
    Private Sub getParameters()
        Try
            ' Columns are read by position, so the row must hold language, the fill flag and the
            ' hidden flag as its second to fourth columns; CBool accepts the strings "True" and
            ' "False".
            Dim para() As String = sql.getRow("SELECT * FROM BuildingPortalSuite WHERE ObjectName = 'BuildingPortalSuite'")
            language = para(1)
            fillBg = CBool(para(2))
            startHidden = CBool(para(3))
            ' Set only after all three values convert; any failure, including a database that
            ' never opened, leaves it False.
            dataLoaded = True
        Catch ex As Exception
            log.log("Sys-(eX)", "Sys-1: Couldn't load parameters")
            log.log("Sys-(eX)", "Sys-2: " & ex.Message)
            dataLoaded = False
        End Try
    End Sub

    'Läs produktversion
    Private Sub checkProductVersion()
        Dim licApp As String
        Dim users As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.Users
        Try
            ' HKEY_USERS\S-1-5-18 is the LocalSystem account's hive. If the key is missing,
            ' OpenSubKey returns Nothing and the next line throws, which the empty Catch absorbs,
            ' so the built-in version stays.
            Dim licKey As Microsoft.Win32.RegistryKey = users.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\BuildingPortalSuite", False)
            licApp = CStr(licKey.GetValue("LicApp"))
            licKey.Close()
            licKey = Nothing
            ' Only a value extending the built-in prefix is taken: with "bpsk10", a stored
            ' "bpsk10x" becomes the version while "bpsk9" is ignored.
            If licApp.StartsWith(produktVersion) Then produktVersion = licApp
        Catch ex As Exception
        End Try
    End Sub

    'Kontrollera datafiler
    Private Function checkFiles() As Boolean
        Try
            ' Seeds the database and the day's log from template files in Src beside the program;
            ' any folder or copy failure returns False and stops startup.
            checkAndMove(appPath & "Src\", "BPSd.mdb", dataPath & "Data\", "BuildingPortalSuite_data.mdb")
            checkAndMove(appPath & "Src\", "BPSe.log", dataPath & "Logs\", "BuildingPortalSuite_events_" & Now.Date.ToString("yyyy-MM-dd") & ".log")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies only when the target is absent, so an existing file is never overwritten; it creates
    ''' the target folder first because CopyTo needs it.
    ''' </summary>
    Private Sub checkAndMove(ByVal pathSrc As String, ByVal nameSrc As String, ByVal pathTo As String, ByVal nameTo As String)
        Dim target As New System.IO.FileInfo(pathTo & nameTo)
        Dim folder As System.IO.DirectoryInfo
        Dim source As System.IO.FileInfo
        If Not target.Exists Then
            folder = New System.IO.DirectoryInfo(pathTo)
            If Not folder.Exists Then folder.Create()
            source = New System.IO.FileInfo(pathSrc & nameSrc)
            source.CopyTo(pathTo & nameTo)
        End If
    End Sub

    'Lista tillgängliga komponent
    Private Sub loadTabs()
        Try
            Dim cAssembly As System.Reflection.Assembly
            Dim tab() As String

            'Load home
            Dim home As HomeTab = New HomeTab
            ' Home goes in first so it always holds index 0, which Bs_home and scrollTab("HOME")
            ' rely on.
            home.init(l)
            tabArr.Add(home)
            Pan.Controls.Add(home)
            ' Home's row mirrors a Tab row: name, translated title, and "False" so the page menu
            ' button stays hidden.
            Dim homePara() As String = {"BuildingPortalSuite", l.word("Home"), "False", "False", ""}
            tabPara.Add(homePara)
            ' Home raises menuControl when one of its buttons is pressed, and homeBt_click turns
            ' that into a jump.
            AddHandler home.menuControl, AddressOf homeBt_click
            tabNo += 1

            'Load and initiate components
            ' Only enabled rows are loaded, and TabOrder sets the page order after home.
            Dim tabs As ArrayList = sql.getTable("SELECT TabName, Titel, HasMenu, Description FROM Tab WHERE Enabled = 'True' ORDER BY TabOrder ASC")
            For Each tab In tabs
                If checkTab(tab(0)) <> "MISSING" Then
                    Try
                        ' Components follow a naming rule: TabName "Light" loads "scLight.dll"
                        ' from the program folder and creates the type "scLight.Light".
                        cAssembly = System.Reflection.Assembly.LoadFile(appPath & "sc" & tab(0) & ".dll")
                        obj = cAssembly.CreateInstance("sc" & tab(0) & "." & tab(0))
                        ' Every component gets the same shared services. A throw while loading,
                        ' creating or initialising skips the component before anything is added,
                        ' shows the message, and the loop goes on.
                        obj.init(pKey, l, sql, knx, dpt, log)
                        tabArr.Add(obj)
                        Pan.Controls.Add(obj)
                        tabPara.Add(tab)
                        tabNo += 1
                        ' The button number is tabNo - 1, the index this page has just taken in
                        ' tabArr. That lets homeBt_click pass it straight to jumpToTab.
                        home.makeButton(tabNo - 1, tab(0), tab(3), obj.getBtImage(1), obj.getBtImage(2))
                        log.log("Sys", "Component found and loaded [" & tab(0) & "]")
                    Catch ex As Exception
                        info("Error", ex.Message)
                    End Try
                End If
            Next
            obj = Nothing
            cAssembly = Nothing

            ' tabNo above 1 means at least one component loaded besides home; only then do the
            ' navigation buttons appear.
            If tabNo > 1 Then
                Bs_next.Visible = True
                Bs_home.Visible = True
                Bs_prev.Visible = True
            End If

            'Klar
            If tabNo > 1 Then
                tabsLoaded = True
                log.log("Sys", "Components loaded ok (" & tabNo - 1 & " components found)")
                ' "HOME" matches no case in scrollTab, so currentTab stays 0 and the home page is
                ' shown.
                scrollTab("HOME")
            End If

            tabs = Nothing
            tab = Nothing
        Catch ex As Exception
            log.log("Sys-(eX)", "Sys-1. Error loading components")
            log.log("Sys-(eX)", "Sys-2: " & ex.Message)
            info("Error", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a status word rather than a Boolean; loadTabs compares it with "MISSING".
    ''' </summary>
    Private Function checkTab(ByVal tab As String) As String
        Dim u As System.IO.FileInfo = New System.IO.FileInfo(appPath & "sc" & tab & ".dll")
        If u.Exists = True Then
            Return "OK"
        Else
            Return "MISSING"
        End If
    End Function

    ''' <summary>
    ''' Moves one page forward or back with wrap-around: with tabNo 4, NEXT from 3 gives 0 and PREV
    ''' from 0 gives 3. Any other dir just shows the current page again.
    ''' </summary>
    Private Sub scrollTab(ByVal dir As String)
        Dim tab As Integer = currentTab

        'ändra aktivt tab
        Select Case dir
            Case "NEXT"
                currentTab = currentTab + 1
            Case "PREV"
                currentTab = currentTab - 1
        End Select
        If currentTab >= tabNo Then
            currentTab = 0
        ElseIf currentTab < 0 Then
            currentTab = tabNo - 1
        End If
        L_titel.Text = tabPara(currentTab)(1)
        If tabPara(currentTab)(2) = "True" Then
            Bs_tabMenu.Visible = True
        Else
            Bs_tabMenu.Visible = False
        End If
        ' The new page is shown at the current zoom before the old one is hidden. The old one is
        ' hidden only when the index changed, so a refresh does not hide the page on display.
        tabArr(currentTab).showMe(zoom)
        If tab <> currentTab Then
            tabArr(tab).hideMe()
        End If
    End Sub

    ''' <summary>
    ''' Out-of-range numbers are ignored, so a button number outside the loaded pages does nothing.
    ''' </summary>
    Private Sub jumpToTab(ByVal no As Integer)
        If no >= 0 And no <= tabNo - 1 Then
            Dim tab As Integer = currentTab
            currentTab = no
            L_titel.Text = tabPara(currentTab)(1)
            If tabPara(currentTab)(2) = "True" Then
                Bs_tabMenu.Visible = True
            Else
                Bs_tabMenu.Visible = False
            End If
            tabArr(currentTab).showMe(zoom)
            If tab <> currentTab Then
                tabArr(tab).hideMe()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The 1x outline is 384 wide with 3-pixel diagonal cuts at both top corners and square bottom
    ''' corners; 2x doubles every coordinate. zoomMe makes the window 320 high, so the window bounds
    ''' clip the lower part of the outline.
    ''' </summary>
    Private Sub makeShapes()
        shape1x.AddLine(0, 3, 3, 0)
        shape1x.AddLine(3, 0, 381, 0)
        shape1x.AddLine(381, 0, 384, 3)
        shape1x.AddLine(384, 3, 384, 384)
        shape1x.AddLine(384, 384, 0, 384)
        shape1x.AddLine(0, 384, 0, 3)

        shape2x.AddLine(0, 6, 6, 0)
        shape2x.AddLine(6, 0, 762, 0)
        shape2x.AddLine(762, 0, 768, 6)
        shape2x.AddLine(768, 6, 768, 768)
        shape2x.AddLine(768, 768, 0, 768)
        shape2x.AddLine(0, 768, 0, 6)

        ' Screen bounds, used as the region when double scale fills the screen.
        shapeFill.AddRectangle(My.Computer.Screen.Bounds)

        ' The window starts with the single-scale outline.
        Me.Region = New Drawing.Region(shape1x)
    End Sub
#End Region

#Region "Gränssnitt"
    'Inställningar och formulär
    Private Sub initForm()
        'sys
        sys = New SysFrame
        ' Added in code and then brought to front, so it draws over the designer controls.
        Me.Controls.Add(sys)
        sys.BringToFront()

        ' These are the same bounds zoomMe gives Pan at single scale with no offset.
        Pan.SetBounds(1, 80, 382, 215)

        'färger
        Me.BackColor = Color.FromArgb(61, 61, 61)
        ToolTip.BackColor = Color.FromArgb(47, 47, 47)

        ' Only non-English texts go through l.word; in English the existing control texts stay.
        If Not language = "English" Then
            TaskMenuHide.Text = l.word("Hide") & " BuildingPortalSuite"
            TaskMenuOpen.Text = l.word("Show") & " BuildingPortalSuite"
            TaskMenuClose.Text = l.word("Close") & " BuildingPortalSuite"
            TaskIcon.BalloonTipText = l.word("BuildingPortalSuite is hidden but still running.") & vbCrLf & l.word("All communication with KNX are still open.")

            ToolTip.SetToolTip(Bs_prev, l.word("Previous page"))
            ToolTip.SetToolTip(Bs_home, l.word("Home"))
            ToolTip.SetToolTip(Bs_next, l.word("Next page"))
            ToolTip.SetToolTip(Bs_status, l.word("Open log"))
            ToolTip.SetToolTip(Bs_tabNotify, l.word("Jump to page"))
            ToolTip.SetToolTip(Bs_tabMenu, l.word("Menu for current page"))
            ToolTip.SetToolTip(Bs_settings, l.word("Settings"))
            ToolTip.SetToolTip(Bs_om, l.word("About") & " BuildingPortalSuite")
            ToolTip.SetToolTip(Bs_zoom, l.word("Scale up"))
        End If
    End Sub

    'Stortlekshantering
    Private Sub zoomMe(ByVal size As Integer)
        ' size arrives as an Integer and is stored as the enum, so callers pass zoomE values. Only
        ' the page on display is rescaled here; the others get the zoom through showMe when they
        ' are next shown.
        zoom = size

        Select Case zoom
            Case zoomE.Size1x
                Me.BackgroundImage = My.Resources.Bak_sv_small
                If fillBg = True Then
                    Me.WindowState = FormWindowState.Normal
                    ' Centres the window on the screen: on a 1920 by 1080 screen it goes to 768,
                    ' 380 at 384 by 320.
                    Me.SetBounds(My.Computer.Screen.Bounds.Width / 2 - 192, My.Computer.Screen.Bounds.Height / 2 - 160, 384, 320)
                    dx = 0
                    dy = 0
                Else
                    ' Shifting by half the size difference keeps the centre fixed: a 768 by 640
                    ' window at 100, 100 becomes 384 by 320 at 292, 260, both centred on 484, 420.
                    Me.SetBounds(Location.X + 192, Location.Y + 160, 384, 320)
                End If
                TopTitel.Font = FontTopTitel1x
                L_titel.Font = FontTitel1x

                sys.Visible = True

                Bs_prev.Image = My.Resources.Icon_prev_small
                Bs_home.Image = My.Resources.Icon_home_small
                Bs_next.Image = My.Resources.Icon_next_small
                Bs_status.Image = My.Resources.Icon_con_small
                Bs_tabNotify.Image = My.Resources.Icon_tabNotify_small
                Bs_tabMenu.Image = My.Resources.Icon_tabMenu_small
                Bs_settings.Image = My.Resources.Icon_settings_small
                Bs_om.Image = My.Resources.Icon_om_small
                Bs_zoom.Image = My.Resources.Icon_zoomUpp
                ToolTip.SetToolTip(Bs_zoom, l.word("Scale up"))

                Me.Region = New Drawing.Region(shape1x)
            Case zoomE.Size2x
                Me.BackgroundImage = My.Resources.Bak_sv_big

                If fillBg = True Then
                    Me.WindowState = FormWindowState.Maximized
                    Me.Region = New Drawing.Region(shapeFill)
                    ' Centres the doubled layout on the maximised form: a 1920 by 1080 screen
                    ' gives dx 576 and dy 220.
                    dx = My.Computer.Screen.Bounds.Width / 2 - 384
                    dy = My.Computer.Screen.Bounds.Height / 2 - 320
                Else
                    ' Reverses the single-scale move, so the centre stays put while the size
                    ' doubles.
                    Me.SetBounds(Location.X - 192, Location.Y - 160, 768, 640)
                    Me.Region = New Drawing.Region(shape2x)
                End If
                TopTitel.Font = FontTopTitel2x
                L_titel.Font = FontTitel2x

                ' The sys frame is shown only at single scale.
                sys.Visible = False

                Bs_prev.Image = My.Resources.Icon_prev_big
                Bs_home.Image = My.Resources.Icon_home_big
                Bs_next.Image = My.Resources.Icon_next_big
                Bs_status.Image = My.Resources.Icon_con_big
                Bs_tabNotify.Image = My.Resources.Icon_tabNotify_big
                Bs_tabMenu.Image = My.Resources.Icon_tabMenu_big
                Bs_settings.Image = My.Resources.Icon_settings_big
                Bs_om.Image = My.Resources.Icon_om_big
                Bs_zoom.Image = My.Resources.Icon_zoomNer
                ToolTip.SetToolTip(Bs_zoom, l.word("Scale down"))
        End Select

        'Header
        TopPane.SetBounds(dx + 2 * zoom, dy + 2 * zoom, 380 * zoom, 76 * zoom)
        ' These controls sit inside TopPane, so they take no dx or dy offset.
        TopIcon.SetBounds(5 * zoom, 5 * zoom, 16 * zoom, 16 * zoom)
        TopTitel.SetBounds(24 * zoom, 5 * zoom, 105 * zoom, 16 * zoom)
        L_titel.SetBounds(5 * zoom, 55 * zoom, 200 * zoom, 20 * zoom)
        ' Pan holds the pages; at double scale without fill it becomes 2, 160, 764 by 430.
        Pan.SetBounds(dx + 1 * zoom, dy + 80 * zoom, 382 * zoom, 215 * zoom)

        'Komponenter
        ' tabArr is empty when the database or the parameters failed to load.
        If tabArr.Count > 0 Then tabArr(currentTab).zoomMe(zoom)

        'Knappar
        Bs_prev.SetBounds(dx + 309 * zoom, dy + 55 * zoom, 22 * zoom, 22 * zoom)
        Bs_home.SetBounds(dx + 333 * zoom, dy + 55 * zoom, 22 * zoom, 22 * zoom)
        Bs_next.SetBounds(dx + 357 * zoom, dy + 55 * zoom, 22 * zoom, 22 * zoom)

        ' Button bounds are fixed single-scale coordinates times zoom, plus the offset: Bs_zoom at
        ' double scale without fill lands at 714, 594, 44 by 44.
        Bs_status.SetBounds(dx + 5 * zoom, dy + 297 * zoom, 22 * zoom, 22 * zoom)
        Bs_tabNotify.SetBounds(dx + 181 * zoom, dy + 297 * zoom, 22 * zoom, 22 * zoom)
        Bs_tabMenu.SetBounds(dx + 276 * zoom, dy + 297 * zoom, 22 * zoom, 22 * zoom)
        Bs_settings.SetBounds(dx + 309 * zoom, dy + 297 * zoom, 22 * zoom, 22 * zoom)
        Bs_om.SetBounds(dx + 333 * zoom, dy + 297 * zoom, 22 * zoom, 22 * zoom)
        Bs_zoom.SetBounds(dx + 357 * zoom, dy + 297 * zoom, 22 * zoom, 22 * zoom)
    End Sub
#End Region

#Region "Formulär"
    ''' <summary>
    ''' Runs on every form close, including Me.Close from startup errors and the tray Close item.
    ''' </summary>
    Private Sub HomeSuite_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        HomeSuite_Close()
    End Sub

    Private Sub MoveForm(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles TopPane.MouseMove
        If moveStatus = True Then
            ' Moves the window by how far the pointer has moved from the grab point: grabbed at
            ' 10, 5 and now at 30, 5 inside the pane, the window moves 20 to the right.
            Me.SetDesktopLocation(Me.Location.X + eventArgs.X - moveX, Me.Location.Y + eventArgs.Y - moveY)
        End If
    End Sub

    Private Sub TopPaneDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles TopPane.MouseDown
        moveStatus = True
        moveX = eventArgs.X
        moveY = eventArgs.Y
    End Sub

    Private Sub TopPaneUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles TopPane.MouseUp
        moveStatus = False
    End Sub
#End Region

#Region "Buttoninput"
    ''' <summary>
    ''' The sys frame's "close" key hides the window to the tray instead of ending the program;
    ''' other keys are ignored.
    ''' </summary>
    Private Sub SysEvents(ByVal key As String) Handles sys.sysControl
        Select Case key
            Case "minimize"
                Me.WindowState = FormWindowState.Minimized
            Case "close"
                Me.WindowState = FormWindowState.Minimized
                Me.Hide()
                TaskMenuHide.Enabled = False
                TaskMenuOpen.Enabled = True
                ' Shows the balloon text set in initForm for 5000 ms.
                TaskIcon.ShowBalloonTip(5000)
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Hover, press and leave swap the button skin to match the current scale; leaving clears it at
    ''' either scale.
    ''' </summary>
    Private Sub Bs_over(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bs_home.MouseEnter, Bs_prev.MouseEnter, Bs_next.MouseEnter, Bs_status.MouseEnter, Bs_tabNotify.MouseEnter, Bs_zoom.MouseEnter, Bs_tabMenu.MouseEnter, Bs_settings.MouseEnter, Bs_om.MouseEnter
        Select Case zoom
            Case zoomE.Size1x
                sender.BackgroundImage = My.Resources.Knapp22x22_over
            Case zoomE.Size2x
                sender.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
    End Sub

    Private Sub Bs_down(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bs_home.MouseDown, Bs_prev.MouseDown, Bs_next.MouseDown, Bs_status.MouseDown, Bs_tabNotify.MouseDown, Bs_zoom.MouseDown, Bs_tabMenu.MouseDown, Bs_settings.MouseDown, Bs_om.MouseDown
        Select Case zoom
            Case zoomE.Size1x
                sender.BackgroundImage = My.Resources.Knapp22x22_down
            Case zoomE.Size2x
                sender.BackgroundImage = My.Resources.Knapp44x44_down
        End Select
    End Sub

    Private Sub Bs_out(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bs_home.MouseLeave, Bs_prev.MouseLeave, Bs_next.MouseLeave, Bs_status.MouseLeave, Bs_tabNotify.MouseLeave, Bs_zoom.MouseLeave, Bs_tabMenu.MouseLeave, Bs_settings.MouseLeave, Bs_om.MouseLeave
        Select Case zoom
            Case zoomE.Size1x
                sender.BackgroundImage = Nothing
            Case zoomE.Size2x
                sender.BackgroundImage = Nothing
        End Select
    End Sub

    Private Sub Bs_prev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bs_prev.Click
        Select Case zoom
            Case zoomE.Size1x
                ' After a click the pointer is still over the button, so each click handler puts
                ' the hover skin back before acting.
                Bs_prev.BackgroundImage = My.Resources.Knapp22x22_over
            Case zoomE.Size2x
                Bs_prev.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
        scrollTab("PREV")
    End Sub

    Private Sub Bs_home_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bs_home.Click
        Select Case zoom
            Case zoomE.Size1x
                Bs_home.BackgroundImage = My.Resources.Knapp22x22_over
            Case zoomE.Size2x
                Bs_home.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
        jumpToTab(0)
    End Sub

    Private Sub Bs_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bs_next.Click
        Select Case zoom
            Case zoomE.Size1x
                Bs_next.BackgroundImage = My.Resources.Knapp22x22_over
            Case zoomE.Size2x
                Bs_next.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
        scrollTab("NEXT")
    End Sub

    Private Sub Bs_status_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bs_status.Click
        Select Case zoom
            Case zoomE.Size1x
                Bs_status.BackgroundImage = My.Resources.Knapp22x22_over
            Case zoomE.Size2x
                Bs_status.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
        Try
            Dim cols() As String = {l.word("Date & time"), l.word("Source"), l.word("Log entry")}
            Dim rows As ArrayList = log.getLog()
            ' Column names and title are translated; the rows come from log.getLog as they are.
            logInfo("BuildingPortalSuite " & l.word("log"), cols, rows)
        Catch ex As Exception
            info("Error log", "Error reading log: " & vbCrLf & "- " & ex.Message)
        End Try
    End Sub

    Private Sub Bs_tabNotify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bs_tabNotify.Click
        Select Case zoom
            Case zoomE.Size1x
                Bs_tabNotify.BackgroundImage = My.Resources.Knapp22x22_over
            Case zoomE.Size2x
                Bs_tabNotify.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
    End Sub

    Private Sub Bs_tabMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bs_tabMenu.Click
        Select Case zoom
            Case zoomE.Size1x
                Bs_tabMenu.BackgroundImage = My.Resources.Knapp22x22_over
            Case zoomE.Size2x
                Bs_tabMenu.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
        ' Bs_tabMenu is visible only for pages whose row has "True" in item 2.
        tabArr(currentTab).showMenu()
    End Sub

    Private Sub Bs_settings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bs_settings.Click
        Select Case zoom
            Case zoomE.Size1x
                Bs_settings.BackgroundImage = My.Resources.Knapp22x22_over
            Case zoomE.Size2x
                Bs_settings.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
        ' Starts the configuration program from the program folder.
        Process.Start(appPath & "Configuration.exe")
    End Sub

    Private Sub Bs_om_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bs_om.Click
        Select Case zoom
            Case zoomE.Size1x
                Bs_om.BackgroundImage = My.Resources.Knapp22x22_over
            Case zoomE.Size2x
                Bs_om.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
        about()
    End Sub

    Private Sub Bs_zoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bs_zoom.Click
        Select Case zoom
            Case zoomE.Size1x
                zoomMe(zoomE.Size2x)
            Case zoomE.Size2x
                zoomMe(zoomE.Size1x)
        End Select
    End Sub
#End Region

#Region "Komponenter"
    'Home
    Private Sub homeBt_click(ByVal key As String, ByVal no As Integer)
        ' The home page passes a key and a page number, the number being the index given when its
        ' button was made.
        Select Case key
            Case "JUMPTOTAB"
                jumpToTab(no)
        End Select
    End Sub

#End Region

#Region "Gemensamt"
    'Event-mottagare
    Public Shared Sub tabEvent_Raised(ByVal sender As Object, ByVal e As EventArgs)
        ' Shared, so it needs no form instance; it shows the same message for any sender.
        MsgBox("Event from Alarm!")
    End Sub
#End Region

#Region "Högerklicksmeny"
    ''' <summary>
    ''' Same steps as the sys frame's "close" key.
    ''' </summary>
    Private Sub menuHide(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskMenuHide.Click
        Me.WindowState = FormWindowState.Minimized
        Me.Hide()
        TaskMenuHide.Enabled = False
        TaskMenuOpen.Enabled = True
        TaskIcon.ShowBalloonTip(5000)
    End Sub

    Private Sub menuOpen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskMenuOpen.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        ' The two menu items are enabled in turn, so only the action that fits the window's state
        ' can be chosen.
        TaskMenuHide.Enabled = True
        TaskMenuOpen.Enabled = False
    End Sub

    Private Sub menuClose(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskMenuClose.Click
        ' Goes through FormClosing, so HomeSuite_Close releases everything.
        Me.Close()
    End Sub
#End Region

#Region "Informationsrutor"
    ''' <summary>
    ''' The viewer object is not used after construction, so all its work happens in its
    ''' constructor; the variant matches the current scale.
    ''' </summary>
    Private Sub logInfo(ByVal titel As String, ByVal cols() As String, ByVal rows As ArrayList)
        Select Case zoom
            Case zoomE.Size1x
                Dim info As toolLib.LogList1x = New toolLib.LogList1x(pKey, titel, cols, rows)
            Case zoomE.Size2x
                Dim info As toolLib.LogList2x = New toolLib.LogList2x(pKey, titel, cols, rows)
        End Select
    End Sub

    ''' <summary>
    ''' Used for every error box, including those during startup.
    ''' </summary>
    Private Sub info(ByVal titel As String, ByVal text As String)
        Select Case zoom
            Case zoomE.Size1x
                Dim infTool As New toolLib.Info1x(pKey, titel, text)
            Case zoomE.Size2x
                Dim infTool As New toolLib.Info2x(pKey, titel, text)
        End Select
    End Sub

    Private Sub about()
        'About
        Dim text As String = l.word("BuildingPortalSuite is a product from") & " PeldeLor. "
        text = text & l.word("More info at") & " www.galrimex.se."

        Select Case zoom
            Case zoomE.Size1x
                Dim about As New toolLib.About1x(pKey, l.word("About") & " BuildingPortalSuite", text, "v " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision)
            Case zoomE.Size2x
                Dim about As New toolLib.About2x(pKey, l.word("About") & " BuildingPortalSuite", text, "v " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision)
        End Select
    End Sub
#End Region

End Class
