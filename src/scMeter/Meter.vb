' Shows live readings from a set of KNX energy meters in a panel that can be drawn at two zoom
' levels, and keeps a log of those readings in the Meter_data table. init must run first: it
' stores the shared connections, pads the Meter_object table up to the allowed meter count, loads
' the enabled meters into meterSets, builds the form and reads every configured group address
' once. After that, KNX_event updates the matching meter, logs the value and redraws through
' updateMeter, which always shows the meter at currentIndex. The prev/next buttons move
' currentIndex, and the popup menu shows, exports or deletes the logged rows.
Imports langLib
Imports logTools
Imports TB_sql
Imports KNX_gateway
Imports DPT_info
Imports toolLib

Public Class Meter
    ''' <summary>
    ''' init only wires up the component when the caller passes a key equal to this value; the same
    ''' value is passed on to every dialog this panel opens.
    ''' </summary>
    Dim pKey As String = "softDesk"
    Dim appPath As String
    Dim l As New langLib.Translation
    Dim log As logTools.log
    Dim sql As TB_sql.TB_sql
    Dim WithEvents knx As KNX_gateway.KNX_connection
    Dim dpt As DPT_info.DPT_info.DPT_conversion
    ''' <summary>
    ''' Scale factor for the whole layout: 1 selects the small resources and fonts, 2 the big ones.
    ''' Every control position below is multiplied by it.
    ''' </summary>
    Dim zoom As Integer = 1
    Dim FontTitel1x As New Font(New FontFamily("Arial"), 9, FontStyle.Bold)
    Dim FontTitel2x As New Font(New FontFamily("Arial"), 18, FontStyle.Bold)
    Dim FontText1x As New Font(New FontFamily("Arial"), 8, FontStyle.Regular)
    Dim FontText2x As New Font(New FontFamily("Arial"), 16, FontStyle.Regular)
    ''' <summary>
    ''' Prefix put in front of each meter name in the title label; it stays empty here, so the title
    ''' is the bare name.
    ''' </summary>
    Dim meterTitel As String = ""
    ''' <summary>
    ''' Holds the dMeterSet objects built from enabled Meter_object rows, in numeric ObjectName
    ''' order, capped at restriction entries.
    ''' </summary>
    Dim meterSets As ArrayList
    ''' <summary>
    ''' Index into meterSets of the meter on screen; -1 means no meter is selected, which is the
    ''' state whenever meterSets is empty.
    ''' </summary>
    Dim currentIndex As Integer = -1
    ''' <summary>
    ''' Maximum number of meters, read from MeterInfo; it sets how many Meter_object rows must exist
    ''' and how many enabled ones get loaded.
    ''' </summary>
    Dim restriction As Integer = 0

    ''' <summary>
    ''' Used in KNX_event so that Invoke runs updateMeter on the thread that owns this control.
    ''' </summary>
    Public Delegate Sub updateMeterCallback()

#Region "Initialization function"
    ''' <summary>
    ''' With a matching key the order of steps matters: checkRestriction sets restriction before
    ''' getParameters uses it as the cap, and getParameters fills meterSets before initMeters reads
    ''' from it and the final log line counts it.
    ''' </summary>
    Public Sub init(ByVal key As String, ByVal lang As langLib.Translation, ByVal sqlCon As TB_sql.TB_sql, ByVal knxCon As KNX_gateway.KNX_connection, ByVal dptCon As DPT_info.DPT_info.DPT_conversion, ByVal logCon As logTools.log)
        If key = pKey Then
            appPath = My.Application.Info.DirectoryPath & "\"
            l = lang
            log = logCon
            sql = sqlCon
            knx = knxCon
            dpt = dptCon
            log.log("Meter", "Component loading...")
            checkRestriction()
            getParameters()
            initForm()
            initMeters()
            log.log("Meter", "Component initialized (monitoring " & meterSets.Count & " meter(s))")
        Else
            ' With a wrong key nothing is loaded; the designer controls are removed and only a
            ' lock label is left.
            Me.Controls.Clear()
            ' Add Label
            Dim L_locked As New Label
            L_locked.Text = "Component locked!"
            L_locked.AutoSize = False
            L_locked.TextAlign = ContentAlignment.MiddleCenter
            ' Centres a 100 by 20 label; on a 382 wide panel the left edge is 191 - 50 = 141.
            L_locked.SetBounds((Me.Size.Width / 2) - (100 / 2), (Me.Size.Height / 2) - (20 / 2), 100, 20)
            Me.Controls.Add(L_locked)
        End If
    End Sub
