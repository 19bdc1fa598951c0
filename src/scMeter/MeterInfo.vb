Public Class MeterInfo
    Private prefix As String = "M"
    Private compName As String = "Meter"

    Public Function getPrefix() As String
        Return prefix
    End Function

    Public Function getIcon() As Bitmap
        Return My.Resources.Icon_Meter_32
    End Function

    Public Function getBtImage(ByVal size As Integer) As Bitmap
        Select Case size
            Case 1
                Return My.Resources.Meter_knappbild_small
            Case Else
                Return My.Resources.Meter_knappbild_big
        End Select
    End Function

    Public Function getRestriction() As Integer
        Dim licString, restriction As String
        Try
            licString = getInstalledVersion()
            restriction = getBPSCode()
            ' Both values must be non-empty, and the prefix plus the suffix must occur in the
            ' license string after its first character, because a match at index 0 gives 0. For
            ' example, suffix "XB" with a license string "..MXB.." decodes 'B' to 10.
            If (licString <> "" And restriction <> "" And licString.IndexOf(prefix & restriction) > 0) Then
                ' Only the suffix's second character picks the limit. Any exception along the way,
                ' including from the registry reads, ends in the Catch and returns 0.
                Return decode(CChar(restriction.Substring(1)))
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Maps a code character to a numeric limit. Any character not listed falls out of the Select,
    ''' so VB returns the Integer default of 0.
    ''' </summary>
    Private Function decode(ByVal code As Char) As Integer
        Select Case code
            Case "0"c
                Return 0
            Case "A"c
                Return 5
            Case "B"c
                Return 10
            Case "C"c
                Return 50
            Case "D"c
                Return 100
            Case "E"c
                Return 500
        End Select
    End Function

    Private Function getBPSCode() As String
        Dim regKey, regKey2 As Microsoft.Win32.RegistryKey
        Dim licPak As String = ""
        regKey = Microsoft.Win32.Registry.Users
        Try
            ' The key is opened read-only under HKEY_USERS. A missing key yields Nothing, so
            ' GetValue throws, and the Catch turns that into "".
            regKey2 = regKey.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\BuildingPortalSuite\sc" & compName, False)
            licPak = CStr(regKey2.GetValue("Suffix"))
            regKey2.Close()
            regKey2 = Nothing
            Return licPak
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Function getInstalledVersion() As String
        Dim regKey, regKey2 As Microsoft.Win32.RegistryKey
        Dim licPak As String
        regKey = Microsoft.Win32.Registry.Users
        Try
            ' This is the same registry root as the component key, one level up, and it holds the
            ' suite-wide license string.
            regKey2 = regKey.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\BuildingPortalSuite", False)
            licPak = CStr(regKey2.GetValue("LicApp"))
            regKey2.Close()
            regKey2 = Nothing
            Return licPak
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
