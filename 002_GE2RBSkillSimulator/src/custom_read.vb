' Lets the user pick one of three part categories and lists the rows of the matching CSV file
' under the custom folder as readable summaries. Changing the category clears the list and
' rebuilds it from sword.csv, gun.csv or shield.csv. Each file is read with the Shift-JIS
' encoding, and its header row is skipped. The button re-reads sword.csv and rebuilds each row's
' summary to find the row the user selected.
Imports System.Windows.Forms
Imports System.Text
Imports System.IO
Public Class custom_read
    Private Sub custom_read_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.Add("刀身")
        ComboBox1.Items.Add("銃身")
        ComboBox1.Items.Add("装甲")
        ' This string must equal one of the three literals that the handlers below compare
        ' against, or no file is read.
        ComboBox1.Text = "刀身"
    End Sub


    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Clearing first keeps rows from an earlier category out of the new list.
        ListBox1.Items.Clear()
        If ComboBox1.Text = "刀身" Then

            Dim sr As New StreamReader("custom/sword.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim line As String = sr.ReadLine()
            ' The first ReadLine consumed the header row, so this gets the first data row; Nothing
            ' marks end of file.
            line = sr.ReadLine()

            Try
                While IsNothing(line) = False
                    Dim split() As String = line.Split(","c)
                    ' The skill columns sit at different positions in each file: sword uses 10,
                    ' 12, 14 and 16, gun uses 9 to 15, and shield uses 8 to 14. Every sword row
                    ' needs at least 17 comma-separated fields, or the index throws.
                    ListBox1.Items.Add("【" + split(0) + "】 " + split(1) + " Rank" + split(2) + "スキル：" + split(10) + "," + split(12) + "," + split(14) + "," + split(16))
                    line = sr.ReadLine()
                End While
            Finally
                ' Finally closes the file even when a short row throws partway through.
                sr.Close()
            End Try
        ElseIf ComboBox1.Text = "銃身" Then

            Dim sr As New StreamReader("custom/gun.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim line As String = sr.ReadLine()
            line = sr.ReadLine()

            While IsNothing(line) = False
                Dim split() As String = line.Split(","c)
                ListBox1.Items.Add("【" + split(0) + "】 " + split(1) + " Rank" + split(2) + "スキル：" + split(9) + "," + split(11) + "," + split(13) + "," + split(15))
                line = sr.ReadLine()
            End While

            sr.Close()
        ElseIf ComboBox1.Text = "装甲" Then

            Dim sr As New StreamReader("custom/shield.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim line As String = sr.ReadLine()
            line = sr.ReadLine()

            While IsNothing(line) = False
                Dim split() As String = line.Split(","c)
                ListBox1.Items.Add("【" + split(0) + "】 " + split(1) + " Rank" + split(2) + "スキル：" + split(8) + "," + split(10) + "," + split(12) + "," + split(14))
                line = sr.ReadLine()
            End While

            sr.Close()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If ComboBox1.Text = "刀身" Then

            Dim sr As New StreamReader("custom/sword.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim line As String = sr.ReadLine()
            line = sr.ReadLine()

            While IsNothing(line) = False
                Dim split() As String = line.Split(","c)
                ' This rebuilds exactly the summary string built when the list was filled, so the
                ' selected item can be traced back to its CSV row. Both formats must stay
                ' identical.
                If ListBox1.SelectedItem = ("【" + split(0) + "】 " + split(1) + " Rank" + split(2) + "スキル：" + split(10) + "," + split(12) + "," + split(14) + "," + split(16)) Then

                End If
                line = sr.ReadLine()
            End While

            sr.Close()
        ElseIf ComboBox1.Text = "銃身" Then

        ElseIf ComboBox1.Text = "装甲" Then

        End If
    End Sub
End Class
