' A settings page for the Logger data points, shown and hidden by its host. init must come first:
' a matching key stores the shared translation and database connection, adds any missing disabled
' Logger_object rows and translates the labels. The first showMe builds, in step, one group label
' in Pan_grp (kept in grpArr) and one gLogValue editor in Pan_set (kept in setArr), then opens the
' first data point. currentG indexes both lists. Clicking a label saves the group being left and
' opens the chosen one, and hideMe saves the group on show.
Imports langLib
Imports toolLib
Imports TB_sql

''' <summary>
''' The Logger's settings page, hosted by the settings program: one group per data point, up to
''' the licence restriction, each edited in a gLogValue and saved when it is left.
''' </summary>
Public Class LoggerConfig
    ''' <summary>
    ''' init compares the key it is given with this one, and any other key locks the page.
    ''' </summary>
    Dim pKey As String = "softDesk"
    Dim l As New langLib.Translation
    Dim sql As TB_sql.TB_sql 'Database access

    Dim groupLoaded As Boolean = False
    ''' <summary>
    ''' Eight spaces put before each group label's text to indent it.
    ''' </summary>
    Dim pad As String = "        "
    Dim currentG As Integer = 0
    Dim grpArr As New ArrayList
    Dim setArr As New ArrayList

    ''' <summary>
    ''' The number of data points the licence allows, read from LoggerInfo, and the most
    ''' loadSettings will list.
    ''' </summary>
    Dim restriction As Integer = 0

    Sub init(ByVal key As String, ByVal lang As langLib.Translation, ByVal sqlCon As TB_sql.TB_sql)
        Me.Visible = False
        If key = pKey Then
            l = lang
            sql = sqlCon

            ' sql must be set before this call, since checkRestriction both queries and inserts
            ' rows.
            Call checkRestriction()
            Call initForm()
        Else
            ' The designer's controls are removed, and a 100x20 label is centred by offsetting its
            ' box half its size from the page's centre.
            Me.Controls.Clear()
            Dim lockLabel As New Label
            lockLabel.Text = "Component locked!"
            lockLabel.AutoSize = False
            lockLabel.TextAlign = ContentAlignment.MiddleCenter
            lockLabel.SetBounds(Me.Size.Width / 2 - 50, Me.Size.Height / 2 - 10, 100, 20)
            Me.Controls.Add(lockLabel)
        End If
    End Sub

    Sub closeMe()

    End Sub

    ''' <summary>
    ''' Tops Logger_object up to the restriction with disabled rows DataPointN, as the Logger
    ''' page does.
    ''' </summary>
    Private Sub checkRestriction()
        Dim loggerInfo As New LoggerInfo
        restriction = loggerInfo.getRestriction
        Dim row As String() = sql.getRow("SELECT COUNT(ObjectName) AS ant FROM Logger_object")

        ' Example: 3 rows and a restriction of 5 insert DataPoint4 and DataPoint5.
        Dim nr As Integer = row(0)
        If restriction > nr Then
            For n As Integer = nr + 1 To restriction
                sql.addRow("INSERT INTO Logger_object (ObjectName, Enable, LogName, Address, DPT, Unit) VALUES ('DataPoint" & n & "', 'False', '', '', '1.001', '')")
            Next
        End If
    End Sub

    Sub showMe()
        ' The labels and editors are built once, so later shows add no duplicates.
        If groupLoaded = False Then
            Call loadSettings()
            groupLoaded = True
        End If

        Me.Visible = True
    End Sub

    Sub hideMe()
        ' -1 makes updateSettings save the group on show.
        Call updateSettings(-1)
        Me.Visible = False
    End Sub

#Region "Set language"
    Private Sub initForm()
        Me.SetBounds(0, 0, 636, 430)

        ' For English the designer's texts are kept.
        If Not l.getLang = "English" Then
            L_group.Text = l.word("Group")
            L_settings.Text = l.word("Settings")

            L_scroll.Text = l.word("Scroll")
        End If
    End Sub

    Function getIcon() As Bitmap
        Return My.Resources.Icon_Logger_32
    End Function

#End Region

#Region "Information window"
    Private Sub info(ByVal titel As String, ByVal text As String)
        Dim inf As New Info1x(pKey, titel, text)
    End Sub
#End Region

