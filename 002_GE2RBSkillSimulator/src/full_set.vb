''' <summary>
''' Lists the composite skills stored in db/ex_skill.csv and appends new ones to that file. On load,
''' each line after the first is shown in a read-only grid. Button1 checks the entered name, up to
''' four skill names and their change values, and the existing names in the file, then appends one
''' record. After an append, load_start rebuilds the grid from the file, so the new row is shown
''' from the file itself. The mouse-enter handlers only set status-bar hints.
''' </summary>
Public Class full_set
  Private Sub full_set_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    ' The frozen first column holds the skill name, so it stays visible while the other columns
    ' scroll sideways.
    DataGridView1.Columns(0).Frozen = True
    Me.FormBorderStyle = FormBorderStyle.FixedSingle
    DataGridView1.ReadOnly = True
    load_start()
    Me.MaximizeBox = False

    ComboBox1.Items.Add("遺された神機")
    ComboBox1.Items.Add("その他")
    ComboBox1.Text = "遺された神機"

  End Sub
  Private Sub load_start()
    ' Clearing first lets the counter i match the index of each row that Rows.Add creates.
    DataGridView1.Rows.Clear()
    'ex_skill.csv読み込み
    Dim reader As System.IO.StreamReader
    reader = New System.IO.StreamReader("db/ex_skill.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
    Dim line As String
    ' This read takes the header line; the next read gets the first data line, or Nothing if the
    ' file has only a header, which skips the loop.
    line = reader.ReadLine()
    Dim columns() As String
    '１行目は無視
    line = reader.ReadLine()
    Dim i As Integer = 0
    While Not (IsNothing(line))
      ' Each data line needs at least nine comma-separated fields (indices 0–8). The tenth field,
      ' the category that Button1 appends, is not shown.
      columns = line.Split(",")

      DataGridView1.Rows.Add()
      DataGridView1.Rows(i).Cells(0).Value = columns(0)
      DataGridView1.Rows(i).Cells(1).Value = columns(1)
      DataGridView1.Rows(i).Cells(2).Value = columns(2)
      DataGridView1.Rows(i).Cells(3).Value = columns(3)
      DataGridView1.Rows(i).Cells(4).Value = columns(4)
      DataGridView1.Rows(i).Cells(5).Value = columns(5)
      DataGridView1.Rows(i).Cells(6).Value = columns(6)
      DataGridView1.Rows(i).Cells(7).Value = columns(7)
      DataGridView1.Rows(i).Cells(8).Value = columns(8)

      i += 1
      line = reader.ReadLine()
    End While
    '閉じる
    reader.Close()
  End Sub

  Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
    ' Each failed check overwrites err, so the last one in code order decides the message.
    ' Example: an empty name and four empty skill boxes give 2, not 1. A duplicate name (5) is
    ' checked last and beats all others.
    Dim err As Integer = 0
    If TextBox1.Text = "" Then
      err = 1
    End If
    If TextBox2.Text = "" And TextBox3.Text = "" And TextBox4.Text = "" And TextBox5.Text = "" Then
      err = 2
    End If
    ' A value box passes only if it holds exactly "1", "-1" or nothing, so "+1" or " 1" set err to
    ' 3.
    If Not (((TextBox6.Text = "1") Or (TextBox6.Text = "-1") Or (TextBox6.Text = "")) And ((TextBox7.Text = "1") Or (TextBox7.Text = "-1") Or (TextBox7.Text = "")) And ((TextBox8.Text = "1") Or (TextBox8.Text = "-1") Or (TextBox8.Text = "")) And ((TextBox9.Text = "1") Or (TextBox9.Text = "-1") Or (TextBox9.Text = ""))) Then
      err = 3
    End If

    Rem 変動値だけ入力してスキルを入れていないものをチェック
    If ((TextBox2.Text = "") And ((TextBox6.Text = "1") Or (TextBox6.Text = "-1"))) Or ((TextBox3.Text = "") And ((TextBox7.Text = "1") Or (TextBox7.Text = "-1"))) Or ((TextBox4.Text = "") And ((TextBox8.Text = "1") Or (TextBox8.Text = "-1"))) Or ((TextBox5.Text = "") And ((TextBox9.Text = "1") Or (TextBox9.Text = "-1"))) Then
      err = 4
    End If
    Rem スキル名は入力されているのに変動値が入っていないものをチェック
    If ((TextBox2.Text = "") = False) And ((TextBox6.Text = "1") Or (TextBox6.Text = "-1")) = False Or ((TextBox3.Text = "") = False) And ((TextBox7.Text = "1") Or (TextBox7.Text = "-1")) = False Or ((TextBox4.Text = "") = False) And ((TextBox8.Text = "1") Or (TextBox8.Text = "-1")) = False Or ((TextBox5.Text = "") = False) And ((TextBox9.Text = "1") Or (TextBox9.Text = "-1")) = False Then
      err = 6
    End If

    Rem 重複チェック
    'ex_skill.csv読み込み
    Dim reader As System.IO.StreamReader
    reader = New System.IO.StreamReader("db/ex_skill.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
    Dim line As String
    line = reader.ReadLine()
    Dim columns() As String
    '１行目は無視
    line = reader.ReadLine()

    While Not (IsNothing(line))
      columns = line.Split(",")
      ' The match is exact, so names that differ in case or in surrounding spaces are not treated
      ' as duplicates.
      If columns(0) = TextBox1.Text Then
        err = 5
      End If
      line = reader.ReadLine()
    End While
    '閉じる
    reader.Close()


    If (err = 0) Then
      Try

        ' Any other text, including text typed into the combo box, takes the Else branch and is
        ' tagged 遺された神機.
        If (ComboBox1.Text = "その他") Then

          Dim sw As New System.IO.StreamWriter("db/ex_skill.csv", True, System.Text.Encoding.GetEncoding("shift_jis"))
          ' Each record has ten fields: the name, then the skill/value pairs from boxes 2/6, 3/7,
          ' 4/8 and 5/9, then the category.
          sw.Write(TextBox1.Text & "," & TextBox2.Text & "," & TextBox6.Text & "," & TextBox3.Text & "," & TextBox7.Text & "," & TextBox4.Text & "," & TextBox8.Text & "," & TextBox5.Text & "," & TextBox9.Text & "," & "－")
          ' Ending the record with a line break makes the next append start on its own line.
          sw.WriteLine("")
          sw.Flush()
          sw.Close()
          load_start()


        Else

          Dim sw As New System.IO.StreamWriter("db/ex_skill.csv", True, System.Text.Encoding.GetEncoding("shift_jis"))
          sw.Write(TextBox1.Text & "," & TextBox2.Text & "," & TextBox6.Text & "," & TextBox3.Text & "," & TextBox7.Text & "," & TextBox4.Text & "," & TextBox8.Text & "," & TextBox5.Text & "," & TextBox9.Text & "," & "遺された神機")
          sw.WriteLine("")
          sw.Flush()
          sw.Close()
          load_start()
        End If
      Catch ex As Exception
        ' Only writing and reloading are inside the Try; the duplicate-check read above runs
        ' outside it.
        MsgBox("ファイルに書き込めませんでした")
      End Try
    ElseIf (err = 1) Then
      MsgBox("スキル名を入力してください")
    ElseIf (err = 2) Then
      MsgBox("スキルはひとつは入力してください")
    ElseIf (err = 3) Then
      MsgBox("変動値は１か-1で入力してください")
    ElseIf (err = 4) Then
      MsgBox("数値のみの入力はしないでください")
    ElseIf (err = 5) Then
      MsgBox("既に登録されています")
    ElseIf (err = 6) Then
      MsgBox("数値を入力してください")
    End If

  End Sub

  Private Sub full_set_MouseEnter(sender As System.Object, e As System.EventArgs) Handles MyBase.MouseEnter
    ToolStripStatusLabel1.Text = "複合スキルを新しく登録します（テスト版です）"
  End Sub

  Private Sub TextBox1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles TextBox1.MouseEnter
    ToolStripStatusLabel1.Text = "固有の複合スキル名を入力してください"
  End Sub

  ''' <summary>
  ''' A single handler serves all four skill-name boxes.
  ''' </summary>
  Private Sub TextBox2_MouseEnter(sender As System.Object, e As System.EventArgs) Handles TextBox2.MouseEnter, TextBox3.MouseEnter, TextBox4.MouseEnter, TextBox5.MouseEnter
    ToolStripStatusLabel1.Text = "スキル名を入力してください"
  End Sub

  Private Sub TextBox6_MouseEnter(sender As System.Object, e As System.EventArgs) Handles TextBox6.MouseEnter, TextBox7.MouseEnter, TextBox8.MouseEnter, TextBox9.MouseEnter
    ToolStripStatusLabel1.Text = "スキル変動値を1か-1で入力してください"
  End Sub

  Private Sub Button1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles Button1.MouseEnter
    ToolStripStatusLabel1.Text = "上記の情報で登録します"
  End Sub

End Class
