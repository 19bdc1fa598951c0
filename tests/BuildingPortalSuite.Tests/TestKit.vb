Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program folder they run from, the data folder, the licence values an
''' installer and the licence page write, and ways to reach into the real forms and dialogs.
''' </summary>
Public Module TestKit
    <DllImport("__Internal")>
    Private Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv() As String) As Integer
    End Function

    Public ReadOnly Folder As String = IO.Path.GetDirectoryName(GetType(TestKit).Assembly.Location) & "/"
    Public Const DataPath As String = "/ProgramData/PeldeLor/BuildingPortalSuite/"
    Private Const LicPath As String = "S-1-5-18\Software\GalriMex\FenroLix\BuildingPortalSuite"

    Sub New()
        ' The KNX stand-in's port, away from a running program's.
        Environment.SetEnvironmentVariable("BPS_KNX_PORT", "47011")
    End Sub

    ''' <summary>
    ''' Makes the process look started from the program folder's exe, which is where
    ''' Application.ExecutablePath, and so the program, looks for its files.
    ''' </summary>
    Public Sub StartedAs(ByVal exe As String)
        mono_runtime_set_main_args(1, {Folder & exe})
    End Sub

    ''' <summary>
    ''' The values the licence page writes: LicApp with each component's prefix and suffix, and each
    ''' plug-in's Suffix. Letter A gives 5 objects, B 10.
    ''' </summary>
    Public Sub Licence(ByVal letter As String)
        NoLicence()
        Dim app As String = "bpsk10"
        For Each c As String In {"Alarm", "Controller", "Logger", "Meter"}
            app &= c.Substring(0, 1) & "0" & letter
            Dim k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.Users.CreateSubKey(LicPath & "\sc" & c)
            k.SetValue("Suffix", "0" & letter)
            k.Close()
        Next
        Installed(app)
    End Sub

    ''' <summary>
    ''' The installed product, as the installer writes it.
    ''' </summary>
    Public Sub Installed(ByVal licApp As String)
        Dim k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.Users.CreateSubKey(LicPath)
        k.SetValue("LicApp", licApp)
        k.Close()
    End Sub

    Public Function RegValue(ByVal subKey As String, ByVal name As String) As String
        Dim k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.Users.OpenSubKey(LicPath & subKey)
        If k Is Nothing Then Return Nothing
        Return CStr(k.GetValue(name))
    End Function

    Public Sub NoLicence()
        Try
            Microsoft.Win32.Registry.Users.DeleteSubKeyTree(LicPath)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A first start: no data file and no log in the data folder.
    ''' </summary>
    Public Sub FreshData()
        If IO.Directory.Exists(DataPath) Then IO.Directory.Delete(DataPath, True)
    End Sub

    ''' <summary>
    ''' The data file that Exec and Rows work on: the last seed copy, or the program's own.
    ''' </summary>
    Public DataFile As String

    ''' <summary>
    ''' The real database on a copy of the seed.
    ''' </summary>
    Public Function SeedCopy() As TB_sql.TB_sql
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "bps-" & Guid.NewGuid().ToString("N")) & "/"
        IO.Directory.CreateDirectory(dir)
        DataFile = dir & "data.mdb"
        IO.File.Copy(Folder & "Src/BPSd.mdb", DataFile)
        Dim sql As New TB_sql.TB_sql
        sql.open(dir, "data.mdb", "")
        Return sql
    End Function

    ''' <summary>
    ''' Runs a statement on DataFile, the values as parameters @0, @1 ...
    ''' </summary>
    Public Sub Exec(ByVal statement As String, ByVal ParamArray values() As Object)
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile)
            con.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(statement, con)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@" & i, values(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The rows a query on DataFile gives, each column as text.
    ''' </summary>
    Public Function Rows(ByVal query As String) As String()()
        Dim result As New List(Of String())
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile)
            con.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(query, con)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        result.Add(Enumerable.Range(0, r.FieldCount).Select(Function(i) CStr(r.GetValue(i))).ToArray())
                    End While
                End Using
            End Using
        End Using
        Return result.ToArray()
    End Function

    ''' <summary>
    ''' A plug-in page hosted in a shown window, as the main window hosts it.
    ''' </summary>
    Public Function Host(ByVal page As Control) As Form
        Dim f As New Form With {.Size = New Size(800, 500)}
        f.Controls.Add(page)
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' The page menu's three jobs, as a person runs them: show data (listed gets the list shown),
    ''' export data under the file name the page offers, in a new folder (an error box fails the
    ''' test), and delete data, confirmed. Gives the exported file's text.
    ''' </summary>
    Public Function MenuJobs(ByVal page As Control, ByRef listed() As String) As String
        Dim menu As scAlarm.cMenu = Member(page, "P_menu")
        Dim shown() As String = Nothing
        OnDialog(Sub(d) shown = Closed(d))
        Click(menu.M_show)
        listed = shown
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Dim file As String = Nothing
        Assert.Null(Export(page, Function(offered)
                                     file = IO.Path.Combine(folder, offered)
                                     Return file
                                 End Function))
        OnDialog(Sub(d) Click(Find(d, "B_ok")))
        Click(menu.M_delete)
        Return IO.File.ReadAllText(file)
    End Function

    ''' <summary>
    ''' The page menu's export, saved as the path made from the file name the page offers. Gives
    ''' the error box the page shows instead, closed with its Ok button, or Nothing.
    ''' </summary>
    Public Function Export(ByVal page As Control, ByVal path As Func(Of String, String)) As String()
        Dim errorBox As Timer = Nothing
        Dim failed() As String = Nothing
        OnDialog(Sub(d)
                     Dim dialog As SaveFileDialog = Member(page, "SaveFilePath")
                     SaveAs(dialog, path(dialog.FileName))
                     errorBox = OnDialog(Sub(e) failed = Closed(e))
                 End Sub)
        Click(CType(Member(page, "P_menu"), scAlarm.cMenu).M_export)
        errorBox.Stop()
        Return failed
    End Function

    ''' <summary>
    ''' What the dialog shows, closed with its Ok button: its type, then its texts, or for a log
    ''' list its columns and a line a row, fields parted by "|".
    ''' </summary>
    Public Function Closed(ByVal d As Form) As String()
        Dim shown As New List(Of String) From {d.GetType().Name}
        Dim list() As Control = d.Controls.Find("L_list", False)
        If list.Length = 0 Then
            shown.Add(Texts(d))
        Else
            Dim lv As ListView = list(0)
            shown.Add(String.Join("|", lv.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text)))
            For Each item As ListViewItem In lv.Items
                shown.Add(String.Join("|", item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(i) i.Text)))
            Next
        End If
        Click(Find(d, "B_ok"))
        Return shown.ToArray()
    End Function

    ''' <summary>
    ''' Answers a save dialog with the file name, as a person types it and clicks Save.
    ''' </summary>
    Public Sub SaveAs(ByVal dialog As SaveFileDialog, ByVal fileName As String)
        Member(dialog, "fileNameComboBox").Text = fileName
        CType(Member(dialog, "openSaveButton"), Button).PerformClick()
    End Sub

    Public Function TempLog() As logTools.log
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "bps-" & Guid.NewGuid().ToString("N")) & "/"
        IO.Directory.CreateDirectory(dir & "Logs")
        Return New logTools.log(dir, "test.log")
    End Function

    ''' <summary>
    ''' Runs the message loop until cond holds, so that telegrams Invoked onto the forms arrive.
    ''' </summary>
    Public Sub Pump(ByVal cond As Func(Of Boolean), Optional ByVal ms As Integer = 5000)
        Dim until As Date = Now.AddMilliseconds(ms)
        While Not cond() And Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.True(cond(), "condition not met in time")
    End Sub

    Public Sub Pump(ByVal ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' A field or property of the object, private ones included.
    ''' </summary>
    Public Function Member(ByVal obj As Object, ByVal name As String) As Object
        Dim t As Type = obj.GetType()
        While t IsNot Nothing
            Dim f As FieldInfo = t.GetField(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            If f IsNot Nothing Then Return f.GetValue(obj)
            Dim p As PropertyInfo = t.GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            If p IsNot Nothing Then Return p.GetValue(obj, Nothing)
            t = t.BaseType
        End While
        Throw New MissingMemberException(name)
    End Function

    ''' <summary>
    ''' Sets a private field, as a person's pick on a picture would.
    ''' </summary>
    Public Sub SetMember(ByVal obj As Object, ByVal name As String, ByVal value As Object)
        obj.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(obj, value)
    End Sub

    Public Sub Press(ByVal ctrl As Control)
        Run(ctrl, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    Public Sub Release(ByVal ctrl As Control)
        Run(ctrl, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    ''' <summary>
    ''' Calls a method of the object, private ones included.
    ''' </summary>
    Public Function Run(ByVal obj As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim t As Type = obj.GetType()
        While t IsNot Nothing
            Dim m As MethodInfo = t.GetMethods(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).FirstOrDefault(Function(x) x.Name = name And x.GetParameters().Length = args.Length)
            If m IsNot Nothing Then Return m.Invoke(obj, args)
            t = t.BaseType
        End While
        Throw New MissingMethodException(name)
    End Function

    Public Sub Click(ByVal ctrl As Control)
        Run(ctrl, "OnClick", EventArgs.Empty)
    End Sub

    Public Function Find(ByVal parent As Control, ByVal name As String) As Control
        Return parent.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' Does what a person does with the next modal dialog that opens: action gets the dialog.
    ''' </summary>
    Public Function OnDialog(ByVal action As Action(Of Form)) As Timer
        Dim tim As New Timer With {.Interval = 100}
        AddHandler tim.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If f.Modal And f.Visible Then
                                         tim.Stop()
                                         action(f)
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tim.Start()
        Return tim
    End Function

    ''' <summary>
    ''' The texts on the dialog, in control order.
    ''' </summary>
    Public Function Texts(ByVal f As Control) As String
        Return String.Join("|", f.Controls.Cast(Of Control).Select(Function(c) c.Text & If(c.HasChildren, "|" & Texts(c), "")))
    End Function
End Module