#Region "Group menu"

    Private Sub G_over(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The selected group's label stays white, and other labels are white only while the
        ' pointer is over them.
        If Not sender.Name = "G_" & currentG Then sender.BackColor = Color.White
    End Sub
    Private Sub G_out(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not sender.Name = "G_" & currentG Then sender.BackColor = Color.Transparent
    End Sub

    Private Sub G_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not sender.Name = "G_" & currentG Then
            sender.BackColor = Color.White
            Call groupJump(sender.Name)
        End If
    End Sub

    Private Sub groupJump(ByVal group As String)
        Try
            ' oldG keeps the group being left, so its label and settings can still be reached
            ' after currentG moves.
            Dim oldG As Integer = currentG

            ' The label name "G_3" gives index 3, which is DataPoint4: there is no general group.
            currentG = group.Replace("G_", "")
            grpArr.Item(oldG).BackColor = Color.Transparent
            ' The old group is saved before it is hidden.
            Call updateSettings(oldG)

            setArr.Item(oldG).Visible = False
            setArr.Item(currentG).showMe(sql.getRow("SELECT * FROM Logger_object WHERE ObjectName = 'DataPoint" & (currentG + 1) & "'"))

        Catch ex As Exception
            Call info("Error", ex.Message)
        End Try
    End Sub

    Private Sub groupScroll(ByVal dir As String)
        Dim pY = Pan_grp.Bounds.Y
        Dim pH = Pan_grp.Bounds.Height

        ' Example with 20 groups, so pH = 20 * 22 - 2 = 438: DOWN from 0 gives -350, clamped to
        ' 350 - 438 = -88, which disables down and enables up. UP then gives 262, clamped to 0,
        ' which disables up.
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

        ' 350 is the visible height of Pan_grp_scroll, and pY is kept between 0 and 350 - pH.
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

            ' MID from position 10 skips "DataPoint" and sorts by the number.
            Dim rows As ArrayList = sql.getTable("SELECT ObjectName FROM Logger_object WHERE ObjectName LIKE 'DataPoint%' ORDER BY CINT(MID(ObjectName, 10)) ASC")

            For Each row As String() In rows
                ' Caps the list at "restriction" data points and skips any rows beyond it.
                If setArr.Count < restriction Then
                    ' A label's name carries its list position (G_0, G_1, …), and groupJump and
                    ' updateSettings take position n as DataPoint n+1.
                    Call makeLabel(group, l.word("DataPoint") & " " & row(0).Replace("DataPoint", ""), y)

                    Dim setX As New gLogValue(row(0), l)
                    setArr.Add(setX)
                    Pan_set.Controls.Add(setX)

                    ' Labels are 20 high on a 22 pitch, which leaves a 2-pixel gap.
                    y = y + 22
                    group = group + 1
                End If
            Next

            ' 16 labels fill 16 * 22 - 2 = 350, the visible height. With 17 the scroll buttons
            ' appear and Pan_grp becomes 372 high.
            If setArr.Count > 16 Then
                P_scroll.Visible = True
                Pan_grp.SetBounds(0, 0, 220, setArr.Count * 22 - 2)
            Else
                P_scroll.Visible = False
            End If

            ' Without a licensed data point there is no group to show.
            If setArr.Count > 0 Then setArr.Item(0).showMe(sql.getRow("SELECT * FROM Logger_object WHERE ObjectName = 'DataPoint1'"))
        Catch ex As Exception
            Call info("Settings error", ex.Message)
        End Try
    End Sub

    Private Sub makeLabel(ByVal group As Integer, ByVal text As String, ByVal y As Integer)
        Dim l As New Label
        l.Font = New Font(New FontFamily("Arial"), 8, FontStyle.Regular)
        l.TextAlign = ContentAlignment.MiddleLeft
        l.Name = "G_" & group
        l.Text = pad & text

        ' The first label starts white because currentG starts at 0 and group 0 is shown first.
        If group = 0 Then
            l.BackColor = Color.White
        Else
            l.BackColor = Color.Transparent
        End If

        l.SetBounds(0, y, 220, 20)
        grpArr.Add(l)
        Pan_grp.Controls.Add(l)

        ' G_click tells the labels apart only by comparing their names with "G_" & currentG.
        AddHandler l.MouseEnter, AddressOf G_over
        AddHandler l.MouseLeave, AddressOf G_out
        AddHandler l.Click, AddressOf G_click
    End Sub

#End Region

#Region "Update settings"
    Sub updateSettings(ByVal group As Integer)
        ' Without a licensed data point there is nothing to save.
        If setArr.Count = 0 Then Return
        Try
            Dim sqlUp As String
            ' groupJump passes the old index itself, because currentG has already moved by the
            ' time it saves.
            If group = -1 Then
                sqlUp = setArr.Item(currentG).getSQLUpdate
            Else
                sqlUp = setArr.Item(group).getSQLUpdate
            End If

            ' An empty statement from the editor is not sent to the database.
            If Not sqlUp = "" Then sql.updateRow(sqlUp)
        Catch ex As Exception
            Call info("Database error", ex.Message)
        End Try
    End Sub
#End Region

End Class
