''' <summary>
''' Presents a three-button menu that reports clicks to its host through MenuEvent with a fixed key
''' string, and restyles itself for one of two zoom levels. zoomMe records the level in zoom, swaps
''' fonts and background images, and then scales the whole control. The mouse enter, leave and down
''' handlers read that same field to pick the matching 80x22 or 160x44 image set. init loads only
''' the 1x standard images, so it suits a control that has not yet been zoomed.
''' </summary>
Public Class cMenu

    ''' <summary>
    ''' Shared by zoomMe and the mouse handlers; a value other than 1 or 2 makes those handlers
    ''' leave the image unchanged.
    ''' </summary>
    Private zoom As Integer = 1
    Dim FontButton1x As New System.Drawing.Font(New FontFamily("Arial"), 8.0F, FontStyle.Regular)
    Dim FontButton2x As New System.Drawing.Font(New FontFamily("Arial"), 16.0F, FontStyle.Regular)

    ''' <summary>
    ''' Hosts tell the buttons apart by the key: SHOW DATA, EXPORT DATA or DELETE DATA.
    ''' </summary>
    Public Event MenuEvent(ByVal key As String)

#Region "public methods"
    Public Sub init()
        M_show.BackgroundImage = My.Resources.Knapp80x22_std
        M_export.BackgroundImage = My.Resources.Knapp80x22_std
        M_delete.BackgroundImage = My.Resources.Knapp80x22_std
    End Sub

    Public Sub zoomMe(ByVal size As Integer)
        zoom = size
        Select Case size
            Case 1
                M_show.Font = FontButton1x
                M_export.Font = FontButton1x
                M_delete.Font = FontButton1x
                M_show.BackgroundImage = My.Resources.Knapp80x22_std
                M_export.BackgroundImage = My.Resources.Knapp80x22_std
                M_delete.BackgroundImage = My.Resources.Knapp80x22_std

                ' Scale multiplies the current size, so a control enlarged by zoomMe(2) returns to
                ' its earlier dimensions here: a width of 100 becomes 200, then 100 again.
                Scale(New SizeF(0.5, 0.5))

            Case 2
                M_show.Font = FontButton2x
                M_export.Font = FontButton2x
                M_delete.Font = FontButton2x
                M_show.BackgroundImage = My.Resources.Knapp160x44_std
                M_export.BackgroundImage = My.Resources.Knapp160x44_std
                M_delete.BackgroundImage = My.Resources.Knapp160x44_std

                Scale(New SizeF(2, 2))
        End Select
    End Sub
#End Region


#Region "events"

    Private Sub M_show_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M_show.Click
        RaiseEvent MenuEvent("SHOW DATA")
    End Sub

    Private Sub M_export_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M_export.Click
        RaiseEvent MenuEvent("EXPORT DATA")
    End Sub

    Private Sub M_delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M_delete.Click
        RaiseEvent MenuEvent("DELETE DATA")
    End Sub

    Private Sub M_Over(ByVal sender As Object, ByVal e As System.EventArgs) Handles M_show.MouseEnter, M_export.MouseEnter, M_delete.MouseEnter
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp80x22_over
            Case 2
                sender.BackgroundImage = My.Resources.Knapp160x44_over
        End Select
    End Sub

    Private Sub M_Out(ByVal sender As Object, ByVal e As System.EventArgs) Handles M_show.MouseLeave, M_export.MouseLeave, M_delete.MouseLeave
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp80x22_std
            Case 2
                sender.BackgroundImage = My.Resources.Knapp160x44_std
        End Select
    End Sub

    ''' <summary>
    ''' sender is untyped, so BackgroundImage is resolved through late binding on whichever button
    ''' raised the event.
    ''' </summary>
    Private Sub M_Down(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles M_show.MouseDown, M_export.MouseDown, M_delete.MouseDown
        Select Case zoom
            Case 1
                sender.BackgroundImage = My.Resources.Knapp80x22_down
            Case 2
                sender.BackgroundImage = My.Resources.Knapp160x44_down
        End Select
    End Sub

#End Region

End Class
