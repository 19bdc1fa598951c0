' Turns a button into a KNX scene trigger, taking the label, group address, a one-based scene
' number and a save flag from the parameters. Without the save flag, every click writes the scene
' number at once. With it, pressing starts a 5-second timer. Releasing before the timer fires
' sends the plain scene number, holding until it fires sends the number plus 128, and leaving the
' button cancels both. The timer's enabled state is the only signal shared between the mouse
' handlers and the timer handler.
Imports KNX_gateway
Imports DPT_info
Imports System.Timers

Public Class cBScene
    Dim FontText1x As New Font(New FontFamily("Arial"), 8, FontStyle.Regular)
    Dim FontText2x As New Font(New FontFamily("Arial"), 16, FontStyle.Regular)
    Dim zoom As Integer = 1
    Private WithEvents knx As KNX_connection
    Private dpt As DPT_info.DPT_info.DPT_conversion

    Dim adrScene As String = ""
    Dim sceneNumber As Integer = 1
    Dim saveScene As Boolean = False

    Dim WithEvents trigTimer As Timers.Timer

    ' KNX-styrking:
    Public Sub New(ByVal posX As Integer, ByVal posY As Integer, ByVal parameters As String(), ByVal knxCon As KNX_connection, ByVal dptCon As DPT_info.DPT_info.DPT_conversion)
        InitializeComponent()

        ' Spara undan referenser:
        knx = knxCon
        dpt = dptCon

        ' Create the WaitOn Timer:
        trigTimer = New Timers.Timer
        ' 5000 ms is how long the button must be held in save mode before the value plus 128 is
        ' sent.
        trigTimer.Interval = 5000

        ' Sätt etikett-texter:
        L_button.Text = parameters(2)

        ' Spara knxAdress värde:
        adrScene = parameters(3)
        ' Configured scenes count from 1 but are sent counting from 0, so "4" becomes 3. saveScene
        ' takes its value by implicit conversion of the parameter text, for example "True".
        sceneNumber = CInt(parameters(4)) - 1
        saveScene = parameters(5)

        ' välj knapp bilder:
        L_button.BackgroundImage = My.Resources.Knapp130x22_std

        ' Sätt position för kontroll:
        Me.SetBounds(posX - (130 \ 2), posY - (22 \ 2), 130, 22)

    End Sub

#Region "Display functions"
    ' ********************************************************************************************************************
    '   Handle 'click' event on button
    ' ********************************************************************************************************************
    Private Sub Bt_click(sender As Object, e As EventArgs) Handles L_button.Click
        Select Case zoom
            Case 1 : sender.BackgroundImage = My.Resources.Knapp130x22_std
            Case 2 : sender.BackgroundImage = My.Resources.Knapp260x44_std
        End Select
        ' In save mode, a click sends only if the hold timer is still running, meaning the button
        ' was released within 5 seconds. Once the timer has fired or been cancelled by leaving the
        ' button, the click sends nothing.
        If saveScene = False Then
            KNX_send(adrScene, sceneNumber)
        Else
            If trigTimer.Enabled Then
                trigTimer.Stop()
                trigTimer.Enabled = False
                KNX_send(adrScene, sceneNumber)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fires after a full hold. Stopping first keeps the timer from repeating and makes the
    ''' following click send nothing. Adding 128 sets the top bit of the scene byte, which KNX scene
    ''' control uses to mean store rather than recall, so scene value 3 goes out as 131. With no
    ''' SynchronizingObject set, System.Timers raises this on a pool thread, and only KNX_send runs
    ''' here.
    ''' </summary>
    Private Sub Bt_longClick(sender As Object, e As ElapsedEventArgs) Handles trigTimer.Elapsed
        trigTimer.Stop()
        trigTimer.Enabled = False
        KNX_send(adrScene, sceneNumber + 128)
    End Sub
    Private Sub Bt_over(sender As Object, e As EventArgs) Handles L_button.MouseEnter
        Select Case zoom
            Case 1 : sender.BackgroundImage = My.Resources.Knapp130x22_over
            Case 2 : sender.BackgroundImage = My.Resources.Knapp260x44_over
        End Select
    End Sub
    Private Sub Bt_down(sender As Object, e As MouseEventArgs) Handles L_button.MouseDown
        Select Case zoom
            Case 1 : sender.BackgroundImage = My.Resources.Knapp130x22_down
            Case 2 : sender.BackgroundImage = My.Resources.Knapp260x44_down
        End Select
        ' Each press in save mode starts the hold timer; outside save mode, the timer is never
        ' started.
        If saveScene Then
            trigTimer.Enabled = True
            trigTimer.Start()
        End If
    End Sub
    Private Sub Bt_out(sender As Object, e As EventArgs) Handles L_button.MouseLeave
        Select Case zoom
            Case 1 : sender.BackgroundImage = My.Resources.Knapp130x22_std
            Case 2 : sender.BackgroundImage = My.Resources.Knapp260x44_std
        End Select
        ' Leaving the button cancels a hold in progress, so that press sends neither the stored
        ' nor the plain scene.
        trigTimer.Stop()
        trigTimer.Enabled = False
    End Sub
#End Region

#Region "KNX In-Out"
    ' ********************************************************************************************************************
    '   Send to KNX
    ' ********************************************************************************************************************
    Private Sub KNX_send(ByVal addressOut As String, ByVal dataOut As String)
        ' Passes the scene value as text with no DPT conversion; failures are discarded.
        Try
            knx.write(addressOut, dataOut, False)
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Interface commands"
    ' ********************************************************************************************************************
    '   trigger zoom
    '   Syntax: zoomMe(size) where size is 1 (normal) or 2 (double size)
    ' ********************************************************************************************************************
    Public Sub zoomMe(size As Integer)
        ' Other sizes are stored but change neither font nor image, and the mouse handlers then
        ' leave the images unchanged.
        zoom = size
        Select Case size
            Case 1
                L_button.Font = FontText1x
                L_button.BackgroundImage = My.Resources.Knapp130x22_std
            Case 2
                L_button.Font = FontText2x
                L_button.BackgroundImage = My.Resources.Knapp260x44_std
        End Select
    End Sub
#End Region

End Class
