''' <summary>
''' Up to four skills, each with a level. The search makes a Jinki_set of every blade, gun and
''' shield in db/sword.csv, gun.csv and shield.csv, leaving out the parts marked "○" in
''' db/set/exclude, and lists every set whose summed levels reach each chosen level.
''' </summary>
Public Class gan_Sim
    ''' <summary>
    ''' Runs before the user can search, so every box already holds its items and a default when
    ''' Button1_Click first reads them.
    ''' </summary>
    Private Sub gan_Sim_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        'ウィンドウの再設定
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle       'ウィンドウサイズ変更不可設定
        Me.MaximizeBox = False                      'ウィンドウ最大化ボタン無効化
        DataGridView1.ReadOnly = True
        ' With no new-row placeholder, DataGridView1.Rows.Count in Button1_Click counts only the
        ' sets found.
        DataGridView1.AllowUserToAddRows = False

        '検索ボタンをエンターキーに押したことにする
        Me.AcceptButton = Button1

        ' Setting すべて selects it, which raises SelectedIndexChanged and fills the skill box.
        category_add(ComboBox1)
        category_add(ComboBox2)
        category_add(ComboBox3)
        category_add(ComboBox4)

        ' Levels are offered as the text "1" to "10"; set_check turns the chosen text back into a
        ' number with Integer.Parse.
        lv_add(lv1)
        lv_add(lv2)
        lv_add(lv3)
        lv_add(lv4)

    End Sub

    'カテゴリ選択（skill.csvのカテゴリ列と一致させること）
    Private Sub category_add(box As ComboBox)
        ' "すべて" is not a category of skill.csv; skill_add lets every row through when it is
        ' chosen.
        box.Items.Add("すべて")
        box.Items.Add("体力スキル")
        box.Items.Add("オラクルスキル")
        box.Items.Add("スタミナスキル")
        box.Items.Add("攻撃スキル")
        box.Items.Add("防御スキル")
        box.Items.Add("動作スキル")
        box.Items.Add("救命スキル")
        box.Items.Add("状態異常スキル")
        box.Items.Add("バースト化スキル")
        box.Items.Add("バーストスキル")
        box.Items.Add("その他")
        box.Items.Add("作戦支援スキル")

        box.Text = "すべて" '初期値
    End Sub

    'Lv1～Lv10までの選択コンボボックス
    Private Sub lv_add(box As ComboBox)
        For i As Integer = 1 To 10
            box.Items.Add(i.ToString)
        Next
        ' The default 1 means any level of a chosen skill is enough until the user raises it.
        box.Text = "1" '初期値
    End Sub

    ''' <summary>
    ''' Fills a skill box with "－" (no skill) and the skills of db/skill.csv in the chosen category.
    ''' </summary>
    Private Sub skill_add(category As ComboBox, skill As ComboBox)
        ' Changing the category drops the earlier skill choice, and "－" is left out of the search
        ' by Button1_Click.
        skill.Items.Clear()
        skill.Items.Add("－")
        skill.Text = "－"

        Dim spName() As String
        Dim st1 As String
        Dim sr As System.IO.StreamReader

        sr = New System.IO.StreamReader("db/skill.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        ' The first read throws away the header row, so the loop starts at the first data row.
        st1 = sr.ReadLine
        st1 = sr.ReadLine

        While IsNothing(st1) = False
            spName = st1.Split(",")
            ' Empty rows are skipped before spName(5) is read, since an empty line splits into a
            ' single field.
            If st1 = "" Then
            ElseIf category.Text = "すべて" Or category.Text = spName(5) Then
                skill.Items.Add(spName(0))
            End If
            st1 = sr.ReadLine
        End While

        sr.Close()
    End Sub

    ''' <summary>
    ''' Each category box refills only the skill box beside it.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        skill_add(ComboBox1, skill1)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        skill_add(ComboBox2, skill2)
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        skill_add(ComboBox3, skill3)
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        skill_add(ComboBox4, skill4)
    End Sub

    '検索
    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        ' Results of the previous search are cleared so only this search's matches remain.
        DataGridView1.Rows.Clear()

        '選択されたスキルとレベル（"－"は選択なし）
        Dim skill_box() As ComboBox = {skill1, skill2, skill3, skill4}
        Dim lv_box() As ComboBox = {lv1, lv2, lv3, lv4}
        Dim skill_names As New List(Of String)
        Dim skill_lvs As New List(Of String)
        ' Only filled slots are kept, and the two lists stay index-aligned: skills chosen in slots
        ' 1 and 3 become entries 0 and 1 of both lists.
        For i As Integer = 0 To 3
            If skill_box(i).Text <> "－" And skill_box(i).Text <> "" Then
                skill_names.Add(skill_box(i).Text)
                skill_lvs.Add(lv_box(i).Text)
            End If
        Next
        If skill_names.Count = 0 Then
            ToolStripStatusLabel1.Text = "スキルを選択してください"
            Exit Sub
        End If

        DataGridView1.Focus()

        '除外武器を除いて各部位を読み込む
        Dim exclude As List(Of String) = exclude_read()
        ' The number is the column of the first skill name in that file; jinki_read takes four
        ' name/level pairs from there.
        Dim swords As List(Of jinki_data) = jinki_read("db/sword.csv", 10, exclude)
        Dim guns As List(Of jinki_data) = jinki_read("db/gun.csv", 9, exclude)
        Dim shields As List(Of jinki_data) = jinki_read("db/shield.csv", 8, exclude)

        Dim jset As Jinki_set
        Dim names() As String
        ' Every blade is tried with every gun and every shield, so the work grows as the product
        ' of the three counts, e.g. 50 × 40 × 30 = 60,000 sets checked.
        For Each sword As jinki_data In swords
            For Each gun As jinki_data In guns
                For Each shield As jinki_data In shields
                    jset = New Jinki_set(sword, gun, shield)
                    If set_check(jset, skill_names, skill_lvs) Then
                        ' show_name gives the three part names separated by commas, which fill the
                        ' first three grid columns.
                        names = jset.show_name().Split(",")
                        DataGridView1.Rows.Add(names(0), names(1), names(2), skills_show(jset))
                    End If
                Next
            Next
        Next

        ' This count is exact because the grid has no new-row placeholder.
        ToolStripStatusLabel1.Text = DataGridView1.Rows.Count & "件の一式が見つかりました"
    End Sub

    ''' <summary>
    ''' Genre and name ("genre,name") of every part marked "○" in the exclude files. The files have
    ''' no header.
    ''' </summary>
    Private Function exclude_read() As List(Of String)
        Dim exclude As New List(Of String)
        Dim pass As String
        Dim str As String
        Dim strsp() As String
        Dim sr As System.IO.StreamReader

        ' Each kind has its own file, and every one of them is opened, so the search needs all
        ' thirteen files to exist.
        For Each kind As String In {"short", "long", "buster", "hammer", "spear", "scythe", "blast", "assault", "sniper", "shot", "back", "shield", "tower"}
            pass = "db/set/exclude/exclude_" & kind & ".csv"
            sr = New System.IO.StreamReader(pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
            str = sr.ReadLine()
            Do Until IsNothing(str)
                strsp = str.Split(","c)
                ' The key "genre,name" is built the same way as in jinki_read, so exclude.Contains
                ' matches a part only when both its genre and its name are equal.
                If strsp(2) = "○" Then exclude.Add(strsp(0) & "," & strsp(1))
                str = sr.ReadLine()
            Loop
            sr.Close()
        Next
        Return exclude
    End Function

    ''' <summary>
    ''' Reads one part file (header skipped) and makes a jinki_data of each part not left out. Its
    ''' line is "genre,name" and the four skill/level pairs from column skill_col written as
    ''' "skill LvN", an empty slot as an empty column.
    ''' </summary>
    Private Function jinki_read(path As String, skill_col As Integer, exclude As List(Of String)) As List(Of jinki_data)
        Dim jinki As New List(Of jinki_data)
        Dim str As String
        Dim tokens() As String
        Dim line As String
        Dim sr As New System.IO.StreamReader(path, System.Text.Encoding.GetEncoding("Shift-JIS"))

        ' The first read drops the header row.
        str = sr.ReadLine()
        str = sr.ReadLine()
        While IsNothing(str) = False
            tokens = str.Split(",")
            If str = "" Then
            ElseIf exclude.Contains(tokens(0) & "," & tokens(1)) = False Then
                line = tokens(0) & "," & tokens(1)
                ' i takes skill_col, +2, +4 and +6, reading a name at i and its level at i+1; for
                ' the gun file (9), names come from 9, 11, 13 and 15 and levels from 10, 12, 14
                ' and 16.
                For i As Integer = skill_col To skill_col + 6 Step 2
                    ' An empty slot still adds a comma, so each line keeps six fields; "A" at Lv 3
                    ' in the first slot only gives "genre,name,A Lv3,,,".
                    If tokens(i) = "" Then
                        line += ","
                    Else
                        line += "," & tokens(i) & " Lv" & tokens(i + 1)
                    End If
                Next
                jinki.Add(New jinki_data(line))
            End If
            str = sr.ReadLine()
        End While
        sr.Close()

        Return jinki
    End Function

    ''' <summary>
    ''' True when the set's summed level of every chosen skill reaches the chosen level. Jinki_set
    ''' keeps its skills only as the "skill LvN," text of show_skills, so the check is made here.
    ''' </summary>
    Private Function set_check(jset As Jinki_set, skill_names As List(Of String), skill_lvs As List(Of String)) As Boolean
        ' Empty entries come out of this split as "", giving sp(0) = "", which matches no chosen
        ' name, so sp(1) is never read for them.
        Dim set_skills() As String = jset.show_skills().Split(",")
        Dim sp() As String
        Dim found As Boolean

        For i As Integer = 0 To skill_names.Count - 1
            found = False
            For Each s As String In set_skills
                sp = s.Split(" ")
                If sp(0) = skill_names(i) Then
                    ' For example, if Lv 3 is chosen and the set shows "A Lv5", then 5 >= 3 and
                    ' the skill counts as met; any one matching entry reaching the level is
                    ' enough.
                    If Integer.Parse(sp(1).Replace("Lv", "")) >= Integer.Parse(skill_lvs(i)) Then found = True
                End If
            Next
            ' The first unmet skill rejects the set, so a set passes only when every chosen skill
            ' is met.
            If Not found Then Return False
        Next
        Return True
    End Function

    '表示用：空の項目を除いたスキル一覧
    Private Function skills_show(jset As Jinki_set) As String
        ' Non-empty entries are joined with "、", so ",A Lv3,,B Lv1" becomes "A Lv3、B Lv1".
        Dim temp As String = ""
        For Each s As String In jset.show_skills().Split(",")
            If s <> "" Then
                If temp <> "" Then temp += "、"
                temp += s
            End If
        Next
        Return temp
    End Function

    '除外武器設定
    Private Sub Button2_Click(sender As Object, e As System.EventArgs) Handles Button2.Click
        Dim T_exclude As exclude_weapon

        ' ShowDialog blocks this form until the exclude dialog closes; a form shown this way is
        ' not disposed when it closes, hence the Dispose call.
        T_exclude = New exclude_weapon()
        T_exclude.ShowDialog(Me)
        T_exclude.Dispose()
    End Sub

    ''' <summary>
    ''' Each hint handler serves all four boxes of its row and only writes status-bar text.
    ''' </summary>
    Private Sub ComboBox1_MouseEnter(sender As [Object], e As System.EventArgs) Handles ComboBox1.MouseEnter, ComboBox2.MouseEnter, ComboBox3.MouseEnter, ComboBox4.MouseEnter
        ToolStripStatusLabel1.Text = "スキルのカテゴリを選択してください"
    End Sub

    Private Sub skill1_MouseEnter(sender As [Object], e As System.EventArgs) Handles skill1.MouseEnter, skill2.MouseEnter, skill3.MouseEnter, skill4.MouseEnter
        ToolStripStatusLabel1.Text = "スキルを選択してください"
    End Sub

    Private Sub lv1_MouseEnter(sender As [Object], e As System.EventArgs) Handles lv1.MouseEnter, lv2.MouseEnter, lv3.MouseEnter, lv4.MouseEnter
        ToolStripStatusLabel1.Text = "一式で必要なスキルレベルを選択してください"
    End Sub

    Private Sub gan_Sim_MouseEnter(sender As Object, e As System.EventArgs) Handles MyBase.MouseEnter
        ToolStripStatusLabel1.Text = "スキルから刀身・銃身・装甲の一式を検索します"
    End Sub

    Private Sub Button1_MouseEnter(sender As Object, e As System.EventArgs) Handles Button1.MouseEnter
        ToolStripStatusLabel1.Text = "選択したスキルのレベルをすべて満たす一式を検索します"
    End Sub

    Private Sub Button2_MouseEnter(sender As Object, e As System.EventArgs) Handles Button2.MouseEnter
        ToolStripStatusLabel1.Text = "検索から除外する武器を設定します"
    End Sub

    Private Sub DataGridView1_MouseEnter(sender As Object, e As System.EventArgs) Handles DataGridView1.MouseEnter
        ToolStripStatusLabel1.Text = "条件を満たす一式が表示されます"
    End Sub
End Class
