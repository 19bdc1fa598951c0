''' <summary>
''' Builds a paged panel of KNX building-control buttons plus a weather strip, driven by rows of the
''' Controller_object table. init must run first with the matching key: it reads the button limit,
''' tops up the table with placeholder Button rows, loads the weather and button rows, and then
''' creates the weather values and the buttons. Buttons are laid out ten per page on one tall panel,
''' and the page buttons move that panel up or down. Incoming KNX telegrams update the weather
''' strip, and zoomMe rescales everything between the small (1) and big (2) sizes.
''' </summary>
Public Class Controller
#Region "Fields"
    Private pKey As String = "softDesk"

    Dim appPath As String
    Dim l As langLib.Translation
    Dim log As logTools.log

    Dim sql As TB_sql.TB_sql
    Dim WithEvents knx As KNX_gateway.KNX_connection
    Dim dpt As DPT_info.DPT_info.DPT_conversion
    Dim dataLoaded As Boolean = False

    ''' <summary>
    ''' Four String() rows of Function and Parameter1, in the order Temperature, Wind, Light, Rain;
    ''' KNX_event and initWS rely on this order.
    ''' </summary>
    Dim wsArr As ArrayList
    Dim antWS As Integer = 0
    ''' <summary>
    ''' Button rows in numeric order, capped at restriction entries; the row index selects the page
    ''' and the slot.
    ''' </summary>
    Dim controlsPara As ArrayList
    Dim currentPage As Integer = 1
    Dim pageCount As Integer = 1
    ''' <summary>
    ''' Only 1 and 2 are handled by the zoom-dependent code; the layout is designed at 382 x 215 for
    ''' size 1.
    ''' </summary>
    Dim zoom As Integer = 1

    Dim FontListTitel1x As New Font(New FontFamily("Arial"), 9, FontStyle.Bold)
    Dim FontListTitel2x As New Font(New FontFamily("Arial"), 18, FontStyle.Bold)
    ''' <summary>
    ''' Upper limit on how many button rows are loaded and displayed.
    ''' </summary>
    Private restriction As Integer = 0
#End Region

#Region "Startup/shutdown"
    Public Sub init(ByVal key As String, ByVal lang As langLib.Translation, ByVal sqlCon As TB_sql.TB_sql, ByVal knxCon As KNX_gateway.KNX_connection, ByVal dptCon As DPT_info.DPT_info.DPT_conversion, ByVal logCon As logTools.log)
        ' A wrong key leaves every field unset and shows only a centred 100 x 20 lock label.
        If key = pKey Then
            'Init variables
            appPath = My.Application.Info.DirectoryPath & "\"
            l = lang
            sql = sqlCon
            knx = knxCon
            dpt = dptCon
            log = logCon
            log.log("Controller", "Component loading...")

            'Check restrictions
            checkRestriction()

            'Start loading
            getParameters()
            initForm()
            initWS()
            initControls()

            'Finished loading
            log.log("Controller", "Component initialized (showing " & antWS & " weather values and " & controlsPara.Count & " controls)")
        Else
            'Lock
            Me.Controls.Clear()
            Dim l As New Label
            l.Text = "Component locked!"
            l.AutoSize = False
            l.TextAlign = ContentAlignment.MiddleCenter
            l.SetBounds((Me.Size.Width / 2) - 50, (Me.Size.Height / 2) - 10, 100, 20)
            Me.Controls.Add(l)
        End If
    End Sub
    Public Sub closeMe()
        log.log("Controller", "Component closed")
    End Sub


    ''' <summary>
    ''' Ensures the table holds at least restriction Button rows, so that getParameters can fill
    ''' every allowed slot.
    ''' </summary>
    Private Sub checkRestriction()
        'Restriction comes from lic file
        Dim info As New ControllerInfo
        restriction = info.getRestriction()

        'Restriction comes from database
        Dim res As String() = sql.getRow("SELECT COUNT(ObjectName) AS ant FROM Controller_object")
        ' Four is subtracted so the count covers only Button rows, on the assumption that the
        ' table also holds the four weather rows. For example, 12 rows with restriction 12 gives 8
        ' buttons, so Button9 to Button12 are inserted with 'No function'.
        Dim antObjekt As Integer = CInt(res(0)) - 4

        'Make sure all buttons exist
        If restriction > antObjekt Then
            For i = antObjekt + 1 To restriction
                sql.addRow("INSERT INTO Controller_object (ObjectName, Function, ControlName, Parameter1, Parameter2, Parameter3) VALUES ('Button" & i & "', 'No function', '', '', '', '')")
            Next
        End If
    End Sub
    Public Sub showMe(ByVal size As Integer)
        ' Scale is applied relative to the current size, so rescaling only when the size changes
        ' keeps repeated showMe calls from compounding it.
        If size <> zoom Then zoomMe(size)
        Me.Visible = True
    End Sub
    Public Sub hideMe()
        Me.Visible = False
    End Sub
    Public Sub showMenu()
    End Sub


    Private Sub initForm()
        hideMe()
    End Sub

    Public Sub zoomMe(ByVal size As Integer)
        zoom = size

        Select Case zoom
            Case 1
                Me.BackgroundImage = My.Resources.Bak_Controller_small
                B_prevPage.Image = My.Resources.Icon_prev_small
                B_nextPage.Image = My.Resources.Icon_next_small
                L_currentPage.Font = FontListTitel1x
                ' Control.Scale multiplies the current size, so 0.5 and 2 are meant for switching
                ' between the two sizes, not for an absolute size.
                Me.Scale(New SizeF(0.5, 0.5))
            Case 2
                Me.BackgroundImage = My.Resources.Bak_Controller_big
                B_prevPage.Image = My.Resources.Icon_prev_big
                B_nextPage.Image = My.Resources.Icon_next_big
                L_currentPage.Font = FontListTitel2x
                Me.Scale(New SizeF(2, 2))
        End Select

        P_ws.zoomMe(zoom)
        ' Late-bound call: every child of P_controls must expose zoomMe(Integer) or this throws at
        ' runtime.
        For Each c As Control In P_controls.Controls
            CObj(c).zoomMe(zoom)
        Next

        ' Final bounds are set absolutely, whatever the rounding the relative Scale calls may have
        ' left.
        Me.SetBounds(0, 0, (382 * zoom), (215 * zoom))
    End Sub


    ''' <summary>
    ''' Size 1 gives the small image; any other value gives the big one.
    ''' </summary>
    Public Function getBtImage(ByVal size As Integer) As Bitmap
        Select Case size
            Case 1
                Return My.Resources.Controller_knappbild_small
            Case Else
                Return My.Resources.Controller_knappbild_big
        End Select
    End Function

    Private Sub getParameters()
        'Get parameters from db
        Try
            'WS
            wsArr = New ArrayList
            wsArr.Add(sql.getRow("SELECT Function, Parameter1 FROM Controller_object WHERE ObjectName = 'Temperature'"))
            wsArr.Add(sql.getRow("SELECT Function, Parameter1 FROM Controller_object WHERE ObjectName = 'Wind'"))
            wsArr.Add(sql.getRow("SELECT Function, Parameter1 FROM Controller_object WHERE ObjectName = 'Light'"))
            wsArr.Add(sql.getRow("SELECT Function, Parameter1 FROM Controller_object WHERE ObjectName = 'Rain'"))

            'Controls
            controlsPara = New ArrayList
            ' MID(ObjectName, 7) drops the "Button" prefix, so the rows sort numerically (Button9
            ' before Button10) rather than as text.
            Dim buttonRows As ArrayList = sql.getTable("SELECT * FROM Controller_object WHERE ObjectName LIKE 'Button%' ORDER BY CINT(MID(ObjectName, 7)) ASC")

            For Each k As String() In buttonRows
                ' Rows beyond restriction are ignored, even if the table holds more.
                If controlsPara.Count < restriction Then controlsPara.Add(k)
            Next

            dataLoaded = True

        Catch ex As Exception
            log.log("Controller-(eX)", "Controller-1: Couldn't load parameters")
            log.log("Controller-(eX)", "Controller-2: " & ex.Message)
            dataLoaded = False
        End Try
    End Sub
    Private Sub initWS()
        'Visibility managed elsewhere to save space, init with empty values
        If wsArr(0)(0) = "Enabled" Then
            P_ws.initTemp(True, KNX_read(wsArr(0)(1), "9.001"))
            antWS += 1
        Else
            P_ws.initTemp(False, "")
        End If
        If wsArr(1)(0) = "Enabled" Then
            P_ws.initWind(True, KNX_read(wsArr(1)(1), "9.001"))
            antWS += 1
        Else
            P_ws.initWind(False, "")
        End If
        If wsArr(2)(0) = "Enabled" Then
            P_ws.initLight(True, KNX_read(wsArr(2)(1), "9.001"))
            antWS += 1
        Else
            P_ws.initLight(False, "")
        End If
        If wsArr(3)(0) = "Enabled" Then
            ' Rain is a 1-bit value (1.001) and has no separate init call; updateRain with ""
            ' blanks it when disabled.
            P_ws.updateRain(KNX_read(wsArr(3)(1), "1.001"))
            antWS += 1
        Else : P_ws.updateRain("")
        End If
    End Sub
    Private Sub initControls()
        'The controls will load pagewise with 10 controls per page
        Dim antControls As Integer = controlsPara.Count

        'Get and set the pagenumbers for page handling
        pageCount = Math.Ceiling(antControls / 10)
        ' The next button and page label appear only when there is more than one page; the
        ' previous button starts hidden because currentPage starts at 1.
        If pageCount > 1 Then
            L_currentPage.Text = currentPage & "(" & pageCount & ")"
            L_currentPage.Visible = True
            B_nextPage.Visible = True
        End If

        'Root panel for controls will be as large as needed to handle all pages (Y-scroll)
        P_controls.SetBounds(0, 0, 382, 140 * pageCount)

        'Loop through the pages of controls
        For i = 0 To pageCount - 1

            'The last page might not have 10 controls, adjust according to ant controls taken
            Dim controlCount As Integer
            If i = pageCount - 1 Then
                'Adjust controls per page according to the controls left on the last page
                controlCount = antControls - (i * 10)
            Else
                controlCount = 10
            End If

            'INIT the page
            initControlPage(controlCount, i * 10, i * 140)
        Next
    End Sub
    ''' <summary>
    ''' Places controlCount controls from controlsPara[arrStart] onward, using the fixed slot
    ''' pattern for that count and shifting each Y by scrollY.
    ''' </summary>
    Private Sub initControlPage(ByVal controlCount As Integer, ByVal arrStart As Integer, ByVal scrollY As Integer)
        Dim positions As String() = getControlPositions(controlCount)
        Dim positionCount As Integer = 0

        For i = arrStart To arrStart + (controlCount - 1)
            Dim c As String() = controlsPara(i)

            ' The second field of the row picks the control class. A row with any other value
            ' creates nothing but still uses up its slot, so the remaining controls keep their
            ' pattern positions.
            Select Case c(1)
                Case "Switch"
                    ' Slot strings are "XXX,YYY": characters 0-2 are X and 4-6 are Y. For example,
                    ' "095,041" on page 2 (scrollY 140) gives (95, 181).
                    Dim b As New cBSwitch(CInt(positions(positionCount).Substring(0, 3)), CInt(positions(positionCount).Substring(4, 3)) + scrollY, c, knx, dpt)
                    P_controls.Controls.Add(b)
                Case "Dimming"
                    Dim b As New cBDimming(CInt(positions(positionCount).Substring(0, 3)), CInt(positions(positionCount).Substring(4, 3)) + scrollY, c, knx, dpt)
                    P_controls.Controls.Add(b)
                Case "Shutter"
                    Dim b As New cBShutter(CInt(positions(positionCount).Substring(0, 3)), CInt(positions(positionCount).Substring(4, 3)) + scrollY, c, knx, dpt)
                    P_controls.Controls.Add(b)
                Case "Scene"
                    Dim b As New cBScene(CInt(positions(positionCount).Substring(0, 3)), CInt(positions(positionCount).Substring(4, 3)) + scrollY, c, knx, dpt)
                    P_controls.Controls.Add(b)
                Case "Value"
                    Dim b As New cBValue(CInt(positions(positionCount).Substring(0, 3)), CInt(positions(positionCount).Substring(4, 3)) + scrollY, c, knx, dpt)
                    P_controls.Controls.Add(b)
                Case "RGB control"
                    ' Only the RGB control also receives the translation object.
                    Dim b As New cBRGBcontrol(CInt(positions(positionCount).Substring(0, 3)), CInt(positions(positionCount).Substring(4, 3)) + scrollY, c, knx, dpt, l)
                    P_controls.Controls.Add(b)
            End Select
            positionCount += 1
        Next
    End Sub
    ''' <summary>
    ''' Returns fixed slot coordinates in unscaled pixels for a 382 x 140 page, arranged
    ''' symmetrically for each count from 1 to 10.
    ''' </summary>
    Private Function getControlPositions(ByVal no As Integer) As String()
        Select Case no
            Case 1
                Dim a(0) As String : a(0) = "191,070"
                Return a
            Case 2
                Dim a(1) As String : a(0) = "085,070" : a(1) = "297,070"
                Return a
            Case 3
                Dim a(2) As String
                a(0) = "095,041" : a(1) = "287,041" : a(2) = "191,099"
                Return a
            Case 4
                Dim a(3) As String
                a(0) = "095,041" : a(1) = "287,041" : a(2) = "095,099" : a(3) = "287,099"
                Return a
            Case 5
                Dim a(4) As String
                a(0) = "095,041" : a(1) = "287,041" : a(2) = "085,070" : a(3) = "297,070" : a(4) = "191,099"
                Return a
            Case 6
                Dim a(5) As String
                a(0) = "110,012" : a(1) = "272,012" : a(2) = "085,070" : a(3) = "297,070" : a(4) = "110,128" : a(5) = "272,128"
                Return a
            Case 7
                Dim a(6) As String
                a(0) = "110,012" : a(1) = "272,012" : a(2) = "095,041" : a(3) = "287,041" : a(4) = "095,099" : a(5) = "287,099" : a(6) = "191,128"
                Return a
            Case 8
                Dim a(7) As String
                a(0) = "110,012" : a(1) = "272,012" : a(2) = "095,041" : a(3) = "287,041" : a(4) = "085,070" : a(5) = "297,070" : a(6) = "095,099" : a(7) = "287,099"
                Return a
            Case 9
                Dim a(8) As String
                a(0) = "110,012" : a(1) = "272,012" : a(2) = "095,041" : a(3) = "287,041" : a(4) = "085,070" : a(5) = "297,070" : a(6) = "095,099" : a(7) = "287,099" : a(8) = "191,128"
                Return a
            Case 10
                Dim a(9) As String
                a(0) = "110,012" : a(1) = "272,012" : a(2) = "095,041" : a(3) = "287,041" : a(4) = "085,070" : a(5) = "297,070" : a(6) = "095,099" : a(7) = "287,099" : a(8) = "110,128" : a(9) = "272,128"
                Return a
            Case Else
                Dim a(0) As String : a(0) = ""
                Return a
        End Select
    End Function
