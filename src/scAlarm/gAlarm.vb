' Provides the editor panel for one alarm object. The constructor stores the object name and
' translates the captions. showMe fills the controls from a string array and makes the panel
' visible. While it is shown, the radio-button handlers enable or disable dependent fields, and
' the type combos set the allowed data range. getSQLUpdate then reads the current control values
' into an UPDATE statement keyed by that stored name. Enabled state follows two levels: P_0 gates
' every field, and P_6 or P_10 open their own address, type and data group only while P_0a is
' checked.
Imports langLib
Imports DPT_info.DPT_info
Imports toolLib
Public Class gAlarm
    ''' <summary>
    ''' Set once in the constructor and used only as the WHERE key in getSQLUpdate.
    ''' </summary>
    Private objName As String
    ''' <summary>
    ''' The two texts passed to AddressControl in Adr1_Control; the constructor overwrites both with
    ''' translations when the language is not English.
    ''' </summary>
    Dim adrArr() As String = {"Address input", "Cancel"}
    Dim dpt As DPT_conversion = New DPT_conversion
    ''' <summary>
    ''' obj identifies the row that getSQLUpdate will update. l supplies the caption translations.
    ''' </summary>
    Public Sub New(ByVal obj As String, ByVal l As Translation)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        objName = obj
        ' For English the designer captions stay as they are, so only other languages are looked
        ' up word by word.
        If l.getLang <> "English" Then
            L_0.Text = l.word("Enabled")
            P_0a.Text = l.word("Yes")
            P_0b.Text = l.word("No")
            L_1.Text = l.word("Name")
            L_2.Text = l.word("Class")
            L_3.Text = l.word("Alarm") + " " + l.word("address") + " (1 bit)"
            L_4.Text = l.word("Invert") + " " + l.word("alarm") + " (0-" + l.word("active") + ")"
            L_5.Text = l.word("Alarm") + " " + l.word("message")
            L_6.Text = l.word("Send") + " " + l.word("at start")
            ' The send-at-start and send-at-end Yes/No buttons reuse the texts already translated
            ' for P_0, so each word is looked up once.
            P_6a.Text = P_0a.Text
            P_6b.Text = P_0b.Text
            L_7.Text = l.word("Address")
            L_9.Text = l.word("Data")
            L_10.Text = l.word("Send") + " " + l.word("at end")
            P_10a.Text = P_0a.Text
            P_10b.Text = P_0b.Text
            L_11.Text = L_7.Text
            L_13.Text = L_9.Text
            adrArr(0) = l.word("Address input")
            adrArr(1) = l.word("Cancel")
        End If
        ' The panel gets a fixed 369 x 375 size at the parent's origin and stays hidden until
        ' showMe has filled it.
        Me.SetBounds(0, 0, 369, 375)
        Me.Visible = False
    End Sub
    '--------------------------------------------------------------------------------------------
    '   Baut Statement zur Aktualisierung der Alarmtabelle (UPDATE) 
    '   Aufruf: Public Function getSQLUpdate() As String
    '   Returnwert: String mit der SQL-Update Befehl
    '   09.01.11    erste Version mit VB.NET
    '   08.08.11    P_0 wird auch gespeichert
    '--------------------------------------------------------------------------------------------
    Public Function getSQLUpdate() As String

        ' Each free-text field has its single quotes doubled, so a name like O'Neil is written as
        ' 'O''Neil' and its literal stays closed. Flags are written as the strings 'True' or
        ' 'False', the same values showMe tests para against. Combo items and numeric values are
        ' concatenated as they are.
        Dim SQL As String = "UPDATE Alarm_object SET "
        If P_0a.Checked Then
            SQL &= "Enable='True', "
        Else
            SQL &= "Enable='False', "
        End If
        SQL &= "AlarmName='" + Replace(P_1.Text, "'", "''") + "', "
        SQL += "Class='" & P_2.SelectedItem & "', "
        SQL &= "Address='" + Replace(P_3.Text, "'", "''") + "', "
        If P_4a.Checked Then
            SQL &= "InvertAlarm='True', "
        Else
            SQL &= "InvertAlarm='False', "
        End If
        SQL &= "Message='" + Replace(P_5.Text, "'", "''") + "', "
        If P_6a.Checked Then
            SQL &= "SendAtAlarm='True', "
        Else
            SQL &= "SendAtAlarm='False', "
        End If
        SQL &= "AtAlarmAddress='" + Replace(P_7.Text, "'", "''") + "', "
        SQL += "AtAlarmDPT='" & P_8.SelectedItem & "', "
        SQL &= "AtAlarmData='" & P_9.Value & "', "
        If P_10a.Checked Then
            SQL &= "SendAtEnd='True', "
        Else
            SQL &= "SendAtEnd='False', "
        End If
        SQL &= "AtEndAddress='" + Replace(P_11.Text, "'", "''") + "', "
        SQL += "AtEndDPT='" & P_12.SelectedItem & "', "
        ' The last SET item has no trailing comma, so the WHERE clause can follow directly.
        SQL &= "AtEndData='" & P_13.Value & "' "
        SQL &= " WHERE ObjectName='" + Replace(objName, "'", "''") + "'"

        Return SQL
    End Function

    ''' <summary>
    ''' Reads para(1) to para(14), so the array needs at least 15 entries; para(0) is not read.
    ''' Flags count as set only when the text is exactly "True"; any other text selects the No or
    ''' false button.
    ''' </summary>
    Public Sub showMe(ByVal para() As String)
        Dim ex As Exception
        Dim s As String                 'Hilfsvariable
        ' The master flag first sets every field. The send-at-start and send-at-end checks below
        ' can then disable their own groups again.
        If para(1) = "True" Then
            P_0a.Checked = True
            P_1.Enabled = True
            L_1.Enabled = True
            P_2.Enabled = True
            L_2.Enabled = True
            P_3.Enabled = True
            L_3.Enabled = True
            P_4p.Enabled = True
            L_4.Enabled = True
            P_5.Enabled = True
            L_5.Enabled = True
            P_6p.Enabled = True
            L_6.Enabled = True
            P_7.Enabled = True
            L_7.Enabled = True
            P_8.Enabled = True
            L_8.Enabled = True
            P_9.Enabled = True
            L_9.Enabled = True
            P_10p.Enabled = True
            L_10.Enabled = True
            P_11.Enabled = True
            L_11.Enabled = True
            P_12.Enabled = True
            L_12.Enabled = True
            P_13.Enabled = True
            L_13.Enabled = True
        Else
            P_0b.Checked = True
            P_1.Enabled = False
            L_1.Enabled = False
            P_2.Enabled = False
            L_2.Enabled = False
            P_3.Enabled = False
            L_3.Enabled = False
            P_4p.Enabled = False
            L_4.Enabled = False
            P_5.Enabled = False
            L_5.Enabled = False
            P_6p.Enabled = False
            L_6.Enabled = False
            P_7.Enabled = False
            L_7.Enabled = False
            P_8.Enabled = False
            L_8.Enabled = False
            P_9.Enabled = False
            L_9.Enabled = False
            P_10p.Enabled = False
            L_10.Enabled = False
            P_11.Enabled = False
            L_11.Enabled = False
            P_12.Enabled = False
            L_12.Enabled = False
            P_13.Enabled = False
            L_13.Enabled = False
        End If
        P_1.Text = para(2)
        ' A class not found in the combo's items falls back to the first entry instead of leaving
        ' no selection.
        If P_2.Items.Contains(para(3)) Then
            P_2.SelectedItem = para(3)
        Else
            P_2.SelectedIndex = 0
        End If
        P_3.Text = para(4)
        If para(5) = "True" Then
            P_4a.Checked = True
        Else
            P_4b.Checked = True
        End If
        P_5.Text = para(6)
        ' The send-at-start group is enabled only if the master flag is also on. Disabling it
        ' applies whatever the master flag is.
        If para(7) = "True" Then
            P_6a.Checked = True
            If P_0a.Checked Then
                P_7.Enabled = True
                L_7.Enabled = True
                P_8.Enabled = True
                L_8.Enabled = True
                P_9.Enabled = True
                L_9.Enabled = True
                L_9b.Enabled = True
            End If
        Else
            P_6b.Checked = True
            P_7.Enabled = False
            L_7.Enabled = False
            P_8.Enabled = False
            L_8.Enabled = False
            P_9.Enabled = False
            L_9.Enabled = False
            L_9b.Enabled = False
        End If
        P_7.Text = para(8)
        s = para(9)
        ' Only these three exact texts select a type; anything else selects index 0. Changing
        ' SelectedIndex raises P_8_Control, which sets P_9's range before para(10) is assigned.
        ' For example, "DPT 5.00x (1 byte)" gives a range of 0 to 255, so a stored 200 then fits.
        If s = "DPT 1.00x (1 bit)" Then
            P_8.SelectedIndex = 0
        ElseIf s = "DPT 5.00x (1 byte)" Then
            P_8.SelectedIndex = 1
        ElseIf s = "DPT 9.00x (2 byte)" Then
            P_8.SelectedIndex = 2
        Else
            P_8.SelectedIndex = 0
        End If
        ' If the text is not an integer, or it lies outside the range just set, the assignment
        ' throws and is caught, and the previous value stays.
        Try
            P_9.Value = CInt(para(10))
        Catch ex
        End Try
        ' Repeats the send-at-start logic for the send-at-end group, including the range setup
        ' through P_12 before P_13 is assigned.
        If para(11) = "True" Then
            P_10a.Checked = True
            If P_0a.Checked Then
                P_11.Enabled = True
                L_11.Enabled = True
                P_12.Enabled = True
                L_12.Enabled = True
                P_13.Enabled = True
                L_13.Enabled = True
                L_13b.Enabled = True
            End If
        Else
            P_10b.Checked = True
            P_11.Enabled = False
            L_11.Enabled = False
            P_12.Enabled = False
            L_12.Enabled = False
            P_13.Enabled = False
            L_13.Enabled = False
            L_13b.Enabled = False
        End If
        P_11.Text = para(12)
        s = para(13)
        If s = "DPT 1.00x (1 bit)" Then
            P_12.SelectedIndex = 0
        ElseIf s = "DPT 5.00x (1 byte)" Then
            P_12.SelectedIndex = 1
        ElseIf s = "DPT 9.00x (2 byte)" Then
            P_12.SelectedIndex = 2
        Else
            P_12.SelectedIndex = 0
        End If
        Try
            P_13.Value = CInt(para(14))
        Catch ex
        End Try

        ' The panel is shown only after every control holds the loaded values.
        Me.Visible = True
    End Sub
    ''' <summary>
    ''' Handles both buttons, so one switch runs this twice: once for the button being unchecked and
    ''' once for the button being checked. Both runs read the current Checked state and give the
    ''' same result.
    ''' </summary>
    Private Sub P_0_Control(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_0a.CheckedChanged, _
            P_0b.CheckedChanged
        If P_0a.Checked Then
            P_0a.Checked = True
            P_1.Enabled = True
            L_1.Enabled = True
            P_2.Enabled = True
            L_2.Enabled = True
            P_3.Enabled = True
            L_3.Enabled = True
            P_4p.Enabled = True
            L_4.Enabled = True
            P_5.Enabled = True
            L_5.Enabled = True
            P_6p.Enabled = True
            L_6.Enabled = True
            ' On re-enable, the send-at-start and send-at-end fields come back only if their own
            ' Yes button is checked, which keeps the two-level rule.
            If P_6a.Checked Then
                P_7.Enabled = True
                L_7.Enabled = True
                P_8.Enabled = True
                L_8.Enabled = True
                P_9.Enabled = True
                L_9.Enabled = True
            End If
            P_10p.Enabled = True
            L_10.Enabled = True
            If P_10a.Checked Then
                P_11.Enabled = True
                L_11.Enabled = True
                P_12.Enabled = True
                L_12.Enabled = True
                P_13.Enabled = True
                L_13.Enabled = True
            End If

        Else
            P_0b.Checked = True
            P_1.Enabled = False
            L_1.Enabled = False
            P_2.Enabled = False
            L_2.Enabled = False
            P_3.Enabled = False
            L_3.Enabled = False
            P_4p.Enabled = False
            L_4.Enabled = False
            P_5.Enabled = False
            L_5.Enabled = False
            P_6p.Enabled = False
            L_6.Enabled = False
            P_7.Enabled = False
            L_7.Enabled = False
            P_8.Enabled = False
            L_8.Enabled = False
            P_9.Enabled = False
            L_9.Enabled = False
            P_10p.Enabled = False
            L_10.Enabled = False
            P_11.Enabled = False
            L_11.Enabled = False
            P_12.Enabled = False
            L_12.Enabled = False
            P_13.Enabled = False
            L_13.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' The send-at-start group can be enabled only while the master Yes is checked. Choosing No
    ''' disables it unconditionally.
    ''' </summary>
    Private Sub P_6_Control(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_6a.CheckedChanged, _
            P_6b.CheckedChanged
        If P_6a.Checked Then
            If P_0a.Checked Then
                P_7.Enabled = True
                L_7.Enabled = True
                P_8.Enabled = True
                L_8.Enabled = True
                P_9.Enabled = True
                L_9.Enabled = True
                L_9b.Enabled = True
            End If
        Else
            P_7.Enabled = False
            L_7.Enabled = False
            P_8.Enabled = False
            L_8.Enabled = False
            P_9.Enabled = False
            L_9.Enabled = False
            L_9b.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same rule for the send-at-end group, which depends on P_10 and P_0a.
    ''' </summary>
    Private Sub P_10_Control(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_10a.CheckedChanged, _
            P_10b.CheckedChanged
        If P_10a.Checked Then
            If P_0a.Checked Then
                P_11.Enabled = True
                L_11.Enabled = True
                P_12.Enabled = True
                L_12.Enabled = True
                P_13.Enabled = True
                L_13.Enabled = True
                L_13b.Enabled = True
            End If
        Else
            P_11.Enabled = False
            L_11.Enabled = False
            P_12.Enabled = False
            L_12.Enabled = False
            P_13.Enabled = False
            L_13.Enabled = False
            L_13b.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all three address boxes. sender is late-bound, so its Text both pre-fills
    ''' the dialog and receives the result. The result is read from the instance straight after
    ''' construction, and the text changes only on OK.
    ''' </summary>
    Private Sub Adr1_Control(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_3.Click, P_7.Click, _
            P_11.Click
        ' The 1 is passed to AddressControl as it stands, next to the two translated texts.
        Dim ead As New AddressControl("softDesk", adrArr(0), 1, adrArr(1), sender.Text)
        If ead.DialogResult = DialogResult.OK Then
            sender.Text = ead.getInput
        End If
        ead.Dispose()
    End Sub

    ''' <summary>
    ''' The value is clamped into the new range before Minimum and Maximum change. For example, 200
    ''' with index 0 chosen is first set to 1, and then the range becomes 0 to 1. Index 2 only
    ''' widens the range, and both narrower ranges lie inside it, so no clamp is needed. An index of
    ''' -1 leaves everything unchanged.
    ''' </summary>
    Private Sub P_8_Control(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_8.SelectedIndexChanged
        Select Case P_8.SelectedIndex
            Case 0
                L_9b.Text = "(0/1)"
                If P_9.Value < 0 Then
                    P_9.Value = 0
                ElseIf P_9.Value > 1 Then
                    P_9.Value = 1
                End If
                P_9.Minimum = 0
                P_9.Maximum = 1
            Case 1
                L_9b.Text = "(0 - 255)"
                If P_9.Value < 0 Then
                    P_9.Value = 0
                ElseIf P_9.Value > 255 Then
                    P_9.Value = 255
                End If
                P_9.Minimum = 0
                P_9.Maximum = 255
            Case 2
                L_9b.Text = "(-670760 - 670760)"
                P_9.Minimum = -670760
                P_9.Maximum = 670760
        End Select
    End Sub
    ''' <summary>
    ''' Applies the same clamping and range rules to P_13, driven by the send-at-end type P_12.
    ''' </summary>
    Private Sub P_12_Control(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_12.SelectedIndexChanged
        Select Case P_12.SelectedIndex
            Case 0
                L_13b.Text = "(0/1)"
                If P_13.Value < 0 Then
                    P_13.Value = 0
                ElseIf P_13.Value > 1 Then
                    P_13.Value = 1
                End If
                P_13.Minimum = 0
                P_13.Maximum = 1
            Case 1
                L_13b.Text = "(0 - 255)"
                If P_13.Value < 0 Then
                    P_13.Value = 0
                ElseIf P_13.Value > 255 Then
                    P_13.Value = 255
                End If
                P_13.Minimum = 0
                P_13.Maximum = 255
            Case 2
                L_13b.Text = "(-670760 - 670760)"
                P_13.Minimum = -670760
                P_13.Maximum = 670760
        End Select

    End Sub

End Class
