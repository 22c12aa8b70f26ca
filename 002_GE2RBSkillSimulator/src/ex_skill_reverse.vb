''' <summary>
''' A search window that takes up to four skills, picked from category-filtered lists, and lists the
''' rows of db/ex_skill.csv that contain any of them. Each of the four category combo boxes refills
''' its own skill list from db/skill.csv whenever its selection changes. Button1 scans ex_skill.csv
''' and writes matching rows into DataGridView1, colouring the skill and value cells of the selected
''' skills by the sign of the value. Button2 refills the four category boxes with the fixed category
''' list and sets each back to すべて. The MouseEnter handlers only put a hint in the status bar.
''' </summary>
Public Class ex_skill_reverse
    Private Sub ex_skill_reverse_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        'ウィンドウの再設定
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle       'ウィンドウサイズ変更不可設定
        DataGridView1.Columns(0).Frozen = True      'スキル名列は固定
        Me.MaximizeBox = False                      'ウィンドウ最大化ボタン無効化
        ' The grid only shows search results, so editing is turned off; Button1 rewrites every row
        ' on each search anyway.
        DataGridView1.ReadOnly = True

        ' All four category boxes get the same thirteen entries, and Button2 repeats them. An
        ' entry other than すべて filters by exact text match against column 5 of skill.csv, so any
        ' change here must match that file's category strings.
        ComboBox1.Items.Add("すべて")
        ComboBox1.Items.Add("体力スキル")
        ComboBox1.Items.Add("オラクルスキル")
        ComboBox1.Items.Add("スタミナスキル")
        ComboBox1.Items.Add("攻撃スキル")
        ComboBox1.Items.Add("防御スキル")
        ComboBox1.Items.Add("動作スキル")
        ComboBox1.Items.Add("救命スキル")
        ComboBox1.Items.Add("状態異常スキル")
        ComboBox1.Items.Add("バースト化スキル")
        ComboBox1.Items.Add("バーストスキル")
        ComboBox1.Items.Add("その他")
        ComboBox1.Items.Add("作戦支援スキル")

        ComboBox1.Text = "すべて" '初期値

        ComboBox2.Items.Add("すべて")
        ComboBox2.Items.Add("体力スキル")
        ComboBox2.Items.Add("オラクルスキル")
        ComboBox2.Items.Add("スタミナスキル")
        ComboBox2.Items.Add("攻撃スキル")
        ComboBox2.Items.Add("防御スキル")
        ComboBox2.Items.Add("動作スキル")
        ComboBox2.Items.Add("救命スキル")
        ComboBox2.Items.Add("状態異常スキル")
        ComboBox2.Items.Add("バースト化スキル")
        ComboBox2.Items.Add("バーストスキル")
        ComboBox2.Items.Add("その他")
        ComboBox2.Items.Add("作戦支援スキル")

        ComboBox2.Text = "すべて" '初期値

        ComboBox3.Items.Add("すべて")
        ComboBox3.Items.Add("体力スキル")
        ComboBox3.Items.Add("オラクルスキル")
        ComboBox3.Items.Add("スタミナスキル")
        ComboBox3.Items.Add("攻撃スキル")
        ComboBox3.Items.Add("防御スキル")
        ComboBox3.Items.Add("動作スキル")
        ComboBox3.Items.Add("救命スキル")
        ComboBox3.Items.Add("状態異常スキル")
        ComboBox3.Items.Add("バースト化スキル")
        ComboBox3.Items.Add("バーストスキル")
        ComboBox3.Items.Add("その他")
        ComboBox3.Items.Add("作戦支援スキル")

        ComboBox3.Text = "すべて" '初期値

        ComboBox4.Items.Add("すべて")
        ComboBox4.Items.Add("体力スキル")
        ComboBox4.Items.Add("オラクルスキル")
        ComboBox4.Items.Add("スタミナスキル")
        ComboBox4.Items.Add("攻撃スキル")
        ComboBox4.Items.Add("防御スキル")
        ComboBox4.Items.Add("動作スキル")
        ComboBox4.Items.Add("救命スキル")
        ComboBox4.Items.Add("状態異常スキル")
        ComboBox4.Items.Add("バースト化スキル")
        ComboBox4.Items.Add("バーストスキル")
        ComboBox4.Items.Add("その他")
        ComboBox4.Items.Add("作戦支援スキル")

        ComboBox4.Text = "すべて" '初期値

    End Sub

    ''' <summary>
    ''' Rebuilds skill1 from skill.csv each time the category changes. The list starts with the
    ''' placeholder －, followed by the column 0 name of every row whose column 5 equals the chosen
    ''' category, or of every row when すべて is chosen.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        skill1.Items.Clear()
        skill1.Items.Add("－")
        skill1.Text = "－"

        Dim spName() As String
        Dim st1 As String
        Dim sr As System.IO.StreamReader

        ' The file is opened by a relative path, so it is resolved against the process's working
        ' directory. It is decoded as Shift-JIS so the Japanese names compare equal to the combo
        ' box strings.
        sr = New System.IO.StreamReader("db/skill.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        st1 = sr.ReadLine
        ' The first ReadLine discards the header row and the second reads the first data row.
        ' ReadLine returns Nothing at end of file, which ends the loop.
        st1 = sr.ReadLine

        While IsNothing(st1) = False
            spName = st1.Split(",")
            ' Blank lines are skipped by this empty branch. VB's Or evaluates both operands, so
            ' every nonblank line must have at least six fields, even when すべて is selected; a
            ' shorter line throws IndexOutOfRangeException.
            If st1 = "" Then
            ElseIf ComboBox1.Text = "すべて" Or ComboBox1.Text = spName(5) Then
                skill1.Items.Add(spName(0))
            End If
            st1 = sr.ReadLine
        End While

        sr.Close()

    End Sub

    ''' <summary>
    ''' Same as the ComboBox1 handler, but it fills skill2 from ComboBox2's category.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        skill2.Items.Clear()
        skill2.Items.Add("－")
        skill2.Text = "－"

        Dim spName() As String
        Dim st2 As String
        Dim sr As System.IO.StreamReader


        sr = New System.IO.StreamReader("db/skill.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        st2 = sr.ReadLine
        st2 = sr.ReadLine

        While IsNothing(st2) = False
            spName = st2.Split(",")
            If st2 = "" Then
            ElseIf ComboBox2.Text = "すべて" Or ComboBox2.Text = spName(5) Then
                skill2.Items.Add(spName(0))
            End If
            st2 = sr.ReadLine
        End While

        sr.Close()
    End Sub

    ''' <summary>
    ''' Same as the ComboBox1 handler, but it fills skill3 from ComboBox3's category.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged_1(sender As Object, e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        skill3.Items.Clear()
        skill3.Items.Add("－")
        skill3.Text = "－"

        Dim spName() As String
        Dim st3 As String
        Dim sr As System.IO.StreamReader

        sr = New System.IO.StreamReader("db/skill.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        st3 = sr.ReadLine
        st3 = sr.ReadLine

        While IsNothing(st3) = False
            spName = st3.Split(",")
            If st3 = "" Then
            ElseIf ComboBox3.Text = "すべて" Or ComboBox3.Text = spName(5) Then
                skill3.Items.Add(spName(0))
            End If
            st3 = sr.ReadLine
        End While

        sr.Close()
    End Sub

    ''' <summary>
    ''' Same as the ComboBox1 handler, but it fills skill4 from ComboBox4's category.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        skill4.Items.Clear()
        skill4.Items.Add("－")
        skill4.Text = "－"

        Dim spName() As String
        Dim st4 As String
        Dim sr As System.IO.StreamReader

        sr = New System.IO.StreamReader("db/skill.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        st4 = sr.ReadLine
        st4 = sr.ReadLine

        While IsNothing(st4) = False
            spName = st4.Split(",")
            If st4 = "" Then
            ElseIf ComboBox4.Text = "すべて" Or ComboBox4.Text = spName(5) Then
                skill4.Items.Add(spName(0))
            End If
            st4 = sr.ReadLine
        End While
        sr.Close()
    End Sub

    ''' <summary>
    ''' Clears the grid and rebuilds it from ex_skill.csv. Column 0 holds the row's name, followed
    ''' by four pairs of skill name and value in columns 1–2, 3–4, 5–6 and 7–8, which are copied to
    ''' the same grid columns.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        DataGridView1.Rows.Clear()
        ' The search is skipped only when all four skill boxes have empty text. The placeholder －
        ' is not empty, so a box left at － still takes part in the matching below.
        If skill1.Text = "" And skill2.Text = "" And skill3.Text = "" And skill4.Text = "" Then
        Else
            DataGridView1.Focus()

            Dim ex_read As System.IO.StreamReader
            ' This is the same Shift-JIS, working-directory-relative reading as for skill.csv, and
            ' the first line read here is again a header.
            ex_read = New System.IO.StreamReader("db/ex_skill.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim str As String
            Dim spName() As String
            Dim n As Integer

            str = ex_read.ReadLine
            str = ex_read.ReadLine
            n = 0 'データ行数取得用

            While IsNothing(str) = False
                ' A row is shown if any of the four selected skills equals any of the row's four
                ' skill-name columns; one hit is enough. Because Or evaluates every operand, each
                ' nonblank line needs at least eight fields, and a shown row needs nine because
                ' the value in column 8 is read.
                spName = str.Split(",")

                'どれか一つ一致したらデータグリッドビューに表示
                If str = "" Then
                ElseIf skill1.Text = spName(1) Or skill1.Text = spName(3) Or skill1.Text = spName(5) Or skill1.Text = spName(7) _
                    Or skill2.Text = spName(1) Or skill2.Text = spName(3) Or skill2.Text = spName(5) Or skill2.Text = spName(7) _
                    Or skill3.Text = spName(1) Or skill3.Text = spName(3) Or skill3.Text = spName(5) Or skill3.Text = spName(7) _
                    Or skill4.Text = spName(1) Or skill4.Text = spName(3) Or skill4.Text = spName(5) Or skill4.Text = spName(7) Then
                    ' Rows are only appended after the Clear above, so n always equals the index
                    ' of the new last row. Lines that don't match leave n unchanged.
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(n).Cells(0).Value = spName(0)
                    DataGridView1.Rows(n).Cells(1).Value = spName(1)
                    DataGridView1.Rows(n).Cells(2).Value = spName(2)
                    ' A pair is coloured only when its own skill name is one of the selected
                    ' skills; the other pairs in the row stay uncoloured. The value is compared as
                    ' text, so only exactly "1" or "-1" gets a colour, and values such as "2" or
                    ' "+1" stay plain.
                    If spName(1) = skill1.Text Or spName(1) = skill2.Text Or spName(1) = skill3.Text Or spName(1) = skill4.Text Then
                        ' Example: with skill1 set to a name found in column 1 and a value of 1 in
                        ' column 2, grid cells 1 and 2 of that row turn LightCoral. A value of -1
                        ' would make them LightBlue instead.
                        If spName(2) = "1" Then
                            DataGridView1.Item(1, n).Style.BackColor = Color.LightCoral
                            DataGridView1.Item(2, n).Style.BackColor = Color.LightCoral
                        ElseIf spName(2) = "-1" Then
                            DataGridView1.Item(1, n).Style.BackColor = Color.LightBlue
                            DataGridView1.Item(2, n).Style.BackColor = Color.LightBlue
                        End If
                    End If

                    DataGridView1.Rows(n).Cells(3).Value = spName(3)
                    DataGridView1.Rows(n).Cells(4).Value = spName(4)
                    ' The same colouring rule is applied to the second pair, columns 3 and 4.
                    If spName(3) = skill1.Text Or spName(3) = skill2.Text Or spName(3) = skill3.Text Or spName(3) = skill4.Text Then
                        If spName(4) = "1" Then
                            DataGridView1.Item(3, n).Style.BackColor = Color.LightCoral
                            DataGridView1.Item(4, n).Style.BackColor = Color.LightCoral
                        ElseIf spName(4) = "-1" Then
                            DataGridView1.Item(3, n).Style.BackColor = Color.LightBlue
                            DataGridView1.Item(4, n).Style.BackColor = Color.LightBlue
                        End If
                    End If

                    DataGridView1.Rows(n).Cells(5).Value = spName(5)
                    DataGridView1.Rows(n).Cells(6).Value = spName(6)
                    ' The same colouring rule is applied to the third pair, columns 5 and 6.
                    If spName(5) = skill1.Text Or spName(5) = skill2.Text Or spName(5) = skill3.Text Or spName(5) = skill4.Text Then
                        If spName(6) = "1" Then
                            DataGridView1.Item(5, n).Style.BackColor = Color.LightCoral
                            DataGridView1.Item(6, n).Style.BackColor = Color.LightCoral
                        ElseIf spName(6) = "-1" Then
                            DataGridView1.Item(5, n).Style.BackColor = Color.LightBlue
                            DataGridView1.Item(6, n).Style.BackColor = Color.LightBlue
                        End If
                    End If

                    DataGridView1.Rows(n).Cells(7).Value = spName(7)
                    DataGridView1.Rows(n).Cells(8).Value = spName(8)
                    ' The same colouring rule is applied to the fourth pair, columns 7 and 8.
                    If spName(7) = skill1.Text Or spName(7) = skill2.Text Or spName(7) = skill3.Text Or spName(7) = skill4.Text Then
                        If spName(8) = "1" Then
                            DataGridView1.Item(7, n).Style.BackColor = Color.LightCoral
                            DataGridView1.Item(8, n).Style.BackColor = Color.LightCoral
                        ElseIf spName(8) = "-1" Then
                            DataGridView1.Item(7, n).Style.BackColor = Color.LightBlue
                            DataGridView1.Item(8, n).Style.BackColor = Color.LightBlue
                        End If
                    End If

                    ' The counter advances only for a shown row, keeping it in step with
                    ' DataGridView1's row count for the next Rows(n) and Item(col, n).
                    n = n + 1
                End If

                '行数分繰り返し
                str = ex_read.ReadLine
            End While
            ex_read.Close()
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As System.EventArgs) Handles Button2.Click
        ' The items are cleared before being re-added, so the lists don't grow on repeated clicks.
        ' The skill boxes and the grid are not touched directly here.
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        ComboBox4.Items.Clear()
        '初期化（コンボボックス）
        ComboBox1.Items.Add("すべて")
        ComboBox1.Items.Add("体力スキル")
        ComboBox1.Items.Add("オラクルスキル")
        ComboBox1.Items.Add("スタミナスキル")
        ComboBox1.Items.Add("攻撃スキル")
        ComboBox1.Items.Add("防御スキル")
        ComboBox1.Items.Add("動作スキル")
        ComboBox1.Items.Add("救命スキル")
        ComboBox1.Items.Add("状態異常スキル")
        ComboBox1.Items.Add("バースト化スキル")
        ComboBox1.Items.Add("バーストスキル")
        ComboBox1.Items.Add("その他")
        ComboBox1.Items.Add("作戦支援スキル")

        ComboBox1.Text = "すべて" '初期値

        ComboBox2.Items.Add("すべて")
        ComboBox2.Items.Add("体力スキル")
        ComboBox2.Items.Add("オラクルスキル")
        ComboBox2.Items.Add("スタミナスキル")
        ComboBox2.Items.Add("攻撃スキル")
        ComboBox2.Items.Add("防御スキル")
        ComboBox2.Items.Add("動作スキル")
        ComboBox2.Items.Add("救命スキル")
        ComboBox2.Items.Add("状態異常スキル")
        ComboBox2.Items.Add("バースト化スキル")
        ComboBox2.Items.Add("バーストスキル")
        ComboBox2.Items.Add("その他")
        ComboBox2.Items.Add("作戦支援スキル")

        ComboBox2.Text = "すべて" '初期値

        ComboBox3.Items.Add("すべて")
        ComboBox3.Items.Add("体力スキル")
        ComboBox3.Items.Add("オラクルスキル")
        ComboBox3.Items.Add("スタミナスキル")
        ComboBox3.Items.Add("攻撃スキル")
        ComboBox3.Items.Add("防御スキル")
        ComboBox3.Items.Add("動作スキル")
        ComboBox3.Items.Add("救命スキル")
        ComboBox3.Items.Add("状態異常スキル")
        ComboBox3.Items.Add("バースト化スキル")
        ComboBox3.Items.Add("バーストスキル")
        ComboBox3.Items.Add("その他")
        ComboBox3.Items.Add("作戦支援スキル")

        ComboBox3.Text = "すべて" '初期値

        ComboBox4.Items.Add("すべて")
        ComboBox4.Items.Add("体力スキル")
        ComboBox4.Items.Add("オラクルスキル")
        ComboBox4.Items.Add("スタミナスキル")
        ComboBox4.Items.Add("攻撃スキル")
        ComboBox4.Items.Add("防御スキル")
        ComboBox4.Items.Add("動作スキル")
        ComboBox4.Items.Add("救命スキル")
        ComboBox4.Items.Add("状態異常スキル")
        ComboBox4.Items.Add("バースト化スキル")
        ComboBox4.Items.Add("バーストスキル")
        ComboBox4.Items.Add("その他")
        ComboBox4.Items.Add("作戦支援スキル")

        ComboBox4.Text = "すべて" '初期値
    End Sub
    ''' <summary>
    ''' One handler serves all four category boxes because their hint text is identical.
    ''' </summary>
    Private Sub ComboBox1_MouseEnter(sender As [Object], e As System.EventArgs) Handles ComboBox1.MouseEnter, ComboBox2.MouseEnter, ComboBox3.MouseEnter, ComboBox4.MouseEnter
        ToolStripStatusLabel1.Text = "スキルのカテゴリを選択してください"
    End Sub


    ''' <summary>
    ''' One handler serves all four skill boxes, showing the same hint for each.
    ''' </summary>
    Private Sub skill1_MouseEnter(sender As [Object], e As System.EventArgs) Handles skill1.MouseEnter, skill2.MouseEnter, skill3.MouseEnter, skill4.MouseEnter
        ToolStripStatusLabel1.Text = "スキルを選択してください"
    End Sub

    ''' <summary>
    ''' This fires when the pointer is over the form's own surface, not over a child control. It
    ''' explains the red and blue colouring that Button1 applies.
    ''' </summary>
    Private Sub ex_skill_reverse_MouseEnter(sender As Object, e As System.EventArgs) Handles MyBase.MouseEnter
        ToolStripStatusLabel1.Text = "スキルから複合したスキルを検索します。プラス数値は赤、マイナス数値は青で表示されます"
    End Sub

    Private Sub Button1_MouseEnter(sender As Object, e As System.EventArgs) Handles Button1.MouseEnter
        ToolStripStatusLabel1.Text = "選択したスキルをすべて含む複合スキルを検索します"
    End Sub

    Private Sub Button2_MouseEnter(sender As Object, e As System.EventArgs) Handles Button2.MouseEnter
        ToolStripStatusLabel1.Text = "条件をクリアします"
    End Sub
End Class
