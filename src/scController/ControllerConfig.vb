''' <summary>
''' Provides a settings panel for a controller. After a key check in init, it lists setting groups
''' as clickable labels on the left: a general group, four fixed objects and a variable number of
''' buttons. It shows one matching settings control at a time on the right. Labels in grpArr and
''' settings controls in setArr are built together in loadSettings, so index i in both lists and the
''' label name G_i refer to the same group, and currentG holds the selected index. Switching groups
''' or hiding the panel asks the departing control for an update statement and writes it through the
''' sql connection. Groups are built on the first showMe, so init must run first to supply the
''' language and connection.
''' </summary>
Public Class ControllerConfig
    ''' <summary>
    ''' init compares its key argument with this value, and only a match loads the form; the same
    ''' value is also passed to the info dialog.
    ''' </summary>
    Private pKey As String = "softDesk"

    Private appPath As String
    Private l As New langLib.Translation
    Private sql As TB_sql.TB_sql
    Private dpt As New DPT_info.DPT_info.DPT_conversion
    Private groupLoaded As Boolean = False

    ''' <summary>
    ''' Prefixed to every group label text to indent it within the label.
    ''' </summary>
    Private pad As String = "        "

    ''' <summary>
    ''' Index of the selected group in grpArr and setArr; 0 is the general group, which is shown
    ''' first.
    ''' </summary>
    Private currentG As Integer = 0
    Private grpArr As New ArrayList
    Private setArr As New ArrayList

    ''' <summary>
    ''' Maximum number of button groups, read from ControllerInfo in checkRestriction; it caps both
    ''' the button rows created in the database and the button groups built in loadSettings.
    ''' </summary>
    Private restriction As Integer = 0

    Public Sub init(ByVal key As String, ByVal lang As langLib.Translation, ByVal sqlCon As TB_sql.TB_sql)
        Me.Visible = False
        If (key = pKey) Then
            appPath = My.Application.Info.DirectoryPath & "\"
            l = lang
            sql = sqlCon
            checkRestriction()
            initForm()
        Else
            ' On a wrong key, every control is replaced by a single 100 by 20 label centred in the
            ' current size, and no language, connection or restriction is set.
            Me.Controls.Clear()
            Dim def As New Label
            def.Text = "Component locked!"
            def.AutoSize = False
            def.TextAlign = ContentAlignment.MiddleCenter
            def.SetBounds((Me.Size.Width / 2) - 50, (Me.Size.Height / 2) - 10, 100, 20)
            Me.Controls.Add(def)
        End If
    End Sub

    Public Sub closeMe()

    End Sub

    Private Sub checkRestriction()
        Dim ci As New ControllerInfo

        restriction = ci.getRestriction()
        Dim antRow() As String = sql.getRow("SELECT COUNT(ObjectName) AS ant FROM Controller_object")

        ' The table holds four fixed rows besides the buttons, so subtracting 4 gives the button
        ' count; for example 9 rows with restriction 8 gives ant 5 and inserts Button6 to Button8.
        ' Rows are only added here, never removed when there are more than the restriction.
        Dim ant As Integer = CInt(antRow(0)) - 4
        If (restriction > ant) Then
            For i As Integer = (ant + 1) To restriction
                sql.addRow("INSERT INTO Controller_object (ObjectName, Function, ControlName, Parameter1, Parameter2, Parameter3) VALUES ('Button" & i & "', 'No function', '', '', '', '')")
            Next
        End If
    End Sub

    Public Sub showMe()
        ' Groups are built only on the first call, so showing the panel again does not add
        ' duplicate labels and controls.
        If Not (groupLoaded) Then
            loadSettings()
            groupLoaded = True
        End If
        Me.Visible = True
    End Sub

    Public Sub hideMe()
        ' Passing -1 writes the changes of the currently selected group before hiding.
        updateSettings(-1)
        Me.Visible = False
    End Sub

    Private Sub initForm()
        Me.SetBounds(0, 0, 636, 430)
        If Not (l.getLang() = "English") Then
            L_group.Text = l.word("Group")
            L_settings.Text = l.word("Settings")
            L_scroll.Text = l.word("Scroll")
        End If
    End Sub

    Public Function getIcon() As System.Drawing.Bitmap
        Return My.Resources.Icon_Controller_32
    End Function

    Private Sub info(ByVal titel As String, ByVal text As String)
        Dim i As New toolLib.Info1x(pKey, titel, text)
    End Sub

    Private Sub G_over(ByVal sender As Object, ByVal e As System.EventArgs)
        If (sender.Name <> "G_" & currentG) Then
            sender.BackColor = Color.White
        End If
    End Sub

    Private Sub G_out(ByVal sender As Object, ByVal e As System.EventArgs)
        If (sender.Name <> "G_" & currentG) Then
            sender.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub G_click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (sender.Name <> "G_" & currentG) Then
            sender.BackColor = Color.White
            groupJump(sender.Name)
        End If
    End Sub

    Private Sub groupJump(ByVal group As String)
        Try
            Dim pre As Integer = currentG
            ' The label name is converted to a number, so G_7 gives 7; the previous index is kept
            ' so its label and control can be reset and its changes written before the new group
            ' is shown.
            currentG = group.Replace("G_", "")
            grpArr.Item(pre).BackColor = Color.Transparent
            updateSettings(pre)

            setArr.Item(pre).Visible = False

            ' Index 0 loads the Controller row of Tab, 1 to 4 load the fixed objects, and any
            ' higher index maps to a button row by subtracting 4, so group 7 loads Button3.
            Select Case currentG
                Case 0
                    setArr.Item(currentG).showMe(sql.getRow("SELECT * FROM Tab WHERE TabName = 'Controller'"))
                Case 1
                    setArr.Item(currentG).showMe(sql.getRow("SELECT * FROM Controller_object WHERE ObjectName = 'Temperature'"))
                Case 2
                    setArr.Item(currentG).showMe(sql.getRow("SELECT * FROM Controller_object WHERE ObjectName = 'Light'"))
                Case 3
                    setArr.Item(currentG).showMe(sql.getRow("SELECT * FROM Controller_object WHERE ObjectName = 'Wind'"))
                Case 4
                    setArr.Item(currentG).showMe(sql.getRow("SELECT * FROM Controller_object WHERE ObjectName = 'Rain'"))
                Case Else
                    setArr.Item(currentG).showMe(sql.getRow("SELECT * FROM Controller_object WHERE ObjectName = 'Button" & (currentG - 4) & "'"))
            End Select
        Catch ex As Exception
            info("Error", ex.Message)
        End Try
    End Sub

    Private Sub groupScroll(ByVal dir As String)
        Dim top As Object = Pan_grp.Bounds.Y
        Dim height As Object = Pan_grp.Bounds.Height

        ' Each step moves the label panel by 350 pixels, then clamps top between 350 - height and
        ' 0 and disables the scroll button at either end. For height 438, top 0 and DOWN give
        ' -350, clamped to -88, which disables scroll-down.
        Select Case dir
            Case "DOWN"
                top = top - 350
            Case "UP"
                top = top + 350
        End Select

        If (top >= 0) Then
            top = 0
            B_scrollUp.Enabled = False
        Else
            B_scrollUp.Enabled = True
        End If

        If (top <= (350 - height)) Then
            top = (350 - height)
            B_scrollDown.Enabled = False
        Else
            B_scrollDown.Enabled = True
        End If

        Pan_grp.SetBounds(0, top, 220, height)
    End Sub
    Private Sub B_scroll_Over(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_scrollDown.MouseEnter, B_scrollUp.MouseEnter
        sender.BackColor = Color.White
    End Sub
    Private Sub B_scroll_Out(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_scrollDown.MouseLeave, B_scrollUp.MouseLeave
        sender.BackColor = Color.Transparent
    End Sub
    Private Sub B_scroll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_scrollDown.Click, B_scrollUp.Click
        Select Case sender.Name
            Case "B_scrollDown"
                groupScroll("DOWN")
            Case "B_scrollUp"
                groupScroll("UP")
        End Select
    End Sub

    Private Sub loadSettings()
        Try
            ' y advances 22 per group (a 20-pixel label plus a 2-pixel gap), and group counts in
            ' step with setArr, so each label G_n matches setArr(n).
            Dim y As Integer = 0
            Dim group As Integer = 0

            makeLabel(group, l.word("General"), y)
            Dim general As Object = New gGeneral(l)
            setArr.Add(general)
            Pan_set.Controls.Add(general)
            y = y + 22
            group = group + 1
            makeLabel(group, l.word("Temperature"), y)
            Dim temperature As Object = New gValue("Temperature", l)
            setArr.Add(temperature)
            Pan_set.Controls.Add(temperature)
            y = y + 22
            group = group + 1
            makeLabel(group, l.word("Light"), y)
            Dim light As Object = New gValue("Light", l)
            setArr.Add(light)
            Pan_set.Controls.Add(light)
            y = y + 22
            group = group + 1
            makeLabel(group, l.word("Wind"), y)
            Dim wind As Object = New gValue("Wind", l)
            setArr.Add(wind)
            Pan_set.Controls.Add(wind)
            y = y + 22
            group = group + 1
            makeLabel(group, l.word("Rain"), y)
            Dim rain As Object = New gValue("Rain", l)
            setArr.Add(rain)
            Pan_set.Controls.Add(rain)
            y = y + 22
            group = group + 1
            ' Sorting on the number after the first six characters puts Button10 after Button9
            ' instead of after Button1.
            Dim rows As ArrayList = sql.getTable("SELECT ObjectName FROM Controller_object WHERE ObjectName LIKE 'Button%' ORDER BY CINT(MID(ObjectName, 7)) ASC")
            Dim page As Integer = 1
            Dim knap As Integer = 1
            For Each row As String() In rows

                ' setArr already holds the five fixed groups, so at most restriction buttons are
                ' built even when the table has more rows.
                If (setArr.Count < (restriction + 5)) Then
                    ' With more than 10 buttons, labels are numbered as pages of ten: the 13th
                    ' button is labelled Page 2, Button 3. Otherwise the number is taken from the
                    ' row name.
                    If (restriction > 10) Then
                        makeLabel(group, l.word("Page") & " " & page & ", " & l.word("Button") & " " & knap, y)
                    Else
                        makeLabel(group, l.word("Button") & " " & row(0).Replace("Button", ""), y)
                    End If

                    Dim buttonSet As Object = New gButton(row(0), l)
                    setArr.Add(buttonSet)
                    Pan_set.Controls.Add(buttonSet)

                    If (knap = 10) Then
                        page = page + 1
                        knap = 1
                    Else
                        knap = knap + 1
                    End If

                    y = y + 22
                    group = group + 1
                End If
            Next

            ' Only the local references are cleared; the controls stay reachable through setArr
            ' and Pan_set.
            general = Nothing
            temperature = Nothing
            light = Nothing
            wind = Nothing
            rain = Nothing

            If (setArr.Count > 16) Then 'viser scroll-funktion over 15 grupper (16 elementer i array, inkl. Controller)
                P_scroll.Visible = True
                ' The group panel is sized to the full label height, (count * 22) - 2, which is
                ' the height groupScroll clamps against.
                Pan_grp.SetBounds(0, 0, 220, (setArr.Count * 22) - 2)
            Else
                P_scroll.Visible = False
            End If
            ' Group 0 is shown first, matching the starting currentG and the white background
            ' given to its label.
            setArr.Item(0).showMe(sql.getRow("SELECT * FROM Tab WHERE TabName = 'Controller'"))
        Catch ex As Exception
            info("Settings error", ex.Message)
        End Try
    End Sub

    Private Sub makeLabel(ByVal group As Integer, ByVal text As String, ByVal y As Integer)
        Dim label As New Label
        label.Font = New System.Drawing.Font(New FontFamily("Arial"), 8.0!, FontStyle.Regular)
        label.TextAlign = ContentAlignment.MiddleLeft
        label.Name = "G_" & group
        label.Text = pad & text

        ' Only group 0 starts highlighted because it is the initial selection; the hover and click
        ' handlers leave the highlight of the current group untouched.
        If (group = 0) Then
            label.BackColor = Color.White
        Else
            label.BackColor = Color.Transparent
        End If

        label.SetBounds(0, y, 220, 20)
        grpArr.Add(label)
        Pan_grp.Controls.Add(label)
        AddHandler label.MouseEnter, AddressOf G_over
        AddHandler label.MouseLeave, AddressOf G_out
        AddHandler label.Click, AddressOf G_click
        label = Nothing
    End Sub

    Public Sub updateSettings(ByVal group As Integer)
        Try
            Dim sqlText As String

            ' -1 stands for the current group, and an empty statement from the settings control
            ' means there is nothing to write.
            If (group = -1) Then
                sqlText = setArr.Item(currentG).getSQLUpdate
            Else
                sqlText = setArr.Item(group).getSQLUpdate
            End If

            If Not (sqlText = "") Then
                sql.updateRow(sqlText)
            End If

        Catch ex As Exception
            info("Database error", ex.Message)
        End Try
    End Sub

End Class