#End Region

#Region "Close function"
    ''' <summary>
    ''' Only writes a log entry; no connection or handler is released here.
    ''' </summary>
    Public Sub closeMe()
        log.log("Meter", "Component closed")
    End Sub
#End Region

#Region "Check restriction"
    ''' <summary>
    ''' Makes sure at least restriction rows exist in Meter_object. For example, with restriction 4
    ''' and 2 existing rows, rows Meter3 and Meter4 are inserted, disabled, with empty addresses,
    ''' DPT 7.001 and a 0 to 10000 bar range. Surplus rows are never removed.
    ''' </summary>
    Private Sub checkRestriction()
        Dim meterInfo As New MeterInfo
        restriction = meterInfo.getRestriction()
        Dim row = sql.getRow("SELECT COUNT(ObjectName) AS ant FROM Meter_object")
        Dim antMeters As Integer = row(0)
        If restriction > antMeters Then
            For i As Integer = antMeters + 1 To restriction
                sql.addRow("INSERT INTO Meter_object (ObjectName, Enable, MeterName, EnergyAddress, EnergyDPT, PowerAddress, PowerDPT, FaultAddress, BarMin, BarMax) VALUES ('Meter" & i & "', 'False', '', '', 'DPT 7.001 (2 byte)', '', 'DPT 7.001 (2 byte)', '', '0', '10000')")
            Next
        End If
    End Sub
#End Region

