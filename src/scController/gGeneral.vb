' Edits the controller tab's settings row in a designer-built panel. showMe loads the enabled flag
' and title from a string array and makes the panel visible. The Yes/No radio pair enables or
' disables the title box and its label. getSQLUpdate turns the current choices back into an UPDATE
' statement, and captions are translated only when the language is not English.
Option Strict On

Public Class gGeneral

    Public Sub New(ByVal l As langLib.Translation)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If l.getLang <> "English" Then
            Me.L_0.Text = l.word("Enabled")
            Me.L_1.Text = l.word("Titel")

            Me.P_0a.Text = l.word("Yes")
            Me.P_0b.Text = l.word("No")
        End If

        ' Sets a fixed position and size for the panel.
        SetBounds(0, 0, 369, 375)
    End Sub

    Public Function getSQLUpdate() As String
        Dim sql As String = "UPDATE Tab SET "
        If P_0a.Checked Then
            sql &= "Enabled='True', "
        Else
            sql &= "Enabled='False', "
        End If
        ' Doubling each single quote keeps a title such as O'Neil inside the SQL string literal.
        sql &= "Titel='" & Replace(P_1.Text, "'", "''") & "', "
        ' The auto-rotate flag is written as False on every save, whatever the panel shows.
        sql &= "TabInAutoRotate='False' "
        sql &= " WHERE TabName='Controller'"

        Return sql
    End Function

    Public Sub showMe(ByVal para() As String)
        ' para(2) must convert with CBool, such as "True" or "False", or this throws; para(1)
        ' supplies the title.
        If CBool(para(2)) Then
            P_0a.Checked = True
            P_1.Enabled = True
            L_1.Enabled = True
        Else
            P_0b.Checked = True
            P_1.Enabled = False
            L_1.Enabled = False
        End If

        P_1.Text = para(1)

        Me.Visible = True
    End Sub

    ''' <summary>
    ''' One handler serves both radio buttons, so the title box follows whichever button becomes
    ''' checked.
    ''' </summary>
    Private Sub P_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_0a.CheckedChanged, P_0b.CheckedChanged
        If P_0a.Checked Then
            P_1.Enabled = True
            L_1.Enabled = True
        Else
            P_1.Enabled = False
            L_1.Enabled = False
        End If
    End Sub
End Class
