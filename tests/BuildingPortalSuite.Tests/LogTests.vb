''' <summary>
''' Drives logTools.log through one session in a fresh temp folder that has a Logs subfolder. An
''' entry written and then read back by getLog carries today's date, its source and its text, and an
''' entry written after the read lands after it. After close, a write throws and the file's last
''' line marks the session end.
''' </summary>
Public Class LogTests
    <Fact>
    Public Sub EntriesAreReadBackAndClosedLogRefusesWrites()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "bps-log-" & Guid.NewGuid().ToString("N")) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(dir & "Logs")
        Dim log As New logTools.log(dir, "test.log")
        log.log("Alarm", "Component loading...")
        Dim rows As ArrayList = log.getLog()
        Assert.Equal(2, rows.Count)
        Assert.Equal(New String() {"Alarm", "Component loading..."}, CType(rows(1), String()).Skip(1).ToArray())
        Dim stamp As String = CType(rows(1), String())(0)
        ' The stamp is cut at its last colon before parsing, and only its date part is compared.
        Assert.Equal(Now.Date, Date.Parse(stamp.Substring(0, stamp.LastIndexOf(":"))).Date)
        ' Entries written after a read go after the earlier ones.
        log.log("Meter", "after read")
        log.close()
        Assert.Throws(Of Exception)(Sub() log.log("Sys", "too late"))
        Dim lines() As String = IO.File.ReadAllLines(dir & "Logs\test.log")
        Assert.Equal("after read", lines(2).Split(vbTab)(2))
        Assert.EndsWith("SESSION END - - - - -", lines(3))
    End Sub
End Class
