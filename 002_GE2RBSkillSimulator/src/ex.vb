Public Class ex
    Private Sub ex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fixed border and no maximize keep the about box at its designed size.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ' Enter presses OK, which closes the box.
        AcceptButton = submit
        Me.MaximizeBox = False
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://tools.example/etc/ge2rb_ss.html") '開くページ

    End Sub

    Private Sub submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles submit.Click
        Me.Close()
    End Sub
End Class
