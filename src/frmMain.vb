''' <summary>
''' Main window. On load it reads the licence state once, which shows a message when the copy is
''' unlicensed. It then sets the title suffix and the demo label, and hides Activate only when the
''' licence is valid.
''' </summary>
Public Class frmMain
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetLicensed(True)
        Me.Text = Application.ProductName & " ver." & My.Application.Info.Version.ToString & pcLicensed
        lblDemo.Text = pcDemoText
        mnuActivate.Visible = (pcLicended_ex <> "You Are My Hero")
    End Sub

    Private Sub mnuActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActivate.Click
        frmAktivasi.ShowDialog(Me)
    End Sub
End Class
