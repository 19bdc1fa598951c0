' Shows a 130×22 control with an up and a down button that drives a shutter over KNX, telling a
' short press from a long one. Pressing a button starts a 750 ms timer, and the timer's Elapsed
' handler stops it again. When the click arrives, a running timer means the press was short, so
' the value goes to the short address (stop or slat step). A stopped timer means the press was
' long, so the value goes to the long address (travel). Up sends "0" and down sends "1". The zoom
' field, set through zoomMe, picks which set of images the mouse handlers use.
Imports KNX_gateway
Imports DPT_info.DPT_info

Public Class cBShutter

    'Fönstret med knappar för shutterstyrning.
    Private FontText1x As New Font(New FontFamily("Arial"), 8, FontStyle.Regular)
    Private FontText2x As New Font(New FontFamily("Arial"), 16, FontStyle.Regular)

    ''' <summary>
    ''' Only 1 and 2 are handled; any other value makes every Select Case skip, so button images are
    ''' left as they were.
    ''' </summary>
    Private zoom As Integer = 1 '1 = 1x, 2 = 2x osv.

    'Kommunikation med KNX
    Private WithEvents knx As KNX_connection
    Private dpt As DPT_conversion
    Private adrShort As String = ""     'KNX-adresser att sändas med.
    Private adrLong As String = ""
    Private adrPosition As String = ""
    Private statePosition As Integer = 0
    ''' <summary>
    ''' Elapsed stops this timer, so at click time Enabled = True means the button was released
    ''' within 750 ms.
    ''' </summary>
    Private WithEvents trigTimer As Timers.Timer

    'Skapar knapparna i den här instaniationen.
    Public Sub New(posX As Integer, posY As Integer, parameters As String(), knxCon As KNX_connection, dptCon As DPT_conversion)

        InitializeComponent()

        knx = knxCon
        dpt = dptCon

        trigTimer = New Timers.Timer
        trigTimer.Interval = 750

        ' parameters needs at least six entries: index 2 is the caption, 3 the short address, 4
        ' the long address and 5 the position address; fewer throws IndexOutOfRangeException here.
        L_button.Text = parameters(2)
        adrShort = parameters(3)
        adrLong = parameters(4)
        adrPosition = parameters(5)
        ' Centres the control on the given point, e.g. posX = 200, posY = 100 gives left 135, top
        ' 89, size 130×22.
        Me.SetBounds(posX - 65, posY - 11, 130, 22)
    End Sub

    ''Egenskaper och metoder

    'Triggar pekar mottagaren
    Private Sub Bt_click(sender As Object, e As EventArgs) Handles B_up.Click, B_down.Click
        ' The cast needs both buttons to be Labels; Name tells up from down below.
        Dim btn As Label = sender

        'Snabb hantering av status.
        Select Case zoom
            Case 1
                sender.BackgroundImage = Nothing
            Case 2
                sender.BackgroundImage = Nothing
        End Select


        ' The decision must read Enabled before the timer is stopped, since stopping it is what
        ' resets the next press.
        If trigTimer.Enabled = True Then
            'Vi ska stanna luckorna eller ställa om lamellerna.
            trigTimer.Stop()
            trigTimer.Enabled = False

            If btn.Name = "B_up" Then
                KNX_send(adrShort, "0")
            Else
                KNX_send(adrShort, "1")
            End If
        Else
            'Vi ska köra luckan/lamellerna.
            If btn.Name = "B_up" Then
                KNX_send(adrLong, "0")
            Else
                KNX_send(adrLong, "1")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs when a press lasts 750 ms. Only the timer is touched here, so the later click takes the
    ''' long-press branch.
    ''' </summary>
    Private Sub Bt_longClick(sender As Object, e As System.Timers.ElapsedEventArgs) Handles trigTimer.Elapsed
        trigTimer.Stop()
        trigTimer.Enabled = False

    End Sub

    'Sätter status. Med efterkontroll.
    Private Sub Bt_over(sender As Object, e As EventArgs) Handles B_up.MouseEnter, B_down.MouseEnter
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp22x22_over
            Case 2
                sender.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
    End Sub
    ''' <summary>
    ''' Each press restarts the 750 ms measurement from zero.
    ''' </summary>
    Private Sub Bt_down(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles B_up.MouseDown, B_down.MouseDown
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp22x22_down
            Case 2
                sender.BackgroundImage = My.Resources.Knapp44x44_down
        End Select
        trigTimer.Enabled = True
        trigTimer.Start()
    End Sub
    ''' <summary>
    ''' Leaving a button cancels the measurement, so a click that still follows is sent as a long
    ''' press.
    ''' </summary>
    Private Sub Bt_out(sender As Object, e As EventArgs) Handles B_up.MouseLeave, B_down.MouseLeave
        Select Case zoom
            Case 1
                sender.BackgroundImage = Nothing
            Case 2
                sender.BackgroundImage = Nothing
        End Select
        trigTimer.Stop()
        trigTimer.Enabled = False
    End Sub

    ''KNX-kommunikation.
    Private Sub KNX_event(ByVal address As String, ByVal data As Object) Handles knx.KNX_event

    End Sub
    ''' <summary>
    ''' Sends the text value as given, with no DPT conversion; any exception is swallowed, so a
    ''' failed write leaves no trace.
    ''' </summary>
    Private Sub KNX_send(ByVal addressOut As String, ByVal dataOut As String)
        Try
            knx.write(addressOut, dataOut, True)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns "" when the read or the conversion throws.
    ''' </summary>
    Private Function KNX_read(ByVal addressOut As String, ByVal dptOut As String) As String
        Try
            Return dpt.fromDPT(dptOut, knx.read(addressOut), False)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Values other than 1 or 2 store zoom but change no font or image.
    ''' </summary>
    Public Sub zoomMe(ByVal size As Integer)
        zoom = size

        Select Case size
            Case 1
                L_button.Font = FontText1x

                B_down.Image = My.Resources.Icon_down_small
                B_up.Image = My.Resources.Icon_up_small
                Me.BackgroundImage = My.Resources.Knapp130x22_std
            Case 2
                L_button.Font = FontText2x

                B_down.Image = My.Resources.Icon_down_big
                B_up.Image = My.Resources.Icon_up_big
                Me.BackgroundImage = My.Resources.Knapp260x44_std
        End Select

    End Sub

End Class
