' Stand-in for the maker's TB_sql database library, which cannot be had: the members the parts
' call, over an SQLite file through Mono.Data.Sqlite. The given SQL is Jet's dialect, so the
' stand-in lets SQLite take DELETE * FROM, CINT(x) and MID(s, n) as Jet does.
Imports Mono.Data.Sqlite

Public Class TB_sql
    Private con As SqliteConnection
    Private lockObj As New Object

    ''' <summary>
    ''' Opens the data file. The password belongs to the maker's file format; SQLite has none to
    ''' check, so it is not used.
    ''' </summary>
    Public Sub open(ByVal path As String, ByVal file As String, ByVal password As String)
        Dim fileName As String = (path & file).Replace("\", "/")
        If Not IO.File.Exists(fileName) Then Throw New IO.FileNotFoundException("Database not found", fileName)
        SqliteFunction.RegisterFunction(GetType(JetCInt))
        SqliteFunction.RegisterFunction(GetType(JetMid))
        con = New SqliteConnection("Data Source=" & fileName & ";Version=3;Default Timeout=10")
        con.Open()
    End Sub

    Public Sub closeSql()
        SyncLock lockObj
            con.Close()
            con.Dispose()
            con = Nothing
        End SyncLock
    End Sub

    ''' <summary>
    ''' The first row's columns as text. A query with no row throws.
    ''' </summary>
    Public Function getRow(ByVal sql As String) As String()
        Dim rows As ArrayList = getTable(sql)
        If rows.Count = 0 Then Throw New Exception("No row found")
        Return rows(0)
    End Function

    Public Function getTable(ByVal sql As String) As ArrayList
        Dim rows As New ArrayList
        SyncLock lockObj
            Using cmd As New SqliteCommand(jet(sql), con)
                Using reader As SqliteDataReader = cmd.ExecuteReader()
                    While reader.Read()
                        Dim row(reader.FieldCount - 1) As String
                        For i As Integer = 0 To reader.FieldCount - 1
                            If reader.IsDBNull(i) Then row(i) = "" Else row(i) = CStr(reader.GetValue(i))
                        Next
                        rows.Add(row)
                    End While
                End Using
            End Using
        End SyncLock
        Return rows
    End Function

    Public Sub addRow(ByVal sql As String)
        execute(sql)
    End Sub

    Public Sub updateRow(ByVal sql As String)
        execute(sql)
    End Sub

    Public Sub deleteRow(ByVal sql As String)
        execute(sql)
    End Sub

    Private Sub execute(ByVal sql As String)
        SyncLock lockObj
            Using cmd As New SqliteCommand(jet(sql), con)
                cmd.ExecuteNonQuery()
            End Using
        End SyncLock
    End Sub

    ''' <summary>
    ''' Jet's "DELETE * FROM t" is SQLite's "DELETE FROM t".
    ''' </summary>
    Private Function jet(ByVal sql As String) As String
        Return Text.RegularExpressions.Regex.Replace(sql, "^\s*DELETE\s+\*\s+FROM\s", "DELETE FROM ", Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function
End Class

''' <summary>
''' Jet's CINT: the value rounded to an integer.
''' </summary>
<SqliteFunction(Name:="CINT", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class JetCInt
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        If args(0) Is Nothing OrElse IsDBNull(args(0)) Then Return DBNull.Value
        Return CLng(CInt(args(0)))
    End Function
End Class

''' <summary>
''' Jet's MID(s, start[, length]) with a start counted from 1.
''' </summary>
<SqliteFunction(Name:="MID", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class JetMid
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        If args(0) Is Nothing OrElse IsDBNull(args(0)) Then Return DBNull.Value
        If args.Length > 2 Then Return Mid(CStr(args(0)), CInt(args(1)), CInt(args(2)))
        Return Mid(CStr(args(0)), CInt(args(1)))
    End Function
End Class
