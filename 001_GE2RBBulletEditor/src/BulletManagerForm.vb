''' <summary>
''' Lists every bullet saved in be_set.csv and deletes the selected one, so a registered name can
''' be freed again.
''' </summary>
Public Class BulletManagerForm
    'ヘッダ行
    Dim header As String
    ' The data lines in file order; ListView1's rows follow the same order.
    Dim lines As New List(Of String)

    Private Sub BulletManagerForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        read_list()
    End Sub

    ''' <summary>
    ''' Fills the list with weapon, bullet type, name and OP (fields 0, 2, 1 and 3) of every row.
    ''' </summary>
    Sub read_list()
        ListView1.Items.Clear()
        lines.Clear()

        Dim sr As New System.IO.StreamReader("db/BE/be_set.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim data() As String
        Dim line As String
        header = sr.ReadLine()    ' ヘッダ行
        line = sr.ReadLine()

        Do Until IsNothing(line)
            data = line.Split(","c)
            ListView1.Items.Add(New ListViewItem(New String() {data(0), data(2), data(1), data(3)}))
            lines.Add(line)
            line = sr.ReadLine()
        Loop

        sr.Close()
    End Sub

    '削除ボタン
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListView1.SelectedIndices.Count = 0 Then
            MsgBox("削除するバレットを選択してください")
            Exit Sub
        End If

        lines.RemoveAt(ListView1.SelectedIndices(0))

        ' The file is written anew: the header, then every row but the deleted one.
        Dim sw As New System.IO.StreamWriter("db/BE/be_set.csv", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
        sw.WriteLine(header)
        For Each line As String In lines
            sw.WriteLine(line)
        Next
        sw.Close()

        read_list()
    End Sub
End Class
