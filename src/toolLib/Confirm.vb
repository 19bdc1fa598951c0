''' <summary>
''' Small confirm dialog with two buttons whose captions the caller sets. Like Info1x, it shows
''' itself modally from the constructor.
''' </summary>
Public Class Confirm1x

#Region " Variablen und Deklarationen "

    ''' <summary>
    ''' Compared with the key passed to New; only a matching key shows the form.
    ''' </summary>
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

    ''' <summary>
    ''' bNeg labels the left button (B_cancel, result Cancel) and bPos the right one (B_ok, result
    ''' OK). The captions never change which result a button returns.
    ''' </summary>
    Public Sub New(ByVal key As String, ByVal titel As String, ByVal text As String, ByVal bNeg As String, ByVal bPos As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        If key = pKey Then
            L_titel.Text = titel
            L_text.Text = text
            B_cancel.Text = bNeg
            B_ok.Text = bPos
            '
            ShowDialog()
        Else
            ' Any other key leaves the form disposed and unshown.
            Dispose()
        End If

    End Sub

#End Region
    '
    '*****************************************************************************
    '
#Region " Sub-Funktionen "

    ''' <summary>
    ''' Shared by both buttons; only the two Label buttons are wired to these handlers.
    ''' </summary>
    Private Sub B_over(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_cancel.MouseEnter, B_ok.MouseEnter

        sender.Image = My.Resources.Knapp60x22_over

    End Sub

    ''' <summary>
    ''' MouseDown fires for any mouse button, so a right-click also shows the pressed image.
    ''' </summary>
    Private Sub B_down(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_cancel.MouseDown, B_ok.MouseDown

        sender.Image = My.Resources.Knapp60x22_down

    End Sub

    Private Sub B_out(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_cancel.MouseLeave, B_ok.MouseLeave

        sender.Image = My.Resources.Knapp60x22_std

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.Click

        DialogResult = Windows.Forms.DialogResult.OK
        Close()
        Dispose()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_cancel.Click

        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
        Dispose()

    End Sub

    ''' <summary>
    ''' Same drag as Info1x: moveX and moveY are measured within L_titel, so the grab point stays
    ''' under the pointer.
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

    ''' <summary>
    ''' MouseDown fires for any mouse button, so a right or middle press on the title also starts a
    ''' drag.
    ''' </summary>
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
'
'*****************************************************************************
'
Public Class Confirm2x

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

    ''' <summary>
    ''' Same contract as Confirm1x.New: shown modally from here, or disposed unshown on a wrong key.
    ''' </summary>
    Public Sub New(ByVal key As String, ByVal titel As String, ByVal text As String, ByVal bNeg As String, ByVal bPos As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        If key = pKey Then
            L_titel.Text = titel
            L_text.Text = text
            B_cancel.Text = bNeg
            B_ok.Text = bPos
            '
            ShowDialog()
        Else
            Dispose()
        End If

    End Sub

#End Region
    '
    '*****************************************************************************
    '
#Region " Sub-Funktionen "

    ''' <summary>
    ''' Uses the 120x44 images to fit this form's 120x44 buttons; the 60x22 set used by Confirm1x
    ''' would not fill them.
    ''' </summary>
    Private Sub B_over(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_cancel.MouseEnter, B_ok.MouseEnter

        sender.Image = My.Resources.Knapp120x44_over

    End Sub

    Private Sub B_down(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_cancel.MouseDown, B_ok.MouseDown

        sender.Image = My.Resources.Knapp120x44_down

    End Sub

    Private Sub B_out(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_cancel.MouseLeave, B_ok.MouseLeave

        sender.Image = My.Resources.Knapp120x44_std

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.Click

        DialogResult = Windows.Forms.DialogResult.OK
        Close()
        Dispose()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_cancel.Click

        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
        Dispose()

    End Sub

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

        moveStatus = False        ' status = off (so don't move)

    End Sub

#End Region

End Class
