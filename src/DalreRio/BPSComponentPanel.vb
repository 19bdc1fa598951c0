''' <summary>
''' Shows one BPSComponent as icon, name and quantity drop-down, and writes each choice straight
''' back into that component's code.
''' </summary>
Public Class BPSComponentPanel
    Private bpsComp As BPSComponent

    Public Sub New(ByVal comp As BPSComponent)
        InitializeComponent()
        Me.bpsComp = comp
        P_icon.Image = comp.icon
        L_name.Text = comp.name
        ' bpsComp is set before this, because changing the index fires the handler below, which
        ' calls changeAntal.
        Select Case comp.antal
            Case 0 : C_antal.SelectedIndex = 0
            Case 5 : C_antal.SelectedIndex = 1
            Case 10 : C_antal.SelectedIndex = 2
            Case 50 : C_antal.SelectedIndex = 3
            Case 100 : C_antal.SelectedIndex = 4
            Case 500 : C_antal.SelectedIndex = 5
        End Select
    End Sub

    Private Sub C_antal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_antal.SelectedIndexChanged
        ' The item text must parse as a listed quantity for encode to map it.
        bpsComp.changeAntal(CInt(C_antal.SelectedItem))
    End Sub
End Class
