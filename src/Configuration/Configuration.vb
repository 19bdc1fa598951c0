''' <summary>
''' The settings program: each plug-in's settings page and the licence page, listed on the left.
''' It opens the same data file as the main program.
''' </summary>
Public Class Configuration
    Private pKey As String = "softDesk"
    Private appPath As String
    Private dataPath As String
    Private sql As New TB_sql.TB_sql
    Private l As New langLib.Translation
    ''' <summary>
    ''' The pages in list order; the licence page is last.
    ''' </summary>
    Private pages As New ArrayList
    Private current As Integer = -1

    Private Sub Configuration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The program folder and the data folder, found as the main program finds them.
        appPath = Application.ExecutablePath
        appPath = appPath.Substring(0, appPath.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)
        dataPath = appPath.Substring(0, appPath.IndexOf(IO.Path.DirectorySeparatorChar) + 1) & "ProgramData\PeldeLor\BuildingPortalSuite\"

        Try
            sql.open(dataPath & "Data\", "BuildingPortalSuite_data.mdb", "<database-password>")
            l.init(pKey, sql.getRow("SELECT Language FROM BuildingPortalSuite")(0))
            For Each tab As String() In sql.getTable("SELECT TabName, Titel FROM Tab ORDER BY TabOrder ASC")
                If IO.File.Exists(appPath & "sc" & tab(0) & ".dll") Then
                    Dim page As Object = Reflection.Assembly.LoadFile(appPath & "sc" & tab(0) & ".dll").CreateInstance("sc" & tab(0) & "." & tab(0) & "Config")
                    page.init(pKey, l, sql)
                    addPage(page, tab(1), page.getIcon())
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, , Me.Text)
        End Try
        addPage(New DalreRio.FenroLixTool(pKey, "BuildingPortalSuite"), l.word("License"), Nothing)
        L_pages.Items(0).Selected = True
    End Sub

    Private Sub addPage(ByVal page As Control, ByVal titel As String, ByVal icon As Image)
        If icon IsNot Nothing Then Icons.Images.Add(icon)
        L_pages.Items.Add(titel, If(icon Is Nothing, -1, Icons.Images.Count - 1))
        page.Visible = False
        pages.Add(page)
        Pan.Controls.Add(page)
    End Sub

    ''' <summary>
    ''' Leaving a settings page saves it (hideMe); the licence page is only hidden.
    ''' </summary>
    Private Sub showPage(ByVal no As Integer)
        If current > -1 Then
            If TypeOf pages(current) Is DalreRio.FenroLixTool Then pages(current).Visible = False Else pages(current).hideMe()
        End If
        current = no
        If TypeOf pages(current) Is DalreRio.FenroLixTool Then pages(current).Visible = True Else pages(current).showMe()
    End Sub

    Private Sub L_pages_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles L_pages.SelectedIndexChanged
        If L_pages.SelectedIndices.Count > 0 AndAlso L_pages.SelectedIndices(0) <> current Then showPage(L_pages.SelectedIndices(0))
    End Sub

    Private Sub Configuration_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If current > -1 AndAlso Not TypeOf pages(current) Is DalreRio.FenroLixTool Then pages(current).hideMe()
        For Each page As Object In pages
            If Not TypeOf page Is DalreRio.FenroLixTool Then page.closeMe()
        Next
        Try
            sql.closeSql()
        Catch ex As Exception
        End Try
    End Sub
End Class
