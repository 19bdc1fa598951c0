Public Class AddressControl
    ''' <summary>
    ''' The constructor compares its key argument with this field; on a mismatch the form is
    ''' disposed without ever being shown.
    ''' </summary>
    Dim pKey As String = "softDesk"
    ''' <summary>
    ''' True only between a mouse press and release on the title label; MoveForm drags the window
    ''' only while it is set.
    ''' </summary>
    Dim moveStatus As Boolean
    ''' <summary>
    ''' moveX and moveY keep the point inside the title label where the drag started.
    ''' </summary>
    Dim moveX As Integer = 0
    Dim moveY As Integer = 0
    ''' <summary>
    ''' Upper limit on list entries; once the list reaches it, the three value inputs are disabled.
    ''' </summary>
    Dim maxAdr As Integer
    ''' <summary>
    ''' Filled only by the OK click, so it stays empty after a cancel.
    ''' </summary>
    Dim adr As String = ""

    ''' <summary>
    ''' The dialog is shown modally from inside the constructor, so by the time New returns the user
    ''' has closed it and getInput can be read at once.
    ''' </summary>
    Public Sub New(ByVal key As String, ByVal titel As String, ByVal max As Integer, ByVal bName As String, ByVal data As String)
        ' mit Pflichtparameter der für Pflichtschlüssel sorgt
        InitializeComponent()
        If key = pKey Then
            L_titel.Text = titel
            B_cancel.Text = bName
            maxAdr = max
            If data <> "" Then
                ' Spaces are removed so "1/2/3, 4/5/6" splits into "1/2/3" and "4/5/6", matching
                ' the format B_add_Click builds.
                data = data.Replace(" ", "")
                List.Items.AddRange(data.Split(","c))
            End If
            ' If the preset data already fills the limit, adding is blocked from the start.
            If List.Items.Count >= maxAdr Then
                M.Enabled = False
                Mi.Enabled = False
                S.Enabled = False
            End If
            Me.ShowDialog()
        Else
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Returns the comma-joined list after OK, or an empty string after a cancel or with an empty
    ''' list.
    ''' </summary>
    Public Function getInput() As String
        Return adr
    End Function

    Private Sub B_over(sender As System.Object, e As System.EventArgs) Handles B_ok.MouseEnter, B_cancel.MouseEnter
        sender.Image = My.Resources.Knapp60x22_over
    End Sub

    Private Sub B_down(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles B_ok.MouseDown, B_cancel.MouseDown
        sender.Image = My.Resources.Knapp60x22_down
    End Sub

    Private Sub B_out(sender As System.Object, e As System.EventArgs) Handles B_ok.MouseLeave, B_cancel.MouseLeave
        sender.Image = My.Resources.Knapp60x22_std
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Reset first so a repeated OK does not append to an earlier result.
        adr = ""
        If List.Items.Count > 0 Then
            For i As Integer = 0 To List.Items.Count - 1
                ' Each item gets a ", " prefix and the first two characters are then cut: "1/2/3"
                ' and "4/5/6" give ", 1/2/3, 4/5/6", then "1/2/3, 4/5/6".
                adr += ", " & List.Items(i)
            Next
            adr = adr.Remove(0, 2)
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub MoveForm(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseMove
        If moveStatus Then
            ' Shifts the window by the mouse offset from the grab point, so the label stays under
            ' the cursor.
            Me.SetDesktopLocation(Me.Location.X + eventArgs.X - moveX, Me.Location.Y + eventArgs.Y - moveY)
        End If
    End Sub

    Private Sub TopPaneDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseDown
        moveStatus = True
        moveX = eventArgs.X
        moveY = eventArgs.Y
    End Sub

    Private Sub TopPaneUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseUp
        moveStatus = False
    End Sub

    Private Sub MMiS_Focus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M.GotFocus, Mi.GotFocus, S.GotFocus
        ' Selects the first three characters of the value text, so typing replaces the current
        ' number.
        sender.Select(0, 3)
    End Sub

    Private Sub S_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M.ValueChanged, Mi.ValueChanged, S.ValueChanged

        ' While both M and Mi are 0, S is kept at 1 or more, so the address 0/0/0 cannot be
        ' entered.
        If M.Value = 0 And Mi.Value = 0 Then
            ' S darf im Falle M.. = 0 also, den Wert 0 nicht annehmen, musste somit auf 1 gesetzt werden
            If S.Value = 0 Then S.Value = 1
            ' natürlich, wenn M.. = 0, ist Minimum von S = 1, es gibt keine Kontrolladresse
            S.Minimum = 1
        Else
            ' wenn M.. >= 0, ist S.Minimum bereits auf 0 gesetzt wenn nicht -> setzen
            If S.Minimum <> 0 Then S.Minimum = 0
        End If

    End Sub

    Private Sub B_addDel_over(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_add.MouseEnter, B_del.MouseEnter
        sender.Image = My.Resources.Knapp22x22_over
    End Sub

    Private Sub B_addDel_down(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_add.MouseDown, B_del.MouseDown
        sender.Image = My.Resources.Knapp22x22_down
    End Sub

    Private Sub B_addDel_out(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_add.MouseLeave, B_del.MouseLeave
        sender.Image = My.Resources.Knapp22x22_std
    End Sub

    Private Sub B_add_Click(sender As System.Object, e As System.EventArgs) Handles B_add.Click
        ' Builds an entry such as "1/2/3" from the three input values.
        Dim ad As String = M.Value & "/" & Mi.Value & "/" & S.Value
        ' Duplicates are ignored, and nothing is added once the limit is reached.
        If List.Items.Contains(ad) = False And List.Items.Count < maxAdr Then List.Items.Add(ad)
        If List.Items.Count >= maxAdr Then
            M.Enabled = False
            Mi.Enabled = False
            S.Enabled = False
        End If
        ' Resets the image to the hover state, since the cursor is still over the button after the
        ' click.
        B_add.Image = My.Resources.Knapp22x22_over
    End Sub

    Private Sub B_del_Click(sender As System.Object, e As System.EventArgs) Handles B_del.Click
        If List.Items.Count > 0 And List.SelectedIndex >= 0 Then
            ' Checked before removing: a full list gains a free slot, so the inputs are enabled
            ' again.
            If List.Items.Count >= maxAdr Then
                M.Enabled = True
                Mi.Enabled = True
                S.Enabled = True
            End If
            List.Items.RemoveAt(List.SelectedIndex)
        End If
        B_del.Image = My.Resources.Knapp22x22_over
    End Sub

End Class
