''' <summary>
''' Settings panel for the row named 'Meter' in the Tab table. showMe fills an enabled Yes/No choice
''' and a title box from a string array, and getSQLUpdate turns the current choices back into an
''' UPDATE statement.
''' </summary>
Public Class gGeneral
    Public Sub New(ByVal l As langLib.Translation)

        InitializeComponent()

        If Not l.getLang = "English" Then
            Me.L_0.Text = l.word("Enabled")
            Me.L_1.Text = l.word("Titel")

            Me.P_0a.Text = l.word("Yes")
            Me.P_0b.Text = l.word("No")
        End If

        Me.SetBounds(0, 0, 369, 375)
    End Sub


    Public Function getSQLUpdate() As String

        Dim cmd As String = "UPDATE Tab SET "
        If Me.P_0a.Checked Then cmd &= "Enabled='True', " Else cmd &= "Enabled='False', "
        ' Single quotes are doubled so a title such as O'Neil stays inside the SQL literal as
        ' O''Neil.
        cmd &= "Titel='" & Replace(Me.P_1.Text, "'", "''") & "', "
        ' TabInAutoRotate is always written as False, whatever the controls show.
        cmd &= "TabInAutoRotate='False' "

        cmd &= " WHERE TabName='Meter'"

        Return cmd
    End Function

    Public Sub showMe(ByVal para() As String)
        ' para(2) is converted implicitly to Boolean, so it must hold text such as "True" or
        ' "False"; other text throws.
        If (para(2)) Then
            Me.P_0a.Checked = True
            Me.P_1.Enabled = True
            Me.L_1.Enabled = True
        Else
            Me.P_0b.Checked = True
            Me.P_1.Enabled = False
            Me.L_1.Enabled = False
        End If

        Me.P_1.Text = para(1)

        Me.Visible = True
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so the title box and its label are enabled only while
    ''' Yes is checked.
    ''' </summary>
    Private Sub P_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_0a.CheckedChanged, P_0b.CheckedChanged
        If Me.P_0a.Checked Then
            Me.P_1.Enabled = True
            Me.L_1.Enabled = True
        Else
            Me.P_1.Enabled = False
            Me.L_1.Enabled = False
        End If
    End Sub

End Class
