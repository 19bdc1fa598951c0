''' <summary>
''' Holds one alarm definition built from a row of string fields, plus runtime state in active and
''' alarmTime. The constructor maps fields by fixed position and fills the send details only when
''' their flags are true.
''' </summary>
Public Class dAlarmSet
    Public ObjectName As String = ""
    Public alarmName As String = ""
    Public alarmClass As String = "A"

    Public address As String = ""
    Public invertAlarm As Boolean = False

    Public message As String = ""

    Public sendAtAlarm As Boolean = False
    Public atAlarmAddress As String = ""
    Public atAlarmDPT As String = ""
    Public atAlarmData = ""

    Public sendAtEnd As Boolean = False
    Public atEndAddress As String = ""
    Public atEndDPT As String = ""
    Public atEndData = ""

    Public active As Boolean = False
    Public alarmTime As String = ""
    Public Sub New(ByVal data() As String)
        ObjectName = data(0)
        alarmName = data(2)
        alarmClass = data(3)

        address = data(4)
        ' Boolean fields use implicit string conversion, so the text must read like True or False.
        invertAlarm = data(5)

        message = data(6)

        sendAtAlarm = data(7)
        If sendAtAlarm Then
            atAlarmAddress = data(8)
            ' Only the first five characters choose the type: "DPT 9.001" gives "DPT 9", so 9.001;
            ' any other prefix gives 1.001, and shorter text makes Substring throw.
            Dim s = data(9).Substring(0, 5)
            If s = "DPT 5" Then atAlarmDPT = "5.004"
            If s = "DPT 9" Then atAlarmDPT = "9.001"
            If s <> "DPT 5" And s <> "DPT 9" Then atAlarmDPT = "1.001"
            atAlarmData = data(10)
        End If

        sendAtEnd = data(11)
        If sendAtEnd Then
            atEndAddress = data(12)
            Dim s = data(13).Substring(0, 5)
            If s = "DPT 5" Then atEndDPT = "5.004"
            If s = "DPT 9" Then atEndDPT = "9.001"
            If s <> "DPT 5" And s <> "DPT 9" Then atEndDPT = "1.001"
            atEndData = data(14)
        End If


    End Sub

End Class
