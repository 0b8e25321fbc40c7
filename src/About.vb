Public NotInheritable Class About

  Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The texts come from the assembly information, as on the splash screen.
    Me.Text = My.Application.Info.Title
    ApplicationTitle.Text = My.Application.Info.Title
    Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
    Copyright.Text = My.Application.Info.Copyright
  End Sub

  Private Sub CmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOK.Click
    Me.Close()
  End Sub

End Class
