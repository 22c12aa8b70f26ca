''' <summary>
''' A search form that finds equipment by skill. It loads a skill list from a CSV file, filtered by
''' skill category, then scans the sword, gun and shield CSV files for items that carry the chosen
''' skill directly or through a composite skill listed in ex_skill.csv. Matches go into
''' DataGridView1, one row per item, and matching skill cells are highlighted orange. The three add
''' functions share one row counter: each takes the next free row index and returns the updated one,
''' so results from all three files can be chained into the same grid. The selected rows are then
''' copied into Form1's equipment combo boxes before the form closes.
''' </summary>
Public Class weapon_reverse

    '起動処理--------------------------------------------------------------------
    Private Sub weapon_reverse_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'ウィンドウの最大化をとめる
        Me.DataGridView1.Columns(2).Frozen = True
        ' Freezing column 2 just above also freezes columns 0 and 1, so category, name and rank
        ' stay visible when scrolling sideways. Disabling maximize here, together with FixedSingle
        ' below, keeps the form size fixed.
        Me.MaximizeBox = False

        '行追加を無効
        DataGridView1.AllowUserToAddRows = False


        'ウィンドウサイズの変更を禁止
        Me.FormBorderStyle = FormBorderStyle.FixedSingle

        '検索ボタンをエンターキーに押したことにする
        Me.AcceptButton = submit

        'カテゴリ選択
        category.Items.Clear()
        ' These strings must match column 5 of db/skill.csv exactly, because
        ' category_SelectedIndexChanged compares the selected text against that column. "すべて" is
        ' the only value that skips the comparison.
        category.Items.Add("すべて")
        category.Items.Add("体力スキル")
        category.Items.Add("オラクルスキル")
        category.Items.Add("スタミナスキル")
        category.Items.Add("攻撃スキル")
        category.Items.Add("防御スキル")
        category.Items.Add("動作スキル")
        category.Items.Add("救命スキル")
        category.Items.Add("状態異常スキル")
        category.Items.Add("バースト化スキル")
        category.Items.Add("バーストスキル")
        category.Items.Add("その他")
        category.Items.Add("作戦支援スキル")
        category.Text = "すべて"

        '装備カテゴリー追加
        soubi_category.Items.Clear()
        ' These three names, plus "すべて", are the only values submit_Click and
        ' soubi_category_SelectedIndexChanged branch on. Any other text makes the search add
        ' nothing.
        soubi_category.Items.Add("すべて")
        soubi_category.Items.Add("刀身")
        soubi_category.Items.Add("銃身")
        soubi_category.Items.Add("装甲")
        soubi_category.Text = "すべて"

        '装備ランク追加
        rank.Items.Clear()
        ' Ranks are kept as text and compared as strings with column 2 of each equipment file, so
        ' "15" matches only the exact text "15".
        rank.Items.Add("すべて")
        rank.Items.Add("15")
        rank.Items.Add("14")
        rank.Items.Add("13")
        rank.Items.Add("12")
        rank.Items.Add("11")
        rank.Items.Add("10")
        rank.Items.Add("9")
        rank.Items.Add("8")
        rank.Items.Add("7")
        rank.Items.Add("6")
        rank.Items.Add("5")
        rank.Items.Add("4")
        rank.Items.Add("3")
        rank.Items.Add("2")
        rank.Items.Add("1")
        rank.Text = "すべて"


        ' Preset skill name, so the search has a value before any category is picked.
        Skill_name.Text = "オラクル"

    End Sub
    '----------------------------------------------------------------------------


    'スキルカテゴリー選択-----------------------------------------------------------
    Private Sub category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles category.SelectedIndexChanged

        ' The list is rebuilt from the file on every category change, so old entries must go
        ' first.
        Skill_name.Items.Clear()

        Dim skill_str As String
        Dim f As System.IO.StreamReader
        ' A relative path, resolved against the process's current directory. The file is read as
        ' Shift-JIS, so it must be saved in that encoding for the Japanese comparisons to match.
        f = New System.IO.StreamReader("db/skill.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

        'ファイル読込
        Dim line As String
        ' The first line is read and discarded as the header. Reading starts again just below.
        line = f.ReadLine()
        Dim tokens As String()

        line = f.ReadLine()
        While (Not IsNothing(line))

            ' A plain comma split with no quote handling. Every data line needs at least six
            ' fields, or tokens(5) throws.
            tokens = line.Split(",")
            'スキル選択に項目追加
            If tokens(5) = category.Text Or category.Text = "すべて" Then

                skill_str = tokens(0)

                Skill_name.Items.Add(skill_str)
                ' Text is overwritten on each match, so it ends on the last matching skill in file
                ' order. If nothing matches, it keeps its previous value.
                Skill_name.Text = skill_str
            End If
            line = f.ReadLine()
        End While
        f.Close()

    End Sub
    '----------------------------------------------------------------------------

    'スキル逆引き-----------------------------------------------------------------

    '該当する装備一覧を出力
    '検索
    Private Sub submit_Click(sender As Object, e As EventArgs) Handles submit.Click
        ' Rows are cleared so that row index 0 is the first new row. The add functions address
        ' rows by idx, assuming idx equals the current row count.
        DataGridView1.Rows.Clear()
        Dim idx As Integer
        idx = 0

        '検索
        If soubi_category.Text = "刀身" Then
            'datagridviewに追加
            sword_add(idx, ComboBox1.Text)
        ElseIf soubi_category.Text = "銃身" Then
            ' A single-category search starts writing at row 0.
            gun_add(idx, ComboBox1.Text)
        ElseIf soubi_category.Text = "装甲" Then
            shield_add(idx, ComboBox1.Text)
        ElseIf soubi_category.Text = "すべて" Then
            ' The returned indices are chained. For example, if sword_add adds 3 rows it returns
            ' 3, gun_add writes rows 3 and 4 and returns 5, and shield_add starts at row 5.
            shield_add(gun_add(sword_add(idx, ComboBox1.Text), ComboBox1.Text), ComboBox1.Text)
        End If

    End Sub

    '刀身追加
    Function sword_add(idx As Integer, category As String)
        'DBを読み込み一致する装備を追加
        Dim f As System.IO.StreamReader
        ' Layout assumed by the reads below: column 0 is the sub-category, 1 the name, 2 the rank,
        ' and columns 10 to 17 hold four pairs of skill name and value.
        f = New System.IO.StreamReader("db/sword.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

        Dim line As String
        line = f.ReadLine()
        Dim tokens As String()

        ' Skips the header line and reads the first data row.
        line = f.ReadLine()
        While (Not IsNothing(line))

            tokens = line.Split(",")

            'ランク検索
            If rank.Text = "すべて" Or rank.Text = tokens(2) Then
                'パレットが指定されていない場合
                If category = "" Or category = tokens(0) Then

                    'スキルが一致した場合のみ追加
                    If tokens(10) = Skill_name.Text Or tokens(12) = Skill_name.Text Or tokens(14) = Skill_name.Text Or tokens(16) = Skill_name.Text Or _
                        check_skill(tokens(10), Skill_name.Text) = True Or check_skill(tokens(12), Skill_name.Text) = True Or _
                        check_skill(tokens(14), Skill_name.Text) = True Or check_skill(tokens(16), Skill_name.Text) = True Then

                        ' Rows.Add appends exactly one row, so Rows(idx) is that new row only
                        ' while idx equals the old row count.
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(idx).Cells(0).Value = tokens(0)
                        DataGridView1.Rows(idx).Cells(1).Value = tokens(1)
                        DataGridView1.Rows(idx).Cells(2).Value = tokens(2)
                        DataGridView1.Rows(idx).Cells(3).Value = tokens(10)
                        ' color_method colors both the skill name cell and its value cell to the
                        ' right, which is why only odd grid columns are passed.
                        color_method(idx, 3, tokens(10))
                        DataGridView1.Rows(idx).Cells(4).Value = tokens(11)
                        DataGridView1.Rows(idx).Cells(5).Value = tokens(12)
                        color_method(idx, 5, tokens(12))
                        DataGridView1.Rows(idx).Cells(6).Value = tokens(13)
                        DataGridView1.Rows(idx).Cells(7).Value = tokens(14)
                        color_method(idx, 7, tokens(14))
                        DataGridView1.Rows(idx).Cells(8).Value = tokens(15)
                        DataGridView1.Rows(idx).Cells(9).Value = tokens(16)
                        color_method(idx, 9, tokens(16))
                        DataGridView1.Rows(idx).Cells(10).Value = tokens(17)

                        ' The counter moves only when a row was added, so the returned value is
                        ' the next free row index.
                        idx = 1 + idx

                    End If
                End If
            End If
            line = f.ReadLine()
        End While
        f.Close()
        ' The caller passes this value on as the start index of the next equipment file.
        Return idx
    End Function

    '銃身追加
    Function gun_add(idx As Integer, category As String)
        'DBを読み込み一致する装備を追加
        Dim f As System.IO.StreamReader
        ' Same layout as the sword file, but the four skill pairs sit one column earlier, in
        ' columns 9 to 16.
        f = New System.IO.StreamReader("db/gun.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

        Dim line As String
        line = f.ReadLine()
        Dim tokens As String()

        line = f.ReadLine()
        While (Not IsNothing(line))

            tokens = line.Split(",")

            'ランク検索
            If rank.Text = "すべて" Or rank.Text = tokens(2) Then
                'パレットが指定されていない場合
                If category = "" Or category = tokens(0) Then

                    'スキルが一致した場合のみ追加
                    If tokens(9) = Skill_name.Text Or tokens(11) = Skill_name.Text Or tokens(13) = Skill_name.Text Or tokens(15) = Skill_name.Text Or _
                            check_skill(tokens(9), Skill_name.Text) = True Or check_skill(tokens(11), Skill_name.Text) = True Or _
                            check_skill(tokens(13), Skill_name.Text) = True Or check_skill(tokens(15), Skill_name.Text) = True Then

                        ' Output columns match sword_add exactly, so rows from different files
                        ' line up in the same grid columns.
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(idx).Cells(0).Value = tokens(0)
                        DataGridView1.Rows(idx).Cells(1).Value = tokens(1)
                        DataGridView1.Rows(idx).Cells(2).Value = tokens(2)
                        DataGridView1.Rows(idx).Cells(3).Value = tokens(9)
                        color_method(idx, 3, tokens(9))
                        DataGridView1.Rows(idx).Cells(4).Value = tokens(10)
                        DataGridView1.Rows(idx).Cells(5).Value = tokens(11)
                        color_method(idx, 5, tokens(11))
                        DataGridView1.Rows(idx).Cells(6).Value = tokens(12)
                        DataGridView1.Rows(idx).Cells(7).Value = tokens(13)
                        color_method(idx, 7, tokens(13))
                        DataGridView1.Rows(idx).Cells(8).Value = tokens(14)
                        DataGridView1.Rows(idx).Cells(9).Value = tokens(15)
                        color_method(idx, 9, tokens(15))
                        DataGridView1.Rows(idx).Cells(10).Value = tokens(16)

                        ' Counts only added rows, so the result can be passed straight to
                        ' shield_add.
                        idx = 1 + idx

                    End If
                End If
            End If
            line = f.ReadLine()
        End While
        f.Close()
        Return idx
    End Function

    '装甲追加
    Function shield_add(idx As Integer, category As String)
        'DBを読み込み一致する装備を追加
        Dim f As System.IO.StreamReader
        ' Shield rows keep their four skill pairs in columns 8 to 15, two columns earlier than
        ' swords.
        f = New System.IO.StreamReader("db/shield.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

        Dim line As String
        line = f.ReadLine()
        Dim tokens As String()

        line = f.ReadLine()
        While (Not IsNothing(line))

            tokens = line.Split(",")

            'ランク検索
            If rank.Text = "すべて" Or rank.Text = tokens(2) Then
                'パレットが指定されていない場合
                If category = "" Or category = tokens(0) Then

                    'スキルが一致した場合のみ追加
                    If tokens(8) = Skill_name.Text Or tokens(10) = Skill_name.Text Or tokens(12) = Skill_name.Text Or tokens(14) = Skill_name.Text Or _
                        check_skill(tokens(8), Skill_name.Text) = True Or check_skill(tokens(10), Skill_name.Text) = True Or _
                         check_skill(tokens(12), Skill_name.Text) = True Or check_skill(tokens(14), Skill_name.Text) = True Then

                        ' Same grid layout as the other two add functions: category, name, rank,
                        ' then four name and value pairs.
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(idx).Cells(0).Value = tokens(0)
                        DataGridView1.Rows(idx).Cells(1).Value = tokens(1)
                        DataGridView1.Rows(idx).Cells(2).Value = tokens(2)
                        DataGridView1.Rows(idx).Cells(3).Value = tokens(8)
                        color_method(idx, 3, tokens(8))
                        DataGridView1.Rows(idx).Cells(4).Value = tokens(9)
                        DataGridView1.Rows(idx).Cells(5).Value = tokens(10)
                        color_method(idx, 5, tokens(10))
                        DataGridView1.Rows(idx).Cells(6).Value = tokens(11)
                        DataGridView1.Rows(idx).Cells(7).Value = tokens(12)
                        color_method(idx, 7, tokens(12))
                        DataGridView1.Rows(idx).Cells(8).Value = tokens(13)
                        DataGridView1.Rows(idx).Cells(9).Value = tokens(14)
                        color_method(idx, 9, tokens(14))
                        DataGridView1.Rows(idx).Cells(10).Value = tokens(15)

                        ' The final index is unused when called last in the "すべて" chain, but it is
                        ' returned for consistency.
                        idx = 1 + idx

                    End If
                End If
            End If
            line = f.ReadLine()
        End While
        f.Close()
        Return idx
    End Function

    'すでに該当スキルが存在する、複数ある場合関数
    Function check_skill(skill_name As String, skill As String)

        Dim tokens As String()
        Dim f As System.IO.StreamReader
        ' Each call reopens and rescans the file. The add functions call this up to four times per
        ' row and color_method again for each cell, so a search reads the file many times.
        f = New System.IO.StreamReader("db/ex_skill.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

        'ファイル読込
        Dim line As String
        ' Discards the header line before the data rows.
        line = f.ReadLine()

        line = f.ReadLine()
        While (Not IsNothing(line))
            'データ分割
            tokens = line.Split(",")
            Dim idx As Integer
            idx = 0
            Do
                ' A row matches when column 0 equals the skill name on the equipment and column 1,
                ' 3, 5 or 7 equals the searched skill. A composite skill is therefore found when
                ' the searched skill is one of its components.
                If skill_name = tokens(0) And ((tokens(1) = skill) Or (tokens(3) = skill) Or (tokens(5) = skill) Or tokens(7) = skill) Then
                    ' The reader is closed before the early return, because the Close after the
                    ' loop is skipped on this path.
                    f.Close()
                    Return (True)
                End If
                idx = 1 + idx
            Loop While (idx <= 100)

            line = f.ReadLine()
        End While
        f.Close()

        ' Reached only after every row has been checked without a match.
        Return (False)
    End Function


    '装備とスキル名が一致するマスに色をつける
    Sub color_method(idx As Integer, cell As Integer, str As String)
        ' Empty skill slots are skipped, so they are never colored and never trigger a file read.
        If str <> "" Then
            ' Highlights both direct name matches and composite skills that contain the searched
            ' skill.
            If check_skill(str, Skill_name.Text) = True Or str = Skill_name.Text Then
                    ' Cell cell holds the skill name and cell + 1 its value. Both get the same
                    ' color.
                    DataGridView1.Rows(idx).Cells(cell).Style.BackColor = Color.Orange
                    DataGridView1.Rows(idx).Cells(cell + 1).Style.BackColor = Color.Orange
                    ' SelectionBackColor is set as well, so the orange stays visible when the row
                    ' is selected.
                    DataGridView1.Rows(idx).Cells(cell + 1).Style.SelectionBackColor = Color.Orange
                    DataGridView1.Rows(idx).Cells(cell).Style.SelectionBackColor = Color.Orange
            End If
        End If
    End Sub

    '閉じる
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        '各カテゴリ、ランク等に戻す

        Dim Row As DataGridViewRow
        ' Only whole selected rows count; clicking a data cell alone selects no row here. That is
        ' why the status text tells the user to click the row header.
        For Each Row In DataGridView1.SelectedRows

            'メイン画面に反映
            If DataGridView1.Rows(Row.Index).Cells(0).Value = "ショートブレード" Or DataGridView1.Rows(Row.Index).Cells(0).Value = "ロングブレード" Or _
                DataGridView1.Rows(Row.Index).Cells(0).Value = "バスターブレード" Or DataGridView1.Rows(Row.Index).Cells(0).Value = "チャージスピア" Or _
            DataGridView1.Rows(Row.Index).Cells(0).Value = "ブーストハンマー" Or DataGridView1.Rows(Row.Index).Cells(0).Value = "ヴァリアントサイズ" Then

                ' The equipment kind is found from the sub-category text in cell 0. Items.Add
                ' appends even when an equal entry already exists, and setting Text then shows
                ' this value in Form1's combo box.
                Form1.genre_sword.Items.Add(DataGridView1.Rows(Row.Index).Cells(0).Value)
                Form1.genre_sword.Text = DataGridView1.Rows(Row.Index).Cells(0).Value
                ' The rank comes from cell 2 and the name from cell 1, matching the column order
                ' written by the add functions.
                Form1.rank_sword.Items.Add(DataGridView1.Rows(Row.Index).Cells(2).Value)
                Form1.rank_sword.Text = DataGridView1.Rows(Row.Index).Cells(2).Value
                Form1.sword.Items.Add(DataGridView1.Rows(Row.Index).Cells(1).Value)
                Form1.sword.Text = DataGridView1.Rows(Row.Index).Cells(1).Value

            ElseIf DataGridView1.Rows(Row.Index).Cells(0).Value = "スナイパー" Or DataGridView1.Rows(Row.Index).Cells(0).Value = "ブラスト" Or _
            DataGridView1.Rows(Row.Index).Cells(0).Value = "アサルト" Or DataGridView1.Rows(Row.Index).Cells(0).Value = "ショットガン" Then

                ' If several gun rows are selected, each one is appended, and Text ends on the
                ' last row processed.
                Form1.genre_gun.Items.Add(DataGridView1.Rows(Row.Index).Cells(0).Value)
                Form1.genre_gun.Text = DataGridView1.Rows(Row.Index).Cells(0).Value
                Form1.rank_gun.Items.Add(DataGridView1.Rows(Row.Index).Cells(2).Value)
                Form1.rank_gun.Text = DataGridView1.Rows(Row.Index).Cells(2).Value
                Form1.gun.Items.Add(DataGridView1.Rows(Row.Index).Cells(1).Value)
                Form1.gun.Text = DataGridView1.Rows(Row.Index).Cells(1).Value

            ElseIf DataGridView1.Rows(Row.Index).Cells(0).Value = "バックラー" Or DataGridView1.Rows(Row.Index).Cells(0).Value = "シールド" Or _
            DataGridView1.Rows(Row.Index).Cells(0).Value = "タワーシールド" Then

                ' Shield rows follow the same pattern, writing to Form1's shield combo boxes.
                Form1.genre_shield.Items.Add(DataGridView1.Rows(Row.Index).Cells(0).Value)
                Form1.genre_shield.Text = DataGridView1.Rows(Row.Index).Cells(0).Value
                Form1.rank_shield.Items.Add(DataGridView1.Rows(Row.Index).Cells(2).Value)
                Form1.rank_shield.Text = DataGridView1.Rows(Row.Index).Cells(2).Value
                Form1.shield.Items.Add(DataGridView1.Rows(Row.Index).Cells(1).Value)
                Form1.shield.Text = DataGridView1.Rows(Row.Index).Cells(1).Value

            End If

        Next
        ' The form closes even when no rows are selected, in which case Form1 is left unchanged.
        Me.Close()
    End Sub

    '----------------------------------------------------------------------------------------------
    'カテゴリ選択
    Private Sub soubi_category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles soubi_category.SelectedIndexChanged

        ' Fills the sub-category list that is passed to the add functions as their category
        ' argument.
        If soubi_category.Text = "刀身" Then
            '刀身選択時
            ComboBox1.Items.Clear()
            ' The leading empty item lets the user choose no sub-category. The add functions treat
            ' "" as matching every row.
            ComboBox1.Items.Add("")
            ComboBox1.Items.Add("ショートブレード")
            ComboBox1.Items.Add("ロングブレード")
            ComboBox1.Items.Add("バスターブレード")
            ComboBox1.Items.Add("ブーストハンマー")
            ComboBox1.Items.Add("チャージスピア")
            ComboBox1.Items.Add("ヴァリアントサイズ")

        ElseIf soubi_category.Text = "銃身" Then
            '銃身選択時
            ComboBox1.Items.Clear()
            ' The empty item again means "no sub-category filter" for gun_add.
            ComboBox1.Items.Add("")
            ComboBox1.Items.Add("スナイパー")
            ComboBox1.Items.Add("ブラスト")
            ComboBox1.Items.Add("アサルト")
            ComboBox1.Items.Add("ショットガン")

        ElseIf soubi_category.Text = "装甲" Then

            '装甲選択時
            ComboBox1.Items.Clear()
            ' The empty item again means "no sub-category filter" for shield_add.
            ComboBox1.Items.Add("")
            ComboBox1.Items.Add("バックラー")
            ComboBox1.Items.Add("シールド")
            ComboBox1.Items.Add("タワーシールド")

            '未選択時
        Else
            ' For "すべて" or any other text, the list is emptied, since the combined search ranges
            ' across all three files.
            ComboBox1.Items.Clear()
        End If

    End Sub


    '-----マウスポインタ-----
    Private Sub weapon_reverse_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        ' Each MouseEnter handler below shows a one-line hint in the status bar for the control
        ' under the pointer.
        ToolStripStatusLabel1.Text = "スキルから装備を逆引きします。データ列先頭をクリックしてすべて選択した状態で閉じるとメイン画面に反映されます"
    End Sub

    Private Sub category_MouseEnter(sender As Object, e As EventArgs) Handles category.MouseEnter
        ToolStripStatusLabel1.Text = "逆引きしたいスキルのカテゴリを選択してください"
    End Sub

    Private Sub Skill_name_MouseEnter(sender As Object, e As EventArgs) Handles Skill_name.MouseEnter
        ToolStripStatusLabel1.Text = "逆引きしたいスキルを選択してください"
    End Sub

    Private Sub soubi_category_MouseEnter(sender As Object, e As EventArgs) Handles soubi_category.MouseEnter
        ToolStripStatusLabel1.Text = "検索したい装備の大カテゴリを選択してください"
    End Sub

    Private Sub ComboBox1_MouseEnter(sender As Object, e As EventArgs) Handles ComboBox1.MouseEnter
        ToolStripStatusLabel1.Text = "検索したい装備の小カテゴリを選択してください"
    End Sub

    Private Sub rank_MouseEnter(sender As Object, e As EventArgs) Handles rank.MouseEnter
        ToolStripStatusLabel1.Text = "検索したい装備のランクを選択してください"
    End Sub

    Private Sub submit_MouseEnter(sender As Object, e As EventArgs) Handles submit.MouseEnter
        ' The hint describes the orange highlighting applied by color_method, including composite
        ' skills found through check_skill.
        ToolStripStatusLabel1.Text = "上記の条件で検索します。該当したスキルはオレンジで表示されます（複合したスキルにも有効です）"
    End Sub

    Private Sub Button1_MouseEnter(sender As Object, e As EventArgs) Handles Button1.MouseEnter
        ' The hint explains the whole-row selection that Button1_Click relies on.
        ToolStripStatusLabel1.Text = "列左枠をクリックして列全選択状態にした状態でクリックするとメイン画面に反映されます"
    End Sub
End Class
