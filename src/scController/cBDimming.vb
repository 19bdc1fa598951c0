Imports KNX_gateway
Imports DPT_info.DPT_info

''' <summary>
''' Dimming button with a name label between a darker (down) and a brighter (up) arrow. A short
''' press switches the light, a long hold dims it until the arrow is released.
''' </summary>
Public Class cBDimming

    Private FontText1x As New Font(New FontFamily("Arial"), 8, FontStyle.Regular)
    Private FontText2x As New Font(New FontFamily("Arial"), 16, FontStyle.Regular)

    Private zoom As Integer = 1 '1 = 1x, 2 = 2x

    'KNX
    Private WithEvents knx As KNX_connection
    Private dpt As DPT_conversion
    ''' <summary>
    ''' The switch and value lists are kept bracketed, "[1/1/1][1/1/2]", to match telegrams, and
    ''' their first address is the one sent to or read.
    ''' </summary>
    Private adrSwitch As String = ""
    Private adrSwitchSend As String = ""
    Private adrDim As String = ""
    Private adrValue As String = ""
    Private adrValueRead As String = ""
    Private buttonName As String = ""
    Private stateSwitch As Boolean = False
    Private heldUp As Boolean = False
    Private dimming As Boolean = False
    Private WithEvents trigTimer As Timers.Timer

    Public Sub New(posX As Integer, posY As Integer, parameters As String(), knxCon As KNX_connection, dptCon As DPT_conversion)
        InitializeComponent()

        knx = knxCon
        dpt = dptCon

        trigTimer = New Timers.Timer
        ' A press released within 750 ms switches; one held longer starts dimming.
        trigTimer.Interval = 750

        buttonName = parameters(2)
        L_button.Text = buttonName
        adrSwitchSend = parameters(3).Split(","c)(0)
        adrSwitch = "[" & parameters(3).Replace(", ", "][") & "]"
        adrDim = parameters(4)
        adrValueRead = parameters(5).Split(","c)(0)
        adrValue = "[" & parameters(5).Replace(", ", "][") & "]"

        ' The given coordinates are the centre of the 130 by 22 button.
        Me.SetBounds(posX - 65, posY - 11, 130, 22)
        setStateSwitch(KNX_read(adrSwitchSend, "1.001"))
        setBrightness(KNX_read(adrValueRead, "5.004"))
    End Sub

    Private Sub setStateSwitch(ByVal data As String)
        ' Only exactly "1" means on; the "" of a failed read leaves the button off.
        stateSwitch = (data = "1")
        If Not stateSwitch Then
            L_button.Image = Nothing
        ElseIf zoom = 2 Then
            L_button.Image = My.Resources.Knapp260x44_indOn
        Else
            L_button.Image = My.Resources.Knapp130x22_indOn
        End If
    End Sub

    ''' <summary>
    ''' Shows the brightness from the bus after the name, e.g. "Hall 40%".
    ''' </summary>
    Private Sub setBrightness(ByVal data As String)
        If data = "" Then L_button.Text = buttonName Else L_button.Text = buttonName & " " & data & "%"
    End Sub

    Private Sub Bt_down(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles B_up.MouseDown, B_down.MouseDown
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp22x22_down
            Case 2
                sender.BackgroundImage = My.Resources.Knapp44x44_down
        End Select
        heldUp = (sender Is B_up)
        dimming = False
        trigTimer.Enabled = True
        trigTimer.Start()
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread when the arrow is held: brighter (increase, 100 %) or darker
    ''' (decrease, 100 %) until the release sends the stop.
    ''' </summary>
    Private Sub Bt_longClick(sender As Object, e As System.Timers.ElapsedEventArgs) Handles trigTimer.Elapsed
        trigTimer.Stop()
        trigTimer.Enabled = False
        dimming = True
        If heldUp Then KNX_send(adrDim, "3.007", "9") Else KNX_send(adrDim, "3.007", "1")
    End Sub

    Private Sub Bt_release(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles B_up.MouseUp, B_down.MouseUp
        sender.BackgroundImage = Nothing
        If trigTimer.Enabled Then
            ' Released in time: up switches on, down switches off.
            trigTimer.Stop()
            trigTimer.Enabled = False
            If heldUp Then KNX_send(adrSwitchSend, "1.001", "1") Else KNX_send(adrSwitchSend, "1.001", "0")
        ElseIf dimming Then
            dimming = False
            If heldUp Then KNX_send(adrDim, "3.007", "8") Else KNX_send(adrDim, "3.007", "0")
        End If
    End Sub

    Private Sub Bt_over(sender As Object, e As EventArgs) Handles B_up.MouseEnter, B_down.MouseEnter
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp22x22_over
            Case 2
                sender.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
    End Sub

    Private Sub Bt_out(sender As Object, e As EventArgs) Handles B_up.MouseLeave, B_down.MouseLeave
        sender.BackgroundImage = Nothing
    End Sub

    'KNX
    Public Delegate Sub updateState(ByVal data As String)

    Private Sub KNX_event(ByVal address As String, ByVal data As Object) Handles knx.KNX_event
        If adrSwitch.Contains("[" & address & "]") Then
            Me.Invoke(New updateState(AddressOf setStateSwitch), dpt.fromDPT("1.001", data, False))
        ElseIf adrValue.Contains("[" & address & "]") Then
            Me.Invoke(New updateState(AddressOf setBrightness), dpt.fromDPT("5.004", data, False))
        End If
    End Sub
    Private Sub KNX_send(ByVal addressOut As String, ByVal dptOut As String, ByVal dataOut As String)
        Try
            knx.write(addressOut, dpt.toDPT(dptOut, dataOut), True)
        Catch ex As Exception
        End Try
    End Sub
    Private Function KNX_read(ByVal addressOut As String, ByVal dptOut As String) As String
        Try
            Return dpt.fromDPT(dptOut, knx.read(addressOut), False)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Sub zoomMe(ByVal size As Integer)
        zoom = size

        Select Case size
            Case 1
                L_button.Font = FontText1x
                B_down.Image = My.Resources.Icon_down_small
                B_up.Image = My.Resources.Icon_up_small
                Me.BackgroundImage = My.Resources.Knapp130x22_std
                If stateSwitch Then L_button.Image = My.Resources.Knapp130x22_indOn
            Case 2
                L_button.Font = FontText2x
                B_down.Image = My.Resources.Icon_down_big
                B_up.Image = My.Resources.Icon_up_big
                Me.BackgroundImage = My.Resources.Knapp260x44_std
                If stateSwitch Then L_button.Image = My.Resources.Knapp260x44_indOn
        End Select
    End Sub

End Class
