' Shows a KNX RGB light as a button with a colour swatch. The constructor splits three address
' parameters into one send address and a bracketed listen list per channel, then reads each
' channel once to paint the swatch. Clicking opens a colour wheel sized by the zoom level, and an
' OK result updates the three channel fields, repaints the swatch and writes each channel to its
' send address. Incoming KNX telegrams are matched against the listen lists and marshalled to the
' UI thread, where one channel field is replaced and the swatch redrawn. The state fields are
' shared by reads, clicks and telegrams, and every value passes through DPT 5.004 conversion, an
' unsigned byte 0–255.
Imports KNX_gateway
Imports DPT_info

Public Class cBRGBcontrol
    Private l As langLib.Translation
    ''' <summary>
    ''' zoomMe applies the 8 pt font for zoom level 1 and the 16 pt font for level 2.
    ''' </summary>
    Dim FontText1x As New Font(New FontFamily("Arial"), 8, FontStyle.Regular)
    Dim FontText2x As New Font(New FontFamily("Arial"), 16, FontStyle.Regular)
    Dim zoom As Integer = 1
    Private WithEvents knx As KNX_connection
    Private dpt As DPT_info.DPT_info.DPT_conversion

    ''' <summary>
    ''' Each channel keeps its parameter in two forms. The Send field holds the text before the
    ''' first comma, which is the first address. The other field holds every address in square
    ''' brackets, so "1/1/1, 1/1/2" becomes "[1/1/1][1/1/2]" for exact matching in KNX_event.
    ''' </summary>
    Private adrR As String = ""
    Private adrRSend As String = ""
    Private adrG As String = ""
    Private adrGSend As String = ""
    Private adrB As String = ""
    Private adrBSend As String = ""

    ''' <summary>
    ''' Channel values for the swatch must be 0–255, because Color.FromArgb in setState throws on
    ''' anything outside that range.
    ''' </summary>
    Private stateR As Integer = 0
    Private stateG As Integer = 0
    Private stateB As Integer = 0

    ''' <summary>
    ''' Matches the string overload of setState, so KNX_event can pass it to Invoke with a channel
    ''' letter and a converted value.
    ''' </summary>
    Public Delegate Sub updateState(ByVal rgb As String, ByVal data As String)

    ' KNX-styrking:
    Public Sub New(ByVal posX As Integer, ByVal posY As Integer, ByVal parameters As String(), ByVal knxCon As KNX_connection, ByVal dptCon As DPT_info.DPT_info.DPT_conversion, ByVal lang As langLib.Translation)
        InitializeComponent()

        ' Spara undan referenser:
        knx = knxCon
        dpt = dptCon
        l = lang

        ' Sätt etikett-texter:
        L_button.Text = parameters(2)

        ' Spara knxAdress värde:
        adrR = parameters(3)
        ' Parameters 3, 4 and 5 are the red, green and blue addresses. The send address is cut at
        ' any comma, but the listen list is split only where a comma is followed by a space.
        If adrR.Contains(",") Then
            adrRSend = adrR.Substring(0, adrR.IndexOf(","))
        Else
            adrRSend = adrR
        End If
        adrR = "[" & adrR & "]"
        adrR = adrR.Replace(", ", "][")

        adrG = parameters(4)
        If adrG.Contains(",") Then
            adrGSend = adrG.Substring(0, adrG.IndexOf(","))
        Else
            adrGSend = adrG
        End If
        adrG = "[" & adrG & "]"
        adrG = adrG.Replace(", ", "][")

        adrB = parameters(5)
        If adrB.Contains(",") Then
            adrBSend = adrB.Substring(0, adrB.IndexOf(","))
        Else
            adrBSend = adrB
        End If
        adrB = "[" & adrB & "]"
        adrB = adrB.Replace(", ", "][")

        ' välj knapp bilder:
        L_button.BackgroundImage = My.Resources.Knapp130x22_std

        ' Sätt position för kontroll:
        Me.SetBounds(posX - (130 \ 2), posY - (22 \ 2), 130, 22)

        ' Initiera tillstånds-vyn:
        initState()
    End Sub

#Region "Interface commands"
    ' ********************************************************************************************************************
    '   Read the current color and show it
    '   Syntax: initState()
    ' ********************************************************************************************************************
    Private Sub initState()
        ' Each channel is read once at construction. KNX_read yields "0" on any failure, so an
        ' unreadable address shows as an unlit channel instead of stopping the control; the text
        ' result is converted implicitly to Integer.
        stateR = KNX_read(adrRSend, "5.004")
        stateG = KNX_read(adrGSend, "5.004")
        stateB = KNX_read(adrBSend, "5.004")

        setState(stateR, stateG, stateB)
    End Sub
#End Region

