Imports toolLib
Imports langLib

Public Class gLogValue

# Region "Fields"

    ''' <summary>
    ''' Selects the database row in the WHERE clause of getSQLUpdate.
    ''' </summary>
    Private objName As String
    Private adrArr() As String = {"Address input", "Cancel"}
    ''' <summary>
    ''' Object to handle the DPT information and values
    ''' </summary>
    ''' <remarks></remarks>
    Private dpt As New DPT_info.DPT_info.DPT_conversion

# End Region

# Region "*** Main methods ***"

    ''' <summary> Constructor
    ''' intitializes the object control and setting the language
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal obj As String, ByVal l As Translation)
        ' This call is required by the designer.
        InitializeComponent()
        objName = obj

        ' English texts come from the designer, so only other languages are translated.
        If l.getLang <> "English" Then ' Translate
            ' Translating labels
            L_0.Text = l.word("Enabled")
            P_0a.Text = l.word("Yes")
            P_0b.Text = l.word("No")
            L_1.Text = l.word("Name")
            L_2.Text = l.word("Value") & " " & l.word("address")
            L_4.Text = l.word("Unit")
            ' Translating other text
            ' Address input, Cancel
            adrArr(0) = l.word("Address input")
            adrArr(1) = l.word("Cancel")
        End If

        ' Adding Datapoint_type information
        P_3a.Items.AddRange(dpt.getDPTMainNames(""))

        ' Look and feel
        Me.SetBounds(0, 0, 369, 375)
        ' Stays hidden until showMe has filled in the stored values.
        Me.Visible = False
    End Sub

    ''' <summary>creating a Sql query to update the values in the 
    ''' configuration database.</summary>
    ''' <returns>update sql query as string</returns>
    ''' <remarks></remarks>
    Public Function getSQLUpdate() As String
        Dim sql As String

        sql = "UPDATE Logger_object SET "

        ' Enabled
        If P_0a.Checked Then
            ' Stored as the text 'True' or 'False', which showMe compares against "True".
            sql += "Enable='True', "
        Else
            sql += "Enable='False', "
        End If
        ' LogName
        sql += "LogName='" & sqlText(P_1.Text) & "', "
        ' Address
        sql += "Address='" & sqlText(P_2.Text) & "', "
        ' DPT
        sql += "DPT='" & sqlText(P_3a.SelectedItem & "." & P_3b.SelectedItem) & "', "
        ' Unit
        sql += "Unit='" & sqlText(P_4.Text) & "' "
        ' rest of the query
        sql += " WHERE ObjectName='" & sqlText(objName) & "'"

        Return sql

    End Function

    ''' <summary>Doubles single quotes so a value can stand inside a quoted Sql text literal.</summary>
    Private Function sqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Fills the control values with the values given
    ''' from the configuration database values
    ''' </summary>
    ''' <param name="para">String Array containing ordered the 
    ''' values from the configuration database</param>
    ''' <remarks></remarks>
    Public Sub showMe(ByVal para() As String)
        ' para holds Enable, LogName, Address, DPT and Unit at indexes 1 to 5; only the exact text
        ' "True" turns logging on.
        If para(1) = "True" Then
            P_0a.Checked = True
            P_1.Enabled = True
            L_1.Enabled = True
            P_2.Enabled = True
            L_2.Enabled = True
            P_3a.Enabled = True
            P_3b.Enabled = True
            L_3.Enabled = True
            P_4.Enabled = True
            L_4.Enabled = True
        Else
            P_0b.Checked = True
            P_1.Enabled = False
            L_1.Enabled = False
            P_2.Enabled = False
            L_2.Enabled = False
            P_3a.Enabled = False
            P_3b.Enabled = False
            L_3.Enabled = False
            P_4.Enabled = False
            L_4.Enabled = False
        End If

        P_1.Text = para(2)
        P_2.Text = para(3)

        ' getSQLUpdate writes "." when neither list has a selection, so an empty value and "."
        ' both mean no stored type.
        If para(4) <> "" And para(4) <> "." Then
            Dim txt() As String = para(4).Split(".")
            ' P_3a must be set before P_3b, because changing P_3a refills P_3b and would wipe a
            ' sub selection made first.
            If P_3a.Items.Contains(txt(0)) Then
                P_3a.SelectedItem = txt(0)
            Else
                P_3a.SelectedIndex = 0
            End If
            ' A sub name not in the refilled list leaves P_3b on its first entry.
            If P_3b.Items.Contains(txt(1)) Then
                P_3b.SelectedItem = txt(1)
            End If
        Else
            P_3a.SelectedIndex = 0
        End If

        P_4.Text = para(5)

        Me.Visible = True
    End Sub

    ''' <summary>
    ''' Both buttons raise this on one switch; each call reads P_0a, so the result is the same.
    ''' </summary>
    Private Sub P_0_Control(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        P_0a.CheckedChanged, P_0b.CheckedChanged
        If P_0a.Checked Then
            P_1.Enabled = True
            L_1.Enabled = True
            P_2.Enabled = True
            L_2.Enabled = True
            P_3a.Enabled = True
            P_3b.Enabled = True
            L_3.Enabled = True
            P_4.Enabled = True
            L_4.Enabled = True
        Else
            P_1.Enabled = False
            L_1.Enabled = False
            P_2.Enabled = False
            L_2.Enabled = False
            P_3a.Enabled = False
            P_3b.Enabled = False
            L_3.Enabled = False
            P_4.Enabled = False
            L_4.Enabled = False
        End If
    End Sub

    Private Sub P_2_Control(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_2.Click
        Dim adrDia As New AddressControl("softDesk", adrArr(0), 1, _
                                         adrArr(1), P_2.Text)

        If adrDia.DialogResult = Windows.Forms.DialogResult.OK Then
            P_2.Text = adrDia.getInput
        End If
        ' The input is read before the dialog is disposed.
        adrDia.Dispose()
    End Sub

    Private Sub P_3a_Control(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_3a.SelectedIndexChanged
        P_3b.Items.Clear()
        P_3b.Items.AddRange(dpt.getDPTSubNames(P_3a.SelectedItem, ""))
        ' Setting index 0 needs at least one sub name for the chosen main type.
        P_3b.SelectedIndex = 0
    End Sub

# End Region


End Class
