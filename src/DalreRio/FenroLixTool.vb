Imports Microsoft.Win32
Imports System.Management
Imports System.IO
Imports System.Reflection

''' <summary>
''' Implements a licence panel that shows either the licence status or, if the constructor rejects
''' its key or finds no installed product, only a centred lock message. After unlocking, the Load
''' handler reads the product, version, user name and licence key from the registry hive under the
''' LocalSystem SID and derives a request code from WMI data. It then checks the licence by turning
''' the key back into a string with the request code and product and comparing the result with the
''' user name. For products starting with "bpsk" it also loads component assemblies and puts their
''' codes into the product string. The button handlers write changes back to the registry and open
''' web pages.
''' </summary>
Public Class FenroLixTool
    ''' <summary>
    ''' The constructor unlocks the control only when it receives exactly this value.
    ''' </summary>
    Private pKey As String = "softDesk"
    Private unlocked As Boolean = False
    ''' <summary>
    ''' Replaced by a more specific message when the key matches but no product is found; a wrong
    ''' key keeps this text.
    ''' </summary>
    Private lockText As String = "Component is locked!"
    Private progFam, product As String
    Private progVersion As String
    Private serial As String
    Private userName As String
    Private licKey As String
    Private appPath As String
    ''' <summary>
    ''' Allowed user name characters; checkUserName also accepts a space.
    ''' </summary>
    Private validChars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZÅÄÖabcdefghijklmnopqrstuvwxyzåäö0123456789_-"
    ''' <summary>
    ''' Filled by readBPS, then edited in place by the component dialog and read back in
    ''' B_bps_Click.
    ''' </summary>
    Private bpsArr As ArrayList

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Constructor
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub New(ByVal key As String, ByVal programFamily As String)
        InitializeComponent()
        ' On a wrong key nothing is set, so unlocked stays False and the Load handler shows the
        ' lock label.
        If key = pKey Then
            progFam = programFamily
            If progFam = "" Then
                lockText = "Installed product not found!"
                unlocked = False
            Else
                ' The installed product is the "LicApp" registry value; an empty result means no
                ' key or no value.
                product = getInstalledVersion(progFam)
                If product = "" Then
                    lockText = "Installed product not found!"
                    unlocked = False
                Else
                    unlocked = True
                End If
            End If
        End If
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' initialization, load registry
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub init(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the three text boxes below raises their TextChanged handlers, so the status
        ' icons and buttons match the stored values before checkLic runs.
        If unlocked Then
            initForm()
            ' The trailing backslash is needed by readBPS, which strips characters from the end of
            ' this path.
            appPath = My.Application.Info.DirectoryPath & "\"
            progVersion = getMSIVersion(progFam)
            serial = getSerial()
            userName = getUserName(progFam)
            licKey = getUserId(progFam)
            T_user.Text = userName
            T_code.Text = serial
            T_licenseKey.Text = licKey
            'BPS
            If product.StartsWith("bpsk") Then
                readBPS()
            End If
            checkLic(serial, licKey, product, userName)
        Else
            'Lock control
            Me.Controls.Clear()
            Dim lockLabel As New Label
            lockLabel.Text = lockText
            lockLabel.AutoSize = False
            lockLabel.TextAlign = ContentAlignment.MiddleCenter
            lockLabel.SetBounds(0, CInt(Me.Size.Height / 2 - 10), Me.Size.Width, 20)
            Me.Controls.Add(lockLabel)
        End If
    End Sub

    Private Sub readBPS()
        Try
            bpsArr = New ArrayList
            ' Dropping the last two characters removes the trailing backslash and the last letter
            ' of the folder name, so the LastIndexOf below cuts back to the parent folder; the
            ' component folder is therefore a sibling of the application folder.
            Dim path As String = appPath.Substring(0, appPath.Length - 2)
            path = path.Substring(0, path.LastIndexOf(IO.Path.DirectorySeparatorChar)) + IO.Path.DirectorySeparatorChar + "BuildingPortalSuite" + IO.Path.DirectorySeparatorChar
            Dim di As DirectoryInfo = New DirectoryInfo(path)
            ' Each file starting with "sc" counts as one component; any failure shows its message
            ' and ends the loop, leaving bpsArr with only the components read so far.
            For Each file As FileInfo In di.GetFiles("sc*")
                Dim Code As String
                Dim TypeName As String = file.Name.Replace(".dll", "")
                ' Replace removes every "sc" in the name, not just the prefix; the assembly and
                ' type names below are rebuilt from the result.
                TypeName = TypeName.Replace("sc", "")
                Code = getBPSCode(progFam, TypeName)
                ' A component with no stored suffix defaults to "00".
                If Code = "" Then
                    Code = "00"
                End If
                Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.LoadFile(path & "sc" & TypeName & ".dll")
                ' The type is found by convention, "scX.XInfo", and its getPrefix and getIcon
                ' methods are late-bound calls on Object.
                Dim bInfo As Object = asm.CreateInstance("sc" & TypeName & "." & TypeName & "Info")
                Code = bInfo.getPrefix() & Code

                Dim img As Image = bInfo.getIcon()
                bpsArr.Add(New BPSComponent(TypeName, Code, img))
            Next
        Catch e As Exception
            MsgBox(e.Message)
        End Try
    End Sub

    Private Sub B_bps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_bps.Click
        Dim dBox As New BPSComponentTool(bpsArr)
        ' The registry and licence change only when the dialog is closed with OK.
        If dBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim s As String = ""
            For i As Integer = 0 To bpsArr.Count - 1
                s = s + bpsArr.Item(i).code
                ' The first character (taken as the prefix) is dropped before storing, matching
                ' what readBPS prepends on the next load.
                setBPSCode(progFam, bpsArr.Item(i).name, bpsArr.Item(i).code.SubString(1))
            Next
            ' The product becomes its first six characters plus every component code in list
            ' order, so product must have at least six characters here.
            product = product.SubString(0, 6) & s
            setProduct(progFam, product)
            checkLic(serial, licKey, product, userName)
        End If
    End Sub

    'Hämtar BPS licensid från registret
    Private Function getBPSCode(ByVal fam As String, ByVal name As String) As String
        ' Reads a component's stored suffix; any failure, including a missing key, gives "".
        Dim retVal As String
        Dim CU As RegistryKey = Registry.Users
        Dim temp As String = ""

        Dim RegKey As RegistryKey
        Try
            RegKey = CU.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam & "\sc" & name, False)
            temp = RegKey.GetValue("Suffix")
            RegKey.Close()
            RegKey = Nothing
            retVal = temp
        Catch e As Exception
            retVal = ""
        End Try
        getBPSCode = retVal
    End Function

    'Lägger in BPS licensid i registret
    Private Sub setBPSCode(ByVal fam As String, ByVal name As String, ByVal code As String)
        Dim RegKey As RegistryKey
        Dim CU As RegistryKey = Registry.Users
        Try
            ' OpenSubKey gives Nothing for a missing key, so SetValue throws and the Catch creates
            ' the key, then reopens it writable and writes the value.
            RegKey = CU.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam & "\sc" & name, True)
            RegKey.SetValue("Suffix", code)
            RegKey.Flush()
            RegKey.Close()
            RegKey = Nothing
        Catch e As Exception
            RegKey = CU.CreateSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam & "\sc" & name)
            RegKey.Flush()
            RegKey.Close()
            RegKey = Nothing
            RegKey = CU.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam & "\sc" & name, True)
            RegKey.SetValue("Suffix", code)
            RegKey.Flush()
            RegKey.Close()
            RegKey = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Stores the product string as "LicApp", creating the family key when it does not exist yet.
    ''' </summary>
    Public Sub setProduct(ByVal fam As String, ByVal product As String)
        Dim RegKey As RegistryKey
        Dim CU As RegistryKey = Registry.Users
        Try
            RegKey = CU.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam, True)
            RegKey.SetValue("LicApp", product)

            RegKey.Flush()
            RegKey.Close()
            RegKey = Nothing
        Catch e As Exception
            RegKey = CU.CreateSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam)
            RegKey.Flush()
            RegKey.Close()
            RegKey = Nothing
            RegKey = CU.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam, True)
            RegKey.SetValue("LicApp", product)
            RegKey.Flush()
            RegKey.Close()
            RegKey = Nothing
        End Try
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Check license
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub checkLic(ByVal cpuId As String, ByVal nyckel As String, ByVal prod As String, ByVal namn As String)
        ' Sets the status text and shows the status picture only in demo mode.
        If licValid(cpuId, nyckel, prod, namn) Then
            L_licStatus.Text = "Your application has a valid activated license!"
            P_licStatus.Visible = False
        Else
            L_licStatus.Text = "Your KNX software runs in demo mode. You can test the functionallity by using the address 15/7/1."
            P_licStatus.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' A request code that cannot be evaluated (under Mono there is no WMI serial, so the code is
    ''' empty) makes the evaluation throw; that is no valid licence.
    ''' </summary>
    Private Function licValid(ByVal cpuId As String, ByVal nyckel As String, ByVal prod As String, ByVal namn As String) As Boolean
        Try
            ' The licence is valid when the string decoded from key, request code and product
            ' equals the user name exactly (case-sensitive).
            Return evalLic(cpuId, nyckel, prod) = namn
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Evaluate license
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Function evalLic(ByVal cpuId As String, ByVal nyckel As String, ByVal prod As String) As String
        ' c holds eight divisors from the request code, cpuIdVal six sums taken from the product
        ' string.
        Dim c(7) As Integer
        Dim char1 As Array
        Dim char2 As Array
        Dim i, j As Integer
        Dim char2Nr, tempVal As String
        Dim cpuIdVal(5) As Integer
        cpuIdVal(0) = 0
        cpuIdVal(1) = 0
        cpuIdVal(2) = 0
        cpuIdVal(3) = 0
        cpuIdVal(4) = 0
        cpuIdVal(5) = 0
        char2Nr = ""
        c = getId(cpuId)
        char1 = nyckel.Split("-")
        char2 = prod.ToCharArray()
        j = 0
        ' Each product character's code is added to bucket i mod 6; for example "ab" gives buckets
        ' 97, 98, 0, 0, 0, 0, and a seventh character wraps back into bucket 0.
        For i = 0 To char2.Length - 1
            cpuIdVal(j) = cpuIdVal(j) + Asc(char2(i))
            If j = 5 Then
                j = 0
            Else
                j = j + 1
            End If

        Next
        j = 0
        ' Each hyphen-separated key group yields one output character; the divisor index j cycles
        ' through the eight request digits.
        For i = 0 To char1.Length - 1
            Try
                If i < 6 Then
                    ' For the first six groups the group value is divided by the request digit and
                    ' the bucket sum is subtracted; for example group "970" with digit 10 and
                    ' bucket 0 gives Chr(97), "a".
                    tempVal = Chr((Val(char1(i) / c(j)) - cpuIdVal(i)))
                Else
                    ' Groups after the sixth are only divided by their digit, with no product
                    ' part.
                    tempVal = Chr(Val(char1(i)) / c(j))
                End If
            Catch
                ' A group that cannot be turned into a character adds "-" instead of stopping the
                ' evaluation.
                tempVal = "-"
            End Try
            char2Nr = char2Nr & tempVal
            If j = 7 Then
                j = 0
            Else
                j = j + 1
            End If
        Next

        evalLic = char2Nr
    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Converts the request code to numbers
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Function getId(ByVal idIn As String) As Array
        ' Turns the first eight characters of the request code into hex digit values, e.g.
        ' "0A3F..." gives 1, 10, 3, 15; a code shorter than eight characters throws, which
        ' licValid treats as invalid.
        Dim idOut(7) As Integer
        Dim id As Array
        Dim i As Object
        id = idIn.ToCharArray()
        For i = 0 To 7
            idOut(i) = Val("&h" & id(i))
            ' A zero, or a non-hex character (which Val reads as 0), becomes 1 so that evalLic
            ' never divides by zero.
            If idOut(i) = 0 Then
                idOut(i) = 1
            End If
        Next

        getId = idOut
    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Retrieves Registry info
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Function getMSIVersion(ByVal fam As String) As String
        Dim retVal As String
        Dim CU As RegistryKey = Registry.Users
        Dim temp As String
        Dim RegKey As RegistryKey
        Try
            RegKey = CU.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam, False)
            temp = RegKey.GetValue("ProductVersion")
            RegKey.Close()
            RegKey = Nothing
            retVal = temp
        Catch e As Exception
            retVal = ""
        End Try
        getMSIVersion = retVal
    End Function

    ''' <summary>
    ''' Reads the "LicApp" product string the constructor uses to decide whether to unlock; failure
    ''' gives "".
    ''' </summary>
    Private Function getInstalledVersion(ByVal fam As String) As String
        Dim retVal As String
        Dim CU As RegistryKey = Registry.Users
        Dim temp As String
        Dim RegKey As RegistryKey
        Try
            RegKey = CU.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam, False)
            temp = RegKey.GetValue("LicApp")
            RegKey.Close()
            RegKey = Nothing
            retVal = temp
        Catch e As Exception
            retVal = ""
        End Try
        getInstalledVersion = retVal
    End Function

    ''' <summary>
    ''' Builds the request code from the operating system serial after its last hyphen, followed by
    ''' Family, Revision and ProcessorType for each processor reported; any WMI failure gives "".
    ''' </summary>
    Private Function getSerial() As String
        Dim retVal, temp As String
        Dim objItem As ManagementObject
        Dim objCol As ManagementObjectCollection
        Dim objMS As ManagementObjectSearcher
        Try
            temp = ""
            objMS = New ManagementObjectSearcher("Select * From Win32_OperatingSystem")
            objCol = objMS.Get
            For Each objItem In objCol
                temp = objItem("SerialNumber")
            Next
            ' If the serial has no hyphen, LastIndexOf returns -1 and the whole serial is kept.
            temp = temp.Substring(temp.LastIndexOf("-") + 1)
            objMS = New ManagementObjectSearcher("Select * From Win32_Processor")
            objCol = objMS.Get
            For Each objItem In objCol
                temp = temp & objItem.Item("Family") & objItem.Item("Revision") & objItem.Item("ProcessorType")
            Next
            objMS.Dispose()
            objMS = Nothing
            objItem.Dispose()
            objItem = Nothing
            retVal = temp

        Catch e As Exception
            retVal = ""
        End Try
        getSerial = retVal
    End Function

    ''' <summary>
    ''' Reads the licensed user name "LicName"; failure gives "".
    ''' </summary>
    Private Function getUserName(ByVal fam As String) As String
        Dim retVal As String
        Dim CU As RegistryKey = Registry.Users
        Dim temp As String = ""
        Dim RegKey As RegistryKey
        Try
            RegKey = CU.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam, False)
            temp = RegKey.GetValue("LicName")
            RegKey.Close()
            RegKey = Nothing
            retVal = temp
        Catch e As Exception
            retVal = ""
        End Try
        getUserName = retVal
    End Function

    ''' <summary>
    ''' Reads the stored licence key "LicId"; failure gives "".
    ''' </summary>
    Private Function getUserId(ByVal fam As String) As String
        Dim retVal As String
        Dim CU As RegistryKey = Registry.Users
        Dim temp As String = ""
        Dim RegKey As RegistryKey
        Try
            RegKey = CU.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam, False)
            temp = RegKey.GetValue("LicId")
            RegKey.Close()
            RegKey = Nothing
            retVal = temp
        Catch e As Exception
            retVal = ""
        End Try
        getUserId = retVal
    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Buy/Request license
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Link_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        Try
            Process.Start("http://www.license-shop.example/system/license/licenseinfo.asp?p=" & product)
        Catch ex As Exception
            MsgBox("Unable to open link that was clicked.", , "Software License")
        End Try
    End Sub

    Private Sub B_request_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_request.Click
        Try
            ' The request button is enabled only when the name has at least six characters, so
            ' this check covers the characters alone.
            If checkUserName(T_user.Text) = True Then
                Try
                    ' Sends user name, request code and product to the request form, separated by
                    ' semicolons.
                    Process.Start("http://www.license-shop.example/system/license/licenseForm.asp?string=" & T_user.Text & ";" & T_code.Text & ";" & product)
                Catch ex As Exception
                    MsgBox("Unable to create form.")
                End Try
            Else
                MsgBox("Invalid characters exists in your specified user name." & vbNewLine & "Please, only use following characters:" & vbNewLine & "A-Ö a-ö - _ or 'space'", , "Software License")
            End If
        Catch ez As Exception
        End Try
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Check name/UserId for valid characters
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Function checkUserName(ByVal str As String) As Boolean
        ' Returns False at the first character that is neither in validChars nor a space; an empty
        ' string passes.
        Dim chArr As Char()
        Dim c As Char
        chArr = str.ToCharArray
        For Each c In chArr
            If Not validChars.Contains(c) And Not c = " " Then
                Return False
            End If
        Next
        Return True
    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Activate license by pasting
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub B_activatePaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_activatePaste.Click
        ' Checks the values as typed in the boxes, not the stored ones, so a key is saved only
        ' after it decodes to the typed name.
        If licValid(T_code.Text, T_licenseKey.Text, product, T_user.Text) Then
            setRegistry(T_user.Text, T_licenseKey.Text, progFam)
            L_licStatus.Text = "Your application has a valid activated license!"
            P_licStatus.Visible = False
            'Activate on site
            Try
                ' The online activation gets the key, product and installed version; if it fails,
                ' the licence is already stored locally.
                Process.Start("http://www.license-shop.example/system/license/licenseActivation.asp?string=" & T_licenseKey.Text & ";" & product & ";" & progVersion)
            Catch ez As Exception
                MsgBox("Unable to connect.", , "Software License")
            End Try
        ElseIf T_user.Text = "" Or T_licenseKey.Text = "" Then
            MsgBox("Please, fill in user name and license number correctly!", , "Software License")
        Else
            L_licStatus.Text = "Your KNX software runs in demo mode. You can test the functionallity by using the address 15/7/1."
            P_licStatus.Visible = True
            MsgBox("Wrong user name or license number!", , "Software License")
        End If
    End Sub

    ''' <summary>
    ''' Stores name and key together under the family key, creating the key if it is missing, as
    ''' setProduct does.
    ''' </summary>
    Public Sub setRegistry(ByVal licName As String, ByVal licId As String, ByVal fam As String)
        Dim RegKey As RegistryKey
        Dim CU As RegistryKey = Registry.Users
        Try
            RegKey = CU.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam, True)
            RegKey.SetValue("LicName", licName)
            RegKey.SetValue("LicId", licId)
            RegKey.Flush()
            RegKey.Close()
            RegKey = Nothing
        Catch e As Exception
            RegKey = CU.CreateSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam)
            RegKey.Flush()
            RegKey.Close()
            RegKey = Nothing
            RegKey = CU.OpenSubKey("S-1-5-18\Software\GalriMex\FenroLix\" & fam, True)
            RegKey.SetValue("LicName", licName)
            RegKey.SetValue("LicId", licId)
            RegKey.Flush()
            RegKey.Close()
            RegKey = Nothing
        End Try
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Pre-initialize form
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub initForm()
        B_request.ForeColor = Color.FromArgb(0, 103, 178)
        B_activatePaste.ForeColor = Color.FromArgb(0, 103, 178)
        ' Products without the "bpsk" prefix hide the component label and button and move the
        ' request button into the freed space.
        If Not product.StartsWith("bpsk") Then
            L_bps.Visible = False
            B_bps.Visible = False
            B_request.SetBounds(119, 114, 125, 24)
        End If
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Set icon if grey/green
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub T_user_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_user.TextChanged
        ' Names shorter than six characters keep the grey icon and disable the request button.
        If T_user.Text.Length >= 6 Then
            P_lic1.Image = My.Resources.Green
            B_request.Enabled = True
        Else
            P_lic1.Image = My.Resources.Gray
            B_request.Enabled = False
        End If
    End Sub
    Private Sub T_licenseKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_licenseKey.TextChanged
        ' Any non-empty key enables activation; its correctness is checked only when the activate
        ' button is clicked.
        If T_licenseKey.Text <> "" Then
            P_lic3.Image = My.Resources.Green
            B_activatePaste.Enabled = True
        Else
            P_lic3.Image = My.Resources.Gray
            B_activatePaste.Enabled = False
        End If
    End Sub

End Class
