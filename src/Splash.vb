Public NotInheritable Class Splash

    ' This form shows the splash (or about box)
    '

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Initialize all of the text displayed on the About Box.
        Copyright.Text = "Copyright " & My.Application.Info.Copyright
    End Sub

End Class
