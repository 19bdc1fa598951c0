Public Class dLoggerSet
    Public ObjectName As String = ""
    Public logName As String = ""
    Public address As String = ""
    ''' <summary>
    ''' Stored as main and sub type, e.g. "9.001", which is the form fromDPT takes.
    ''' </summary>
    Public DPT As String = ""
    Public unit As String = ""

    ''' <summary>
    ''' data is a Logger_object row: ObjectName, Enable, LogName, Address, DPT, Unit. Index 1 is
    ''' not read.
    ''' </summary>
    Public Sub New(ByVal data() As String)
        ObjectName = data(0)
        logName = data(2)
        address = data(3)
        DPT = data(4)
        unit = data(5)
    End Sub

End Class
