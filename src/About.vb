''' <summary>
''' Shows the program's version, prefixed with "v", in lblVersion when loaded.
''' </summary>
Public Class About
	Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		lblVersion.Text = String.Format("v{0}", My.Application.Info.Version.ToString)
	End Sub
End Class
