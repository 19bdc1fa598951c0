''' <summary>
''' A push button that, when clicked, writes one preset value to one KNX group address. The
''' constructor takes the caption, address, datapoint type and value from the parameters array and
''' centres the 130x22 control on the given point. The mouse handlers swap the normal, hover and
''' pressed images, and they pick the image size from the zoom level that zoomMe stores.
''' </summary>
Public Class cBValue
    Private FontText1x As New Font(New FontFamily("Arial"), 8, FontStyle.Regular)
    Private FontText2x As New Font(New FontFamily("Arial"), 16, FontStyle.Regular)
    ''' <summary>
    ''' Only the values 1 and 2 select images or fonts; any other value leaves the current image and
    ''' font unchanged.
    ''' </summary>
    Private zoom As Integer = 1
    Private WithEvents knx As KNX_gateway.KNX_connection
    Private dpt As DPT_info.DPT_info.DPT_conversion

    Private adrValue As String = ""
    Private dptValue As String = ""
    Private value As String = ""

    Public Sub New(ByVal posX As Integer, ByVal posY As Integer, ByVal parameters() As String, ByVal knxCon As KNX_gateway.KNX_connection, ByVal dptCon As DPT_info.DPT_info.DPT_conversion)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        knx = knxCon
        dpt = dptCon

        ' The parameters array needs at least six entries: index 2 is the caption, 3 the address,
        ' 4 the datapoint type text and 5 the value sent on click.
        L_button.Text = parameters(2)
        adrValue = parameters(3)
        dptValue = parameters(4)
        ' Any "DPT 5." type becomes 5.004, and everything else, including empty text, becomes
        ' 9.001. For example, "DPT 9.004" is sent as 9.001.
        If dptValue.StartsWith("DPT 5.") Then
            dptValue = "5.004"
        Else
            dptValue = "9.001"
        End If
        value = parameters(5)


        L_button.BackgroundImage = My.Resources.Knapp130x22_std
        ' Subtracting half the width and height centres the button, so (200, 100) gives a top-left
        ' corner of (135, 89).
        SetBounds(posX - 65, posY - 11, 130, 22)
    End Sub

    Private Sub Bt_click(sender As System.Object, e As System.EventArgs) Handles L_button.Click
        Select Case zoom
            Case 1
                ' On release, the normal image replaces the pressed image that MouseDown set.
                sender.BackgroundImage = My.Resources.Knapp130x22_std
            Case 2
                sender.BackgroundImage = My.Resources.Knapp260x44_std
        End Select
        KNX_send(adrValue, dptValue, value)
    End Sub

    Private Sub Bt_over(sender As System.Object, e As System.EventArgs) Handles L_button.MouseEnter
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp130x22_over
            Case 2
                sender.BackgroundImage = My.Resources.Knapp260x44_over
        End Select
    End Sub

    Private Sub Bt_down(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles L_button.MouseDown
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp130x22_down
            Case 2
                sender.BackgroundImage = My.Resources.Knapp260x44_down
        End Select
    End Sub

    Private Sub Bt_out(sender As System.Object, e As System.EventArgs) Handles L_button.MouseLeave
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp130x22_std
            Case 2
                sender.BackgroundImage = My.Resources.Knapp260x44_std
        End Select
    End Sub

    Private Sub KNX_send(ByVal addressOut As String, ByVal dptOut As String, ByVal dataOut As String)
        Try
            ' Errors from the conversion or the write are caught and ignored, so the click shows
            ' nothing.
            knx.write(addressOut, dpt.toDPT(dptOut, dataOut), False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets the zoom level used by the mouse handlers and swaps the font and image at once, without
    ''' resizing the control.
    ''' </summary>
    Public Sub zoomMe(ByVal size As Integer)
        zoom = size
        Select Case zoom
            Case 1
                L_button.Font = FontText1x
                L_button.BackgroundImage = My.Resources.Knapp130x22_std
            Case 2
                L_button.Font = FontText2x
                L_button.BackgroundImage = My.Resources.Knapp260x44_std
        End Select
    End Sub

End Class
