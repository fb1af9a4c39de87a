''' <summary>
''' Fills its title and version labels from the application's assembly info when constructed.
''' </summary>
Public Class frmAbout
	Public Sub New()
		Me.InitializeComponent()
		Me.lblTitle.Text = My.Application.Info.Title
		Me.lblVersion.Text = "Version " & My.Application.Info.Version.ToString
	End Sub
End Class
