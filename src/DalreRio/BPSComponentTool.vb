''' <summary>
''' Dialog building one BPSComponentPanel per passed component; since panels edit those components
''' directly, changes stay on the caller's objects whether OK or Cancel is pressed.
''' </summary>
Public Class BPSComponentTool
    Public bpsCompArr As New ArrayList
    Public bpsCode As String = ""

    Public Sub New(ByVal bpsArr As ArrayList)
        InitializeComponent()
        ' Each row takes 40 pixels, e.g. three components give height 280 and a 120-pixel list.
        Me.Height = 160 + 40 * bpsArr.Count()
        P_comp.SetBounds(10, 50, 200, 40 * bpsArr.Count())
        For i As Integer = 0 To bpsArr.Count() - 1
            bpsCompArr.Add(New BPSComponentPanel(CType(bpsArr.Item(i), BPSComponent)))
            P_comp.Controls.Add(CType(bpsCompArr(i), Control))
        Next
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
