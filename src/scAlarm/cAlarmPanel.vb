''' <summary>
''' Shows one alarm at a time on a panel whose fonts and class-specific background image follow a
''' zoom level of 1 or 2. setAlarm fills the labels and stores the alarm class, clearAlarm blanks
''' them, and both then call updateAlarm, which picks the background from the stored class and zoom.
''' zoomMe swaps fonts, rescales the control and refreshes the background. Repeated calls to
''' flashAClass toggle the background for class A alarms.
''' </summary>
Public Class cAlarmPanel
    Public empty As String = ""
    Public className As String = ""

    Dim activeAlarmClass As String = ""

    ''' <summary>
    ''' Holds the last size passed to zoomMe; updateAlarm and flashAClass choose small or big images
    ''' from it, and any other value leaves the background unchanged.
    ''' </summary>
    Dim zoom As Integer = 1

    Dim FontTitel1x As New Font(New FontFamily("Arial"), 10, FontStyle.Bold)
    Dim FontTitel2x As New Font(New FontFamily("Arial"), 20, FontStyle.Bold)

    Dim FontName1x As New Font(New FontFamily("Arial"), 12, FontStyle.Bold)
    Dim FontName2x As New Font(New FontFamily("Arial"), 24, FontStyle.Bold)

    Dim FontText1x As New Font(New FontFamily("Arial"), 9, FontStyle.Bold)
    Dim FontText2x As New Font(New FontFamily("Arial"), 18, FontStyle.Bold)

    Public Sub setAlarm(ByVal alarm As dAlarmSet)
        ' The title joins the alarm class and this panel's className, so class "B" with className
        ' "Zone1" shows "B-Zone1".
        L_titel.Text = alarm.alarmClass & "-" & className
        L_name.Text = alarm.alarmName
        L_text.Text = alarm.message
        L_time.Text = alarm.alarmTime

        activeAlarmClass = alarm.alarmClass

        updateAlarm()
    End Sub

    Public Sub clearAlarm()
        L_titel.Text = ""
        ' The name label falls back to the public empty field, so callers can set text shown while
        ' no alarm is active.
        L_name.Text = empty
        L_text.Text = ""
        L_time.Text = ""
        activeAlarmClass = ""

        updateAlarm()
    End Sub

    Private Sub updateAlarm()
        Select Case zoom
            Case 1
                Select Case activeAlarmClass
                    Case "A"
                        BackgroundImage = My.Resources.Alarm_panelA_small
                    Case "B"
                        BackgroundImage = My.Resources.Alarm_panelB_small
                    Case "C"
                        BackgroundImage = My.Resources.Alarm_panelC_small
                    Case Else
                        BackgroundImage = Nothing
                End Select
            Case 2
                Select Case activeAlarmClass
                    Case "A"
                        BackgroundImage = My.Resources.Alarm_panelA_big
                    Case "B"
                        BackgroundImage = My.Resources.Alarm_panelB_big
                    Case "C"
                        BackgroundImage = My.Resources.Alarm_panelC_big
                    Case Else
                        BackgroundImage = Nothing
                End Select
        End Select
    End Sub

    Public Sub zoomMe(ByVal size As Integer)
        zoom = size
        Select Case size
            Case 1
                L_titel.Font = FontTitel1x
                L_name.Font = FontName1x
                L_text.Font = FontText1x
                L_time.Font = FontText1x
                ' Scale multiplies the current bounds, so factors compound: zoomMe(2) then
                ' zoomMe(1) returns to the starting size, while zoomMe(2) twice quadruples it.
                Me.Scale(New SizeF(0.5, 0.5))
            Case 2
                L_titel.Font = FontTitel2x
                L_name.Font = FontName2x
                L_text.Font = FontText2x
                L_time.Font = FontText2x
                Me.Scale(New SizeF(2, 2))
        End Select
        updateAlarm()
    End Sub

    ''' <summary>
    ''' Each call while a class A alarm is shown alternates between no background and the A image
    ''' for the current zoom; other classes keep what updateAlarm set.
    ''' </summary>
    Public Sub flashAClass()
        If (activeAlarmClass = "A") Then
            If (BackgroundImage Is Nothing) Then
                Select Case zoom
                    Case 1
                        BackgroundImage = My.Resources.Alarm_panelA_small
                    Case 2
                        BackgroundImage = My.Resources.Alarm_panelA_big
                End Select
            Else
                BackgroundImage = Nothing
            End If
        End If
    End Sub
End Class
