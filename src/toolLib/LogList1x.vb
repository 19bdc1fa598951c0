''' <summary>
''' Shows a modal list window built from the caller's column headers and rows, but only when the key
''' equals pKey; any other key disposes the form without showing it. The constructor blocks in
''' ShowDialog until B_ok closes it, so the caller resumes only after the window is gone. B_ok swaps
''' its small images on hover and press, and dragging the title label moves the form.
''' </summary>
Public Class LogList1x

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
            ' Headers are added in array order, so the i-th entry of every row lands under the
            ' i-th header.
            For Each s As String In cols
                L_list.Columns.Add(s)
            Next

            ' Each element of rows must be a String array. Its first entry becomes the item text
            ' and the rest become subitems, and any other element type makes the cast fail.
            For Each row As String() In rows
                L_list.Items.Add(New ListViewItem(row))
            Next

            Me.ShowDialog() ' bringt die ansicht..
        Else
            Me.Dispose()
        End If
    End Sub

    Private Sub B_over(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.MouseEnter
        B_ok.Image = My.Resources.Knapp60x22_over
    End Sub

    Private Sub B_down(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_ok.MouseDown
        B_ok.Image = My.Resources.Knapp60x22_down
    End Sub

    Private Sub B_out(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.MouseLeave
        B_ok.Image = My.Resources.Knapp60x22_std
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub MoveForm(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseMove
        If (moveStatus = True) Then
            Me.SetDesktopLocation(Me.Location.X + eventArgs.X - moveX, Me.Location.Y + eventArgs.Y - moveY)
        End If
    End Sub

    Private Sub TopPaneDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseDown
        moveStatus = True
        moveX = eventArgs.X
        moveY = eventArgs.Y
    End Sub

    Private Sub TopPaneUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseUp
        moveStatus = False
    End Sub

End Class
