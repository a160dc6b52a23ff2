Public Class Version1

    ' The version is set in GriusForce01.vbproj as 0.07, which the assembly keeps as 0.7.
    Private Sub Version1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelName.Text = My.Application.Info.Title
        LabelVersion.Text = "ver" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor.ToString("00")
    End Sub

End Class
