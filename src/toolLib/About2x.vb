''' <summary>
''' Shows an about dialog that is filled from the constructor's title, text and version and shown
''' modally only when the given key equals pKey. Pressing, moving and releasing the mouse on the
''' title label drags the window, with moveStatus, moveX and moveY carrying the grab point from
''' MouseDown to MouseMove until MouseUp. The OK button uses the larger 120x44 images for its
''' standard, hover and pressed states.
''' </summary>
Public Class About2x
    Private pKey As String = "softDesk"

#Region " Fenster ziehen "
    ' Fenster ziehen
    Private moveStatus As Boolean       ' status of form movement
    Private moveX As Integer = 0        ' movement position (X)
    Private moveY As Integer = 0        ' movement position (Y)
#End Region

#Region " Interne Eigenschaften "
#End Region

#Region " Konstruktoren "
    Public Sub New(ByVal key As String, ByVal titel As String, ByVal text As String, ByVal version As String)
        InitializeComponent()
        ' A wrong key disposes the form at once, so nothing is shown; otherwise New blocks in
        ' ShowDialog until the user closes the dialog.
        If key = pKey Then
            L_titel.Text = titel
            L_text.Text = text
            L_version.Text = version
            Me.ShowDialog()
        Else
            Me.Dispose()
        End If
    End Sub
#End Region

#Region " Routinen "
    ' Richtige Mausgrafik - begin
    Private Sub B_over(ByVal sender As Object, ByVal e As EventArgs) Handles B_ok.MouseEnter
        Me.B_ok.Image = My.Resources.Knapp120x44_over
    End Sub

    Private Sub B_down(ByVal sender As Object, ByVal e As MouseEventArgs) Handles B_ok.MouseDown
        Me.B_ok.Image = My.Resources.Knapp120x44_down
    End Sub

    Private Sub B_out(ByVal sender As Object, ByVal e As EventArgs) Handles B_ok.MouseLeave
        Me.B_ok.Image = My.Resources.Knapp120x44_std
    End Sub
    ' Richtige Mausgrafik - end

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_ok.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub MoveForm(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseMove
        If moveStatus = True Then
            Me.SetDesktopLocation(Me.Location.X + eventArgs.X - moveX, Me.Location.Y + eventArgs.Y - moveY)
        End If
    End Sub

    Private Sub TopPaneDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseDown
        moveStatus = True
        ' The stored point is relative to L_titel, and MouseMove subtracts it so the window moves
        ' by exactly how far the cursor left that point.
        moveX = eventArgs.X
        moveY = eventArgs.Y
    End Sub

    Private Sub TopPaneUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseUp
        moveStatus = False
    End Sub
#End Region

#Region " Interne Methoden "
#End Region

End Class
