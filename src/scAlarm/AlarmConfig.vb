' Alarm settings page with a left column of group labels and a matching settings panel for each
' group. init needs the right key: it then takes the translation and database connection, tops up
' the alarm rows to the allowed count, and sets the form text. The first showMe builds the labels
' in grpArr and the panels in setArr. Both lists share an index, and the same index is the number
' in each label's "G_n" name. Picking a label saves the open panel, then shows the chosen one
' filled from its database row. hideMe saves whichever panel is open.
Imports langLib
Imports toolLib
Imports TB_sql
Imports DPT_info.DPT_info

Public Class AlarmConfig

    ''' <summary>
    ''' Compared with the key given to init, and passed on to every Info1x dialog.
    ''' </summary>
    Dim pKey As String = "softDesk"

    Dim appPath As String

    Dim l As New Translation 'language class

    Dim sql As TB_sql.TB_sql 'database connection
    Dim dpt As New DPT_info.DPT_info.DPT_conversion

    Dim groupLoaded As Boolean = False

    ''' <summary>
    ''' Put in front of every group label's text to indent it.
    ''' </summary>
    Dim pad As String = "        "
    ''' <summary>
    ''' Index of the selected group in both grpArr and setArr, and the number in its label name.
    ''' </summary>
    Dim currentG As Integer = 0

    Dim grpArr As New ArrayList
    Dim setArr As New ArrayList
    ''' <summary>
    ''' Number of alarms allowed by AlarmInfo; it sets the least number of alarm rows and the most
    ''' alarm panels.
    ''' </summary>
    Dim restriction As Integer = 0

    '---------------------------------------------------------------------------------------------- initialisation:

    Public Sub init(ByVal key As String, ByVal lang As Translation, ByVal sqlCon As TB_sql.TB_sql) 'initialisation

        Me.Visible = False

        ' With a wrong key, the page holds only a centred locked label, and translation, database
        ' and restriction are never set up.
        If (key = pKey) Then

            appPath = My.Application.Info.DirectoryPath & "\"

            l = lang

            sql = sqlCon

            checkRestriction()

            initForm()

        Else

            Me.Controls.Clear()

            Dim l As Label = New Label()
            l.Text = "Component locked!"
            l.AutoSize = False
            l.TextAlign = ContentAlignment.MiddleCenter
            ' Half the label's 100 by 20 size is taken off the centre point, so the label sits in
            ' the middle.
            l.SetBounds(Me.Size.Width / 2 - 50, Me.Size.Height / 2 - 10, 100, 20)

            Me.Controls.Add(l)

        End If


    End Sub

    Public Sub closeMe()

    End Sub

    Private Sub checkRestriction()

        Dim ai As New AlarmInfo()
        restriction = ai.getRestriction()

        Dim tableAC() As String = sql.getRow("SELECT COUNT(ObjectName) AS ant FROM Alarm_object")

        Dim ac As Integer = CInt(tableAC(0))
        ' Rows are only ever added, never removed. For example, restriction 5 with 3 rows inserts
        ' Alarm4 and Alarm5, disabled, with empty addresses and 1-bit defaults.
        If (restriction > ac) Then
            For i As Integer = ac + 1 To restriction
                sql.addRow("INSERT INTO Alarm_object (ObjectName, Enable, AlarmName, Class, Address, InvertAlarm, Message, SendAtAlarm, AtAlarmAddress, AtAlarmDPT, AtAlarmData, SendAtEnd, AtEndAddress, AtEndDPT, AtEndData) VALUES ('Alarm" & i & "', 'False', '', 'A', '', 'False', '', 'False', '', 'DPT 1.00x (1 bit)', '0', 'False', '', 'DPT 1.00x (1 bit)', '0')")
            Next
        End If

    End Sub

    '---------------------------------------------------------------------------------------------- show / hide:

    Public Sub showMe() 'when page is called

        ' Labels and panels are built only once; later calls just show the page again.
        If Not groupLoaded Then
            loadSettings()
            groupLoaded = True
        End If

        Me.Visible = True

    End Sub

    Public Sub hideMe() 'when page is closed

        ' Passing -1 saves the panel of the current group.
        updateSettings(-1)

        Me.Visible = False

    End Sub

    '---------------------------------------------------------------------------------------------- Translation:

    Private Sub initForm() 'set language text

        Me.SetBounds(0, 0, 636, 430)

        If l.getLang() <> "English" Then

            L_group.Text = l.word("Group")
            L_settings.Text = l.word("Settings")
            L_scroll.Text = l.word("Scroll")

        End If

    End Sub

    Public Function getIcon() As Bitmap

        Return My.Resources.Icon_Alarm_32

    End Function

    '---------------------------------------------------------------------------------------------- Information:

    Private Sub info(ByVal titel As String, ByVal text As String) 'dialog with message

        Dim i As Info1x = New Info1x(pKey, titel, text)

    End Sub

    Private Sub G_over(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The selected label is skipped so it keeps its white highlight on hover.
        If sender.Name <> "G_" & currentG Then
            sender.BackColor = Color.White
        End If
    End Sub

    Private Sub G_out(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender.Name <> "G_" & currentG Then
            sender.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub G_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender.Name <> "G_" & currentG Then
            sender.BackColor = Color.White
            groupJump(sender.Name)
        End If
    End Sub

    Private Sub groupJump(ByVal group As String)

        Try
            Dim old As Integer = currentG
            ' The index comes from the label name, so "G_3" becomes 3 through the implicit
            ' string-to-integer conversion.
            currentG = group.Replace("G_", "")

            ' The old label and panel are reset and saved before the new panel is shown, so its
            ' edits are written to the database first.
            grpArr(old).BackColor = Color.Transparent

            updateSettings(old)

            setArr(old).Visible = False

            ' Index 0 reads the Tab row and index 1 the audio row. Index n from 2 up reads row
            ' Alarm(n-1), so G_4 loads Alarm3, matching the load order when alarms are numbered
            ' from 1.
            Select Case (currentG)
                Case 0
                    setArr(currentG).showMe(sql.getRow("SELECT * FROM Tab WHERE TabName = 'Alarm'"))
                Case 1
                    setArr(currentG).showMe(sql.getRow("SELECT * FROM Alarm_Audio WHERE ObjectName = 'AlarmAudio'"))
                Case Else
                    setArr(currentG).showMe(sql.getRow("SELECT * FROM Alarm_object WHERE ObjectName = 'Alarm" & (currentG - 1) & "'"))
            End Select

        Catch ex As Exception
            info("Error", ex.Message)
        End Try

    End Sub

    Private Sub groupScroll(ByVal dir As String)

        ' These are typed as Object, so the arithmetic and comparisons below are late-bound.
        Dim tmpY As Object = Pan_grp.Bounds.Y
        Dim tmpH As Object = Pan_grp.Bounds.Height

        Select Case (dir)
            Case "DOWN"

                ' Each step moves by 350, the visible height, and the position is then clamped
                ' between 350 minus the panel height and 0. With height 438, one step down gives
                ' -350, which is clamped to -88 and turns off the down button.
                tmpY -= 350
            Case "UP"

                tmpY += 350
        End Select

        If tmpY >= 0 Then
            tmpY = 0
            B_scrollUp.Enabled = False
        Else
            B_scrollUp.Enabled = True
        End If

        If tmpY <= (350 - tmpH) Then
            tmpY = 350 - tmpH
            B_scrollDown.Enabled = False
        Else
            B_scrollDown.Enabled = True
        End If

        Pan_grp.SetBounds(0, tmpY, 220, tmpH)

    End Sub

    Private Sub B_scroll_Over(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_scrollDown.MouseEnter, B_scrollUp.MouseEnter
        sender.BackColor = Color.White
    End Sub

    Private Sub B_scroll_Out(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_scrollDown.MouseLeave, B_scrollUp.MouseLeave
        sender.BackColor = Color.Transparent
    End Sub

    Private Sub B_scroll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_scrollDown.Click, B_scrollUp.Click
        Select Case (sender.Name)
            Case "B_scrollDown"
                groupScroll("DOWN")
            Case "B_scrollUp"
                groupScroll("UP")
        End Select
    End Sub



    Private Sub loadSettings()

        Try

            Dim y As Integer = 0
            Dim group As Integer = 0

            Dim gSet As Object

            makeLabel(group, l.word("General"), y)
            gSet = New gGeneral(l)
            setArr.Add(gSet)
            Pan_set.Controls.Add(gSet)
            y += 22
            group += 1

            makeLabel(group, l.word("Audio"), y)
            gSet = New gAudio(l)
            setArr.Add(gSet)
            Pan_set.Controls.Add(gSet)
            y += 22
            group += 1

            ' Rows are sorted by the number after "Alarm", so Alarm10 comes after Alarm9 and not
            ' after Alarm1.
            Dim rows As ArrayList = sql.getTable("SELECT ObjectName FROM Alarm_object WHERE ObjectName LIKE 'Alarm%' ORDER BY CINT(MID(ObjectName, 6)) ASC")

            For Each row() As String In rows
                ' Stops at restriction alarm panels plus the General and Audio panels, even if the
                ' table holds more rows.
                If setArr.Count < (restriction + 2) Then
                    makeLabel(group, l.word("Alarm") & " " & row(0).Replace("Alarm", ""), y)
                    gSet = New gAlarm(row(0), l)
                    setArr.Add(gSet)
                    Pan_set.Controls.Add(gSet)
                    y += 22
                    group += 1
                End If

            Next
            gSet = Nothing


            ' More than 16 labels at 22 each go past the 350 visible height. The panel is then
            ' sized to count times 22 less the trailing 2, which is 438 for 20 groups.
            If setArr.Count > 16 Then
                P_scroll.Visible = True
                Pan_grp.SetBounds(0, 0, 220, (setArr.Count * 22) - 2)
            Else
                P_scroll.Visible = False
            End If
            ' The General panel is shown first, matching currentG 0 and the white label made for
            ' group 0.
            setArr(0).showMe(sql.getRow("SELECT * FROM Tab WHERE TabName = 'Alarm'"))

        Catch ex As Exception
            info("Settings error", ex.Message)
        End Try

    End Sub

    Private Sub makeLabel(ByVal group As Integer, ByVal text As String, ByVal y As Integer)

        Dim l As Label = New Label
        l.Font = New Font(New FontFamily("Arial"), 8, FontStyle.Regular)
        l.TextAlign = ContentAlignment.MiddleLeft
        ' groupJump reads the group index back from this name.
        l.Name = "G_" & group

        l.Text = pad & text

        ' Group 0 starts out highlighted because it is the panel shown first.
        If group = 0 Then
            l.BackColor = Color.White
        Else
            l.BackColor = Color.Transparent
        End If


        l.SetBounds(0, y, 220, 20)

        grpArr.Add(l)
        Pan_grp.Controls.Add(l)

        AddHandler l.MouseEnter, AddressOf G_over
        AddHandler l.MouseLeave, AddressOf G_out
        AddHandler l.Click, AddressOf G_click

        l = Nothing

    End Sub

    Public Sub updateSettings(ByVal group As Integer)

        Dim sqlStr As String

        Try
            If group = -1 Then
                sqlStr = setArr(currentG).getSQLUpdate()
            Else
                sqlStr = setArr(group).getSQLUpdate()
            End If

            ' An empty string means the panel has nothing to save, so no update is sent.
            If sqlStr <> "" Then
                sql.updateRow(sqlStr)
            End If

        Catch ex As Exception
            info("Database error", ex.Message)
        End Try

    End Sub

End Class 'main class
