' Builds a meter settings panel with a "General" group and one group per meter row, each shown by
' its own settings control. init checks the key, stores the translator and database, adds
' Meter_object rows up to the restriction count and translates the captions. The first showMe
' builds the group labels and settings controls. Clicking a label saves the old group and shows
' the new one. hideMe saves the group on screen. grpArr and setArr run in parallel: index n holds
' label "G_n" and its control, and currentG selects the active index.
Imports langLib
Imports toolLib
Imports TB_sql
Imports DPT_info.DPT_info

Public Class MeterConfig
    ''' <summary>
    ''' Compared with the key given to init, and also passed to every Info1x window.
    ''' </summary>
    Dim pKey As String = "softDesk"
    Dim appPath As String
    Dim l As New langLib.Translation
    Dim sql As TB_sql.TB_sql 'Database access

    Dim dpt As New DPT_info.DPT_info.DPT_conversion

    Dim groupLoaded As Boolean = False
    ''' <summary>
    ''' Put in front of each group label's text to indent it.
    ''' </summary>
    Dim pad As String = "        "
    ''' <summary>
    ''' Index into grpArr and setArr. Group 0 is "General"; group n is the control for the nth meter
    ''' row listed.
    ''' </summary>
    Dim currentG As Integer = 0
    Dim grpArr As New ArrayList
    Dim setArr As New ArrayList

    ''' <summary>
    ''' Upper bound on meter groups, set in checkRestriction and used again in loadSettings.
    ''' </summary>
    Dim restriction As Integer = 0

    Sub init(ByVal key As String, ByVal lang As langLib.Translation, ByVal sqlCon As TB_sql.TB_sql)
        Me.Visible = False
        ' On a key mismatch every control is removed and only a centred lock label is shown.
        If key = pKey Then
            appPath = My.Application.Info.DirectoryPath & "\"
            l = lang
            sql = sqlCon

            Call checkRestriction()
            Call initForm()
        Else
            Me.Controls.Clear()
            Dim lockLabel As New Label
            lockLabel.Text = "Component locked!"
            lockLabel.AutoSize = False
            lockLabel.TextAlign = ContentAlignment.MiddleCenter
            ' Centres the 100x20 label, for example at 268,205 on a 636x430 panel.
            lockLabel.SetBounds(Me.Size.Width / 2 - 50, Me.Size.Height / 2 - 10, 100, 20)
            Me.Controls.Add(lockLabel)
        End If
    End Sub

    Sub closeMe()

    End Sub

    ''' <summary>
    ''' Tops up Meter_object so it holds at least restriction rows. With restriction 5 and 3 rows,
    ''' it inserts Meter4 and Meter5 as disabled with default DPTs and bar range 0 to 10000. Rows
    ''' are never removed here.
    ''' </summary>
    Private Sub checkRestriction()
        Dim meterInfo As New MeterInfo
        restriction = meterInfo.getRestriction
        Dim row As String() = sql.getRow("SELECT COUNT(ObjectName) AS ant FROM Meter_object")

        Dim nr As Integer = row(0)
        If restriction > nr Then
            For n As Integer = nr + 1 To restriction
                sql.addRow("INSERT INTO Meter_object (ObjectName, Enable, MeterName, EnergyAddress, EnergyDPT, PowerAddress, PowerDPT, FaultAddress, BarMin, BarMax) VALUES ('Meter" & n & "', 'False', '', '', 'DPT 7.001 (2 byte)', '', 'DPT 7.001 (2 byte)', '', '0', '10000')")
            Next
        End If
    End Sub

    Sub showMe()
        ' The group labels and controls are built only once, on the first show.
        If groupLoaded = False Then
            Call loadSettings()
            groupLoaded = True
        End If

        Me.Visible = True
    End Sub

    Sub hideMe()
        ' -1 makes updateSettings save the group currently on screen.
        Call updateSettings(-1)
        Me.Visible = False
    End Sub

#Region "Set language"
    Private Sub initForm()
        Me.SetBounds(0, 0, 636, 430)

        If Not l.getLang = "English" Then
            L_group.Text = l.word("Group")
            L_settings.Text = l.word("Settings")

            L_scroll.Text = l.word("Scroll")
        End If
    End Sub

    Function getIcon() As Bitmap
        Return My.Resources.Icon_Meter_32
    End Function

#End Region

#Region "Information window"
    Private Sub info(ByVal titel As String, ByVal text As String)
        Dim inf As New Info1x(pKey, titel, text)
    End Sub
#End Region

