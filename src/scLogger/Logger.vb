' A form component that records values received from a KNX gateway into the Logger_data table and
' shows the most recent ones in a scrolling label. init must run first: it stores the
' collaborators, pads the data point table up to the allowed count, and loads the enabled data
' points into loggerSets. Each gateway event is matched by address against loggerSets, converted
' by its DPT and marshalled through Invoke to logData on the form's thread. The menu handler
' lists, exports as XML or deletes the stored rows, and zoom (1 or 2) selects the fonts, images
' and dialog variants used throughout.
Imports System.IO
Public Class Logger
    ''' <summary>
    ''' Compared with the key passed to init and handed on to every toolLib dialog this class
    ''' creates.
    ''' </summary>
    Dim pKey As String = "softDesk"
    Dim appPath As String
    'Components
    Dim l As langLib.Translation
    Dim log As logTools.log
    Dim sql As TB_sql.TB_sql
    Dim WithEvents knx As KNX_gateway.KNX_connection
    Dim dpt As DPT_info.DPT_info.DPT_conversion
    Dim zoom As Integer = 1
    ' Logger Parameter
    Dim FontListTitel1x As New Font(New FontFamily("Arial"), 9, FontStyle.Bold)
    Dim FontListTitel2x As New Font(New FontFamily("Arial"), 18, FontStyle.Bold)
    Dim FontList1x As New Font(New FontFamily("Arial"), 8)
    Dim FontList2x As New Font(New FontFamily("Arial"), 16)
    Dim dataloaded As Boolean = False
    Dim loggerSets As ArrayList
    Dim listCount As Integer = 0
    ''' <summary>
    ''' Maximum number of data points to monitor, read from LoggerInfo in checkRestriction; it caps
    ''' both the placeholder rows and loggerSets.
    ''' </summary>
    Dim restriction As Integer = 0

    ''' <summary>
    ''' Signature of logData, so KNX_event can pass it to Invoke with an index and converted value.
    ''' </summary>
    Delegate Sub logDataCallback(ByVal index As Integer, ByVal data As String)

    ''' <summary>
    ''' With a matching key the collaborators are stored before anything logs or queries.
    ''' checkRestriction must come before getParameters, because getParameters caps loggerSets at
    ''' restriction. initForm must follow the assignment of l, since it reads from it.
    ''' </summary>
    Public Sub init(ByVal key As String, ByVal lang As langLib.Translation, ByVal sqlCon As TB_sql.TB_sql, ByVal knxCon As KNX_gateway.KNX_connection, ByVal dptCon As DPT_info.DPT_info.DPT_conversion, ByVal logCon As logTools.log)
        If key = pKey Then
            appPath = My.Application.Info.DirectoryPath + "\"
            l = lang
            log = logCon
            sql = sqlCon
            knx = knxCon
            dpt = dptCon
            log.log("Logger", "Component loading...")
            checkRestriction()
            getParameters()
            initForm()
            log.log("Logger", "Component initialized (monitoring " & loggerSets.Count & " of " & restriction & " data point(s))")
        Else
            ' With a wrong key nothing is stored, and the form is replaced by a centred 100 by 20
            ' label.
            Me.Controls.Clear()
            Dim L_Lock As New Label
            L_Lock.Text = "Component locked!"
            L_Lock.AutoSize = False
            L_Lock.TextAlign = ContentAlignment.MiddleCenter
            L_Lock.SetBounds(((Me.Size.Width / 2) - 50), ((Me.Size.Height / 2) - 10), 100, 20)
            Me.Controls.Add(L_Lock)
        End If
    End Sub

    Public Sub closeMe()
        log.log("Logger", "Component closed")
    End Sub

    ''' <summary>
    ''' Tops up Logger_object so it holds at least restriction rows. For example, with a restriction
    ''' of 10 and 7 existing rows, DataPoint8 through DataPoint10 are inserted disabled, with DPT
    ''' 1.001 and empty name, address and unit. Tables already at or above the limit are left
    ''' unchanged.
    ''' </summary>
    Private Sub checkRestriction()
        Dim info As New LoggerInfo
        Dim restrictedDPs As Integer = info.getRestriction
        restriction = restrictedDPs
        Dim currentlyDPs As String() = sql.getRow("SELECT COUNT(ObjectName) AS ant FROM Logger_object")
        Dim cDPs As Integer = CInt(currentlyDPs(0))
        If restrictedDPs > cDPs Then
            For i As Integer = cDPs + 1 To restrictedDPs
                sql.addRow("INSERT INTO Logger_object (ObjectName, Enable, LogName, Address, DPT, Unit) VALUES " & _
                           "('DataPoint" & i & "', 'False', '', '', '1.001', '')")
            Next
        End If
    End Sub

    Public Sub showMe(ByVal size As Integer)
        ' The layout is rebuilt only when the requested size differs from the current zoom.
        If size <> zoom Then
            zoomMe(size)
        End If
        Me.Visible = True
    End Sub

    Public Sub hideMe()
        Me.Visible = False
    End Sub

    Public Sub showMenu()
        If P_menu.Visible = True Then
            P_menu.Visible = False
        Else
            P_menu.Visible = True
        End If
    End Sub

    Private Sub initForm()
        P_menu.M_show.Text = l.word("Show data")
        P_menu.M_export.Text = l.word("Export data")
        P_menu.M_delete.Text = l.word("Delete data")
        P_menu.init()
        L_listTitel.Text = l.word("Recent logged values")
        hideMe()
    End Sub

    ''' <summary>
    ''' Every bound scales linearly with zoom, so the form is 382 by 215 at zoom 1 and 764 by 430 at
    ''' zoom 2. A size other than 1 or 2 keeps the previous image and fonts but still scales the
    ''' bounds.
    ''' </summary>
    Public Sub zoomMe(ByVal size As Integer)
        zoom = size
        Select Case zoom
            Case 1
                Me.BackgroundImage = My.Resources.Bak_Logger_small
                L_listTitel.Font = FontListTitel1x
                L_list.Font = FontList1x
            Case 2
                Me.BackgroundImage = My.Resources.Bak_Logger_big
                L_listTitel.Font = FontListTitel2x
                L_list.Font = FontList2x
        End Select
        L_listTitel.SetBounds((20 * zoom), (20 * zoom), (200 * zoom), (15 * zoom))
        L_list.SetBounds((20 * zoom), (35 * zoom), (342 * zoom), (170 * zoom))
        Me.SetBounds(0, 0, (382 * zoom), (215 * zoom))
        P_menu.zoomMe(size)
    End Sub

    Public Function getBtImage(ByVal size As Integer) As Bitmap
        ' Any size other than 1 returns the big image.
        Select Case size
            Case 1
                Return My.Resources.Logger_knappbild_small
            Case Else
                Return My.Resources.Logger_knappbild_big
        End Select
    End Function

#Region " Logger "

    Private Sub getParameters()
        Try
            ' loggerSets is replaced before the query, so a failure leaves it empty or holding
            ' only the rows added before the error.
            loggerSets = New ArrayList
            ' MID from position 10 skips the nine characters of "DataPoint", so the rows sort
            ' numerically: DataPoint10 follows DataPoint9 rather than DataPoint1.
            Dim settings As ArrayList = sql.getTable("SELECT * FROM Logger_object WHERE Enable = 'True' ORDER BY CINT(MID(ObjectName, 10)) ASC")
            For Each row As String() In settings
                ' Enabled rows beyond restriction are ignored, and the numeric order decides which
                ' ones are kept.
                If loggerSets.Count < restriction Then
                    loggerSets.Add(New dLoggerSet(row))
                End If
            Next
            dataloaded = True
        Catch ex As Exception
            log.log("Logger-(eX)", "Logger-1: Couldn't load parameters")
            log.log("Logger-(eX)", "Logger-2: " & ex.Message)
            dataloaded = False
        End Try
    End Sub

    Private Sub logData(ByVal index As Integer, ByVal data As String)
        ' Relies on the short date taking exactly ten characters followed by one separator. The
        ' first ten characters become LogDate, and the rest, with ":" and the milliseconds
        ' appended, becomes LogTime.
        Dim nw As String = Date.Now.ToString & ":" & Date.Now.Millisecond
        Try
            ' Single quotes in the name, address, value and unit are doubled so they stay inside
            ' the SQL string literals. The unit is stored in LogValue after a space.
            sql.addRow("INSERT INTO Logger_data (LogDate, LogTime, LogName, Address, LogValue) VALUES " & _
                       "('" & nw.Substring(0, 10) & "', '" & nw.Substring(11) & "', '" & Replace(CStr(loggerSets(index).logName), "'", "''") & "', '" & Replace(CStr(loggerSets(index).address), "'", "''") & "', '" & Replace(data, "'", "''") & " " & Replace(CStr(loggerSets(index).unit), "'", "''") & "')")
        Catch ex As Exception
            log.log("Logger-(eX)", "Logger-1: Couldn't log data")
            log.log("Logger-(eX)", "Logger-2: " & ex.Message)
            info("Error Logger", "Error saving data:" & vbNewLine & "- " & ex.Message)
        End Try
        ' The on-screen list is updated even when the insert failed.
        L_list.Text = loggerSets(index).logName & "  -  " & data & " " & loggerSets(index).unit & vbNewLine & L_list.Text
        ' Each entry is prepended with a trailing line break. After eleven entries, the twelfth
        ' trim removes only the break left by the first entry, and from then on each new entry
        ' drops the oldest line, so twelve entries stay visible.
        If listCount < 11 Then
            listCount = listCount + 1
        Else
            L_list.Text = L_list.Text.Remove(L_list.Text.LastIndexOf(vbNewLine))
        End If
    End Sub

    Private Function xmlTag(ByVal title As String) As String
        ' A translated column title as an element name: upper case, spaces as underscores.
        Return title.ToUpper.Replace(" ", "_")
    End Function

    Private Function xmlText(ByVal value As String) As String
        ' Replaces the XML special characters, including both quote kinds, with entities, so
        ' logged values cannot break the markup.
        Return System.Security.SecurityElement.Escape(value)
    End Function

    ''' <summary>
    ''' cols must hold five names and every row at least five fields. The translated column
    ''' titles, through xmlTag, become the element names.
    ''' </summary>
    Private Sub exportDataXML(ByVal fileName As String, ByVal cols() As String, ByVal data As ArrayList)
        Dim stream As StreamWriter = Nothing
        Try
            stream = New StreamWriter(fileName)
            ' StreamWriter's default encoding is UTF-8, which matches the declaration written
            ' here.
            stream.WriteLine("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes"" ?> ")
            stream.WriteLine("<!--  Logged values export from BuildingPortalSuite  -->")
            stream.WriteLine("<LOGGER_LOG xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">")
            For Each row As String() In data
                stream.WriteLine("<LOG_ITEM>")
                stream.WriteLine("<" & xmlTag(cols(0)) & ">" & xmlText(row(0)) & "</" & xmlTag(cols(0)) & ">")
                stream.WriteLine("<" & xmlTag(cols(1)) & ">" & xmlText(row(1)) & "</" & xmlTag(cols(1)) & ">")
                stream.WriteLine("<" & xmlTag(cols(2)) & ">" & xmlText(row(2)) & "</" & xmlTag(cols(2)) & ">")
                stream.WriteLine("<" & xmlTag(cols(3)) & ">" & xmlText(row(3)) & "</" & xmlTag(cols(3)) & ">")
                stream.WriteLine("<" & xmlTag(cols(4)) & ">" & xmlText(row(4)) & "</" & xmlTag(cols(4)) & ">")
                stream.WriteLine("</LOG_ITEM>")
            Next
            stream.WriteLine("</LOGGER_LOG>")
            stream.Flush()
            stream.Close()
            stream.Dispose()
        Catch ex As Exception
            ' The file is released even when a write failed. A second failure while closing
            ' adds nothing to the report below.
            Try
                If stream IsNot Nothing Then stream.Close()
            Catch
            End Try
            log.log("Logger-(eX)", "Logger-1: Couldn't export logged data")
            log.log("Logger-(eX)", "Logger-2: " & ex.Message)
            info("Error Logger", "Error exporting data:" & vbNewLine & "- " & ex.Message)
        End Try
    End Sub

#End Region

#Region " Gateway "

    Private Sub KNX_event(ByVal address As String, ByVal data As Object) Handles knx.KNX_event
        ' The whole list is scanned, so several data points sharing one address are each logged
        ' with their own DPT conversion.
        For n As Integer = 0 To loggerSets.Count - 1
            If address = loggerSets(n).address Then
                ' data stays the raw telegram for the next set on the same address.
                Dim value As String = dpt.fromDPT(loggerSets(n).DPT, data, False)
                Dim cb As New logDataCallback(AddressOf logData)
                ' Invoke runs logData on the form's thread and waits for it, which the label
                ' updates require when the event arrives from another thread.
                Invoke(cb, {n, value})
            End If
        Next
    End Sub

#End Region

#Region "Support get functions"

    Private Sub info(ByVal titel As String, ByVal text As String)
        Dim in1 As toolLib.Info1x
        Dim in2 As toolLib.Info2x
        ' The 1x or 2x info dialog is chosen by zoom; any other zoom creates no dialog.
        Select Case zoom
            Case 1
                in1 = New toolLib.Info1x(pKey, titel, text)
            Case 2
                in2 = New toolLib.Info2x(pKey, titel, text)
        End Select
    End Sub

#End Region

#Region "Loggers menu"

    Private Sub menuEvent(ByVal key As String) Handles P_menu.MenuEvent
        ' The menu is hidden before any dialog opens.
        P_menu.Visible = False

        ' The keys are the upper-case command strings raised by P_menu.
        Select Case key
            Case "SHOW DATA"
                Dim titels() As String = {l.word("Date"), l.word("Time"), l.word("Name"), l.word("Address"), l.word("Value")}
                Dim logList As toolLib.LogList1x
                Dim logList2 As toolLib.LogList2x
                ' A zoom other than 1 or 2 opens nothing.
                Select Case zoom
                    Case 1
                        logList = New toolLib.LogList1x(pKey, l.word("Logger log"), titels, sql.getTable("SELECT LogDate, LogTime, LogName, Address, LogValue FROM Logger_data ORDER BY ObjectID ASC"))
                    Case 2
                        logList2 = New toolLib.LogList2x(pKey, l.word("Logger log"), titels, sql.getTable("SELECT LogDate, LogTime, LogName, Address, LogValue FROM Logger_data ORDER BY ObjectID ASC"))
                End Select
            Case "EXPORT DATA"
                SaveFilePath.Title = l.word("Export logged values")
                SaveFilePath.FileName = "Logger values export_" & Now.Date.ToString("yyyy-MM-dd") & ".xml"
                Dim result As DialogResult = SaveFilePath.ShowDialog
                If result = Windows.Forms.DialogResult.OK Then
                    Dim titels() As String = {l.word("Date"), l.word("Time"), l.word("Name"), l.word("Address"), l.word("Value")}
                    exportDataXML(SaveFilePath.FileName, titels, sql.getTable("SELECT LogDate, LogTime, LogName, Address, LogValue FROM Logger_data ORDER BY ObjectID ASC"))
                End If
            Case "DELETE DATA"
                ' Deletion stays off unless a confirm dialog returns OK, so a zoom other than 1 or
                ' 2 deletes nothing.
                Dim canDel As Boolean = False
                Select Case zoom
                    Case 1
                        Dim confirm As New toolLib.Confirm1x(pKey, l.word("Confirm delete"), l.word("Do you want to delete all data?"), l.word("Cancel"), l.word("Ok"))
                        If confirm.DialogResult = Windows.Forms.DialogResult.OK Then canDel = True
                    Case 2
                        Dim confirm As New toolLib.Confirm2x(pKey, l.word("Confirm delete"), l.word("Do you want to delete all data?"), l.word("Cancel"), l.word("Ok"))
                        If confirm.DialogResult = Windows.Forms.DialogResult.OK Then canDel = True
                End Select
                If canDel Then
                    sql.deleteRow("DELETE * FROM Logger_data")
                    L_list.Text = ""
                    ' Resetting the counter restarts the twelve-line trimming in logData from an
                    ' empty list.
                    listCount = 0
                End If
        End Select
    End Sub

#End Region

End Class
