' Shows building alarms on a zoomable panel and raises or ends them from values on the KNX bus.
' init loads the enabled alarm sets from the database, prepares sounds and timers, and polls each
' alarm address once; after that, bus telegrams through KNX_event and a ten-minute poll raise or
' end alarms. setAlarm and endAlarm keep two parallel lists: activeAlarms holds indexes into
' alarmSets, and activeAlarmClass holds their class letters. Both are ordered class A, then B,
' then C, and currentIndex points at the entry shown on the panel. Each set and end is written to
' Alarm_data and to the short recent list, and the menu shows, exports or deletes that log.
Imports langLib
Imports KNX_gateway
Imports System.IO
Imports DPT_info.DPT_info
Imports System.Media
Imports toolLib

Public Class Alarm

#Region "Fields & Properties"

    ''' <summary>
    ''' init runs only when it is given this key; the same value is passed on to every popup the
    ''' control opens.
    ''' </summary>
    Private pKey As String = "softDesk"
    Private appPath As String

    Private l As Translation
    Private log As logTools.log
    Private sql As TB_sql.TB_sql
    Private WithEvents knx As KNX_connection
    Private dpt As DPT_conversion

    ''' <summary>
    ''' Scale factor for the panel, 1 or 2. zoomMe multiplies every bound by it and picks the 1x or
    ''' 2x font and image. info and the log popups show nothing for any other value.
    ''' </summary>
    Private zoom As Integer = 1
    Private FontTitel1x As New Font(New FontFamily("Arial"), 11, FontStyle.Bold)
    Private FontTitel2x As New Font(New FontFamily("Arial"), 22, FontStyle.Bold)
    Private FontListTitel1x As New Font(New FontFamily("Arial"), 9, FontStyle.Bold)
    Private FontListTitel2x As New Font(New FontFamily("Arial"), 18, FontStyle.Bold)
    Private FontButton1x As New Font(New FontFamily("Arial"), 8, FontStyle.Regular)
    Private FontButton2x As New Font(New FontFamily("Arial"), 16, FontStyle.Regular)

    Private dataloaded As Boolean = False

    'Alarm parameters
    Private alarmSets As ArrayList
    ''' <summary>
    ''' Indexes into alarmSets for the alarms now active, in display order. activeAlarmClass holds
    ''' the class letter of the entry at the same position, so both lists must always be inserted
    ''' into and removed from together.
    ''' </summary>
    Private activeAlarms As ArrayList
    Private activeAlarmClass As ArrayList
    ''' <summary>
    ''' Position in activeAlarms of the alarm shown on the panel; -1 means none is shown.
    ''' </summary>
    Private currentIndex As Integer = -1
    ''' <summary>
    ''' Class letter of the shown alarm, or "" when none is shown. setAlarm uses it to decide
    ''' whether a new alarm takes over the panel.
    ''' </summary>
    Private currentClass As String = ""
    ''' <summary>
    ''' Number of lines added to L_list, counted up to 4. logData uses it to limit the recent list.
    ''' </summary>
    Private listCount As Integer = 0

    'Audio parameters
    Private audioA As SoundPlayer
    Private audioB As SoundPlayer
    Private audioC As SoundPlayer
    ''' <summary>
    ''' While any class A alarm is active, this timer repeats the class A sound every aTimInt
    ''' milliseconds.
    ''' </summary>
    Private WithEvents aTim As Timers.Timer
    Private aTimInt As Integer = 2000
    ''' <summary>
    ''' Re-polls every alarm address through initAlarms every readTimInt milliseconds, so 600000
    ''' gives ten minutes.
    ''' </summary>
    Private WithEvents readTim As Timers.Timer
    Private readTimInt As Integer = 600000

    'Event raising for parent
    Public Event tabEvent(ByVal tab As String, ByVal key As String, ByVal no As Integer)
    ''' <summary>
    ''' Maximum number of alarm sets, read from AlarmInfo. checkRestriction pads the table up to
    ''' this count, and getParameters loads no more than this.
    ''' </summary>
    Private restriction As Integer = 0

#End Region

#Region "Public subs and functions"

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' The order of the steps matters. checkRestriction must set restriction before getParameters
    ''' caps the load. The timers must exist before initAlarms, because a raised class A alarm
    ''' starts aTim.
    ''' </summary>
    Public Sub init(ByVal key As String, ByVal lang As Translation, ByVal sqlCon As TB_sql.TB_sql, ByVal knxCon As KNX_connection, ByVal dptCon As DPT_conversion, ByVal logCon As logTools.log)
        ' A wrong key leaves all fields unset and shows only a centred "locked" label.
        If key = pKey Then
            appPath = My.Application.Info.DirectoryPath & "\"
            l = lang
            log = logCon
            sql = sqlCon
            knx = knxCon
            dpt = dptCon

            log.log("Alarm", "Component loading...")

            checkRestriction()
            getParameters()
            getAudio()

            aTim = New Timers.Timer()
            aTim.Interval = aTimInt

            readTim = New Timers.Timer()
            readTim.Interval = readTimInt
            ' The poll raises alarms on the panel, so it runs on the thread that owns this control.
            readTim.SynchronizingObject = Me

            startReadTim()

            initForm()
            initAlarms()

            log.log("Alarm", "Component initialized (monitoring " & alarmSets.Count & " alarm(s))")
        Else
            Me.Controls.Clear()
            Dim L_def As New Label
            L_def.Text = "Component locked!"
            L_def.AutoSize = False
            L_def.TextAlign = ContentAlignment.MiddleCenter
            ' Centres a 100 x 20 label. On a 382 x 215 control the label starts at x = 141 and y =
            ' 97.5.
            L_def.SetBounds((Me.Size.Width / 2) - 50, (Me.Size.Height / 2) - 10, 100, 20)
            Me.Controls.Add(L_def)
        End If
    End Sub

    ''' <summary>
    ''' Stops both timers. The KNX connection is still attached, so KNX_event keeps handling
    ''' telegrams.
    ''' </summary>
    Public Sub closeMe()
        endReadTim()
        aTim.Stop()
        log.log("Alarm", "Component closed")
    End Sub

    ''' <summary>
    ''' Makes sure Alarm_object has at least restriction rows by adding disabled, empty sets named
    ''' AlarmN. Rows beyond the limit are not removed.
    ''' </summary>
    Private Sub checkRestriction()
        'Check restriction
        Dim info As New AlarmInfo
        restriction = info.getRestriction()

        'Count current number of alarm sets
        Dim val As String() = sql.getRow("SELECT COUNT(ObjectName) AS ant FROM Alarm_object")
        Dim current As Integer = val(0)

        If (restriction > current) Then
            ' With a restriction of 10 and 7 existing rows, this adds Alarm8, Alarm9 and Alarm10,
            ' numbered on from the current count.
            For i = current + 1 To restriction
                sql.addRow("INSERT INTO Alarm_object (ObjectName, Enable, AlarmName, Class, Address, InvertAlarm, Message, SendAtAlarm, AtAlarmAddress, AtAlarmDPT, AtAlarmData, SendAtEnd, AtEndAddress, AtEndDPT, AtEndData) VALUES ('Alarm" & i & "', 'False', '', 'A', '', 'False', '', 'False', '', 'DPT 1.00x (1 bit)', '0', 'False', '', 'DPT 1.00x (1 bit)', '0')")
            Next
        End If
    End Sub

    ''' <summary>
    ''' Re-lays out the panel only when the requested size differs from the current zoom, then makes
    ''' it visible.
    ''' </summary>
    Public Sub showMe(ByVal size As Integer)
        If Not size = zoom Then zoomMe(size)
        Me.Visible = True
    End Sub

    Public Sub hideMe()
        Me.Visible = False
    End Sub

    Public Sub showMenu()
        If P_menu.Visible Then
            P_menu.Visible = False
        Else
            P_menu.Visible = True
        End If
    End Sub

