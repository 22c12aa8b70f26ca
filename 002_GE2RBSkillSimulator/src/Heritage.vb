' Builds a form that records skill entries into a user CSV file and shows them back. On load it
' fills the skill picker from two Shift-JIS skill tables and fills the level, enhancement and
' weapon pickers. It also lists the rows already in the custom file. Clicking the button appends
' the current selections as one row, then rereads the whole file to rebuild the list, so after
' each successful write the list matches the file.
Imports System.IO

Public Class Heritage

    ''' <summary>
    ''' Selecting a skill triggers nothing here; the chosen text is read only when the button is
    ''' clicked.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub Heritage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sr As New StreamReader("db/ex_skill.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim sr2 As StreamReader 'スキルの註釈を受け取るstreamreader
        Dim temp_str As String
        Dim temp_str3 As String
        Dim temp_skills() As String
        Dim temp_comments() As String

        '初期化。スキルを選択する前に一覧を作っておく。
        'まず、スキル一覧の初期化（EXスキルをまず先に）
        temp_str = sr.ReadLine()
        ' The previous ReadLine discards the header row and this one fetches the first data row;
        ' the loop ends when ReadLine returns Nothing at end of file.
        temp_str = sr.ReadLine()
        While Not IsNothing(temp_str)
            temp_skills = temp_str.Split(New Char() {","c})
            ' Only the first column, the skill name, is kept. EX skills are added before the
            ' normal skills from the second file, so they head the list.
            ComboBox1.Items.Add(temp_skills(0))
            temp_str = sr.ReadLine()
        End While
        sr.Close()

        'スキル一覧の初期化（通常スキル）
        sr = New StreamReader("db/skill.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        temp_str = sr.ReadLine()
        temp_str = sr.ReadLine()
        While Not IsNothing(temp_str)
            temp_skills = temp_str.Split(New Char() {","c})
            ComboBox1.Items.Add(temp_skills(0))
            temp_str = sr.ReadLine()
        End While
        sr.Close()

        '初期化。Lv1～Lv10までの選択コンボボックス
        For i As Integer = 10 To 1 Step -1
            ' Levels are added from 10 down to 1, so the highest level is listed first;
            ' enhancement values below run from "+0" to "+3".
            ComboBox2.Items.Add(i)
        Next
        For i As Integer = 0 To 3
            ComboBox3.Items.Add("+" & i)
        Next

        sr2 = New StreamReader("custom/heritage.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

        'カスタムファイル（自分で作ったファイル）を参照する
        temp_str3 = sr2.ReadLine()
        temp_str3 = sr2.ReadLine()
        While Not (IsNothing(temp_str3))
            temp_comments = temp_str3.Split(New Char() {","c})
            ' Rows with an empty first field are skipped, and any other row needs at least four
            ' fields. A row "A,B,5,+2" is shown as "【A】B Lv5 +2".
            If temp_comments(0) <> "" Then
                ListBox1.Items.Add("【" & temp_comments(0) & "】" & temp_comments(1) & " Lv" & temp_comments(2) & " " & temp_comments(3))
            End If
            temp_str3 = (sr2.ReadLine())
        End While

        sr2.Close()

        '武器種は固定
        ComboBox4.Items.Add("ショートブレード")
        ComboBox4.Items.Add("ロングブレード")
        ComboBox4.Items.Add("バスターブレード")
        ComboBox4.Items.Add("ブーストハンマー")
        ComboBox4.Items.Add("チャージスピア")
        ComboBox4.Items.Add("ヴァリアントサイズ")
        ComboBox4.Items.Add("スナイパー")
        ComboBox4.Items.Add("ブラスト")
        ComboBox4.Items.Add("アサルト")
        ComboBox4.Items.Add("ショットガン")
        ComboBox4.Items.Add("バックラー")
        ComboBox4.Items.Add("シールド")
        ComboBox4.Items.Add("タワーシールド")
        ' Preselects the first of the thirteen fixed weapon types so the weapon column starts
        ' filled.
        ComboBox4.Text = "ショートブレード"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '書き込み行為実行
        If ComboBox1.Text <> "" And ComboBox2.Text <> "" Then
            '書き込み用文字列の生成
            '武器種,スキル名,レベル,強化値 のように記載する
            Dim sw As StreamWriter
            Dim temp_str2 As String
            Dim temp_comments() As String

            Try
                ' Opening in append mode adds each row after the header and the earlier rows.
                ' Fields are written as weapon, skill, level, enhancement, the order the list
                ' display reads them in; an empty enhancement picker writes an empty fourth field.
                sw = New StreamWriter("custom/heritage.csv", True, System.Text.Encoding.GetEncoding("shift_jis"))
                sw.Write(ComboBox4.Text & "," & ComboBox1.Text & "," & ComboBox2.Text & "," & ComboBox3.Text)
                sw.WriteLine("")
                sw.Flush()
                'ファイルを閉じる
                sw.Close()


                'ファイル書き込みに成功したならば、ファイルを再度内容を読み込みなおす
                Dim sr2 As New StreamReader("custom/heritage.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

                'カスタムファイル（自分で作ったファイル）を参照する
                temp_str2 = sr2.ReadLine()
                temp_str2 = sr2.ReadLine()
                ' Clearing before the reread stops the old rows from appearing twice.
                ListBox1.Items.Clear()

                While Not (IsNothing(temp_str2))
                    temp_comments = temp_str2.Split(New Char() {","c})
                    If temp_comments(0) <> "" Then
                        ListBox1.Items.Add("【" & temp_comments(0) & "】" & temp_comments(1) & " Lv" & temp_comments(2) & " " & temp_comments(3))
                    End If
                    temp_str2 = (sr2.ReadLine())
                End While

                sr2.Close()

            Catch ex As Exception
                ' A failure in either the write or the reread lands here, so the list may be left
                ' cleared or partly rebuilt.
                MsgBox("ファイルに書き込めませんでした")
            End Try


        End If


    End Sub
End Class
