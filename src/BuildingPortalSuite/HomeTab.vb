''' <summary>
''' The home page: one button per loaded plug-in page, four to a row. A click asks the host to jump
''' to that page.
''' </summary>
Public Class HomeTab
    Private l As langLib.Translation
    Private zoom As Integer = 1
    Private FontButton1x As New Font(New FontFamily("Arial"), 8, FontStyle.Bold)
    Private FontButton2x As New Font(New FontFamily("Arial"), 16, FontStyle.Bold)
    ''' <summary>
    ''' Each entry is {button, image1x, image2x}, in the order the buttons were made.
    ''' </summary>
    Private buttons As New ArrayList

    Public Event menuControl(ByVal key As String, ByVal no As Integer)

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub init(ByVal lang As langLib.Translation)
        l = lang
        hideMe()
    End Sub

    ''' <summary>
    ''' no is the page's index in the host, and is handed back with the click.
    ''' </summary>
    Public Sub makeButton(ByVal no As Integer, ByVal name As String, ByVal description As String, ByVal image1x As Bitmap, ByVal image2x As Bitmap)
        Dim b As New Label
        b.Name = "B_" & no
        b.Tag = no
        b.Text = l.word(name)
        b.ForeColor = Color.White
        b.BackColor = Color.Transparent
        b.ImageAlign = ContentAlignment.TopCenter
        b.TextAlign = ContentAlignment.BottomCenter
        ToolTip.SetToolTip(b, l.word(description))
        AddHandler b.Click, AddressOf Bt_click
        buttons.Add(New Object() {b, image1x, image2x})
        Controls.Add(b)
        placeButton(buttons.Count - 1)
    End Sub

    Public Sub showMe(ByVal size As Integer)
        If size <> zoom Then zoomMe(size)
        Me.Visible = True
    End Sub

    Public Sub hideMe()
        Me.Visible = False
    End Sub

    Public Sub closeMe()
    End Sub

    Public Sub zoomMe(ByVal size As Integer)
        zoom = size
        For i As Integer = 0 To buttons.Count - 1
            placeButton(i)
        Next
        Me.SetBounds(0, 0, 382 * zoom, 215 * zoom)
    End Sub

    ''' <summary>
    ''' Buttons are 80x95 at 1x, 92 apart, in rows 105 apart; the 2x layout doubles every figure.
    ''' </summary>
    Private Sub placeButton(ByVal i As Integer)
        Dim b As Label = buttons(i)(0)
        b.Image = buttons(i)(zoom)
        If zoom = 2 Then b.Font = FontButton2x Else b.Font = FontButton1x
        b.SetBounds((15 + 92 * (i Mod 4)) * zoom, (5 + 105 * (i \ 4)) * zoom, 80 * zoom, 95 * zoom)
    End Sub

    Private Sub Bt_click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent menuControl("JUMPTOTAB", sender.Tag)
    End Sub
End Class
