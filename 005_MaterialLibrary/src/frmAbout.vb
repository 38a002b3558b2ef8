Public Class frmAbout
    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Sets Version to Current using Assembly
        Dim version As Version = Reflection.Assembly.GetExecutingAssembly().GetName().Version
        labelVersion.Text = labelVersion.Text.Replace("@Version", version.ToString)
    End Sub

    Private Sub linkWebsite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkWebsite.LinkClicked
        ' Opens the page in the default browser through the shell.
        System.Diagnostics.Process.Start("https://belsano.com/material-library")
    End Sub
End Class