#Region "Group menu"

    '1. Mouse enters - Mark label
    Private Sub G_over(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The selected label keeps its white highlight, so hovering must not change it.
        If Not sender.Name = "G_" & currentG Then sender.BackColor = Color.White
    End Sub
    '2. Mouse leaves - unmark label
    Private Sub G_out(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not sender.Name = "G_" & currentG Then sender.BackColor = Color.Transparent
    End Sub

    '3. Group selected - Change settings
    Private Sub G_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clicking the label that is already selected does nothing.
        If Not sender.Name = "G_" & currentG Then
            sender.BackColor = Color.White
            Call groupJump(sender.Name)
        End If
    End Sub

    ''' <summary>
    ''' The old group is saved before it is hidden. "G_3" becomes 3 through Replace and implicit
    ''' conversion. Group 0 receives its Tab row and group n receives the Meter_object row named
    ''' "Metern". Any failure is shown in an info window.
    ''' </summary>
    Private Sub groupJump(ByVal group As String)
        Try
            Dim oldG As Integer = currentG

            currentG = group.Replace("G_", "")
            grpArr.Item(oldG).BackColor = Color.Transparent
            Call updateSettings(oldG)

            setArr.Item(oldG).Visible = False
            Select Case currentG
                Case = 0 : setArr.Item(currentG).showMe(sql.getRow("SELECT * FROM Tab WHERE TabName = 'Meter'"))
                Case Else : setArr.Item(currentG).showMe(sql.getRow("SELECT * FROM Meter_object WHERE ObjectName = 'Meter" & currentG & "'"))
            End Select

        Catch ex As Exception
            Call info("Error", ex.Message)
        End Try
    End Sub

    '4 Scroll menu
    Private Sub groupScroll(ByVal dir As String)
        ' Moves the label panel by a page of 350 pixels, clamped between 0 and 350 - height. With
        ' 20 groups (height 438), DOWN from 0 gives -350, which is clamped to -88 and disables the
        ' down button.
        Dim pY = Pan_grp.Bounds.Y
        Dim pH = Pan_grp.Bounds.Height

        Select Case dir
            Case = "DOWN" : pY = pY - 350
            Case = "UP" : pY = pY + 350
        End Select

        If pY >= 0 Then
            pY = 0
            B_scrollUp.Enabled = False
        Else
            B_scrollUp.Enabled = True
        End If

        If pY <= (350 - pH) Then
            pY = 350 - pH
            B_scrollDown.Enabled = False
        Else
            B_scrollDown.Enabled = True
        End If

        Pan_grp.SetBounds(0, pY, 220, pH)
    End Sub
    Private Sub B_scroll_Over(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_scrollUp.MouseEnter, B_scrollDown.MouseEnter
        sender.BackColor = Color.White
    End Sub

    Private Sub B_scroll_Out(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_scrollUp.MouseLeave, B_scrollDown.MouseLeave
        sender.BackColor = Color.Transparent
    End Sub
    Private Sub B_scroll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_scrollUp.Click, B_scrollDown.Click
        ' The direction is chosen from the clicked button's name.
        Select Case sender.Name
            Case = "B_scrollDown" : groupScroll("DOWN")
            Case = "B_scrollUp" : groupScroll("UP")
        End Select
    End Sub
#End Region

#Region "Load settings"
    Private Sub loadSettings()
        Try

            Dim y As Integer = 0
            Dim group As Integer = 0

            '1. Group menu - add labels
            Call makeLabel(group, l.word("General"), y)

            Dim s1 As New gGeneral(l)
            setArr.Add(s1)
            Pan_set.Controls.Add(s1)


            y = y + 22
            group = group + 1


            ' Sorts by the number after "Meter" (MID from position 6), so Meter10 follows Meter9
            ' rather than Meter1.
            Dim rows As ArrayList = sql.getTable("SELECT ObjectName FROM Meter_object WHERE ObjectName LIKE 'Meter%' ORDER BY CINT(MID(ObjectName, 6)) ASC")


            For Each row As String() In rows
                ' Caps setArr at General plus restriction meters. With restriction 3, rows after
                ' the third meter are skipped.
                If setArr.Count < restriction + 1 Then
                    ' The label shows the translated word plus the meter's number suffix.
                    Call makeLabel(group, l.word("Meter") & " " & row(0).Replace("Meter", ""), y)

                    Dim setX As New gMeter(row(0), l)
                    setArr.Add(setX)
                    Pan_set.Controls.Add(setX)


                    y = y + 22
                    group = group + 1
                End If
            Next
            s1 = Nothing


            'Visibility of Panel
            If setArr.Count > 16 Then
                ' Rows are 22 pixels apart and 20 tall, so the label panel height is count * 22 -
                ' 2.
                P_scroll.Visible = True
                Pan_grp.SetBounds(0, 0, 220, setArr.Count * 22 - 2)
            Else
                P_scroll.Visible = False
            End If

            ' Group 0 is shown first, matching currentG = 0 and its pre-whitened label.
            setArr.Item(0).showMe(sql.getRow("SELECT * FROM Tab WHERE TabName = 'Meter'"))
        Catch ex As Exception
            Call info("Settings error", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The local l shadows the translator field. Labels are added to grpArr in the same order as
    ''' setArr, so the name "G_n" maps back to the control at index n.
    ''' </summary>
    Private Sub makeLabel(ByVal group As Integer, ByVal text As String, ByVal y As Integer)
        Dim l As New Label
        l.Font = New Font(New FontFamily("Arial"), 8, FontStyle.Regular)
        l.TextAlign = ContentAlignment.MiddleLeft
        l.Name = "G_" & group
        l.Text = pad & text

        ' Group 0 starts highlighted because it is the group selected at load.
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


#End Region

#Region "Update settings"
    ''' <summary>
    ''' Asks the group's control for an update statement. An empty string means there is nothing to
    ''' save.
    ''' </summary>
    Sub updateSettings(ByVal group As Integer)
        Try
            Dim sqlUp As String
            If group = -1 Then
                sqlUp = setArr.Item(currentG).getSQLUpdate
            Else
                sqlUp = setArr.Item(group).getSQLUpdate
            End If

            If Not sqlUp = "" Then sql.updateRow(sqlUp)
        Catch ex As Exception
            Call info("Database error", ex.Message)
        End Try
    End Sub
#End Region

End Class
