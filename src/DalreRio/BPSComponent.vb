''' <summary>
''' Holds a named item with an icon and a quantity (antal) that is kept in step with the third
''' character of its code: the constructor reads the quantity out of that character, and changeAntal
''' writes a new one back.
''' </summary>
Public Class BPSComponent
    Public name As String
    Public code As String
    Public icon As Image
    Public antal As Integer

    Public Sub New(ByVal nameIn As String, ByVal codeIn As String, ByVal iconIn As Image)
        Me.name = nameIn
        Me.code = codeIn
        Me.icon = iconIn
        decode()
    End Sub

    Public Sub changeAntal(ByVal antalIn As Integer)
        Me.antal = antalIn
        encode()
    End Sub

    Private Sub decode()
        ' The code needs at least three characters; an unlisted character leaves antal at its
        ' default of 0.
        Select Case code.Chars(2)
            Case "0"c : antal = 0
            Case "A"c : antal = 5
            Case "B"c : antal = 10
            Case "C"c : antal = 50
            Case "D"c : antal = 100
            Case "E"c : antal = 500
        End Select
    End Sub
    Private Sub encode()
        Dim char3 As Char
        Select Case antal
            Case 0 : char3 = "0"c
            Case 5 : char3 = "A"c
            Case 10 : char3 = "B"c
            Case 50 : char3 = "C"c
            Case 100 : char3 = "D"c
            Case 500 : char3 = "E"c
        End Select
        ' The first two characters are kept and only the third is replaced, e.g. "XY0" with antal
        ' 50 becomes "XYC".
        code = code.Substring(0, 2) & char3
    End Sub
End Class
