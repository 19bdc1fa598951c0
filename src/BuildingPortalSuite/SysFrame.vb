''' <summary>
''' Draws a minimize and close button pair by swapping one background image for the whole strip to
''' show each button as normal, hovered or pressed. Clicks are reported to the host through
''' sysControl as "minimize" or "close", and the host must act on them.
''' </summary>
Public Class SysFrame

    ' Används när funktionell kontroll ska initieras med kontrollprogrammet.
    Public Event sysControl(ByVal key As String)

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, so this fixed placement at x 298, y 0 and size 82 by 26
        ' replaces any bounds set there.
        Me.SetBounds(298, 0, 82, 26)
    End Sub


    ' Hanterar minimera funktionen.
    Private Sub B_minClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_min.Click
        ' After a click, the hover image is shown again instead of the pressed one.
        Me.BackgroundImage = My.Resources.Sys_miniOver_small
        RaiseEvent sysControl("minimize")
    End Sub

    ' Hanterar stäng funktionen.
    Private Sub B_closeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_close.Click
        Me.BackgroundImage = My.Resources.Sys_closeOver_small
        RaiseEvent sysControl("close")
    End Sub


    ' Ändrar knappen till över.
    Private Sub B_minOver(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_min.MouseEnter
        Me.BackgroundImage = My.Resources.Sys_miniOver_small
    End Sub
    Private Sub B_closeOver(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_close.MouseEnter
        Me.BackgroundImage = My.Resources.Sys_closeOver_small
    End Sub


    ' Ändrar knappen till nedtryckt.
    Private Sub B_minDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_min.MouseDown
        Me.BackgroundImage = My.Resources.Sys_miniDown_small
    End Sub
    Private Sub B_closeDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_close.MouseDown
        Me.BackgroundImage = My.Resources.Sys_closeDown_small
    End Sub


    ' Ändrar knappen till vanlig.
    Private Sub B_out(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_close.MouseLeave, B_min.MouseLeave
        ' One image covers both buttons, so leaving either one resets the strip to the plain
        ' image.
        Me.BackgroundImage = My.Resources.Sys_std_small
    End Sub

End Class