#Region "Show and hide functions"
    ''' <summary>
    ''' Re-lays out the panel only when the requested size differs from the current zoom, then shows
    ''' it.
    ''' </summary>
    Public Sub showMe(ByVal size As Integer)
        If size <> zoom Then
            zoomMe(size)
        End If
        Me.Visible = True
    End Sub
    Public Sub hideMe()
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Toggles the popup menu between shown and hidden.
    ''' </summary>
    Public Sub showMenu()
        If P_menu.Visible Then
            P_menu.Visible = False
        Else
            P_menu.Visible = True
        End If
    End Sub
#End Region

#Region "Init the form"
    ''' <summary>
    ''' Sets the translated texts for the menu and the titles; the title reads "No meters found"
    ''' until updateMeter replaces it. The panel ends up hidden and waits for showMe.
    ''' </summary>
    Private Sub initForm()
        P_menu.M_show.Text = l.word("Show data")
        P_menu.M_export.Text = l.word("Export data")
        P_menu.M_delete.Text = l.word("Delete data")
        P_menu.init()
        L_meterTitel.Text = l.word("No meters found")
        L_energyTitel.Text = l.word("Meter reading")
        L_powerTitel.Text = l.word("Instantaneous power")
        L_recentTitel.Text = l.word("Recent power values")
        L_bar.BackgroundImage = My.Resources.Bar_ind_small
        hideMe()
    End Sub
#End Region

#Region "Zoom function"
    ''' <summary>
    ''' Swaps fonts, background and icons for the chosen size, then places every control at its base
    ''' coordinates times zoom. For example, at zoom 2 the title label moves to 80, 40 with size 450
    ''' by 50, and the panel becomes 764 by 430. The fault icon follows the current meter's fault
    ''' value, with "1" meaning an error.
    ''' </summary>
    Public Sub zoomMe(ByVal size As Integer)
        zoom = size
        Select Case zoom
            Case 1
                Me.BackgroundImage = My.Resources.Bak_Meter_small
                L_meterTitel.Font = FontTitel1x
                If currentIndex > -1 AndAlso meterSets(currentIndex).fault = "1" Then
                    P_fault.Image = My.Resources.Icon_indError_small
                Else
                    P_fault.Image = My.Resources.Icon_indOk_small
                End If
                L_energyTitel.Font = FontTitel1x
                L_energyValue.Font = FontText1x
                L_energyTime.Font = FontText1x
                L_powerTitel.Font = FontTitel1x
                L_powerValue.Font = FontText1x
                L_powerTime.Font = FontText1x
                L_recentTitel.Font = FontTitel1x
                L_currentMeter.Font = FontTitel1x
                L_barMin.Font = FontText1x
                L_barMax.Font = FontText1x
                L_bar.BackgroundImage = My.Resources.Bar_ind_small
                B_prev.Image = My.Resources.Icon_prev_small
                B_next.Image = My.Resources.Icon_next_small
            Case 2
                Me.BackgroundImage = My.Resources.Bak_Meter_big
                L_meterTitel.Font = FontTitel2x
                If currentIndex > -1 AndAlso meterSets(currentIndex).fault = "1" Then
                    P_fault.Image = My.Resources.Icon_indError_big
                Else
                    P_fault.Image = My.Resources.Icon_indOk_big
                End If
                L_energyTitel.Font = FontTitel2x
                L_energyValue.Font = FontText2x
                L_energyTime.Font = FontText2x
                L_powerTitel.Font = FontTitel2x
                L_powerValue.Font = FontText2x
                L_powerTime.Font = FontText2x
                L_recentTitel.Font = FontTitel2x
                L_currentMeter.Font = FontTitel2x
                L_barMin.Font = FontText2x
                L_barMax.Font = FontText2x
                L_bar.BackgroundImage = My.Resources.Bar_ind_big
                B_prev.Image = My.Resources.Icon_prev_big
                B_next.Image = My.Resources.Icon_next_big
        End Select
        L_meterTitel.SetBounds(40 * zoom, 20 * zoom, 225 * zoom, 25 * zoom)
        P_fault.SetBounds(22 * zoom, 25 * zoom, 16 * zoom, 16 * zoom)
        L_energyTitel.SetBounds(20 * zoom, 55 * zoom, 200 * zoom, 15 * zoom)
        L_energyValue.SetBounds(25 * zoom, 70 * zoom, 150 * zoom, 20 * zoom)
        L_energyTime.SetBounds(247 * zoom, 70 * zoom, 110 * zoom, 20 * zoom)
        L_powerTitel.SetBounds(20 * zoom, 95 * zoom, 200 * zoom, 15 * zoom)
        L_powerValue.SetBounds(25 * zoom, 110 * zoom, 150 * zoom, 20 * zoom)
        L_powerTime.SetBounds(247 * zoom, 110 * zoom, 110 * zoom, 20 * zoom)
        L_recentTitel.SetBounds(20 * zoom, 135 * zoom, 200 * zoom, 15 * zoom)
        L_currentMeter.SetBounds(288 * zoom, 20 * zoom, 50 * zoom, 25 * zoom)
        L_barMin.SetBounds(36 * zoom, 155 * zoom, 100 * zoom, 15 * zoom)
        L_barMax.SetBounds(260 * zoom, 155 * zoom, 100 * zoom, 15 * zoom)
        ' With no meter loaded (currentIndex -1) there is no bar value to size the bar by.
        If currentIndex > -1 Then L_bar.SetBounds(41 * zoom, 171 * zoom, meterSets(currentIndex).barValue * zoom, 13 * zoom)
        B_prev.SetBounds(266 * zoom, 22 * zoom, 22 * zoom, 22 * zoom)
        B_next.SetBounds(338 * zoom, 22 * zoom, 22 * zoom, 22 * zoom)
        Me.SetBounds(0, 0, 382 * zoom, 215 * zoom)
        ' The menu is resized with the same size so it matches the panel.
        P_menu.zoomMe(size)
    End Sub
#End Region

#Region "Scroll functions"
    ''' <summary>
    ''' No range check here: the index stays valid only because updateMeter hides B_prev at the
    ''' first meter and B_next at the last.
    ''' </summary>
    Private Sub scrollMeters(ByVal dir As String)
        Select Case dir
            Case "NEXT"
                currentIndex += 1
            Case "PREV"
                currentIndex -= 1
        End Select
        updateMeter()
    End Sub

    ''' <summary>
    ''' Copies the stored values of the meter at currentIndex into the labels. The bar width is the
    ''' meter's barValue times zoom, so its scale comes from dMeterSet.
    ''' </summary>
    Private Sub updateMeter()
        L_meterTitel.Text = meterTitel & meterSets(currentIndex).meterName
        Select Case zoom
            Case 1
                If meterSets(currentIndex).fault = "1" Then
                    P_fault.Image = My.Resources.Icon_indError_small
                Else
                    P_fault.Image = My.Resources.Icon_indOk_small
                End If
            Case 2
                If meterSets(currentIndex).fault = "1" Then
                    P_fault.Image = My.Resources.Icon_indError_big
                Else
                    P_fault.Image = My.Resources.Icon_indOk_big
                End If
        End Select
        L_energyValue.Text = meterSets(currentIndex).energyValue
        L_energyTime.Text = meterSets(currentIndex).energyTime
        L_powerValue.Text = meterSets(currentIndex).powerValue
        L_powerTime.Text = meterSets(currentIndex).powerTime
        L_barMin.Text = meterSets(currentIndex).barMin
        L_barMax.Text = meterSets(currentIndex).barMax
        L_bar.SetBounds(41 * zoom, 171 * zoom, meterSets(currentIndex).barValue * zoom, 13 * zoom)
        ' With one meter both buttons are hidden, because index 0 is both the first and the last.
        If currentIndex > -1 Then
            If currentIndex = 0 Then
                B_prev.Visible = False
            Else
                B_prev.Visible = True
            End If
            If currentIndex = (meterSets.Count - 1) Then
                B_next.Visible = False
            Else
                B_next.Visible = True
            End If
        End If
        If meterSets.Count = 0 Then
            L_currentMeter.Text = ""
        Else
            ' Shows a one-based position with the total, e.g. index 1 of 5 meters gives "2(5)".
            L_currentMeter.Text = (currentIndex + 1) & "(" & meterSets.Count & ")"
        End If
    End Sub
#End Region

#Region "Get image for screen button"
    ''' <summary>
    ''' Size 1 gives the small picture; any other value gives the big one.
    ''' </summary>
    Public Function getBtImage(ByVal size As Integer) As Bitmap
        Select Case size
            Case 1
                Return My.Resources.Meter_knappbild_small
            Case Else
                Return My.Resources.Meter_knappbild_big
        End Select
    End Function
