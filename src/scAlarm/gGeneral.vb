''' <summary>
''' Settings page for the alarm tab. showMe loads the enabled flag and title from a string array and
''' shows the page, the radio-button handler enables the title and auto-jump controls only while
''' "Yes" is checked, and getSQLUpdate builds one UPDATE for the row whose TabName is Alarm.
''' </summary>
Public Class gGeneral


#Region " member variables "
#End Region

#Region " constructor "
    Public Sub New(ByVal l As langLib.Translation)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        If l.getLang <> "English" Then
            Me.L_0.Text = l.word("Enabled")
            Me.L_1.Text = l.word("Titel")
            Me.P_0a.Text = l.word("Yes")
            Me.P_0b.Text = l.word("No")
            Me.L_3.Text = l.word("Allow") & " " & l.word("auto jump")
        End If
        Me.SetBounds(0, 0, 369, 375)
    End Sub
#End Region


#Region " public methods "

    Public Function getSQLUpdate() As String
        Dim SQL As String = "UPDATE Tab SET "
        If Me.P_0a.Checked = True Then
            SQL = SQL & "Enabled='True', "
        Else
            SQL = SQL & "Enabled='False', "
        End If
        ' Single quotes are doubled so a title like it's becomes it''s and stays inside the SQL
        ' literal.
        SQL = SQL & "Titel='" & Me.P_1.Text.Replace("'", "''") & "', "
        ' Auto-rotate is always written as False, whatever the page shows.
        SQL = SQL & "TabInAutoRotate='False', "
        If Me.P_3a.Checked = True Then
            SQL = SQL & "AllowAutoJump='True' "
        Else
            SQL = SQL & "AllowAutoJump='False' "
        End If

        SQL = SQL & " WHERE TabName='Alarm'"
        Return SQL
    End Function

    Public Sub showMe(ByVal para() As String)
        ' para(2) is converted implicitly to Boolean, so it must read as True, False or a number.
        If para(2) Then
            Me.P_0a.Checked = True
            Me.P_1.Enabled = True
            Me.L_1.Enabled = True
            Me.P_3p.Enabled = True
            Me.L_3.Enabled = True
        Else
            Me.P_0b.Checked = True
            Me.P_1.Enabled = False
            Me.L_1.Enabled = False
            Me.P_3p.Enabled = False
            Me.L_3.Enabled = False
        End If
        Me.P_1.Text = para(1)
        Me.Visible = True
    End Sub

    Private Sub P_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_0a.CheckedChanged, P_0b.CheckedChanged
        ' Both buttons raise this, so it also runs when the other button is unchecked.
        If P_0a.Checked = True Then
            Me.P_1.Enabled = True
            Me.L_1.Enabled = True
            Me.P_3p.Enabled = True
            Me.L_3.Enabled = True
        Else
            Me.P_1.Enabled = False
            Me.L_1.Enabled = False
            Me.P_3p.Enabled = False
            Me.L_3.Enabled = False
        End If
    End Sub

#End Region
End Class
