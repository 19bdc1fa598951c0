' Supplies the Logger component's prefix, images and a numeric limit read from the registry.
' getRestriction reads a suite-wide string and a component suffix from the local system account's
' hive under HKEY_USERS. If the suffix follows the prefix inside that string, the suffix's second
' character becomes a limit; any failure gives 0.
Imports System.Drawing

Public Class LoggerInfo
    Dim prefix As String = "L"
    ''' <summary>
    ''' Builds the registry subkey name "sc" &amp; compName, here "scLogger".
    ''' </summary>
    Dim compName As String = "Logger"

    Function getPrefix() As String
        Return prefix
    End Function

    Function getIcon() As Bitmap
        Return My.Resources.Icon_Logger_32
    End Function

    ''' <summary>
    ''' Size 1 selects the small button image; any other value falls back to the big one.
    ''' </summary>
    Function getBtImage(ByVal size As Integer) As Bitmap
        Select Case size
            Case 1
                Return My.Resources.Logger_knappbild_small
        End Select
        Return My.Resources.Logger_knappbild_big
    End Function

    Function getRestriction() As Integer
        Try
            Dim BPSCode As String = ""
            Dim ver As String = getInstalledVersion()
            BPSCode = getBPSCode()
            ' The match must start after ver's first character: with prefix "L" and suffix "XB",
            ' ver "abcLXB" gives IndexOf 3 and passes, while "LXB" gives 0 and returns 0.
            If ver <> "" And BPSCode <> "" And ver.IndexOf(prefix & BPSCode) > 0 Then
                ' The string is narrowed to its first character, so the suffix's second character
                ' picks the limit, "B" giving 10.
                Return decode(BPSCode.Substring(1))
            End If
            Return 0
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Characters other than 0 and A to E fall through and return the Integer default, 0.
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
        Dim reg As Microsoft.Win32.RegistryKey
        reg = Microsoft.Win32.Registry.Users
        Dim regKey As Microsoft.Win32.RegistryKey
        Dim BPSCode As String = ""
        Try
            regKey = reg.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\BuildingPortalSuite\sc" & compName, False)
            ' A missing key leaves regKey Nothing, so this throws and the catch returns ""; a
            ' missing value gives Nothing, which VB compares equal to "".
            BPSCode = regKey.GetValue("Suffix")
            regKey.Close()
            regKey = Nothing

            Return BPSCode
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Function getInstalledVersion() As String
        Dim reg As Microsoft.Win32.RegistryKey
        reg = Microsoft.Win32.Registry.Users
        Dim regKey As Microsoft.Win32.RegistryKey
        Dim ver As String
        Try
            regKey = reg.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\BuildingPortalSuite", False)
            ver = regKey.GetValue("LicApp")
            regKey.Close()
            regKey = Nothing

            Return ver
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Class
