''' <summary>
''' Borderless, top-most info dialog with one OK button. It shows itself from the constructor, so
''' the caller only constructs it.
''' </summary>
Public Class Info1x
    '*******************************************************************************'
#Region " Variablen und Deklarationen "

    Private pKey As String = "softDesk"   ' control Key (Benutzeridentifikation)
    '
    '------------------------------------
    ' user defined movement of the form
    Dim moveStatus As Boolean       ' = true if form is to be moved
    Dim moveX As Integer = 0         ' mouse coord's    
    Dim moveY As Integer = 0

#End Region
    '
    '*****************************************************************************
    '
#Region " Konstruktoren und Initialisierungen "

    Public Sub New(ByVal key As String, ByVal titel As String, ByVal text As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        If key = pKey Then
            L_titel.Text = titel
            L_text.Text = text

            ' Modal call inside New: the constructor returns only after the dialog has closed.
            ShowDialog()
        Else
            ' Any other key leaves the form disposed without ever being shown.
            Dispose()
        End If

    End Sub

#End Region
    '
    '*****************************************************************************
    '
#Region " Sub-Funktionen "

    Private Sub B_over(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_ok.MouseEnter

        B_ok.Image = My.Resources.Knapp60x22_over

    End Sub

    Private Sub B_down(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_ok.MouseDown

        B_ok.Image = My.Resources.Knapp60x22_down

    End Sub

    Private Sub B_out(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_ok.MouseLeave

        B_ok.Image = My.Resources.Knapp60x22_std

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.Click

        DialogResult = Windows.Forms.DialogResult.OK
        Close()
        Dispose()

    End Sub

    ''' <summary>
    ''' eventArgs is relative to L_titel, which stays fixed on the form, so the grab offset holds.
    ''' Grabbed at (30,8) and moved to (35,10), the form shifts 5 right and 2 down.
    ''' </summary>
    Private Sub MoveForm(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseMove
        '
        ' only move the form if the user has selected (clicked) on the title bar or toolbar
        If moveStatus = True Then         ' this added for better usability
            '
            ' move the form as the mouse moves.  The form will be moved relative to its
            ' current location
            SetDesktopLocation(Me.Location.X + eventArgs.X - moveX, Me.Location.Y + eventArgs.Y - moveY)
        End If

    End Sub

    Private Sub TopPaneDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseDown

        moveStatus = True         ' status = on (so we can move it)
        moveX = eventArgs.X       ' save the current mouse coordinates
        moveY = eventArgs.Y

    End Sub

    Private Sub TopPaneUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles L_titel.MouseUp

        ' Without this reset, plain hovering over the title would keep dragging the form.
        moveStatus = False        ' status = off (so don't move)

    End Sub

#End Region

End Class
