''' <summary>
''' Appends the main form's current set to custom/myset.csv under a name, in the columns that
''' Form1.myset_SelectedIndexChanged reads back.
''' </summary>
Public Class myset
    Private Sub myset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        AcceptButton = submit
        Me.MaximizeBox = False
    End Sub

    Private Sub submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles submit.Click
        If TextBox1.Text = "" Then
            MsgBox("セット名を入力してください")
            Exit Sub
        End If

        ' Column 0 numbers the sets from 1, so it is the count of rows after the header plus one.
        Dim sr As New System.IO.StreamReader("custom/myset.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim count As Integer = 0
        sr.ReadLine()
        Do Until IsNothing(sr.ReadLine())
            count = count + 1
        Loop
        sr.Close()

        ' 26 columns: 2/3, 9/10 and 16/17 hold the blade, gun and armor name and genre, 23-25 the
        ' unit and the two parts; the columns between them stay empty.
        Dim f As Form1 = My.Forms.Form1
        Dim sw As New System.IO.StreamWriter("custom/myset.csv", True, System.Text.Encoding.GetEncoding("shift_jis"))
        sw.WriteLine((count + 1) & "," & TextBox1.Text & "," & f.sword.Text & "," & f.genre_sword.Text & ",,,,,," _
                     & f.gun.Text & "," & f.genre_gun.Text & ",,,,,," & f.shield.Text & "," & f.genre_shield.Text & ",,,,,," _
                     & f.unit.Text & "," & f.parts1.Text & "," & f.parts2.Text)
        sw.Flush()
        sw.Close()
        MsgBox("登録しました")
        Me.Close()
    End Sub
End Class
