''' <summary>
''' A Windows Forms dialog that adds a customised weapon as a new row in one of three Shift-JIS CSV
''' files, one each for blades, guns and shields. Picking a category fills the genre list. Changing
''' the genre or rank reloads the list of base weapons from that category's file. Picking a base
''' weapon copies its stats, element values and four skill/level pairs into editable fields. An
''' optional boost raises the attack or defence values once. Registering first checks that the name
''' is not already in the file, then appends a row in the same column layout that the loaders read
''' back.
''' </summary>
Public Class weapon_set
    ''' <summary>
    ''' Relative paths to the CSV data files, set in the Load handler; the sword, gun and shield
    ''' paths hold the same strings that the handlers below also write out literally.
    ''' </summary>
    Public sword_pass As String
    Public gun_pass As String
    Public shield_pass As String
    Public skill_pass As String
    Public unit_pass As String
    Public max_skill_slot As Integer

    ''' <summary>
    ''' Sets up the fixed-size dialog and the starting choices so that the form opens on the blade
    ''' category with rank 15 and every element shown as "－".
    ''' </summary>
    Private Sub weapon_set_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MaximizeBox = False
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Me.AcceptButton = Button1
        Me.sword_pass = "db/sword.csv"
        Me.gun_pass = "db/gun.csv"
        Me.shield_pass = "db/shield.csv"
        Me.skill_pass = "db/skill_ex.csv"
        Me.unit_pass = "db/burst.csv"
        Me.max_skill_slot = 15

        '最初期値の代入
        category.Items.Add("刀身")
        category.Items.Add("銃身")
        category.Items.Add("装甲")
        category.Text = "刀身"

        genre.Text = "ショートブレード"

        ' Offers ranks 1 to 15; the rank text is compared as a string with the third CSV column
        ' when filtering base weapons.
        For i As Integer = 1 To 15
            rank.Items.Add(i.ToString)
        Next

        rank.Text = "15"

        fire.Text = "－"
        ice.Text = "－"
        thunder.Text = "－"
        god.Text = "－"

        ' Each skill level box offers the 21 values from -10 to 10.
        For i As Integer = -10 To 10
            lv1.Items.Add(i.ToString)
            lv2.Items.Add(i.ToString)
            lv3.Items.Add(i.ToString)
            lv4.Items.Add(i.ToString)
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the genre list for the chosen category and selects its first genre, so the genre
    ''' box never keeps a genre from another category.
    ''' </summary>
    Private Sub category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles category.SelectedIndexChanged
        genre.Items.Clear()
        If category.SelectedItem = "刀身" Then
            genre.Items.Add("ショートブレード")
            genre.Items.Add("ロングブレード")
            genre.Items.Add("バスターブレード")
            genre.Items.Add("ブーストハンマー")
            genre.Items.Add("チャージスピア")
            genre.Items.Add("ヴァリアントサイズ")
            genre.Text = "ショートブレード"
        ElseIf category.SelectedItem = "銃身" Then
            genre.Items.Add("スナイパー")
            genre.Items.Add("ブラスト")
            genre.Items.Add("アサルト")
            genre.Items.Add("ショットガン")
            genre.Text = "スナイパー"
        ElseIf category.SelectedItem = "装甲" Then
            genre.Items.Add("バックラー")
            genre.Items.Add("シールド")
            genre.Items.Add("タワーシールド")
            genre.Text = "バックラー"
        End If
    End Sub

    ''' <summary>
    ''' Runs when either the genre or the rank changes. It relabels the stat fields for the
    ''' category: blades show cut, crush and pierce; guns hide pierce; shields keep one field, used
    ''' as defence. It then refills the base weapon list with the name (column 1) of each row whose
    ''' genre (column 0) and rank (column 2) match.
    ''' </summary>
    Private Sub genre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles genre.SelectedIndexChanged, rank.SelectedIndexChanged
        If category.Text = "刀身" Then
            Label6.Text = "切断攻撃力"
            Label7.Text = "破砕攻撃力"
            Label8.Text = "貫通攻撃力"
            Label7.Visible = True
            clash.Visible = True
            Label8.Visible = True
            spear.Visible = True
            Dim chara() As String
            Dim show As String

            ' The whole file is read line by line on every change; nothing is cached between
            ' calls.
            Dim sw As New System.IO.StreamReader("db/sword.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            show = sw.ReadLine()
            base_jinki.Items.Clear()
            Do Until IsNothing(show)
                chara = show.Split(",")
                If chara(0) = genre.Text And chara(2) = rank.Text Then
                    base_jinki.Items.Add(chara(1))
                End If
                show = sw.ReadLine()
            Loop
            sw.Close()

        ElseIf category.Text = "銃身" Then
            Label6.Text = "切断攻撃力"
            Label7.Text = "破砕攻撃力"
            Label7.Visible = True
            clash.Visible = True
            Label8.Visible = False
            spear.Visible = False
            Dim chara() As String
            Dim show As String
            Dim gu As New System.IO.StreamReader("db/gun.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            show = gu.ReadLine()
            base_jinki.Items.Clear()
            Do Until IsNothing(show)
                chara = show.Split(",")
                If chara(0) = genre.Text And chara(2) = rank.Text Then
                    base_jinki.Items.Add(chara(1))
                End If
                show = gu.ReadLine()
            Loop
            gu.Close()

        ElseIf category.Text = "装甲" Then
            ' For shields the "cut" field holds the defence value, which is why later code reads
            ' it from column 3 like the attack of the other categories.
            Label6.Text = "防御力"
            Label7.Visible = False
            clash.Visible = False
            Label8.Visible = False
            spear.Visible = False
            Dim chara() As String
            Dim show As String
            Dim sh As New System.IO.StreamReader("db/shield.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            show = sh.ReadLine()
            base_jinki.Items.Clear()
            Do Until IsNothing(show)
                chara = show.Split(",")
                If chara(0) = genre.Text And chara(2) = rank.Text Then
                    base_jinki.Items.Add(chara(1))
                End If
                show = sh.ReadLine()
            Loop
            sh.Close()
        End If
    End Sub

    ''' <summary>
    ''' Registers the entry only when nameCheck finds no row already using the name. The row layout
    ''' depends on the category: blades write cut, crush and pierce; guns omit pierce; shields omit
    ''' both crush and pierce. Each row then has four elements, four skill/level pairs and two fixed
    ''' tag columns.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If category.Text = "刀身" Then
            If nameCheck(customName.Text, Me.sword_pass, "db/sword.csv") = True Then
                Try
                    ' Appends in Shift-JIS, the encoding every reader here decodes.
                    Dim sw As New System.IO.StreamWriter("db/sword.csv", True, System.Text.Encoding.GetEncoding("shift_jis"))
                    ' The newline is written before the row, not after it. This ends the file's
                    ' previous last line, and the new row is left without a trailing newline for
                    ' the next append to close. If the file already ended in a newline, a blank
                    ' line results, which nameCheck skips.
                    sw.WriteLine("")
                    ' Field order must match the column indexes read in
                    ' base_jinki_SelectedIndexChanged: genre 0, name 1, rank 2, stats from 3, then
                    ' elements, then skill/level pairs.
                    sw.Write(genre.Text & "," & customName.Text & "," & rank.Text & "," & cut.Text & "," & clash.Text & "," & spear.Text & "," & fire.Text & "," & ice.Text & "," & thunder.Text & "," & god.Text & "," & skill1.Text & "," & lv1.Text & "," & skill2.Text & "," & lv2.Text & "," & skill3.Text & "," & lv3.Text & "," & skill4.Text & "," & lv4.Text & ",【カスタム神機】,合成")
                    sw.Flush()
                    sw.Close()
                    MsgBox("登録しました")
                Catch ex As Exception
                    MsgBox("ファイルに書き込めませんでした")
                End Try
            End If
        ElseIf category.Text = "銃身" Then
            If nameCheck(customName.Text, Me.gun_pass, "db/gun.csv") = True Then
                Try
                    Dim gu As New System.IO.StreamWriter("db/gun.csv", True, System.Text.Encoding.GetEncoding("shift_jis"))
                    gu.WriteLine("")
                    ' Gun layout: the same as the blade layout but without the pierce column, so
                    ' each later column shifts left by one.
                    gu.Write(genre.Text & "," & customName.Text & "," & rank.Text & "," & cut.Text & "," & clash.Text & "," & fire.Text & "," & ice.Text & "," & thunder.Text & "," & god.Text & "," & skill1.Text & "," & lv1.Text & "," & skill2.Text & "," & lv2.Text & "," & skill3.Text & "," & lv3.Text & "," & skill4.Text & "," & lv4.Text & ",【カスタム神機】,合成")
                    gu.Flush()
                    gu.Close()
                    MsgBox("登録しました")
                Catch ex As Exception
                    MsgBox("ファイルに書き込めませんでした")
                End Try
            End If
        ElseIf category.Text = "装甲" Then
            If nameCheck(customName.Text, Me.shield_pass, "db/shield.csv") = True Then
                Try
                    Dim sh As New System.IO.StreamWriter("db/shield.csv", True, System.Text.Encoding.GetEncoding("shift_jis"))
                    sh.WriteLine("")
                    ' Shield layout: after rank comes only the defence value (held in the cut
                    ' field), so the elements start at column 4.
                    sh.Write(genre.Text & "," & customName.Text & "," & rank.Text & "," & cut.Text & "," & fire.Text & "," & ice.Text & "," & thunder.Text & "," & god.Text & "," & skill1.Text & "," & lv1.Text & "," & skill2.Text & "," & lv2.Text & "," & skill3.Text & "," & lv3.Text & "," & skill4.Text & "," & lv4.Text & ",【カスタム神機】,合成")
                    sh.Flush()
                    sh.Close()
                    MsgBox("登録しました")
                Catch ex As Exception
                    MsgBox("ファイルに書き込めませんでした")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any edit to the name re-enables the register button.
    ''' </summary>
    Private Sub customName_TextChanged(sender As Object, e As EventArgs) Handles customName.TextChanged
        Button1.Enabled = True
    End Sub


    ''' <summary>
    ''' Returns False after showing a message when Name equals column 1 of any row in pass or in
    ''' custom_pass, and returns True otherwise. Every call site passes the same file for both
    ''' arguments, so that file is scanned twice. Each reader is closed before returning on either
    ''' path.
    ''' </summary>
    Private Function nameCheck(Name As String, pass As String, custom_pass As String)
        Dim sw_chara() As String
        Dim chara() As String
        Dim sw_show As String
        Dim show As String
        Dim c As New System.IO.StreamReader(pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
        sw_show = c.ReadLine()
        Do Until IsNothing(sw_show)
            sw_chara = sw_show.Split(",")
            ' A blank line splits into a single empty field; skipping rows whose first field is
            ' empty keeps the lookup of column 1 from running past the array.
            If Not (sw_chara(0) = "") Then
                If Name = sw_chara(1) Then
                    MsgBox("固有の名前を入力してください")
                    c.Close()
                    Return False
                End If
            End If
            sw_show = c.ReadLine()
        Loop
        c.Close()
        ' The second scan uses the same matching rules as the first.
        Dim custom As New System.IO.StreamReader(custom_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
        show = custom.ReadLine()
        Do Until IsNothing(show)
            chara = show.Split(",")
            If Not (chara(0) = "") Then
                If Name = chara(1) Then
                    MsgBox("固有の名前を入力してください")
                    custom.Close()
                    Return False
                End If
            End If
            show = custom.ReadLine()
        Loop
        custom.Close()
        Return True
    End Function

    ''' <summary>
    ''' Lets through only digits, backspace and "-", so a level can be typed as a negative number;
    ''' every other key is swallowed by setting Handled.
    ''' </summary>
    Private Sub lv_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar < "0"c OrElse "9"c < e.KeyChar Then
            If e.KeyChar <> ControlChars.Back AndAlso CStr(e.KeyChar) <> "-" Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The status bar shows a hint for whichever control the pointer enters.
    ''' </summary>
    Private Sub weapon_set_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        ToolStripStatusLabel1.Text = "カスタムした神機をデータベースに追加します"
    End Sub

    Private Sub category_MouseEnter(sender As Object, e As EventArgs) Handles category.MouseEnter
        ToolStripStatusLabel1.Text = "登録したい神機の大カテゴリを選択してください"
    End Sub

    Private Sub rank_MouseEnter(sender As Object, e As EventArgs) Handles rank.MouseEnter
        ToolStripStatusLabel1.Text = "登録したい神機のランクを選択してください"
    End Sub

    Private Sub genre_MouseEnter(sender As Object, e As EventArgs) Handles genre.MouseEnter
        ToolStripStatusLabel1.Text = "登録したい神機の種類を選択してください"
    End Sub

    Private Sub customName_MouseEnter(sender As Object, e As EventArgs) Handles customName.MouseEnter
        ToolStripStatusLabel1.Text = "登録する神機の固有の名前を入力してください"
    End Sub

    Private Sub Button1_MouseEnter(sender As Object, e As EventArgs) Handles Button1.MouseEnter
        ToolStripStatusLabel1.Text = "上記の情報で神機を登録します"
    End Sub

    ''' <summary>
    ''' Loads the selected base weapon's columns into the edit fields. The file is chosen from the
    ''' genre text, not the category. The loop does not stop at a match, so if several rows share
    ''' the name, the last one wins. The copied name is identical to an existing row, so nameCheck
    ''' will reject it until the user edits it.
    ''' </summary>
    Private Sub base_jinki_SelectedIndexChanged(sender As Object, e As EventArgs) Handles base_jinki.SelectedIndexChanged
        If genre.Text = "ショートブレード" Or genre.Text = "ロングブレード" Or genre.Text = "バスターブレード" Or genre.Text = "ブーストハンマー" Or genre.Text = "チャージスピア" Or genre.Text = "ヴァリアントサイズ" Then
            Dim chara() As String
            Dim show As String
            Dim sw As New System.IO.StreamReader("db/sword.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            show = sw.ReadLine()

            Do Until IsNothing(show)
                chara = show.Split(",")
                If base_jinki.Text = chara(1) Then
                    customName.Text = chara(1)
                    ' Blade column mapping: 3 to 5 are the three attack values, 6 to 9 the
                    ' elements, and 10 to 17 the alternating skill names and levels.
                    cut.Text = chara(3)
                    clash.Text = chara(4)
                    spear.Text = chara(5)
                    fire.Text = chara(6)
                    ice.Text = chara(7)
                    thunder.Text = chara(8)
                    god.Text = chara(9)
                    skill1.Text = chara(10)
                    lv1.Text = chara(11)
                    skill2.Text = chara(12)
                    lv2.Text = chara(13)
                    skill3.Text = chara(14)
                    lv3.Text = chara(15)
                    skill4.Text = chara(16)
                    lv4.Text = chara(17)
                End If
                show = sw.ReadLine()
            Loop
            sw.Close()
        ElseIf genre.Text = "アサルト" Or genre.Text = "ショットガン" Or genre.Text = "ブラスト" Or genre.Text = "スナイパー" Then
            Dim chara() As String
            Dim show As String
            Dim gu As New System.IO.StreamReader("db/gun.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            show = gu.ReadLine()
            Do Until IsNothing(show)
                chara = show.Split(",")
                If base_jinki.Text = chara(1) Then
                    customName.Text = chara(1)
                    ' Gun mapping is the blade mapping without pierce, so the elements start at
                    ' column 5 and the skills at column 9.
                    cut.Text = chara(3)
                    clash.Text = chara(4)
                    fire.Text = chara(5)
                    ice.Text = chara(6)
                    thunder.Text = chara(7)
                    god.Text = chara(8)
                    skill1.Text = chara(9)
                    lv1.Text = chara(10)
                    skill2.Text = chara(11)
                    lv2.Text = chara(12)
                    skill3.Text = chara(13)
                    lv3.Text = chara(14)
                    skill4.Text = chara(15)
                    lv4.Text = chara(16)
                End If
                show = gu.ReadLine()
            Loop
            gu.Close()
        ElseIf genre.Text = "バックラー" Or genre.Text = "シールド" Or genre.Text = "タワーシールド" Then
            Dim chara() As String
            Dim show As String
            Dim sh As New System.IO.StreamReader("db/shield.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            show = sh.ReadLine()
            Do Until IsNothing(show)
                chara = show.Split(",")
                If base_jinki.Text = chara(1) Then
                    customName.Text = chara(1)
                    ' Shield mapping: column 3 is defence, the elements are 4 to 7, and the skills
                    ' are 8 to 15.
                    cut.Text = chara(3)
                    fire.Text = chara(4)
                    ice.Text = chara(5)
                    thunder.Text = chara(6)
                    god.Text = chara(7)
                    skill1.Text = chara(8)
                    lv1.Text = chara(9)
                    skill2.Text = chara(10)
                    lv2.Text = chara(11)
                    skill3.Text = chara(12)
                    lv3.Text = chara(13)
                    skill4.Text = chara(14)
                    lv4.Text = chara(15)
                End If
                show = sh.ReadLine()
            Loop
            sh.Close()
        End If
    End Sub

    ''' <summary>
    ''' The boost amount accepts only digits and backspace, so it cannot be negative.
    ''' </summary>
    Private Sub Plus_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Plus.KeyPress
        If e.KeyChar < "0"c OrElse "9"c < e.KeyChar Then
            If e.KeyChar <> ControlChars.Back Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the boost entered in Plus to the current stats, then disables itself. The text
    ''' fields are converted to numbers and the sum is written back as text.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Plus.Text = "" Then Exit Sub
        If genre.Text = "ショートブレード" Or genre.Text = "ロングブレード" Or genre.Text = "バスターブレード" Or genre.Text = "ブーストハンマー" Or genre.Text = "チャージスピア" Or genre.Text = "ヴァリアントサイズ" Then
            customName.Text = customName.Text & " +" & Plus.Text
            ' Blades gain the floor of Plus percent of each attack and get " +N" appended to the
            ' name. For example, cut 200 with Plus 10 gives floor(200 × 0.10) = 20, so the result
            ' is 220.
            cut.Text += Math.Floor(cut.Text * (0.01 * Plus.Text))
            clash.Text += Math.Floor(clash.Text * (0.01 * Plus.Text))
            spear.Text += Math.Floor(spear.Text * (0.01 * Plus.Text))
        ElseIf genre.Text = "アサルト" Or genre.Text = "ショットガン" Or genre.Text = "ブラスト" Or genre.Text = "スナイパー" Then
            ' Guns keep two decimals. Cut 150 with Plus 7 gives 150 × 0.07 = 10.5, then ×100 =
            ' 1050, floored and divided by 100 = 10.5, so the result is 160.5.
            cut.Text += Math.Floor(cut.Text * (0.01 * Plus.Text) * 100) / 100
            clash.Text += Math.Floor(clash.Text * (0.01 * Plus.Text) * 100) / 100
        ElseIf genre.Text = "バックラー" Or genre.Text = "シールド" Or genre.Text = "タワーシールド" Then
            ' Shields gain a flat 6 defence per point. Plus 5 adds 30, whatever the base defence
            ' is.
            cut.Text += 6 * Plus.Text
        End If
        ' Disabling the button stops the boost from being applied twice to values it has already
        ' raised.
        Button2.Enabled = False
    End Sub


End Class
