' A settings panel for one controller object. The user picks a function, the panel shows the
' matching group of parameter fields, and it builds an SQL UPDATE from what was entered. The
' constructor translates the labels and fills the pick lists, and it leaves the control hidden.
' showMe then loads a stored row from a string array and makes the panel visible. When the
' function selection changes, updateFunc swaps the visible sub-panel and records the English
' function key in currentF, which getSQLUpdate later reads to decide which fields fill Parameter1
' to Parameter3.
Imports langLib
Imports TB_sql

Public Class gButton

#Region "globals"

    Private objName As String
    ''' <summary>
    ''' func holds the texts shown in P_0 and may be translated, while funcRef keeps the English
    ''' keys; both arrays share one order, so an index selected in P_0 maps to the English key used
    ''' in currentF and in the SQL.
    ''' </summary>
    Private func As String() = {"No function", "Switch", "Dimming", "Shutter", "Scene", "Value", "RGB control"}
    Private funcRef As String() = {"No function", "Switch", "Dimming", "Shutter", "Scene", "Value", "RGB control"}
    Private switchOperations As String() = {"On", "Off", "Toggle"}
    Private adrArr As String() = {"Address input", "Cancel"}
    ''' <summary>
    ''' English key of the function whose sub-panel is currently shown; updateFunc uses it to hide
    ''' that panel before switching, and getSQLUpdate uses it to pick columns.
    ''' </summary>
    Private currentF As String = "No function"

#End Region

    Public Sub New(ByVal obj As String, ByVal l As Translation)
        InitializeComponent()

        objName = obj

        ' For English the designer texts and the array defaults are kept unchanged.
        If l.getLang() <> "English" Then

            L_0.Text = l.word("Function")
            func(0) = l.word("No function")
            func(1) = l.word("Switch")
            func(2) = l.word("Dimming")
            func(3) = l.word("Shutter")
            func(4) = l.word("Scene")
            func(5) = l.word("Value")
            func(6) = l.word("RGB control")

            L_1.Text = l.word("Name")

            L_f1_2.Text = l.word("Switch") & " " & l.word("address") & " (1 bit)"
            L_f1_3.Text = l.word("Switching operation")

            ' These texts fill P_f1_3 and are also the values getSQLUpdate writes to Parameter2,
            ' so the stored operation text follows the current language.
            switchOperations(0) = l.word("On")
            switchOperations(1) = l.word("Off")
            switchOperations(2) = l.word("Toggle")

            L_f2_2.Text = L_f1_2.Text
            L_f2_3.Text = l.word("Dimming") & " " & l.word("address") & " (4 bit)"
            L_f2_4.Text = l.word("Value") & " " & l.word("address") & " (1 byte)"

            L_f3_2.Text = l.word("Short operation") & " " & l.word("address") & " (1 bit)"
            L_f3_3.Text = l.word("Long operation") & " " & l.word("address") & " (1 bit)"
            L_f3_4.Text = l.word("Position") & " " & l.word("address") & " (1 byte)"

            L_f4_2.Text = l.word("Scene") & " " & l.word("address") & " (1 byte)"
            L_f4_3a.Text = l.word("Scene") & " " & l.word("number")
            L_f4_4.Text = l.word("Enable") & " " & l.word("save")
            P_f4_4a.Text = l.word("Yes")
            P_f4_4b.Text = l.word("No")

            L_f5_2.Text = l.word("Value") & " " & l.word("address")
            L_f5_4.Text = l.word("Data to send")

            L_f6_2.Text = l.word("Red") & ", R (1 byte)"
            L_f6_3.Text = l.word("Green") & ", G (1 byte)"
            L_f6_4.Text = l.word("Blue") & ", B (1 byte)"

            adrArr(0) = l.word("Address input")
            adrArr(1) = l.word("Cancel")

        End If

        ' Selecting index 0 raises P_0_Control, but funcRef(0) equals the initial currentF, so
        ' updateFunc is not run.
        P_0.Items.AddRange(func)
        P_0.SelectedIndex = 0
        P_f1_3.Items.AddRange(switchOperations)
        P_f1_3.SelectedIndex = 0
        ' This raises P_f5_3_Control, which sets the 0-255 range on P_f5_4.
        P_f5_3.SelectedIndex = 0

        ' The sub-panels are stacked at the same spot below the function selector, and showMe or
        ' updateFunc keeps only one of them visible.
        P_f2.SetBounds(0, 50, 369, 70)
        P_f3.SetBounds(0, 50, 369, 70)
        P_f4.SetBounds(0, 50, 369, 70)
        P_f5.SetBounds(0, 50, 369, 70)
        P_f6.SetBounds(0, 50, 369, 70)

        Me.SetBounds(0, 0, 369, 375)
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Doubles single quotes so the text fits inside a quoted SQL literal, e.g. O'Brien becomes
    ''' O''Brien; Nothing becomes an empty string.
    ''' </summary>
    Private Function sqlText(ByVal v As String) As String
        If v Is Nothing Then
            Return ""
        End If
        Return v.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Builds one UPDATE for the row whose ObjectName is objName. Parameter columns a function does
    ''' not use are set to empty strings.
    ''' </summary>
    Public Function getSQLUpdate() As String
        Dim s As String = "UPDATE Controller_object SET "

        s &= "Function='" & currentF & "', "

        s &= "ControlName='" & sqlText(P_1.Text) & "', "

        Select Case currentF
            Case "No function"
                s &= "Parameter1='', Parameter2='', Parameter3=''"

            Case "Switch"
                s &= "Parameter1='" & sqlText(P_f1_2.Text) & "', Parameter2='" & sqlText(switchOperations(P_f1_3.SelectedIndex)) & "', Parameter3=''"


            Case "Dimming"
                s &= "Parameter1='" & sqlText(P_f2_2.Text) & "', Parameter2='" & sqlText(P_f2_3.Text) & "', Parameter3='" & sqlText(P_f2_4.Text) & "'"

            Case "Shutter"
                s &= "Parameter1='" & sqlText(P_f3_2.Text) & "', Parameter2='" & sqlText(P_f3_3.Text) & "', Parameter3='" & sqlText(P_f3_4.Text) & "'"

            Case "Scene"

                ' The scene number is numeric, so it is not escaped; Parameter3 holds the text
                ' True or False, which showMe reads back with CBool.
                s &= "Parameter1='" & sqlText(P_f4_2.Text) & "', " & "Parameter2='" & P_f4_3.Value & "', "
                If P_f4_4a.Checked Then
                    s &= "Parameter3='True'"
                Else
                    s &= "Parameter3='False'"
                End If

            Case "Value"
                ' Parameter2 stores the selected item's text, which showMe matches against the two
                ' DPT strings to restore the selection.
                s &= "Parameter1='" & sqlText(P_f5_2.Text) & "', Parameter2='" & P_f5_3.SelectedItem & "', Parameter3='" & P_f5_4.Value & "'"

            Case "RGB control"
                s &= "Parameter1='" & sqlText(P_f6_2.Text) & "', Parameter2='" & sqlText(P_f6_3.Text) & "', Parameter3='" & sqlText(P_f6_4.Text) & "'"
        End Select

        s &= " WHERE ObjectName='" & sqlText(objName) & "'"

        Return s
    End Function
    ''' <summary>
    ''' para(1) is the English function key, para(2) the name and para(3) to para(5) the parameters.
    ''' Setting P_0.SelectedIndex raises P_0_Control, so updateFunc shows the new panel and hides
    ''' the old one before currentF is overwritten at the end.
    ''' </summary>
    Public Sub showMe(ByVal para() As String)

        ' The name is cleared for No function so a previous object's name does not carry over.
        If para(1) = "No function" Then
            L_1.Visible = False
            P_1.Visible = False
            P_1.Text = ""
        Else
            L_1.Visible = True
            P_1.Visible = True
            P_1.Text = para(2)
        End If


        Select Case para(1)
            Case "No function"
                P_0.SelectedIndex = 0

            Case "Switch"
                P_0.SelectedIndex = 1
                ' Names are limited to 15 characters, or 10 for Shutter.
                P_1.MaxLength = 15
                P_f1.Visible = True
                P_f1_2.Text = para(3)
                Select Case para(4)
                    Case "Off"
                        P_f1_3.SelectedIndex = 1
                    Case "Toggle"
                        P_f1_3.SelectedIndex = 2
                    Case Else
                        P_f1_3.SelectedIndex = 0
                End Select
                P_f1_3.SelectedItem = para(4)

            Case "Dimming"
                P_0.SelectedIndex = 2
                P_1.MaxLength = 15
                P_f2.Visible = True
                P_f2_2.Text = para(3)
                P_f2_3.Text = para(4)
                P_f2_4.Text = para(5)
            Case "Shutter"
                P_0.SelectedIndex = 3
                P_1.MaxLength = 10
                P_f3.Visible = True
                P_f3_2.Text = para(3)
                P_f3_3.Text = para(4)
                P_f3_4.Text = para(5)
            Case "Scene"
                P_0.SelectedIndex = 4
                P_1.MaxLength = 15
                P_f4.Visible = True
                P_f4_2.Text = para(3)
                ' An empty value defaults to scene 1; any other text goes through CInt, which
                ' throws on non-numeric input.
                If para(4) = "" Then
                    P_f4_3.Value = 1
                Else
                    P_f4_3.Value = CInt(para(4))
                End If
                ' AndAlso skips CBool for an empty string, and empty means save is disabled.
                If (para(5) <> "") AndAlso CBool(para(5)) Then
                    P_f4_4a.Checked = True
                Else
                    P_f4_4a.Checked = False
                End If
            Case "Value"
                P_0.SelectedIndex = 5
                P_1.MaxLength = 15
                P_f5.Visible = True
                P_f5_2.Text = para(3)
                Select Case para(4)
                    Case "DPT 5.00x (1 byte)"
                        P_f5_3.SelectedIndex = 0
                    Case "DPT 9.00x (2 byte)"
                        P_f5_3.SelectedIndex = 1
                    Case Else
                        P_f5_3.SelectedIndex = 0
                End Select
                ' The range was already set through P_f5_3's change handler above. Non-numeric or
                ' out-of-range text leaves the previous value, because the exception is swallowed.
                Try
                    P_f5_4.Value = CInt(para(5))
                Catch ex As Exception

                End Try

            Case "RGB control"
                P_0.SelectedIndex = 6
                P_1.MaxLength = 15
                P_f6.Visible = True
                P_f6_2.Text = para(3)
                P_f6_3.Text = para(4)
                P_f6_4.Text = para(5)
        End Select

        ' Assigned after the Select so that the updateFunc call raised by P_0 compared against the
        ' previous function.
        currentF = para(1)
        Me.Visible = True
    End Sub

