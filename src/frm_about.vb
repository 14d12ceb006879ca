''' <summary>
''' Shows the program's version and what the last update check stored: whether an update is
''' available, its information and the support address.
''' </summary>
Public Class frm_about

    Private Sub frm_about_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "ETX " & My.Settings.version
        If My.Settings.update Then
            Label2.Text = "An update is available" & If(My.Settings.critical, " (critical)", "") & ":" & vbCrLf & My.Settings.updateinfo
        Else
            Label2.Text = "No update information is available."
        End If
        LinkLabel1.Text = My.Settings.supportURI
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(LinkLabel1.Text)
    End Sub
End Class