#End Region

#Region "Get parameters"
    Private Sub getParameters()
        Try
            meterSets = New ArrayList
            ' MID(ObjectName, 6) cuts off the five-letter "Meter" prefix and CINT makes the rest a
            ' number, so Meter2 sorts before Meter10; as text, Meter10 would come first.
            Dim rows As ArrayList = sql.getTable("SELECT * FROM Meter_object WHERE Enable = 'True' ORDER BY CINT(MID(ObjectName, 6)) ASC")
            For Each row() As String In rows
                ' Rows beyond the restriction count are skipped, even when more rows are enabled.
                If meterSets.Count < restriction Then
                    meterSets.Add(New dMeterSet(row))
                End If
            Next
        Catch ex As Exception
            ' On failure meterSets keeps whatever rows were added before the error, so init can
            ' continue with a partial or empty list.
            log.log("Meter-(eX)", "Meter-1: Couldn't load parameters")
            log.log("Meter-(eX)", "Meter-2: " & ex.Message)
        End Try
    End Sub
#End Region

#Region "Save data function"
    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. Bob's meter
    ''' becomes Bob''s meter. Nothing is passed back unchanged.
    ''' </summary>
    Private Function sqlText(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Adds one Meter_data row for the given event type; any other type string writes nothing.
    ''' Failures are logged and shown in an info box, not rethrown.
    ''' </summary>
    Private Sub logData(ByVal meter As dMeterSet, ByVal type As String)
        Try
            Select Case type
                Case "Energy"
                    ' The first ten characters of energyTime are stored as the date and everything
                    ' from index 12 on as the time, so characters 10 and 11 are dropped. A time
                    ' string shorter than 12 characters throws and ends up in the catch.
                    sql.addRow("INSERT INTO Meter_data (LogDate, LogTime, LogType, MeterName, Address, LogValue) VALUES ('" & sqlText(meter.energyTime.Substring(0, 10)) & "', '" & sqlText(meter.energyTime.Substring(12)) & "', '" & sqlText(l.word("Meter reading")) & "', '" & sqlText(meter.meterName) & "', '" & sqlText(meter.energyAddress) & "', '" & sqlText(meter.energyValue) & "')")
                Case "Power"
                    sql.addRow("INSERT INTO Meter_data (LogDate, LogTime, LogType, MeterName, Address, LogValue) VALUES ('" & sqlText(meter.powerTime.Substring(0, 10)) & "', '" & sqlText(meter.powerTime.Substring(12)) & "', '" & sqlText(l.word("Instantaneous power")) & "', '" & sqlText(meter.meterName) & "', '" & sqlText(meter.powerAddress) & "', '" & sqlText(meter.powerValue) & "')")
                Case "Fault"
                    ' Fault entries carry no value and are stamped with the current clock instead
                    ' of a time stored on the meter.
                    sql.addRow("INSERT INTO Meter_data (LogDate, LogTime, LogType, MeterName, Address, LogValue) VALUES ('" & Now.ToString("yyyy-MM-dd") & "', '" & Now.ToString("HH:mm") & "', '" & sqlText(l.word("Error indicated")) & "', '" & sqlText(meter.meterName) & "', '" & sqlText(meter.faultAddress) & "', '')")
            End Select
        Catch ex As Exception
            log.log("Meter-(eX)", "Meter-1: Couldn't log data")
            log.log("Meter-(eX)", "Meter-2: " & ex.Message)
            info("Error Meter", "Error saving data:" & vbCrLf & "- " & ex.Message)
        End Try
    End Sub
#End Region

#Region "Export data functions"
    Private Function xmlTag(ByVal title As String) As String
        ' A translated column title as an element name: upper case, spaces as underscores.
        Return title.ToUpper.Replace(" ", "_")
    End Function

    ''' <summary>
    ''' Escapes the characters that are special in XML text, such as &lt;, &gt; and &amp;, so values
    ''' from the log cannot break the file.
    ''' </summary>
    Private Function xmlText(ByVal value As String) As String
        Return System.Security.SecurityElement.Escape(value)
    End Function

    ''' <summary>
    ''' Writes one LOG_ITEM per data row, with six child elements named after the translated column
    ''' titles. Both cols and each row must hold at least six entries.
    ''' </summary>
    Private Sub exportDataXML(ByVal fileName As String, ByVal cols() As String, ByVal data As ArrayList)
        Dim fWriter As System.IO.StreamWriter = Nothing
        Try
            fWriter = New System.IO.StreamWriter(fileName)
            fWriter.WriteLine("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes"" ?> ")
            fWriter.WriteLine("<!--  Meter log export from BuildingPortalSuite  -->")
            fWriter.WriteLine("<METER_LOG xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">")
            For Each row() As String In data
                fWriter.WriteLine("<LOG_ITEM>")
                fWriter.WriteLine("<" & xmlTag(cols(0)) & ">" & xmlText(row(0)) & "</" & xmlTag(cols(0)) & ">")
                fWriter.WriteLine("<" & xmlTag(cols(1)) & ">" & xmlText(row(1)) & "</" & xmlTag(cols(1)) & ">")
                fWriter.WriteLine("<" & xmlTag(cols(2)) & ">" & xmlText(row(2)) & "</" & xmlTag(cols(2)) & ">")
                fWriter.WriteLine("<" & xmlTag(cols(3)) & ">" & xmlText(row(3)) & "</" & xmlTag(cols(3)) & ">")
                fWriter.WriteLine("<" & xmlTag(cols(4)) & ">" & xmlText(row(4)) & "</" & xmlTag(cols(4)) & ">")
                fWriter.WriteLine("<" & xmlTag(cols(5)) & ">" & xmlText(row(5)) & "</" & xmlTag(cols(5)) & ">")
                fWriter.WriteLine("</LOG_ITEM>")
            Next
            fWriter.WriteLine("</METER_LOG>")
            fWriter.Flush()
            fWriter.Close()
            fWriter.Dispose()
        Catch ex As Exception
            ' The file is released even when a write failed. A second failure while closing
            ' adds nothing to the report below.
            Try
                If fWriter IsNot Nothing Then fWriter.Close()
            Catch
            End Try
            log.log("Meter-(eX)", "Meter-1: Couldn't export logged data")
            log.log("Meter-(eX)", "Meter-2: " & ex.Message)
            info("Error Meter", "Error exporting data:" & vbCrLf & "- " & ex.Message)
        End Try
    End Sub
#End Region

#Region "Init Meters"
    ''' <summary>
    ''' Reads every configured address once at start-up so the panel has values before any bus event
    ''' arrives. A failed read gives "", so it is neither shown as a value nor logged. A fault is
    ''' only logged when it reads "1".
    ''' </summary>
    Private Sub initMeters()
        For Each meter As dMeterSet In meterSets
            If meter.energyAddress <> "" Then
                meter.setEnergy(KNX_read(meter.energyAddress, meter.energyDPT))
                If meter.energyValue <> "" Then
                    logData(meter, "Energy")
                End If
            End If
            If meter.powerAddress <> "" Then
                meter.setPower(KNX_read(meter.powerAddress, meter.powerDPT))
                If meter.powerValue <> "" Then
                    logData(meter, "Power")
                End If
            End If
            If meter.faultAddress <> "" Then
                meter.fault = KNX_read(meter.faultAddress, "1.001")
                If meter.fault = "1" Then
                    logData(meter, "Fault")
                End If
            End If
        Next
        ' Selects the first meter only when there is one; otherwise currentIndex stays -1 and the
        ' "No meters found" title remains.
        If meterSets.Count > 0 Then
            currentIndex = 0
            updateMeter()
        End If
    End Sub
#End Region

#Region "KNX event function (DELEGATE)"
    ''' <summary>
    ''' Compares the incoming group address with each meter's energy, power and fault address.
    ''' Because of the ElseIf chain, an address used for both energy and power on the same meter
    ''' only updates the energy value. Invoke runs updateMeter on the control's thread and waits for
    ''' it; the panel redraws the meter currently on screen, which need not be the one that changed.
    ''' </summary>
    Private Sub KNX_event(ByVal address As String, ByVal data As Object) Handles knx.KNX_event
        For Each meter As dMeterSet In meterSets
            If meter.energyAddress = address Then
                meter.setEnergy(dpt.fromDPT(meter.energyDPT, data))
                logData(meter, "Energy")
                Dim updateCallback As New updateMeterCallback(AddressOf updateMeter)
                Invoke(updateCallback, New Object() {})
            ElseIf meter.powerAddress = address Then
                meter.setPower(dpt.fromDPT(meter.powerDPT, data))
                logData(meter, "Power")
                Dim updateCallback As New updateMeterCallback(AddressOf updateMeter)
                Invoke(updateCallback, New Object() {})
            ElseIf meter.faultAddress = address Then
                ' Every fault telegram refreshes the icon, but only a value of "1" adds a log row.
                meter.fault = dpt.fromDPT("1.001", data)
                If meter.fault = "1" Then
                    logData(meter, "Fault")
                End If
                Dim updateCallback As New updateMeterCallback(AddressOf updateMeter)
                Invoke(updateCallback, New Object() {})
            End If
        Next
    End Sub
#End Region

#Region "KNX READ function"
    ''' <summary>
    ''' Any exception from the bus read or the conversion is logged with the address and DPT and
    ''' turned into "", which callers treat as "no value".
    ''' </summary>
    Private Function KNX_read(ByVal addressOut As String, ByVal dptOut As String) As Object
        Dim dataValue As Object
        Try
            dataValue = dpt.fromDPT(dptOut, knx.read(addressOut), False)
        Catch ex As Exception
            log.log("Meter-(eX)", "KNX: Error reading data from KNX at address " & addressOut & ", coded as DPT " & dptOut)
            Return ""
        End Try
        Return dataValue
    End Function
#End Region

#Region "Button functions"
    ''' <summary>
    ''' Clearing the pressed background before scrolling keeps the button from looking held down.
    ''' </summary>
    Private Sub B_prev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_prev.Click
        sender.BackgroundImage = Nothing
        scrollMeters("PREV")
    End Sub

    Private Sub B_next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_next.Click
        sender.BackgroundImage = Nothing
        scrollMeters("NEXT")
    End Sub

    ''' <summary>
    ''' Shows the hover background in the size that matches the zoom.
    ''' </summary>
    Private Sub B_Over(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_next.MouseEnter, B_prev.MouseEnter
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp22x22_over
            Case 2
                sender.BackgroundImage = My.Resources.Knapp44x44_over
        End Select
    End Sub

    Private Sub B_Out(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_next.MouseLeave, B_prev.MouseLeave
        Select Case zoom
            Case 1
                sender.BackgroundImage = Nothing
            Case 2
                sender.BackgroundImage = Nothing
        End Select
    End Sub

    ''' <summary>
    ''' Shows the pressed background; the click handlers clear it again.
    ''' </summary>
    Private Sub B_Down(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_next.MouseDown, B_prev.MouseDown
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp22x22_down
            Case 2
                sender.BackgroundImage = My.Resources.Knapp44x44_down
        End Select
    End Sub
#End Region

#Region "Menu function"
    ''' <summary>
    ''' Hides the menu before acting on the chosen entry. All three data actions work on the whole
    ''' Meter_data table, read oldest first by ObjectID.
    ''' </summary>
    Private Sub menuEvent(ByVal key As String) Handles P_menu.MenuEvent
        P_menu.Visible = False
        Select Case key
            Case "SHOW DATA"
                ' The six translated titles match the six selected columns in order and become the
                ' list headers.
                Dim cols() As String = {l.word("Date"), l.word("Time"), l.word("Type"), l.word("Name"), l.word("Address"), l.word("Value")}
                Select Case zoom
                    Case 1
                        Dim logList As New LogList1x(pKey, l.word("Meter log"), cols, sql.getTable("SELECT LogDate, LogTime, LogType, MeterName, Address, LogValue FROM Meter_data ORDER BY ObjectID ASC"))
                    Case 2
                        Dim logList As New LogList2x(pKey, l.word("Meter log"), cols, sql.getTable("SELECT LogDate, LogTime, LogType, MeterName, Address, LogValue FROM Meter_data ORDER BY ObjectID ASC"))
                End Select
            Case "EXPORT DATA"
                SaveFilePath.Title = l.word("Export meter log")
                ' The suggested file name carries today's date as yyyy-MM-dd.
                SaveFilePath.FileName = "Meter log export_" & Now.Date.ToString("yyyy-MM-dd") & ".xml"
                Dim fileR As DialogResult = SaveFilePath.ShowDialog()
                If fileR = DialogResult.OK Then
                    Dim cols() As String = {l.word("Date"), l.word("Time"), l.word("Type"), l.word("Name"), l.word("Address"), l.word("Value")}
                    ' Export runs only when the save dialog returns OK; the same column titles
                    ' become the XML element names.
                    exportDataXML(SaveFilePath.FileName, cols, sql.getTable("SELECT LogDate, LogTime, LogType, MeterName, Address, LogValue FROM Meter_data ORDER BY ObjectID ASC"))
                End If
            Case "DELETE DATA"
                Dim isDelete As Boolean = False
                Select Case zoom
                    Case 1
                        Dim delConf As New Confirm1x(pKey, l.word("Confirm delete"), l.word("Do you want to delete all data?"), l.word("Cancel"), l.word("Ok"))
                        ' Rows are deleted only when the confirm dialog's result is OK; cancelling
                        ' leaves the table untouched.
                        If delConf.DialogResult = DialogResult.OK Then
                            isDelete = True
                        End If
                    Case 2
                        Dim delConf As New Confirm2x(pKey, l.word("Confirm delete"), l.word("Do you want to delete all data?"), l.word("Cancel"), l.word("Ok"))
                        If delConf.DialogResult = DialogResult.OK Then
                            isDelete = True
                        End If
                End Select
                If isDelete Then
                    sql.deleteRow("DELETE * FROM Meter_data")
                End If
        End Select
    End Sub
#End Region

#Region "Info function"
    ''' <summary>
    ''' Picks the small or big info box by zoom; for any other zoom value no box is created.
    ''' </summary>
    Private Sub info(ByVal titel As String, ByVal text As String)
        Select Case zoom
            Case 1
                Dim infoBox As New Info1x(pKey, titel, text)
            Case 2
                Dim infoBox As New Info2x(pKey, titel, text)
        End Select
    End Sub
#End Region

End Class