#End Region

#Region "User interface subs and functions"

    ''' <summary>
    ''' Fills the menu, alarm panel and button texts through the translation and leaves the control
    ''' hidden until showMe.
    ''' </summary>
    Private Sub initForm()
        'MENU
        P_menu.M_show.Text = l.word("Show data")
        P_menu.M_export.Text = l.word("Export data")
        P_menu.M_delete.Text = l.word("Delete data")
        P_menu.init()

        'ALARM WINDOW
        P_alarm.L_name.Text = l.word("No active alarms")
        P_alarm.empty = l.word("No active alarms")
        P_alarm.className = l.word("class alarm")
        L_listTitel.Text = l.word("Recent alarms")

        'BUTTONS
        B_ack.Text = l.word("Acknowledge")
        B_ack.BackgroundImage = My.Resources.Knapp80x22_std
        hideMe()
    End Sub

    ''' <summary>
    ''' Every control's bounds are multiplied by the zoom. At size 2 the panel is 764 x 430. A size
    ''' other than 1 or 2 keeps the current fonts and images but still scales the bounds by that
    ''' number.
    ''' </summary>
    Public Sub zoomMe(ByVal size As Integer)
        zoom = size

        Select Case zoom
            Case 1
                Me.BackgroundImage = My.Resources.Bak_Alarm_small
                L_listTitel.Font = FontListTitel1x
                L_currentAlarm.Font = FontListTitel1x
                L_list.Font = FontButton1x
                A_prev.Image = My.Resources.Icon_up_small
                A_next.Image = My.Resources.Icon_down_small
                B_ack.BackgroundImage = My.Resources.Knapp80x22_std
                B_ack.Font = FontButton1x
            Case 2
                Me.BackgroundImage = My.Resources.Bak_Alarm_big
                L_listTitel.Font = FontListTitel2x
                L_currentAlarm.Font = FontListTitel2x
                L_list.Font = FontButton2x
                A_prev.Image = My.Resources.Icon_up_big
                A_next.Image = My.Resources.Icon_down_big
                B_ack.BackgroundImage = My.Resources.Knapp160x44_std
                B_ack.Font = FontButton2x
        End Select

        L_listTitel.SetBounds(20 * zoom, 105 * zoom, 120 * zoom, 25 * zoom)
        L_currentAlarm.SetBounds(164 * zoom, 105 * zoom, 50 * zoom, 25 * zoom)
        L_list.SetBounds(20 * zoom, 130 * zoom, 342 * zoom, 75 * zoom)
        A_prev.SetBounds(142 * zoom, 107 * zoom, 22 * zoom, 22 * zoom)
        A_next.SetBounds(214 * zoom, 107 * zoom, 22 * zoom, 22 * zoom)
        B_ack.SetBounds(280 * zoom, 107 * zoom, 80 * zoom, 22 * zoom)

        Me.SetBounds(0, 0, 382 * zoom, 215 * zoom)

        P_alarm.zoomMe(size)
        P_menu.zoomMe(size)
    End Sub

    ''' <summary>
    ''' No range check is done here. The index stays in range because updateAlarmPan hides the up
    ''' arrow at the first entry and the down arrow at the last.
    ''' </summary>
    Private Sub scrollAlarmPan(ByVal dir As String)
        Select Case dir
            Case "NEXT"
                currentIndex += 1
            Case "PREV"
                currentIndex -= 1
        End Select

        updateAlarmPan()
    End Sub

    ''' <summary>
    ''' Draws the entry at currentIndex and records its class. It also sets the arrows, the
    ''' "n(total)" counter and the acknowledge button. Example: currentIndex 1 of three active
    ''' alarms shows "2(3)" with both arrows visible.
    ''' </summary>
    Private Sub updateAlarmPan()
        If currentIndex < 0 Then
            P_alarm.clearAlarm()
            currentClass = ""
        Else
            P_alarm.setAlarm(alarmSets(activeAlarms(currentIndex)))
            currentClass = activeAlarmClass(currentIndex)
        End If

        ' When nothing is shown, the arrows keep their last visibility.
        If currentIndex > -1 Then
            If currentIndex = 0 Then
                A_prev.Visible = False
            Else
                A_prev.Visible = True
            End If

            If currentIndex = activeAlarms.Count - 1 Then
                A_next.Visible = False
            Else
                A_next.Visible = True
            End If
        End If

        If activeAlarms.Count = 0 Then
            L_currentAlarm.Text = ""
            ' Hiding the button when the list is empty keeps B_ack_Click from indexing with
            ' currentIndex -1.
            B_ack.Visible = False
        Else
            L_currentAlarm.Text = currentIndex + 1 & "(" & activeAlarms.Count & ")"
            B_ack.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Any size other than 1 gets the large button image.
    ''' </summary>
    Public Function getBtImage(ByVal size As Integer) As Bitmap
        Select Case size
            Case 1
                Return My.Resources.Alarm_knappbild_small
            Case 2
                Return My.Resources.Alarm_knappbild_big
            Case Else
                Return My.Resources.Alarm_knappbild_big
        End Select
    End Function

    ''' <summary>
    ''' Builds the in-memory alarm sets from enabled rows, taking at most restriction of them, and
    ''' resets both active lists. On any exception dataloaded is False and the lists are left as
    ''' they were.
    ''' </summary>
    Private Sub getParameters()
        Try
            alarmSets = New ArrayList
            Dim data As ArrayList = sql.getTable("SELECT * FROM Alarm_object WHERE Enable = 'True' ORDER BY ObjectName ASC")

            For Each row As String() In data
                If alarmSets.Count < restriction Then
                    alarmSets.Add(New dAlarmSet(row))
                End If
            Next

            activeAlarms = New ArrayList
            activeAlarmClass = New ArrayList

            dataloaded = True
        Catch ex As Exception
            log.log("Alarm-(eX)", "Alarm-1: Couldn't load parameters")
            log.log("Alarm-(eX)", "Alarm-2: " & ex.Message)
            dataloaded = False
        End Try
    End Sub

    ''' <summary>
    ''' Each of the three classes uses a pair of columns in the Alarm_audio row. If the first column
    ''' is "Yes", the system sound is used. Otherwise the second column is the sound file path for
    ''' SoundPlayer. A failure leaves all three classes on the system sound.
    ''' </summary>
    Private Sub getAudio()
        Try
            Dim data As String() = sql.getRow("SELECT * FROM Alarm_audio WHERE ObjectName = 'AlarmAudio'")

            If data(1) = "Yes" Then audioA = Nothing Else audioA = New SoundPlayer(data(2))
            If data(3) = "Yes" Then audioB = Nothing Else audioB = New SoundPlayer(data(4))
            If data(5) = "Yes" Then audioC = Nothing Else audioC = New SoundPlayer(data(6))
        Catch ex As Exception
            log.log("Alarm-(eX)", "Alarm-1: Couldn't load audio files")
            log.log("Alarm-(eX)", "Alarm-2: " & ex.Message)
            audioA = Nothing
            audioB = Nothing
            audioC = Nothing
        End Try
    End Sub

#End Region

#Region "Log data and export subs"

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal. Nothing becomes an
    ''' empty literal.
    ''' </summary>
    Private Function sqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' time must hold a ten-character date at positions 0 to 9, one separator, then the time.
    ''' Everything from position 11 on, including the ":milliseconds" suffix, goes into LogTime.
    ''' </summary>
    Private Sub logData(ByVal time As String, ByVal alarm As dAlarmSet, ByVal type As String)
        Try
            sql.addRow("INSERT INTO Alarm_data (LogDate, LogTime, LogType, AlarmName, Class, Address, Message) VALUES ('" & sqlText(time.Substring(0, 10)) & "', '" & sqlText(time.Substring(11)) & "', '" & sqlText(type) & "', '" & sqlText(alarm.alarmName) & "', '" & sqlText(alarm.alarmClass) & "', '" & sqlText(alarm.address) & "', '" & sqlText(alarm.message) & "')")
        Catch ex As Exception
            log.log("Alarm-(eX)", "Alarm-1: Couldn't log data")
            log.log("Alarm-(eX)", "Alarm-2: " & ex.Message)
            info("Error Alarm", "Error saving data:" & vbNewLine & "- " & ex.Message)
        End Try

        ' The recent list grows at the top, newest first. It is updated even when the database
        ' insert failed.
        L_list.Text = alarm.alarmName & "  -  " & type & vbNewLine & L_list.Text

        ' The first four calls only count. The fifth removes just the trailing line break, and
        ' from the sixth call on, each call drops the oldest line. The list therefore settles at
        ' five entries.
        If listCount >= 4 Then
            L_list.Text = L_list.Text.Remove(L_list.Text.LastIndexOf(vbNewLine))
        Else
            listCount += 1
        End If
    End Sub

    Private Function xmlTag(ByVal title As String) As String
        ' A translated column title as an element name: upper case, spaces as underscores.
        Return title.ToUpper.Replace(" ", "_")
    End Function

    ''' <summary>
    ''' SecurityElement.Escape turns &lt;, &gt;, &amp;, " and ' into entity references for element
    ''' text.
    ''' </summary>
    Private Function xmlText(ByVal value As String) As String
        Return System.Security.SecurityElement.Escape(value)
    End Function

    ''' <summary>
    ''' Writes one LOG_ITEM per row with seven child elements. cols and every row need at least
    ''' seven entries, otherwise the write fails and the error is reported through the catch.
    ''' </summary>
    Private Sub exportDataXML(ByVal fileName As String, ByVal cols As String(), ByVal data As ArrayList)
        Dim fStream As StreamWriter = Nothing
        Try
            fStream = New StreamWriter(fileName)

            fStream.WriteLine("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes"" ?> ")
            fStream.WriteLine("<!--  Alarm log export from BuildingPortalSuite  -->")
            fStream.WriteLine("<ALARM_LOG xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">")

            For Each row As String() In data
                fStream.WriteLine("<LOG_ITEM>")
                ' Tag names are the translated column titles, through xmlTag. They must be in the
                ' same order as the SELECT columns passed in data.
                fStream.WriteLine("<" & xmlTag(cols(0)) & ">" & xmlText(row(0)) & "</" & xmlTag(cols(0)) & ">")
                fStream.WriteLine("<" & xmlTag(cols(1)) & ">" & xmlText(row(1)) & "</" & xmlTag(cols(1)) & ">")
                fStream.WriteLine("<" & xmlTag(cols(2)) & ">" & xmlText(row(2)) & "</" & xmlTag(cols(2)) & ">")
                fStream.WriteLine("<" & xmlTag(cols(3)) & ">" & xmlText(row(3)) & "</" & xmlTag(cols(3)) & ">")
                fStream.WriteLine("<" & xmlTag(cols(4)) & ">" & xmlText(row(4)) & "</" & xmlTag(cols(4)) & ">")
                fStream.WriteLine("<" & xmlTag(cols(5)) & ">" & xmlText(row(5)) & "</" & xmlTag(cols(5)) & ">")
                fStream.WriteLine("<" & xmlTag(cols(6)) & ">" & xmlText(row(6)) & "</" & xmlTag(cols(6)) & ">")
                fStream.WriteLine("</LOG_ITEM>")
            Next

            fStream.WriteLine("</ALARM_LOG>")
            fStream.Flush()
            fStream.Close()
            fStream.Dispose()
        Catch ex As Exception
            ' The file is released even when a write failed. A second failure while closing
            ' adds nothing to the report below.
            Try
                If fStream IsNot Nothing Then fStream.Close()
            Catch
            End Try
            log.log("Alarm-(eX)", "Alarm-1: Couldn't export logged data")
            log.log("Alarm-(eX)", "Alarm-2: " & ex.Message)
            info("Error Alarm", "Error exporting data:" & vbNewLine & "- " & ex.Message)
        End Try
    End Sub

#End Region

#Region "Alarming subs"

    ''' <summary>
    ''' Polls each alarm that is not active and has an address. A read failure returns "", and that
    ''' also counts as an alarm, so an unreadable address is raised rather than ignored.
    ''' </summary>
    Private Sub initAlarms()
        Dim monval As String = ""

        For i = 0 To alarmSets.Count - 1
            If Not alarmSets(i).active And alarmSets(i).address <> "" Then
                monval = KNX_read(alarmSets(i).address)
                ' With invertAlarm False, a "1" raises the alarm; with invertAlarm True, a "0"
                ' raises it.
                If (monval = "1" And Not alarmSets(i).invertAlarm) Or (monval = "0" And alarmSets(i).invertAlarm) Or monval = "" Then
                    alarmSets(i).active = True
                    alarmSets(i).alarmTime = Now.ToString & ":" & Now.Millisecond
                    setAlarm(i)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Inserts the alarm so the list stays grouped A, then B, then C, with the newest first inside
    ''' each group. The panel switches to the new alarm only if nothing is shown or the shown alarm
    ''' has a lower class. Otherwise currentIndex is shifted so the same entry stays shown.
    ''' </summary>
    Private Sub setAlarm(ByVal index As Integer)
        Dim curAlarm As dAlarmSet = alarmSets(index)
        logData(curAlarm.alarmTime, curAlarm, l.word("Alarm set"))

        Select Case curAlarm.alarmClass
            Case "A"
                activeAlarms.Insert(0, index)
                activeAlarmClass.Insert(0, "A")

                If currentClass = "" Or currentClass = "C" Or currentClass = "B" Then
                    currentIndex = 0
                Else
                    ' The shown A alarm moves one place down, and stays shown.
                    currentIndex += 1
                End If

                If audioA Is Nothing Then
                    My.Computer.Audio.PlaySystemSound(SystemSounds.Hand)
                Else
                    audioA.Play()
                End If

                startATim()

            Case "B"
                ' A new B alarm goes right after the last A. Example: classes [A, B, C] with the B
                ' at 1 shown. LastIndexOf("A") is 0, so the insert is at 1, giving [A, B(new), B,
                ' C]. Because 1 <= currentIndex, currentIndex becomes 2 and the old B stays shown.
                Dim lastIndex As Integer = activeAlarmClass.LastIndexOf("A")
                If lastIndex = -1 Then
                    lastIndex = 0
                Else
                    lastIndex += 1
                End If

                activeAlarms.Insert(lastIndex, index)
                activeAlarmClass.Insert(lastIndex, "B")

                If currentClass = "" Or currentClass = "C" Then
                    currentIndex = lastIndex
                ElseIf lastIndex <= currentIndex Then
                    currentIndex += 1
                End If

                If audioB Is Nothing Then
                    My.Computer.Audio.PlaySystemSound(SystemSounds.Hand)
                Else
                    audioB.Play()
                End If

            Case "C"
                ' A new C alarm goes right after the last B, or after the last A if no B exists,
                ' or at 0. It takes the panel only when nothing is shown.
                Dim lastIndex As Integer = activeAlarmClass.LastIndexOf("B")

                If lastIndex = -1 Then
                    lastIndex = activeAlarmClass.LastIndexOf("A")
                    If lastIndex = -1 Then
                        lastIndex = 0
                    Else
                        lastIndex += 1
                    End If
                Else
                    lastIndex += 1
                End If

                activeAlarms.Insert(lastIndex, index)
                activeAlarmClass.Insert(lastIndex, "C")

                If currentClass = "" Then
                    currentIndex = lastIndex
                ElseIf lastIndex <= currentIndex Then
                    currentIndex += 1
                End If

                If audioC Is Nothing Then
                    My.Computer.Audio.PlaySystemSound(SystemSounds.Hand)
                Else
                    audioC.Play()
                End If
        End Select

        ' The at-alarm telegram is sent after the list update, whether or not the panel switched
        ' to this alarm.
        If curAlarm.sendAtAlarm Then
            KNX_send(curAlarm.atAlarmAddress, curAlarm.atAlarmDPT, curAlarm.atAlarmData)
        End If

        updateAlarmPan()
    End Sub

    ''' <summary>
    ''' The end is always logged, even for an alarm not in activeAlarms. The list update, the at-end
    ''' telegram and the timer check run only when the alarm was found. Callers clear the set's
    ''' active flag first.
    ''' </summary>
    Private Sub endAlarm(ByVal index As Integer, ByVal manual As Boolean)
        'Set alarmstate
        Dim alarmIndex As Integer = activeAlarms.IndexOf(index)

        Dim curAlarm As dAlarmSet = alarmSets(index)

        'Log acknowledge
        If manual Then
            logData(Now.ToString & ":" & Now.Millisecond, curAlarm, l.word("Alarm acknowledged manually"))
        Else
            logData(Now.ToString & ":" & Now.Millisecond, curAlarm, l.word("Alarm acknowledged from bus"))
        End If

        'End alarm
        If alarmIndex > -1 Then
            activeAlarms.RemoveAt(alarmIndex)
            activeAlarmClass.RemoveAt(alarmIndex)
            ' An entry removed before the shown one moves it up one place.
            If alarmIndex < currentIndex Then currentIndex -= 1

            ' Clamps the index after removing the last entry. Example: three entries with 2 shown;
            ' after removing entry 2, currentIndex 2 becomes 1. Removing the only entry gives -1
            ' and clears the panel.
            If currentIndex > activeAlarms.Count - 1 Then currentIndex = activeAlarms.Count - 1

            If curAlarm.sendAtEnd Then
                KNX_send(curAlarm.atEndAddress, curAlarm.atEndDPT, curAlarm.atEndData)
            End If

            ' The repeat sound stops only when no class A alarm remains, as checked in endATim.
            If curAlarm.alarmClass = "A" Then
                endATim()
            End If

            updateAlarmPan()
        End If
    End Sub

#End Region

#Region "Timer and KNX operations"

    ''' <summary>
    ''' Enabled is checked first, so a second class A alarm does not restart the repeat interval.
    ''' </summary>
    Private Sub startATim()
        If aTim.Enabled = False Then
            aTim.Enabled = True
            aTim.Start()
        End If
    End Sub

    Private Sub startReadTim()
        If readTim.Enabled = False Then
            readTim.Enabled = True
            readTim.Start()
        End If
    End Sub

    Private Sub endATim()
        If activeAlarmClass.Contains("A") = False Then
            aTim.Stop()
            aTim.Enabled = False
        End If
    End Sub

    Private Sub endReadTim()
        If readTim.Enabled = True Then
            readTim.Stop()
            readTim.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Repeats the class A sound only; class B and C sounds play once in setAlarm.
    ''' </summary>
    Private Sub tickATim(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles aTim.Elapsed
        If audioA Is Nothing Then
            My.Computer.Audio.PlaySystemSound(SystemSounds.Hand)
        Else
            audioA.Play()
        End If
    End Sub

    ''' <summary>
    ''' This runs on the control's thread because of readTim.SynchronizingObject, so initAlarms can
    ''' call setAlarm directly.
    ''' </summary>
    Private Sub tickReadTim(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles readTim.Elapsed
        initAlarms()
    End Sub

    ''' <summary>
    ''' Every alarm set on the address is checked, so one telegram can raise or end several alarms.
    ''' The active flag is set or cleared here, before the UI update. That blocks a repeat of the
    ''' same transition while the Invoke is pending.
    ''' </summary>
    Private Sub KNX_event(ByVal address As String, ByVal data As Object) Handles knx.KNX_event
        For i = 0 To alarmSets.Count - 1
            ' An inactive set is raised only by its alarm value. Any other value leaves it
            ' untouched.
            If address = alarmSets(i).address And Not alarmSets(i).active Then

                ' The telegram value is read as DPT 1.001, so it is compared with "1" or "0". data
                ' stays the raw telegram for the next alarm on the same address.
                Dim value As String = dpt.fromDPT("1.001", data, False)
                If (value = "1" And Not alarmSets(i).invertAlarm) Or (value = "0" And alarmSets(i).invertAlarm) Then
                    alarmSets(i).active = True
                    alarmSets(i).alarmTime = Now.ToString & ":" & Now.Millisecond

                    ' Me.Invoke runs setAlarm on the control's thread and waits for it, so the
                    ' lists are only changed on that thread.
                    Dim del As New setAlarmCallback(AddressOf setAlarm)
                    Me.Invoke(del, i)
                End If

            ElseIf address = alarmSets(i).address Then

                Dim value As String = dpt.fromDPT("1.001", data, False)
                If (value = "1" And alarmSets(i).invertAlarm) Or (value = "0" And Not alarmSets(i).invertAlarm) Then
                    alarmSets(i).active = False
                    alarmSets(i).alarmTime = ""

                    Dim del As New endAlarmCallback(AddressOf endAlarm)
                    Me.Invoke(del, i, False)
                End If

            End If
        Next
    End Sub

    Public Delegate Sub setAlarmCallback(ByVal index As Integer)

    Public Delegate Sub endAlarmCallback(ByVal index As Integer, ByVal manual As Boolean)

    Private Sub KNX_send(ByVal addressOut As String, ByVal dptOut As String, ByVal dataOut As String)
        Try
            Dim enhanced As Boolean
            ' The enhanced write flag is True only when the DPT text is exactly "1.001".
            If dptOut = "1.001" Then enhanced = True Else enhanced = False
            knx.write(addressOut, dpt.toDPT(dptOut, dataOut), enhanced)
        Catch ex As Exception
            log.log("Alarm-(eX)", "KNX-1: Error sending data to KNX")
            log.log("Alarm-(eX)", "KNX-2: " & ex.Message)
            info("Error Alarm", "Error sending data to KNX:" & vbNewLine & "- " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the value read as DPT 1.001, or "" when the read or the conversion fails. initAlarms
    ''' treats that "" as an alarm.
    ''' </summary>
    Private Function KNX_read(ByVal addressOut As String) As Object
        Try
            Return dpt.fromDPT("1.001", knx.read(addressOut), False)
        Catch ex As Exception
            log.log("Alarm-(eX)", "KNX: Error reading data from KNX at address " & addressOut & ", coded as DPT 1.001")
            Return ""
        End Try
    End Function

#End Region

#Region "Alarm pan and menu interaction"

    Private Sub A_prev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles A_prev.Click
        scrollAlarmPan("PREV")
    End Sub

    Private Sub A_next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles A_next.Click
        scrollAlarmPan("NEXT")
    End Sub

    ''' <summary>
    ''' Clearing active and alarmTime first lets the next alarm value from the bus or poll raise
    ''' this alarm again. currentIndex is valid here because the button is visible only while alarms
    ''' are active.
    ''' </summary>
    Private Sub B_ack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_ack.Click
        alarmSets(activeAlarms(currentIndex)).active = False
        alarmSets(activeAlarms(currentIndex)).alarmTime = ""
        endAlarm(activeAlarms(currentIndex), True)
    End Sub

    ''' <summary>
    ''' Hover, leave and press images for the arrows follow the zoom. Leaving clears the image at
    ''' either size.
    ''' </summary>
    Private Sub A_Over(ByVal sender As Object, ByVal e As System.EventArgs) Handles A_next.MouseEnter, A_prev.MouseEnter
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp22x22_over
            Case 2
                sender.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
    End Sub

    Private Sub A_Out(ByVal sender As Object, ByVal e As System.EventArgs) Handles A_next.MouseLeave, A_prev.MouseLeave
        Select Case zoom
            Case 1
                sender.BackgroundImage = Nothing
            Case 2
                sender.BackgroundImage = Nothing
        End Select
    End Sub

    Private Sub A_Down(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles A_next.MouseDown, A_prev.MouseDown
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp22x22_down
            Case 2
                sender.BackgroundImage = My.Resources.Knapp44x44_down
        End Select
    End Sub

    Private Sub B_ack_Over(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_ack.MouseEnter
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp80x22_over
            Case 2
                sender.BackgroundImage = My.Resources.Knapp160x44_over
        End Select
    End Sub

    Private Sub B_ack_Out(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_ack.MouseLeave
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp80x22_std
            Case 2
                sender.BackgroundImage = My.Resources.Knapp160x44_std
        End Select
    End Sub

    Private Sub B_ack_Down(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_ack.MouseDown
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp80x22_down
            Case 2
                sender.BackgroundImage = My.Resources.Knapp160x44_down
        End Select
    End Sub

    ''' <summary>
    ''' The menu is hidden before any action, including the modal dialogs below.
    ''' </summary>
    Private Sub menuEvent(ByVal key As String) Handles P_menu.MenuEvent
        P_menu.Visible = False

        Select Case key
            Case "SHOW DATA"
                RaiseEvent tabEvent("ALARM", "ALARM", 0)

                ' The translated titles must stay in the same order as the SELECT columns: date,
                ' time, type, class, name, address, message.
                Dim cols As String() = New String() {l.word("Date"), l.word("Time"), l.word("Type"), l.word("Class"), l.word("Name"), l.word("Address"), l.word("Message")}

                Select Case zoom
                    Case 1
                        Dim popup As New LogList1x(pKey, l.word("Alarm log"), cols, sql.getTable("SELECT LogDate, LogTime, LogType, Class, AlarmName, Address, Message FROM Alarm_data ORDER BY ObjectID ASC"))
                    Case 2
                        Dim popup As New LogList2x(pKey, l.word("Alarm log"), cols, sql.getTable("SELECT LogDate, LogTime, LogType, Class, AlarmName, Address, Message FROM Alarm_data ORDER BY ObjectID ASC"))
                End Select


            Case "EXPORT DATA"
                SaveFilePath.Title = l.word("Export alarm log")
                ' The suggested name carries today's date in yyyy-MM-dd form.
                SaveFilePath.FileName = "Alarm log export_" & Now.Date.ToString("yyyy-MM-dd") & ".xml"

                Dim ans As DialogResult = SaveFilePath.ShowDialog()

                If ans = Windows.Forms.DialogResult.OK Then
                    Dim cols As String() = New String() {l.word("Date"), l.word("Time"), l.word("Type"), l.word("Class"), l.word("Name"), l.word("Address"), l.word("Message")}
                    exportDataXML(SaveFilePath.FileName, cols, sql.getTable("SELECT LogDate, LogTime, LogType, Class, AlarmName, Address, Message FROM Alarm_data ORDER BY ObjectID ASC"))
                End If

            Case "DELETE DATA"

                Dim confirmed As Boolean = False

                Select Case zoom
                    Case 1
                        Dim popup As New Confirm1x(pKey, l.word("Confirm delete"), l.word("Do you want to delete all data?"), l.word("Cancel"), l.word("Ok"))
                        ' The answer is read from the popup's DialogResult once its constructor
                        ' returns.
                        If popup.DialogResult = DialogResult.OK Then confirmed = True
                    Case 2
                        Dim popup As New Confirm2x(pKey, l.word("Confirm delete"), l.word("Do you want to delete all data?"), l.word("Cancel"), l.word("Ok"))
                        If popup.DialogResult = DialogResult.OK Then confirmed = True
                End Select

                ' After deleting the log, the recent list and its counter are reset so trimming
                ' starts over.
                If confirmed Then
                    sql.deleteRow("DELETE * FROM Alarm_data")
                    L_list.Text = ""
                    listCount = 0
                End If
        End Select
    End Sub

#End Region

#Region "Informative popup subs"

    ''' <summary>
    ''' Shows a message in the popup that matches the zoom. Any other zoom value shows nothing.
    ''' </summary>
    Private Sub info(ByVal titel As String, ByVal text As String)
        Select Case zoom
            Case 1
                Dim popup As New Info1x(pKey, titel, text)
            Case 2
                Dim popup As New Info2x(pKey, titel, text)
        End Select
    End Sub

#End Region

End Class
