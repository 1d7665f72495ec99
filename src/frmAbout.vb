''' <summary>
''' Clicking the homepage link runs Explorer.exe with a fixed web address, opening it with normal
''' focus.
''' </summary>
Public Class frmAbout

    Private Sub lnkHomepage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHomepage.LinkClicked
        Shell("Explorer.exe " + "http://www.homepage.example/index.html", AppWinStyle.NormalFocus)
    End Sub
End Class
