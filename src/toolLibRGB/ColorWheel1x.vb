''' <summary>
''' A modal colour-picker dialog that opens itself from the constructor only when the caller passes
''' the matching key, otherwise it is disposed unshown. Clicking the wheel copies the screen pixel
''' under the cursor and stores it as the selected colour, which getSelectedColor returns once
''' ShowDialog, and so the constructor, has returned. The OK and Cancel buttons set the dialog
''' result and close, the title label's mouse events drag the form, and button hover events swap the
''' button images.
''' </summary>
Public Class ColorWheel1x

    Private pKey As String = "softDesk"
    'dim's: (wird mittels Schlüssel über den Konstruktor festgelegt)
    Dim moveStatus As Boolean
    ''' <summary>
    ''' Offset of the mouse press inside the title label, kept from MouseDown for the drag in
    ''' MoveForm.
    ''' </summary>
    Dim moveX As Integer = 0
    Dim moveY As Integer = 0
    Dim selectedColor = Color.Transparent
    Public Sub New(ByVal key As String, ByVal titel As String, ByVal text As String, ByVal bNeg As String, ByVal bPos As String, ByVal selCol As Color)


        ' Dieser Aufruf ist für Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        'schutz vor nicht beabsichtigtem Dialogstart:
        If key = pKey Then
            'Dialogtexte:
            L_titel.Text = titel
            L_text.Text = text
            B_cancel.Text = bNeg
            B_ok.Text = bPos

            selectedColor = selCol
            L_color.BackColor = selectedColor

            'Anzeigen:
            ShowDialog()
        Else

            ' With a wrong key the dialog never shows, so getSelectedColor returns Transparent.
            Call Dispose()

        End If

    End Sub
    Public Function getSelectedColor() As Color
        Return selectedColor
    End Function
    Private Sub P_wheel_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P_wheel.MouseClick

        'HINT: wird nicht richtig aufgezeichnet, wenn ein anderes Prg als Vordergrundfenster aktiv ist! 
        Dim clPic As New Bitmap(1, 1)
        Dim tGraf As Graphics = Graphics.FromImage(clPic)
        Dim tColor As Color
        ' Reads the absolute screen position, so whatever is drawn there is sampled, not the wheel
        ' bitmap itself.
        tGraf.CopyFromScreen(System.Windows.Forms.Control.MousePosition, New Point(0, 0), New Size(1, 1))
        tColor = clPic.GetPixel(0, 0)
        tGraf.Dispose()
        clPic.Dispose()

        'Marginsfarbe ausfiltern:
        If (Not tColor.R = 40) Or (Not tColor.G = 40) Or (Not tColor.B = 40) Then
            ' Skipped only for the margin's grey, all channels 40, which keeps the previous colour.
            selectedColor = tColor
            L_color.BackColor = selectedColor
        End If

    End Sub

    Private Sub B_over(ByVal sender As Object, ByVal e As EventArgs) Handles B_ok.MouseEnter, B_cancel.MouseEnter
        sender.Image = My.Resources.Knapp60x22_over
    End Sub
    Private Sub B_down(ByVal sender As Object, ByVal e As MouseEventArgs) Handles B_ok.MouseDown, B_cancel.MouseDown
        sender.Image = My.Resources.Knapp60x22_down
    End Sub
    Private Sub B_out(ByVal sender As Object, ByVal e As EventArgs) Handles B_ok.MouseLeave, B_cancel.MouseLeave
        sender.Image = My.Resources.Knapp60x22_std
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.Click
        ' Setting DialogResult before Close makes the blocking ShowDialog in the constructor
        ' return this result.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
        Dispose()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_cancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
        Dispose()
    End Sub

    '##################################################################
    'Programmteil mit dem das Formular per Mausziehen belibig bewegt werden kann:
    Private Sub MoveForm(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseMove

        If moveStatus Then
            ' Label coordinates move with the form, so the offset stays fixed: pressed at X=10 and
            ' then moved to X=15 shifts the form 5 pixels right.
            Me.SetDesktopLocation(Me.Location.X + eventArgs.X - moveX, Me.Location.Y + eventArgs.Y - moveY)
        End If

    End Sub
    Private Sub TopPaneDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseDown
        ' Drag stays active until MouseUp on the same label clears it.
        moveStatus = True

        moveX = eventArgs.X
        moveY = eventArgs.Y

    End Sub
    Private Sub TopPaneUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseUp
        moveStatus = False
    End Sub

End Class