#End Region

#Region "Page handling"
    ''' <summary>
    ''' Moves the tall panel so that page currentPage is at the top. For example, page 3 at zoom 2
    ''' gives Y = -(140 * 2) * 2 = -560. The buttons are hidden at the first and last page, which
    ''' keeps currentPage within 1 to pageCount.
    ''' </summary>
    Private Sub scrollPage(ByVal dir As Integer)
        currentPage += dir
        ' Unlike zoomMe, this recomputes the bounds from base sizes times zoom, so the panel is
        ' sized correctly after a rescale too.
        P_controls.SetBounds(0, (0 - (140 * (currentPage - 1))) * zoom, (382 * zoom), (140 * pageCount) * zoom)
        L_currentPage.Text = currentPage & "(" & pageCount & ")"
        If currentPage = 1 Then
            B_prevPage.Visible = False
        Else
            B_prevPage.Visible = True
        End If
        If currentPage = pageCount Then
            B_nextPage.Visible = False
        Else
            B_nextPage.Visible = True
        End If
    End Sub
    Private Sub B_prev_Click(sender As Object, e As EventArgs) Handles B_prevPage.Click
        scrollPage(-1)

        ' After the click the cursor is still over the button, so it returns from the pressed
        ' image set in B_Down to the hover image.
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp22x22_over
            Case 2
                sender.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
    End Sub
    Private Sub B_next_Click(sender As Object, e As EventArgs) Handles B_nextPage.Click
        scrollPage(1)
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp22x22_over
            Case 2
                sender.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
    End Sub
#End Region

#Region "Control Behavior"
    ''' <summary>
    ''' The hover, leave and pressed images follow the zoom, so the 22 px set is used at size 1 and
    ''' the 44 px set at size 2.
    ''' </summary>
    Private Sub B_Over(sender As Object, e As EventArgs) Handles B_prevPage.MouseEnter, B_nextPage.MouseEnter
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp22x22_over
            Case 2
                sender.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
    End Sub
    Private Sub B_Out(sender As Object, e As EventArgs) Handles B_prevPage.MouseLeave, B_nextPage.MouseLeave
        Select Case zoom
            Case 1
                sender.BackgroundImage = Nothing
            Case 2
                sender.BackgroundImage = Nothing
        End Select
    End Sub
    Private Sub B_Down(sender As Object, e As MouseEventArgs) Handles B_prevPage.MouseDown, B_nextPage.MouseDown
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp22x22_down
            Case 2
                sender.BackgroundImage = My.Resources.Knapp44x44_down
        End Select
    End Sub
#End Region


#Region "KNX"
    Private Sub KNX_send(ByVal addressOut As String, ByVal dptOut As String, ByVal dataOut As String)
        Try
            Dim ack As Boolean
            ' Acknowledged writes are requested only for DPT 1.001 and 3.007; every other DPT is
            ' written without one.
            If dptOut = "1.001" Or dptOut = "3.007" Then
                ack = True
            Else
                ack = False
            End If
            ' The text value is encoded to the DPT before it is written to the group address.
            knx.write(addressOut, dpt.toDPT(dptOut, dataOut), ack)
        Catch ex As Exception
            log.log("Controller-(eX)", "KNX-1: Error sending data to KNX")
            log.log("Controller-(eX)", "KNX-2: " & ex.Message)
            ' Besides logging, a send failure is shown to the user through info at the current
            ' zoom.
            info("Error Controller", "Error sending data to KNX:" & vbCrLf & "- " & ex.Message)
        End Try
    End Sub
    Private Function KNX_read(ByVal addressOut As String, ByVal dptOut As String) As Object
        Dim retur As Object

        Try
            ' The raw bus value is decoded with the given DPT. Any failure is logged and returns
            ' "", which the weather strip treats like an empty value.
            retur = dpt.fromDPT(dptOut, knx.read(addressOut), False)
        Catch ex As Exception
            log.log("Controller-(eX)", "KNX: Error reading data from KNX at address " & addressOut & ", coded as DPT " & dptOut)
            retur = ""
        End Try

        Return retur
    End Function
    Delegate Sub updateWSCallback(ByVal data As String)

    ''' <summary>
    ''' A telegram on an enabled weather address updates the strip on the control's own thread.
    ''' wsArr holds Temperature, Wind, Light and Rain in that order; rain is 1 bit, the rest 9.001.
    ''' </summary>
    Private Sub KNX_event(ByVal address As String, ByVal data As Object) Handles knx.KNX_event
        For i As Integer = 0 To 3
            ' The loop does not stop at a match, so if several enabled entries share an address,
            ' each of them is updated.
            If wsArr(i)(0) = "Enabled" And wsArr(i)(1) = address Then
                Dim updaters() As updateWSCallback = {AddressOf P_ws.updateTemp, AddressOf P_ws.updateWind, AddressOf P_ws.updateLight, AddressOf P_ws.updateRain}
                ' Decoding happens before Invoke, so only the converted value is passed to the UI
                ' thread.
                If i = 3 Then data = dpt.fromDPT("1.001", data, False) Else data = dpt.fromDPT("9.001", data, False)
                ' Invoke blocks the KNX event thread until the update has run on the control's
                ' thread.
                Me.Invoke(updaters(i), data)
            End If
        Next
    End Sub

#End Region


#Region "Layout"
    ''' <summary>
    ''' Picks the 1x or 2x info window by zoom, passing the component key; no window is created for
    ''' any other zoom value.
    ''' </summary>
    Private Sub info(ByVal titel As String, ByVal text As String)
        Select Case zoom
            Case 1
                Dim nInfo As New toolLib.Info1x(pKey, titel, text)
            Case 2
                Dim nInfo As New toolLib.Info2x(pKey, titel, text)
        End Select
    End Sub
#End Region
End Class
