' Shows a labelled button that switches a KNX 1-bit (DPT 1.001) value on, off or by toggling, with
' an on-indicator image. The constructor splits the configured address list: the first address is
' used for sending and reading, and all addresses are kept in bracketed form for matching incoming
' telegrams. Current state is read once at construction. A click sends the new value and updates
' the indicator at once. Bus events on any listed address update it through Invoke. stateSwitch is
' shared by the click toggle, the bus updates and zoomMe.
Imports KNX_gateway
Imports DPT_info.DPT_info

Public Class cBSwitch

    'Knapp som hanterar styrning av start, stopp och timer för schackande diverse typer av funktioner.
    Private FontText1x As New Font(New FontFamily("Arial"), 8, FontStyle.Regular)
    Private FontText2x As New Font(New FontFamily("Arial"), 16, FontStyle.Regular)

    Private zoom As Integer = 1 '1 = 1x, 2 = 2x osv.

    'Kommunikation med KNX
    Private WithEvents knx As KNX_connection
    Private dpt As DPT_conversion
    ''' <summary>
    ''' After the constructor this holds every address wrapped in brackets, e.g. "[1/1/1][1/1/2]",
    ''' for exact lookup.
    ''' </summary>
    Private adrSwitch As String = "" 'KNX-adresset fönstret styr etter.
    Private adrSwitchSend As String = "" 'Ett specifikt KNX-attribut.
    Private func As String = ""
    Private stateSwitch As Boolean = False

    'Skapar knapparna i den här instaniationen.
    Public Sub New(posX As Integer, posY As Integer, parameters As String(), knxCon As KNX_connection, dptCon As DPT_conversion)
        InitializeComponent()
        knx = knxCon
        dpt = dptCon

        L_button.Text = parameters(2)
        adrSwitch = parameters(3)
        ' Example: "1/1/1, 1/1/2" gives send address "1/1/1" and list "[1/1/1][1/1/2]". Only a
        ' comma followed by a space is split into brackets, so "1/1/1,1/1/2" stays one bracketed
        ' entry.
        If adrSwitch.Contains(",") Then
            adrSwitchSend = adrSwitch.Substring(0, adrSwitch.IndexOf(","))
        Else
            adrSwitchSend = adrSwitch
        End If
        adrSwitch = "[" & adrSwitch & "]"
        adrSwitch = adrSwitch.Replace(", ", "][")
        ' Expected values are "On", "Off" and "Toggle"; any other value makes a click only reset
        ' the background.
        func = parameters(4)

        L_button.BackgroundImage = My.Resources.Knapp130x22_std

        Me.SetBounds(posX - 65, posY - 11, 130, 22)
        ' Reads the bus during construction; a failed read yields "", which shows the switch as
        ' off.
        initState()
    End Sub

    Private Sub initState()
        setStateSwitch(KNX_read(adrSwitchSend, "1.001"))
    End Sub

    ''' <summary>
    ''' Only exactly "1" counts as on; "" and every other string clear the indicator. At zoom values
    ''' other than 1 and 2, stateSwitch is set but no image is chosen.
    ''' </summary>
    Private Sub setStateSwitch(ByVal data As String)
        If data = "1" Then
            stateSwitch = True
            Select Case zoom
                Case 1
                    L_button.Image = My.Resources.Knapp130x22_indOn
                Case 2
                    L_button.Image = My.Resources.Knapp260x44_indOn
            End Select
        Else
            stateSwitch = False
            L_button.Image = Nothing
        End If
    End Sub

    ''Egenskaper och metoder

    'Triggar pekar mottagaren
    Private Sub Bt_click(sender As Object, e As EventArgs) Handles L_button.Click
        ' Restores the standard background that MouseDown replaced with the pressed image.
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp130x22_std
            Case 2
                sender.BackgroundImage = My.Resources.Knapp260x44_std
        End Select

        Select Case func
            Case "On"
                KNX_send(adrSwitchSend, "1.001", "1")
                ' The indicator is set right away without waiting for the bus; a failed send is
                ' swallowed, so the image may show a state that was never sent.
                setStateSwitch("1")
            Case "Off"
                KNX_send(adrSwitchSend, "1.001", "0")
                setStateSwitch("0")
            Case "Toggle"
                ' Toggle flips the cached state, which reflects the last click, the initial read
                ' or the last matching bus event.
                If stateSwitch = True Then
                    KNX_send(adrSwitchSend, "1.001", "0")
                    setStateSwitch("0")
                Else
                    KNX_send(adrSwitchSend, "1.001", "1")
                    setStateSwitch("1")
                End If
        End Select
    End Sub

    'Sätter status. Med eftekontroll.
    Private Sub Bt_over(sender As Object, e As EventArgs) Handles L_button.MouseEnter
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp130x22_over
            Case 2
                sender.BackgroundImage = My.Resources.Knapp260x44_over
        End Select
    End Sub
    Private Sub Bt_down(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles L_button.MouseDown
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp130x22_down
            Case 2
                sender.BackgroundImage = My.Resources.Knapp260x44_down
        End Select
    End Sub
    Private Sub Bt_out(sender As Object, e As EventArgs) Handles L_button.MouseLeave
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp130x22_std
            Case 2
                sender.BackgroundImage = My.Resources.Knapp260x44_std
        End Select
    End Sub

    'KNX-kommunikation.
    Public Delegate Sub updateState(ByVal data As String)

    Private Sub KNX_event(ByVal address As String, ByVal data As Object) Handles knx.KNX_event
        ' Brackets make the match exact: address "1/1/1" does not match "[1/1/10]".
        If adrSwitch.Contains("[" & address & "]") Then
            Dim updater As New updateState(AddressOf setStateSwitch)
            ' Invoke runs setStateSwitch on the control's UI thread and waits for it, so image
            ' changes happen on the thread that owns L_button.
            Me.Invoke(updater, dpt.fromDPT("1.001", data, False))
        End If
    End Sub
    Private Sub KNX_send(ByVal addressOut As String, ByVal dptOut As String, ByVal dataOut As String)
        Try
            ' Converts the text "0" or "1" with toDPT before writing; any exception is swallowed.
            knx.write(addressOut, dpt.toDPT(dptOut, dataOut), True)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns "" on any read or conversion failure, which setStateSwitch treats as off.
    ''' </summary>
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
                L_button.BackgroundImage = My.Resources.Knapp130x22_std
                ' The indicator is redrawn only when on, because off already leaves Image as
                ' Nothing.
                If stateSwitch = True Then L_button.Image = My.Resources.Knapp130x22_indOn
            Case 2
                L_button.Font = FontText2x
                L_button.BackgroundImage = My.Resources.Knapp260x44_std
                If stateSwitch = True Then L_button.Image = My.Resources.Knapp260x44_indOn
        End Select
    End Sub

End Class
