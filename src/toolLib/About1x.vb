''' <summary>
''' Shows an about dialog whose title, text and version labels are filled from constructor
''' arguments, modally and only when the passed key equals pKey. Dragging the title label moves the
''' window: MouseDown stores the grab point and sets moveStatus, MouseMove shifts the form by the
''' offset from that point, and MouseUp clears the flag. The OK button switches between the 60x22
''' standard, hover and pressed images.
''' </summary>
Public Class About1x
    Private pKey As String = "softDesk"

#Region " Fenster ziehen "
    ' Fenster ziehen
    Private moveStatus As Boolean        ' status of form movement
    Private moveX As Integer = 0        ' movement position (X)
    Private moveY As Integer = 0        ' movement position (Y)
#End Region

#Region " Interne Eigenschaften "
#End Region

#Region " Konstruktoren "
    ''' <summary>
    ''' ShowDialog runs inside New, so the caller's New returns only after the dialog has been
    ''' closed; on a key mismatch the form is disposed without being shown.
    ''' </summary>
    Public Sub New(ByVal key As String, ByVal titel As String, ByVal text As String, ByVal version As String)
        InitializeComponent()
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
        Me.B_ok.Image = My.Resources.Knapp60x22_over
    End Sub

    Private Sub B_down(ByVal sender As Object, ByVal e As MouseEventArgs) Handles B_ok.MouseDown
        Me.B_ok.Image = My.Resources.Knapp60x22_down
    End Sub

    Private Sub B_out(ByVal sender As Object, ByVal e As EventArgs) Handles B_ok.MouseLeave
        Me.B_ok.Image = My.Resources.Knapp60x22_std
    End Sub
    ' Richtige Mausgrafik - end

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_ok.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub MoveForm(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseMove
        If moveStatus = True Then
            ' The event coordinates are relative to L_titel, so a press at (10,5) followed by a
            ' move to (25,8) shifts the form 15 right and 3 down, which keeps the grab point under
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
#End Region

#Region " Interne Methoden "
#End Region

End Class
