' Stand-in for the maker's KNX gateway driver: the KNX bus and its gateway are a device, so this
' is a plain bus of its own that lets the project's code run. A telegram written goes over this
' bus: it is remembered and raised as KNX_event, as a gateway reports bus traffic. Other devices
' (sensors, meters) are played by sending UDP datagrams "<group address> <payload in hex>", for
' example "1/2/3 0C1A", to 127.0.0.1 on the port in the setting BPS_KNX_PORT (default 3671).
' KNX_event is raised on the stand-in's own thread, in the order the telegrams came.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class KNX_connection
    Public Event KNX_event(ByVal address As String, ByVal data As Object)

    Private values As New Hashtable
    Private telegrams As New Queue
    Private udp As UdpClient

    Public Sub New()
        Dim dispatcher As New Thread(AddressOf dispatch)
        dispatcher.IsBackground = True
        dispatcher.Start()
    End Sub

    ''' <summary>
    ''' Opens the port that other devices' telegrams come in on, and answers what was opened.
    ''' </summary>
    Public Function open(ByVal key As String, ByVal family As String, ByVal version As String) As String
        Dim port As Integer = 3671
        If Environment.GetEnvironmentVariable("BPS_KNX_PORT") <> "" Then port = CInt(Environment.GetEnvironmentVariable("BPS_KNX_PORT"))
        udp = New UdpClient(New IPEndPoint(IPAddress.Loopback, port))
        Dim listener As New Thread(AddressOf listen)
        listener.IsBackground = True
        listener.Start()
        Return "KNX gateway stand-in for " & family & " " & version & " on 127.0.0.1:" & port
    End Function

    Public Sub close()
        If udp IsNot Nothing Then udp.Close()
        udp = Nothing
    End Sub

    ''' <summary>
    ''' The last value seen on the address. An address nothing has answered on throws, as an
    ''' unanswered read does.
    ''' </summary>
    Public Function read(ByVal address As String) As Object
        SyncLock values
            If Not values.ContainsKey(address) Then Throw New Exception("No answer from " & address)
            Return values(address)
        End SyncLock
    End Function

    ''' <summary>
    ''' Puts a telegram on the bus. Plain number text goes as that one-byte value. The bus here
    ''' always answers, so ack changes nothing.
    ''' </summary>
    Public Sub write(ByVal address As String, ByVal data As Object, ByVal ack As Boolean)
        If TypeOf data Is String Then data = New Byte() {CByte(CInt(data))}
        telegram(address, data)
    End Sub

    Private Sub telegram(ByVal address As String, ByVal data As Object)
        SyncLock values
            values(address) = data
        End SyncLock
        SyncLock telegrams
            telegrams.Enqueue(New Object() {address, data})
            Monitor.Pulse(telegrams)
        End SyncLock
    End Sub

    Private Sub dispatch()
        Do
            Dim t() As Object
            SyncLock telegrams
                While telegrams.Count = 0
                    Monitor.Wait(telegrams)
                End While
                t = telegrams.Dequeue()
            End SyncLock
            If KNX_eventEvent IsNot Nothing Then
                ' One listener's failure does not keep the telegram from the others.
                For Each handler As KNX_eventEventHandler In KNX_eventEvent.GetInvocationList()
                    Try
                        handler(t(0), t(1))
                    Catch ex As Exception
                    End Try
                Next
            End If
        Loop
    End Sub

    Private Sub listen()
        Dim client As UdpClient = udp
        Try
            Do
                Dim from As New IPEndPoint(IPAddress.Any, 0)
                Dim parts() As String = Text.Encoding.ASCII.GetString(client.Receive(from)).Trim().Split(" "c)
                Try
                    Dim hex As String = parts(1)
                    Dim data(hex.Length \ 2 - 1) As Byte
                    For i As Integer = 0 To data.Length - 1
                        data(i) = Convert.ToByte(hex.Substring(i * 2, 2), 16)
                    Next
                    telegram(parts(0), data)
                Catch ex As Exception
                End Try
            Loop
        Catch ex As Exception
        End Try
    End Sub
End Class