#Region "Display functions"
    ''' <summary>
    ''' Called through Invoke from KNX_event. It stores the converted value in the field named by
    ''' "R", "G" or "B", converting the text implicitly to Integer, then repaints from all three
    ''' fields; any other letter just repaints.
    ''' </summary>
    Private Sub setState(ByVal rgb As String, ByVal data As String)
        Select Case rgb
            Case "R" : stateR = data
            Case "G" : stateG = data
            Case "B" : stateB = data
        End Select
        setState(stateR, stateG, stateB)
    End Sub
    Private Sub setState(ByVal R As Integer, ByVal G As Integer, ByVal B As Integer)
        L_status.BackColor = Color.FromArgb(R, G, B)
    End Sub

    ' ********************************************************************************************************************
    '   Handle 'click' event on button
    ' ********************************************************************************************************************
    Private Sub Bt_click(sender As Object, e As EventArgs) Handles L_button.Click
        ' Restores the normal image, since Bt_down switched it to the pressed one.
        Select Case zoom
            Case 1 : sender.BackgroundImage = My.Resources.Knapp130x22_std
            Case 2 : sender.BackgroundImage = My.Resources.Knapp260x44_std
        End Select

        ' The two branches differ only in the wheel size, and the current colour preselects the
        ' wheel. For any zoom other than 1 or 2, no picker is opened.
        Select Case zoom
            Case 1
                Dim cpForm As New toolLibRGB.ColorWheel1x("softDesk", l.word("Select color"), l.word("Selected"), l.word("Cancel"), l.word("Send"), Color.FromArgb(stateR, stateG, stateB))
                ' Only an OK result changes state. The fields are set first so the swatch and the
                ' three writes use the same values; for example, orange gives 255, 165, 0, sent to
                ' the red, green and blue send addresses.
                If cpForm.DialogResult = DialogResult.OK Then
                    Dim selectedColor As Color = cpForm.getSelectedColor
                    stateR = selectedColor.R
                    stateG = selectedColor.G
                    stateB = selectedColor.B
                    setState(stateR, stateG, stateB)
                    KNX_send(adrRSend, "5.004", stateR)
                    KNX_send(adrGSend, "5.004", stateG)
                    KNX_send(adrBSend, "5.004", stateB)
                End If

            Case 2
                Dim cpForm As New toolLibRGB.ColorWheel2x("softDesk", l.word("Select color"), l.word("Selected"), l.word("Cancel"), l.word("Send"), Color.FromArgb(stateR, stateG, stateB))
                If cpForm.DialogResult = DialogResult.OK Then
                    Dim selectedColor As Color = cpForm.getSelectedColor
                    stateR = selectedColor.R
                    stateG = selectedColor.G
                    stateB = selectedColor.B
                    setState(stateR, stateG, stateB)
                    KNX_send(adrRSend, "5.004", stateR)
                    KNX_send(adrGSend, "5.004", stateG)
                    KNX_send(adrBSend, "5.004", stateB)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Hover, press and leave images follow the zoom level; any other zoom leaves the image as it
    ''' is.
    ''' </summary>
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
    End Sub
    Private Sub Bt_out(sender As Object, e As EventArgs) Handles L_button.MouseLeave
        Select Case zoom
            Case 1 : sender.BackgroundImage = My.Resources.Knapp130x22_std
            Case 2 : sender.BackgroundImage = My.Resources.Knapp260x44_std
        End Select
    End Sub
#End Region

#Region "KNX In-Out"
    ' ********************************************************************************************************************
    '   Handle KNX event
    ' ********************************************************************************************************************
    Private Sub KNX_event(ByVal address As String, ByVal data As Object) Handles knx.KNX_event
        ' The bracketed test matches whole addresses only, so "1/1/1" does not match "[1/1/10]".
        ' The checks run red, green, blue and stop at the first hit, so an address listed for two
        ' channels updates only the first.
        If (adrR.Contains("[" & address & "]")) Then
            ' Invoke runs setState on the thread that owns the control and waits for it to finish,
            ' so the label is changed on the UI thread whichever thread raised the event.
            Dim stateDel As New updateState(AddressOf setState)
            Me.Invoke(stateDel, "R", dpt.fromDPT("5.004", data, False))
        ElseIf (adrG.Contains("[" & address & "]")) Then
            Dim stateDel As New updateState(AddressOf setState)
            Me.Invoke(stateDel, "G", dpt.fromDPT("5.004", data, False))
        ElseIf (adrB.Contains("[" & address & "]")) Then
            Dim stateDel As New updateState(AddressOf setState)
            Me.Invoke(stateDel, "B", dpt.fromDPT("5.004", data, False))
        End If
    End Sub
    ''' <summary>
    ''' Converts the value to its DPT form and writes it. Exceptions are discarded, so a failed send
    ''' still leaves the swatch showing the new colour.
    ''' </summary>
    Private Sub KNX_send(ByVal addressOut As String, ByVal dptOut As String, ByVal dataOut As String)
        Try
            knx.write(addressOut, dpt.toDPT(dptOut, dataOut), True)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads the address and converts the reply back from the given DPT; any exception gives "0".
    ''' </summary>
    Private Function KNX_read(ByVal addressOut As String, ByVal dptOut As String) As String
        Try
            Return dpt.fromDPT(dptOut, knx.read(addressOut), False)
        Catch ex As Exception
            Return "0"
        End Try
    End Function
#End Region

#Region "Interface commands"
    ' ********************************************************************************************************************
    '   trigger zoom
    '   Syntax: zoomMe(size) where size is 1 (normal) or 2 (double size)
    ' ********************************************************************************************************************
    Public Sub zoomMe(size As Integer)
        ' Stores the level for the click and mouse handlers, then applies the matching font and
        ' image. Other sizes are stored but change nothing here.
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
