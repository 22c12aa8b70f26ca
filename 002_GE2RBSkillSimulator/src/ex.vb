''' <summary>
''' Shows a small fixed-size dialog whose link opens a web page in a browser and whose submit button
''' closes it.
''' </summary>
Public Class ex
    Private Sub ex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The fixed border and the disabled maximize button keep the dialog at its designed size.
        ' AcceptButton lets the Enter key trigger submit.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        AcceptButton = submit
        Me.MaximizeBox = False
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://tools.example/etc/ge2rb_ss.html") '開くページ
        Catch err As System.ComponentModel.Win32Exception
            ' Mono on Linux hands no address to a browser by itself; xdg-open does.
            System.Diagnostics.Process.Start("xdg-open", "http://tools.example/etc/ge2rb_ss.html")
        End Try

    End Sub

    Private Sub submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles submit.Click
        Me.Close()
    End Sub
End Class
