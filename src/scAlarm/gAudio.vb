' Settings panel for three alarm sounds, A, B and C, each with a radio pair that picks a custom or
' standard sound and a box holding a custom file path. showMe loads the controls from a parameter
' array and shows the panel; the CheckedChanged handlers then keep each path box, its label and
' its play button active only while the first button of its pair is checked. getSQLUpdate reads
' the same controls back into one UPDATE statement. Clicking a path box opens a file dialog, and
' the play buttons try to play the chosen file.
Imports langLib

Public Class gAudio

    Public Sub New(ByVal l As Translation)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Not l.getLang = "English" Then

            ' Only non-English languages replace the designer captions: base becomes the
            ' translated "class" plus "audio", prefixed with A-, B- or C- per slot, and each path
            ' label reads Custom, then the slot letter, then base and "file".
            Dim base As String = (l.word("class") & " " & l.word("audio"))
            Dim cust As String = l.word("Custom")

            Me.L_0.Text = "A-" & base
            Me.P_0a.Text = cust
            Me.P_0b.Text = l.word("Standard")

            Me.L_2.Text = "B-" & base
            ' The B and C pairs copy the A pair's captions, so all three pairs show the same
            ' translated words.
            Me.P_2a.Text = P_0a.Text
            Me.P_2b.Text = P_0b.Text

            Me.L_4.Text = "C-" & base
            Me.P_4a.Text = P_0a.Text
            Me.P_4b.Text = P_0b.Text

            Dim file As String = base & " " & l.word("file")
            Me.L_1.Text = cust & " A-" & file
            Me.L_3.Text = cust & " B-" & file
            Me.L_5.Text = cust & " C-" & file

        End If

        ' Fixed position and size; the panel stays hidden until showMe makes it visible.
        Me.SetBounds(0, 0, 369, 375)

        Me.Visible = False


    End Sub


    ''' <summary>
    ''' A checked first button writes Standard='No', otherwise 'Yes'. Single quotes in paths are
    ''' doubled so a path such as O'Hara.wav stays inside its SQL literal. The last column has no
    ''' comma, since WHERE follows it.
    ''' </summary>
    Public Function getSQLUpdate() As String

        Dim sql As String = "UPDATE Alarm_audio SET "

        If Me.P_0a.Checked Then
            sql += "AStandard='No', "
        Else
            sql += "AStandard='Yes', "
        End If
        sql += "ACustom='" & Replace(Me.P_1.Text, "'", "''") & "', "

        If Me.P_2a.Checked Then
            sql += "BStandard='No', "
        Else
            sql += "BStandard='Yes', "
        End If
        sql += "BCustom='" & Replace(Me.P_3.Text, "'", "''") & "', "

        If Me.P_4a.Checked Then
            sql += "CStandard='No', "
        Else
            sql += "CStandard='Yes', "
        End If
        sql += "CCustom='" & Replace(Me.P_5.Text, "'", "''") & "' "
        sql += " WHERE ObjectName='AlarmAudio'"

        Return sql

    End Function


    ''' <summary>
    ''' Reads para(1) to para(6) only, so the array needs at least seven elements. Exactly "No" at
    ''' 1, 3 or 5 selects the first button; any other value, empty included, selects the second.
    ''' </summary>
    Public Sub showMe(ByVal para() As String)


        If para(1) = "No" Then
            Me.P_0a.Checked = True
            Me.P_1.Enabled = True
            Me.L_1.Enabled = True
            Me.P_1_play.Visible = True
        Else
            Me.P_0b.Checked = True
            Me.P_1.Enabled = False
            Me.L_1.Enabled = False
            Me.P_1_play.Visible = False
        End If
        ' The path is loaded whichever button is chosen, so a disabled box still keeps the stored
        ' path for getSQLUpdate.
        Me.P_1.Text = para(2)

        If para(3) = "No" Then
            Me.P_2a.Checked = True
            Me.P_3.Enabled = True
            Me.L_3.Enabled = True
            Me.P_3_play.Visible = True
        Else
            Me.P_2b.Checked = True
            Me.P_3.Enabled = False
            Me.L_3.Enabled = False
            Me.P_3_play.Visible = False
        End If
        Me.P_3.Text = para(4)

        If para(5) = "No" Then
            Me.P_4a.Checked = True
            Me.P_5.Enabled = True
            Me.L_5.Enabled = True
            Me.P_5_play.Visible = True
        Else
            Me.P_4b.Checked = True
            Me.P_5.Enabled = False
            Me.L_5.Enabled = False
            Me.P_5_play.Visible = False
        End If
        Me.P_5.Text = para(6)

        Me.Visible = True

    End Sub


    ''' <summary>
    ''' Both buttons of the pair raise this handler, and it repeats the enable and disable branches
    ''' of showMe.
    ''' </summary>
    Private Sub P_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_0b.CheckedChanged, P_0a.CheckedChanged
        If Me.P_0a.Checked Then
            Me.P_1.Enabled = True
            Me.L_1.Enabled = True
            Me.P_1_play.Visible = True
        Else
            Me.P_1.Enabled = False
            Me.L_1.Enabled = False
            Me.P_1_play.Visible = False
        End If
    End Sub

    Private Sub P_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_2b.CheckedChanged, P_2a.CheckedChanged
        If Me.P_2a.Checked Then
            Me.P_3.Enabled = True
            Me.L_3.Enabled = True
            Me.P_3_play.Visible = True
        Else
            Me.P_3.Enabled = False
            Me.L_3.Enabled = False
            Me.P_3_play.Visible = False
        End If
    End Sub

    Private Sub P_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_4b.CheckedChanged, P_4a.CheckedChanged
        If Me.P_4a.Checked Then
            Me.P_5.Enabled = True
            Me.L_5.Enabled = True
            Me.P_5_play.Visible = True
        Else
            Me.P_5.Enabled = False
            Me.L_5.Enabled = False
            Me.P_5_play.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The dialog starts at the box's current path. Whatever FileName holds after the dialog closes
    ''' is written back to the clicked box, so if the name is unchanged the box keeps its path.
    ''' </summary>
    Private Sub P_Text_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_5.Click, P_3.Click, P_1.Click
        Select Case sender.Name
            Case "P_1"
                FileBrowse.FileName = P_1.Text
            Case "P_3"
                FileBrowse.FileName = P_3.Text
            Case "P_5"
                FileBrowse.FileName = P_5.Text
        End Select
        FileBrowse.ShowDialog()
        sender.Text = FileBrowse.FileName
    End Sub

    ''' <summary>
    ''' Hover highlight on the play buttons, cleared again on MouseLeave.
    ''' </summary>
    Private Sub P_play_Over(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_5_play.MouseEnter, P_3_play.MouseEnter, P_1_play.MouseEnter
        sender.BackColor = Color.White
    End Sub

    Private Sub P_play_Out(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_5_play.MouseLeave, P_3_play.MouseLeave, P_1_play.MouseLeave
        sender.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' An empty path is skipped. Any exception from playback is swallowed, so a missing or
    ''' unplayable file simply gives no sound.
    ''' </summary>
    Private Sub P_play_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_5_play.Click, P_3_play.Click, P_1_play.Click
        Select Case sender.Name

            Case "P_1_play"
                If Not Me.P_1.Text = "" Then
                    Try
                        My.Computer.Audio.Play(Me.P_1.Text)
                    Catch ex As Exception

                    End Try
                End If

            Case "P_3_play"
                If Not Me.P_3.Text = "" Then
                    Try
                        My.Computer.Audio.Play(Me.P_3.Text)
                    Catch ex As Exception

                    End Try
                End If

            Case "P_5_play"
                If Not Me.P_5.Text = "" Then
                    Try
                        My.Computer.Audio.Play(Me.P_5.Text)
                    Catch ex As Exception

                    End Try
                End If

        End Select

    End Sub


End Class