#Region "handle"

    ''' <summary>
    ''' Shows the panel for f, then hides the panel of currentF, then records f. The caller makes
    ''' sure f differs from currentF; otherwise the same panel would be shown and then hidden.
    ''' </summary>
    Private Sub updateFunc(ByVal f As String)

        Select Case f

            Case "Switch"
                P_1.MaxLength = 15
                P_f1.Visible = True

            Case "Dimming"
                P_1.MaxLength = 15
                P_f2.Visible = True

            Case "Shutter"
                ' The existing name is truncated to fit the shorter limit, e.g. "LivingRoomBlind"
                ' (15 characters) becomes "LivingRoom".
                If P_1.Text.Length > 10 Then
                    P_1.Text = P_1.Text.Substring(0, 10)
                End If
                P_1.MaxLength = 10
                P_f3.Visible = True


            Case "Scene"
                P_1.MaxLength = 15
                P_f4.Visible = True

            Case "Value"
                P_1.MaxLength = 15
                P_f5.Visible = True

            Case "RGB control"
                P_1.MaxLength = 15
                P_f6.Visible = True

        End Select

        If f = "No function" Then
            L_1.Visible = False
            P_1.Visible = False
        Else
            L_1.Visible = True
            P_1.Visible = True
        End If

        If currentF <> "No function" Then

            Select Case currentF

                Case "Switch"
                    P_f1.Visible = False

                Case "Dimming"
                    P_f2.Visible = False

                Case "Shutter"
                    P_f3.Visible = False

                Case "Scene"
                    P_f4.Visible = False

                Case "Value"
                    P_f5.Visible = False

                Case "RGB control"
                    P_f6.Visible = False


            End Select
        End If

        currentF = f
    End Sub
    Private Sub P_0_Control(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_0.SelectedIndexChanged

        ' Runs only on a real change of function, so setting the same index again from code does
        ' not re-toggle the panels.
        If funcRef(P_0.SelectedIndex) <> currentF Then

            updateFunc(funcRef(P_0.SelectedIndex))

        End If


    End Sub
    Private Sub P_f5_3_Control(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_f5_3.SelectedIndexChanged

        ' Index 0 is the 1-byte type: the value is clamped into 0-255 (e.g. 1000 becomes 255) and
        ' the limits are narrowed. Index 1 widens the limits to ±670760 and keeps the current
        ' value.
        Select Case P_f5_3.SelectedIndex
            Case 0
                L_f5_4b.Text = "(0 - 255)"
                If P_f5_4.Value < 0 Then
                    P_f5_4.Value = 0
                ElseIf P_f5_4.Value > 255 Then
                    P_f5_4.Value = 255
                End If
                P_f5_4.Minimum = 0
                P_f5_4.Maximum = 255
            Case 1
                L_f5_4b.Text = "(-670760 - 670760)"
                P_f5_4.Minimum = -670760
                P_f5_4.Maximum = 670760
        End Select


    End Sub
    ''' <summary>
    ''' Shared by several address fields: it opens the address dialog with the field's current text
    ''' and passes 1 as the third argument. The clicked field is updated only on OK, and the dialog
    ''' is disposed in both cases.
    ''' </summary>
    Private Sub Adr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_f2_3.Click, P_f3_2.Click, P_f3_3.Click, P_f3_4.Click, P_f4_2.Click, P_f5_2.Click

        Dim acw As New toolLib.AddressControl("softDesk", adrArr(0), 1, adrArr(1), sender.Text)
        If acw.DialogResult = Windows.Forms.DialogResult.OK Then
            sender.Text = acw.getInput
        End If
        acw.Dispose()
    End Sub
    ''' <summary>
    ''' Same flow as Adr1_Click, for the other address fields, with 10 passed as the third argument.
    ''' </summary>
    Private Sub Adr10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_f1_2.Click, P_f2_2.Click, P_f2_4.Click, P_f6_2.Click, P_f6_3.Click, P_f6_4.Click

        Dim acw As New toolLib.AddressControl("softDesk", adrArr(0), 10, adrArr(1), sender.Text)
        If acw.DialogResult = Windows.Forms.DialogResult.OK Then
            sender.Text = acw.getInput
        End If
        acw.Dispose()
    End Sub

#End Region

End Class
