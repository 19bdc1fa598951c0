Public Class log
    Private dataPath As String
    Private filOut As IO.StreamWriter
    Private logNamn As String = ""


#Region "New"

    ''' <summary>
    ''' Initializes a log-file
    ''' </summary>
    ''' <param name="path">Data folder, ending with a path separator</param>
    ''' <param name="logFile">Log filename</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal path As String, ByVal logFile As String)
        dataPath = path
        logNamn = logFile
        Try
            ' The Logs folder must already exist; True appends to an existing file.
            filOut = New System.IO.StreamWriter(dataPath & "Logs\" & logFile, True)
            log("Sys", "- - - - - SESSION START - - - -")
        Catch ex As Exception
            Throw New Exception("|x| Log: Error opening logfile (e1001)" & vbNewLine & "- " & ex.Message)
        End Try
    End Sub


#End Region


#Region "Public"

    ''' <summary>
    ''' Writes a string to the log
    ''' </summary>
    ''' <param name="component">Sending component</param>
    ''' <param name="text">String to send</param>
    ''' <remarks></remarks>
    Public Sub log(ByVal component As String, ByVal text As String)
        Try
            ' Writes three tab-separated fields, which getLog splits back apart. A tab inside text
            ' yields extra fields.
            filOut.WriteLine(Now.ToString & ":" & Now.Millisecond & vbTab & component & vbTab & text)
        Catch ex As Exception
            Throw New Exception("|x| Log: Error writing to log (e1002)" & vbNewLine & "- " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Get the contents of the log
    ''' </summary>
    ''' <returns>An ArrayList of string-arrays</returns>
    ''' <remarks></remarks>
    Public Function getLog() As ArrayList
        Dim returnLog As New ArrayList
        Try
            ' Flushes so buffered entries are included in the read, then closes so the file is
            ' free for the reader.
            filOut.Flush()
            filOut.Close()
            Dim filIn As New System.IO.StreamReader(dataPath & "Logs\" & logNamn)
            Do Until filIn.EndOfStream
                returnLog.Add(filIn.ReadLine.Split(vbTab))
            Loop
            filIn.Close()
        Catch ex As Exception
            Throw New Exception("|x| Log: Error reading from log (e1003)" & vbNewLine & "- " & ex.Message)
        End Try
        ' Reopens in append mode so later entries go after the existing lines instead of
        ' overwriting the file.
        filOut = New System.IO.StreamWriter(dataPath & "Logs\" & logNamn, True)
        Return returnLog
    End Function
    ''' <summary>
    ''' Closes the log
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub close()
        log("Sys", "- - - - - SESSION END - - - - -")
        filOut.Flush()
        filOut.Close()
        ' Any later log or getLog call fails.
        filOut = Nothing
    End Sub


#End Region

End Class
