''' <summary>
''' Shows a modal box with a title and a text only when the caller passes the key held in pKey, and
''' otherwise disposes itself without showing anything. The constructor blocks in ShowDialog until
''' B_ok closes the form. B_ok's image follows hover and press, and dragging the title label moves
''' the form.
''' </summary>
Public Class Info2x

    Private pKey As String = "softDesk"
    Private moveStatus As Boolean
    Private moveX As Integer = 0
    Private moveY As Integer = 0

    Public Sub New(ByVal key As String, ByVal titel As String, ByVal text As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If (key = pKey) Then
            L_titel.Text = titel
            L_text.Text = text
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
            ' The grab point stays under the cursor because the form shifts by how far the mouse
            ' moved inside the label since the press. For example, with the form at X 100, a press
            ' at 10 and the mouse now at 25, the form moves to 115.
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
