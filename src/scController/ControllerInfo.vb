Public Class ControllerInfo

    ''' <summary>
    ''' The licence string must also hold this letter just before the suffix.
    ''' </summary>
    Private prefix As String = "C"
    Private compName As String = "Controller"

#Region "implementation of abstract functions"
    ''' <summary>
    ''' return prefix for this type of Subcontroller
    ''' </summary>
    ''' <returns>prefix ex K,DL,DM</returns>
    ''' <remarks>Ex return "DL"</remarks>
    Public Function getPrefix() As String
        Return prefix
    End Function
    ''' <summary>
    ''' return icon for this type of Subcontroller
    ''' </summary>
    ''' <returns>bitmap 32x32 pixels</returns>
    Public Function getIcon() As Bitmap
        Return My.Resources.Icon_Controller_32
    End Function
    ''' <summary>
    ''' Size 1 gives the small button image and any other value gives the big one.
    ''' </summary>
    Public Function getBtImage(ByVal size As Integer) As Bitmap
        Select Case size
            Case 1
                Return My.Resources.Controller_knappbild_small
            Case Else
                Return My.Resources.Controller_knappbild_big
        End Select
    End Function
#End Region

    ''' <summary>
    ''' Return restriction for this type of Subcontroller
    ''' -1 = no restriction
    ''' 0-n = x controllers
    ''' </summary>
    ''' <returns>integer</returns>
    ''' <remarks>Ex. return 10 -> Max 10 subcontrollers of this type</remarks>
    Public Function getRestriction() As Integer
        Dim restriction As Integer
        Try
            Dim lic As String = getInstalledVersion()
            Dim bpsCode As String = getBPSCode()

            ' The licence must contain the prefix followed by the whole suffix, found after its
            ' first character. Ex. suffix "1C" needs "C1C" in LicApp.
            If lic <> "" And bpsCode <> "" And lic.IndexOf(prefix & bpsCode) > 0 Then
                ' Only the second character of the suffix sets the limit, so suffix "1C" gives 50.
                restriction = decode(bpsCode.Substring(1))

            Else
                restriction = 0
            End If
        Catch ex As Exception
            restriction = 0
        End Try
        ' The result is always one of 0, 5, 10, 50, 100 or 500.
        Return restriction
    End Function

    ''' <summary>
    ''' decode chars into numbers
    ''' </summary>
    ''' <param name="code">char 0 or A-E</param>
    ''' <returns>Int</returns>
    ''' <remarks> 
    ''' 0 = 0 
    ''' A = 5
    ''' B = 10
    ''' C = 50 
    ''' D = 100
    ''' E = 500 
    ''' </remarks>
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
        ' Characters other than 0 and A-E also give 0.
        Return 0
    End Function

    ''' <summary>
    ''' get BPS coding from registry
    ''' </summary>
    ''' <returns>string</returns>
    Private Function getBPSCode() As String
        Dim regUser As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.Users
        Dim regSubKey As Microsoft.Win32.RegistryKey
        Dim versionNr As String = ""

        Try
            ' Reads from the LocalSystem hive under HKEY_USERS. A missing key makes OpenSubKey
            ' return Nothing, and the Catch then returns "".
            regSubKey = regUser.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\BuildingPortalSuite\sc" & compName, False)
            versionNr = CStr(regSubKey.GetValue("Suffix"))
            regSubKey.Close()
            regSubKey = Nothing
            Return versionNr
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' get installed version from registry
    ''' </summary>
    ''' <returns>string</returns>
    Private Function getInstalledVersion() As String
        Dim regUser As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.Users
        Dim regSubKey As Microsoft.Win32.RegistryKey
        Dim versionNr As String

        Try
            regSubKey = regUser.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\BuildingPortalSuite", False)
            versionNr = CStr(regSubKey.GetValue("LicApp"))
            regSubKey.Close()
            regSubKey = Nothing
            Return versionNr
        Catch ex As Exception
            Return ""
        End Try

    End Function
End Class
