''' <summary>
''' Supplies the alarm component's prefix letter, icon and button image from resources, and derives
''' a number from two registry values. getRestriction reads the LicApp value from a shared key and a
''' Suffix value from a subkey named after compName. It requires prefix plus Suffix to occur inside
''' LicApp, then decodes the Suffix character at index 1. Every failure along the way yields 0.
''' </summary>
Public Class AlarmInfo
    Dim prefix As String = "A"
    Dim compName As String = "Alarm"

    Function getPrefix() As String
        getPrefix = prefix
    End Function
    Function getIcon() As Bitmap
        getIcon = My.Resources.Icon_Alarm_32
    End Function
    ''' <summary>
    ''' Size 1 selects the small image; any other value, including 0, gives the big one.
    ''' </summary>
    Function getBtImage(ByVal size As Integer) As Bitmap
        Select Case size
            Case 1
                getBtImage = My.Resources.Alarm_knappbild_small
            Case Else
                getBtImage = My.Resources.Alarm_knappbild_big
        End Select
    End Function

    Function getRestriction() As Integer
        Try
            Dim Version As String = getInstalledVersion()
            Dim Suffix As String = getBPSCode()
            ' And does not short-circuit, so IndexOf runs even when Version is Nothing; that
            ' throws and the Catch yields 0. A match counts only if it starts after index 0.
            If Version <> "" And Suffix <> "" And Version.IndexOf(prefix & Suffix) > 0 Then
                ' With Suffix "xC", "AxC" must appear in Version; Substring(1) gives "C", whose
                ' first character decodes to 50.
                getRestriction = decode(Suffix.Substring(1))
            Else
                getRestriction = 0
            End If
        Catch ex As Exception
            getRestriction = 0
        End Try
    End Function


    ''' <summary>
    ''' Any character not listed leaves the return value at its default of 0.
    ''' </summary>
    Private Function decode(ByVal code As Char) As Integer
        Select Case code
            Case "0"
                decode = 0
            Case "A"
                decode = 5
            Case "B"
                decode = 10
            Case "C"
                decode = 50
            Case "D"
                decode = 100
            Case "E"
                decode = 500
        End Select
    End Function

    Private Function getBPSCode() As String
        Dim HKCU As Microsoft.Win32.RegistryKey
        HKCU = Microsoft.Win32.Registry.Users
        Dim RegKey As Microsoft.Win32.RegistryKey
        Dim thisCode As String = ""
        Try
            ' Opened read-only under the Local System SID in HKEY_USERS; a missing key leaves
            ' RegKey Nothing, GetValue throws and the Catch returns "". A missing Suffix value
            ' returns Nothing instead.
            RegKey = HKCU.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\BuildingPortalSuite" & "\sc" & compName, False)
            thisCode = RegKey.GetValue("Suffix")
            RegKey.Close()
            RegKey = Nothing
            Return thisCode
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Function getInstalledVersion() As String
        Dim HKCU As Microsoft.Win32.RegistryKey
        HKCU = Microsoft.Win32.Registry.Users
        Dim RegKey As Microsoft.Win32.RegistryKey
        Dim thisVer As String

        Try
            RegKey = HKCU.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\BuildingPortalSuite", False)
            ' A missing LicApp value returns Nothing rather than "", which getRestriction's
            ' IndexOf turns into an exception.
            thisVer = RegKey.GetValue("LicApp")
            RegKey.Close()
            RegKey = Nothing
            Return thisVer
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Class
