Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = My.Application.Info.Title & " のバージョン情報"
        Me.lblTitle.Text = My.Application.Info.Title
        Me.lblVersion.Text = "バージョン " & My.Application.Info.Version.ToString
        Me.lblCopyright.Text = My.Application.Info.Copyright

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
