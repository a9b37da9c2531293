''' <summary>
''' Dialog that shows the application's product version, filled in on load, and is hidden rather
''' than closed by its button.
''' </summary>
Public Class About
#Region "Form Initialise"
  Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
    Me.Hide()
  End Sub
  Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Throws if ProductVersion is not a dotted numeric version string.
    Dim strVersion As System.Version = New System.Version(Application.ProductVersion)
    Version.Text = "Version: " & strVersion.ToString
  End Sub
#End Region

End Class
