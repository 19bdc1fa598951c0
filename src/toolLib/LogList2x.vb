''' <summary>
''' Shows a modal list window whose columns come from cols and whose lines come from rows, only for
''' a caller holding the key in pKey, and otherwise disposes itself unshown. The constructor stays
''' inside ShowDialog until B_ok closes the form. The larger B_ok images change with hover and
''' press, and dragging the title label repositions the window.
''' </summary>
Public Class LogList2x

    Private pKey As String = "softDesk"
    Private moveStatus As Boolean
    Private moveX As Integer = 0
    Private moveY As Integer = 0

    Public Sub New(ByVal key As String, ByVal titel As String, ByVal cols() As String, ByVal rows As ArrayList)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If (key = pKey) Then
            L_titel.Text = titel
            For Each s As String In cols
                L_list.Columns.Add(s)
            Next

            ' Every ArrayList element is cast to a String array, with the first entry shown as
            ' item text and the rest as subitems under the matching headers.
            For Each row As String() In rows
                L_list.Items.Add(New ListViewItem(row))
            Next

            Me.ShowDialog() ' bringt die ansicht..
        Else
            Me.Dispose()
        End If


    End Sub

    Private Sub B_over(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.MouseEnter
        B_ok.Image = My.Resources.Knapp120x44_over
    End Sub

    Private Sub B_down(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_ok.MouseDown
        B_ok.Image = My.Resources.Knapp120x44_down
    End Sub

    Private Sub B_out(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.MouseLeave
        B_ok.Image = My.Resources.Knapp120x44_std
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
        Me.Dispose()
    End Sub


    Private Sub MoveForm(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseMove
        If (moveStatus = True) Then
            ' The offset stored on the press keeps the cursor on the same spot of the label. For
            ' example, a form at Y 50, a press at 8 and the mouse at 20 move the form to 62.
            Me.SetDesktopLocation(Me.Location.X + eventArgs.X - moveX, Me.Location.Y + eventArgs.Y - moveY)
        End If
    End Sub

    Private Sub TopPaneDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseDown
        moveStatus = True
        ' The press point is recorded relative to the label, which is what MoveForm subtracts on
        ' each move until TopPaneUp clears moveStatus.
        moveX = eventArgs.X
        moveY = eventArgs.Y
    End Sub

    Private Sub TopPaneUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseUp
        moveStatus = False
    End Sub


End Class
