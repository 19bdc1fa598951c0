' Stand-in for the maker's DPT_info library, which cannot be had: KNX datapoint types encoded
' and decoded as the published KNX standard gives them, for the types the parts use. A payload
' is the telegram's data as a Byte array, most significant byte first.
Namespace DPT_info
    Public Class DPT_conversion
        Private mainNames() As String = {"1", "3", "5", "7", "9", "12", "14"}
        Private subNames As String()() = {New String() {"001"}, New String() {"007"}, New String() {"004"}, New String() {"001"}, New String() {"001"}, New String() {"001"}, New String() {"056"}}

        ''' <summary>
        ''' Encodes the value text as the payload of the type, "9.001" for example.
        ''' </summary>
        Public Function toDPT(ByVal dpt As String, ByVal value As String) As Object
            Select Case dpt.Split("."c)(0)
                Case "1"
                    Return New Byte() {CByte(CInt(CBool(value)) And 1)}
                Case "3"
                    Return New Byte() {CByte(CInt(value) And 15)}
                Case "5"
                    Return New Byte() {CByte(CInt(value))}
                Case "7"
                    Dim v As Integer = CInt(value)
                    Return New Byte() {CByte((v >> 8) And 255), CByte(v And 255)}
                Case "9"
                    Return float16(CDbl(value))
                Case "12"
                    Dim v As UInteger = CUInt(value)
                    Return New Byte() {CByte(v >> 24), CByte((v >> 16) And 255), CByte((v >> 8) And 255), CByte(v And 255)}
                Case "14"
                    Dim b() As Byte = BitConverter.GetBytes(CSng(value))
                    If BitConverter.IsLittleEndian Then Array.Reverse(b)
                    Return b
            End Select
            Throw New ArgumentException("DPT " & dpt & " not supported")
        End Function

        ''' <summary>
        ''' Decodes a payload of the type to its value as text. The flag is taken by every caller as
        ''' False and changes nothing here.
        ''' </summary>
        Public Function fromDPT(ByVal dpt As String, ByVal data As Object, Optional ByVal flag As Boolean = False) As String
            Dim b() As Byte = data
            Select Case dpt.Split("."c)(0)
                Case "1"
                    Return CStr(b(b.Length - 1) And 1)
                Case "3"
                    Return CStr(b(b.Length - 1) And 15)
                Case "5"
                    Return CStr(b(b.Length - 1))
                Case "7"
                    Return CStr(CInt(b(0)) << 8 Or b(1))
                Case "9"
                    Dim raw As Integer = CInt(b(0)) << 8 Or b(1)
                    Dim m As Integer = raw And &H7FF
                    If (raw And &H8000) <> 0 Then m -= 2048
                    Return CStr(Math.Round(0.01 * m * (2 ^ ((raw >> 11) And 15)), 2))
                Case "12"
                    Return CStr(CUInt(b(0)) << 24 Or CUInt(b(1)) << 16 Or CUInt(b(2)) << 8 Or b(3))
                Case "14"
                    Dim f() As Byte = CType(b.Clone(), Byte())
                    If BitConverter.IsLittleEndian Then Array.Reverse(f)
                    Return CStr(BitConverter.ToSingle(f, 0))
            End Select
            Throw New ArgumentException("DPT " & dpt & " not supported")
        End Function

        ''' <summary>
        ''' The main types, "9" for example, whose names begin with filter ("" gives all).
        ''' </summary>
        Public Function getDPTMainNames(ByVal filter As String) As String()
            Return Array.FindAll(mainNames, Function(n) n.StartsWith(filter))
        End Function

        ''' <summary>
        ''' The subtypes of a main type, "001" for example, whose names begin with filter.
        ''' </summary>
        Public Function getDPTSubNames(ByVal main As String, ByVal filter As String) As String()
            Dim i As Integer = Array.IndexOf(mainNames, main)
            If i < 0 Then Return New String() {}
            Return Array.FindAll(subNames(i), Function(n) n.StartsWith(filter))
        End Function

        ''' <summary>
        ''' KNX 2-byte float: value = 0.01 * M * 2^E, with M an 12-bit two's complement mantissa
        ''' whose sign is bit 15, and E the exponent in bits 11 to 14.
        ''' </summary>
        Private Function float16(ByVal value As Double) As Byte()
            Dim m As Integer = CInt(Math.Round(value * 100))
            Dim e As Integer = 0
            While (m < -2048 Or m > 2047) And e < 15
                m = CInt(Math.Round(value * 100 / (2 ^ (e + 1))))
                e += 1
            End While
            Dim raw As Integer = (e << 11) Or (m And &H7FF)
            If m < 0 Then raw = raw Or &H8000
            Return New Byte() {CByte(raw >> 8), CByte(raw And 255)}
        End Function
    End Class
End Namespace
