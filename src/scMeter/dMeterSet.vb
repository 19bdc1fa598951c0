Public Class dMeterSet
    Public ObjectName As String = ""
    Public meterName As String = ""

    Public energyAddress As String = ""
    Public energyDPT As String = ""
    Public powerAddress As String = ""
    Public powerDPT As String = ""
    Public faultAddress As String = ""

    Public fault As String = ""
    Public energyValue As String = ""
    Public energyTime As String = ""
    Public powerValue As String = ""
    Public powerTime As String = ""

    Public barMin As String = "0"
    Public barMax As String = "10000"
    ''' <summary>
    ''' Width in pixels of the power bar at 1x, 0 to the designer's full 300.
    ''' </summary>
    Public barValue As Integer = 0

    ''' <summary>
    ''' data is a Meter_object row: ObjectName, Enable, MeterName, EnergyAddress, EnergyDPT,
    ''' PowerAddress, PowerDPT, FaultAddress, BarMin, BarMax. Index 1 is not read.
    ''' </summary>
    Public Sub New(ByVal data() As String)
        ObjectName = data(0)
        meterName = data(2)

        energyAddress = data(3)
        energyDPT = dptName(data(4))
        powerAddress = data(5)
        powerDPT = dptName(data(6))
        faultAddress = data(7)

        barMin = data(8)
        barMax = data(9)
    End Sub

    ''' <summary>
    ''' The stored names "DPT 7.001 (2 byte)", "DPT 12.001 (4 byte)" and "DPT 14.056 (4 byte)"
    ''' become "7.001", "12.001" and "14.056"; anything else is read as 7.001, as gMeter shows it.
    ''' </summary>
    Private Function dptName(ByVal stored As String) As String
        Select Case stored
            Case "DPT 12.001 (4 byte)"
                Return "12.001"
            Case "DPT 14.056 (4 byte)"
                Return "14.056"
            Case Else
                Return "7.001"
        End Select
    End Function

    ''' <summary>
    ''' A reading as decoded from the bus. An empty one (a failed read) leaves no time. The time
    ''' is the 10-character date, two spaces and the time, which logData cuts apart again.
    ''' </summary>
    Public Sub setEnergy(ByVal data As String)
        energyValue = data
        If data <> "" Then energyTime = stamp()
    End Sub

    ''' <summary>
    ''' As setEnergy, and sets the bar: BarMin gives an empty bar, BarMax and above a full one.
    ''' </summary>
    Public Sub setPower(ByVal data As String)
        powerValue = data
        If data <> "" Then
            powerTime = stamp()
            Dim min As Double = Val(barMin)
            Dim max As Double = Val(barMax)
            If max > min Then
                barValue = CInt(Math.Max(0, Math.Min(300, 300 * (CDbl(data) - min) / (max - min))))
            Else
                barValue = 0
            End If
        End If
    End Sub

    Private Function stamp() As String
        Return Now.ToString("yyyy-MM-dd  HH:mm:ss")
    End Function

End Class
