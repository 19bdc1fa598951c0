''' <summary>
''' Splash screen form whose only behaviour is filling its Version label from the running
''' application's version when it loads.
''' </summary>
Public NotInheritable Class Splash

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Tilldelar versionsnummer till uppstartskärmens versionsetiket vid start.
        Version.Text = "v " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & _
        My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision

    End Sub
End Class
