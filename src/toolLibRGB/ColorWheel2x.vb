''' <summary>
''' A modal colour-picker dialog whose constructor fills the captions and initial colour, then shows
''' itself only when the passed key matches pKey; otherwise it disposes without showing. Clicking
''' the wheel picture samples the on-screen pixel under the cursor into selectedColor and previews
''' it in L_color. Because ShowDialog blocks inside the constructor, callers read getSelectedColor
''' after the user has pressed OK or Cancel, and both set DialogResult and dispose the form.
''' Dragging the title label moves the form using the grab offset stored on mouse down.
''' </summary>
Public Class ColorWheel2x

#Region " Variables declarations and constants initializations "

    '*
    '* Variablen
    '*
    Private pKey As String = "softDesk"
    Private moveStatus As Boolean
    Private moveX As Integer = 0
    Private moveY As Integer = 0
    ''' <summary>
    ''' Stays Transparent when the key does not match, since the dialog is then never shown.
    ''' </summary>
    Private selectedColor = Color.Transparent

#End Region

#Region " Forms handling "

    Public Sub New(key As String, titel As String, text As String, bNeg As String, bPos As String, selCol As Color)

        InitializeComponent()


        ' ShowDialog returns only once OK or Cancel closes the form.
        If key = pKey Then

            L_titel.Text = titel
            L_text.Text = text
            B_cancel.Text = bNeg
            B_ok.Text = bPos
            
            selectedColor = selCol
            L_color.BackColor = selectedColor
            Me.ShowDialog()

        Else

            Me.Dispose()

        End If

    End Sub


    Public Function getSelectedColor() As Color
        Return selectedColor
    End Function

    Private Sub P_wheel_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P_wheel.MouseClick

        Dim tmpBm As Bitmap = New Bitmap(1, 1)
        Dim pixCol As Color
        Dim mGraph As Graphics = Graphics.FromImage(tmpBm)

        ' Copies the screen area at the cursor's screen position, so the colour is whatever is
        ' drawn there, not a value read from the wheel image.
        mGraph.CopyFromScreen(System.Windows.Forms.Control.MousePosition, New Point(0, 0), New Size(1, 1))

        pixCol = tmpBm.GetPixel(0, 0)

        mGraph.Dispose()
        tmpBm.Dispose()

        '** Mindestens eine Farbe ungleich Formhintergrundfarbe, sonst Abbruch **
        If Not pixCol.R = 40 Or Not pixCol.G = 40 Or Not pixCol.B = 40 Then

            ' A pixel is rejected only when R, G and B all equal 40; for example (40, 40, 41) is
            ' accepted.
            selectedColor = pixCol
            L_color.BackColor = selectedColor

        End If

    End Sub

    Private Sub B_over(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_cancel.MouseEnter, B_ok.MouseEnter

        ' The same handlers serve both buttons through the late-bound sender, swapping hover,
        ' pressed and normal images.
        sender.Image = My.Resources.Knapp120x44_over

    End Sub

    Private Sub B_down(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_cancel.MouseDown, B_ok.MouseDown

        sender.Image = My.Resources.Knapp120x44_down

    End Sub

    Private Sub B_out(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_cancel.MouseLeave, B_ok.MouseLeave

        sender.Image = My.Resources.Knapp120x44_std

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
        Me.Dispose()

    End Sub


    Private Sub MoveForm(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseMove
        If moveStatus Then
            With Me
                ' Moves by the cursor's shift since mouse down: grabbed at X=10 and now at X=15,
                ' the form moves 5 pixels right.
                .SetDesktopLocation(Location.X + eventArgs.X - moveX, Location.Y + eventArgs.Y - moveY)
            End With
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

End Class
