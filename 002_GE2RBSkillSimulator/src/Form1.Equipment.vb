' Fills the equipment controls of the main form from Shift-JIS CSV files and reacts to choices
' made in them. Each file is read line by line, its first (header) line is skipped and each row is
' split on commas. Choosing a sword or gun lists its skills and those of the weapons in its origin
' chain, which is followed recursively through an origin column. Repeated skills are then removed,
' the first four are ticked and submit_Click recomputes the result. weapon_origin walks the same
' chains to write a text listing into Result. Saved sets in custom/myset.csv are listed and
' restored into the controls, clear_Click resets the controls, and menu items open other forms as
' modal dialogs that are disposed on return.
Imports System.IO
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "変数定義"

#Region "グローバル変数"

#End Region

#End Region


#Region "関数定義"

#Region "汎用"

    ''' <summary>
    ''' Reads skill_pass and returns False at the first row where column 0 equals skillName and
    ''' skillLevel is below the level in column 1. It returns True after the whole file if no such
    ''' row is found. Column 1 is text and is converted to a number for the comparison. Example:
    ''' with a row "X,5", skillCheck("X", 3) gives False and skillCheck("X", 5) gives True; a name
    ''' with no row gives True.
    ''' </summary>
    Private Function skillCheck(ByVal skillName As String, ByVal skillLevel As Integer)

        Dim reader As New StreamReader(skill_pass, Encoding.GetEncoding("Shift-JIS"))
        Dim line As String = reader.ReadLine()
        Dim line_array() As String

        ' The first ReadLine consumed the header; this one reads the first data row, a pattern
        ' used by every reader in this file.
        line = reader.ReadLine()
        Do Until IsNothing(line)

            line_array = line.Split(",")
            If skillName = line_array(0) And skillLevel < line_array(1) Then
                ' The reader is closed before the early return so the file is not left open.
                reader.Close()
                Return False
            End If
            line = reader.ReadLine()
        Loop
        reader.Close()

        Return True

    End Function

#End Region

#End Region


#Region "UI関係"

#Region "素体カテゴリ"


#End Region

#Region "素体選択"

    ''' <summary>
    ''' Appends to Result one block per weapon in the origin chain: a "[Rank r name]" header, then
    ''' one "・skill LvN" line per filled skill slot. genre picks the file and its column layout:
    ''' swords keep skill pairs in 10–17 and the origin in 19, guns in 9–16 and 18, shields in 8–15
    ''' and 17. The chain is followed by calling this method with the origin name, and it ends where
    ''' that name matches no row.
    ''' </summary>
    Public Sub weapon_origin(ByVal weapon As String, ByVal genre As String)

        Dim reader As StreamReader
        Dim line As String
        Dim line_array() As String

        ' For swords the weapon is printed before its origin is followed, so the listing runs from
        ' the chosen weapon back to its first source. Each recursive call opens its own reader on
        ' the same file while the outer reader is still open.
        If genre = "刀身" Then
            reader = New StreamReader(sword_pass, Encoding.GetEncoding("Shift-JIS"))
            line = reader.ReadLine()
            line = reader.ReadLine()

            Do Until IsNothing(line)

                line_array = line.Split(",")

                ' Every row is tested, so a name present in several rows is printed and followed
                ' once per row.
                If line_array(1) = weapon Then
                    Result.Text = Result.Text & System.Environment.NewLine & "　　　[Rank" & line_array(2) & " " & line_array(1) & "]" & System.Environment.NewLine
                    If Not line_array(10) = "" Then
                        Result.Text = Result.Text & "　　　　・" & line_array(10) & " Lv" & line_array(11) & System.Environment.NewLine
                    End If
                    If Not line_array(12) = "" Then
                        Result.Text = Result.Text & "　　　　・" & line_array(12) & " Lv" & line_array(13) & System.Environment.NewLine
                    End If
                    If Not line_array(14) = "" Then
                        Result.Text = Result.Text & "　　　　・" & line_array(14) & " Lv" & line_array(15) & System.Environment.NewLine
                    End If
                    If Not line_array(16) = "" Then
                        Result.Text = Result.Text & "　　　　・" & line_array(16) & " Lv" & line_array(17) & System.Environment.NewLine
                    End If
                    weapon_origin(line_array(19), "刀身")
                End If

                line = reader.ReadLine()
            Loop
            reader.Close()
        ElseIf genre = "銃身" Then
            reader = New StreamReader(gun_pass, Encoding.GetEncoding("Shift-JIS"))
            line = reader.ReadLine()
            line = reader.ReadLine()

            Do Until IsNothing(line)

                line_array = line.Split(",")

                ' A gun row whose origin column reads 合成 is skipped altogether, neither printed
                ' nor followed. Otherwise the recursive call lists the origin first, so gun blocks
                ' come out oldest ancestor first, the opposite order to swords.
                If line_array(1) = weapon And Not line_array(18) = "合成" Then
                    weapon_origin(line_array(18), genre)
                    Result.Text = Result.Text & System.Environment.NewLine & "　　　[Rank" & line_array(2) & " " & line_array(1) & "]" & System.Environment.NewLine
                    If Not line_array(9) = "" Then
                        Result.Text = Result.Text & "　　　　・" & line_array(9) & " Lv" & line_array(10) & System.Environment.NewLine
                    End If
                    If Not line_array(11) = "" Then
                        Result.Text = Result.Text & "　　　　・" & line_array(11) & " Lv" & line_array(12) & System.Environment.NewLine
                    End If
                    If Not line_array(13) = "" Then
                        Result.Text = Result.Text & "　　　　・" & line_array(13) & " Lv" & line_array(14) & System.Environment.NewLine
                    End If
                    If Not line_array(15) = "" Then
                        Result.Text = Result.Text & "　　　　・" & line_array(15) & " Lv" & line_array(16) & System.Environment.NewLine
                    End If
                End If

                line = reader.ReadLine()
            Loop
            reader.Close()

        ElseIf genre = "装甲" Then
            Dim reader_shield As New StreamReader(shield_pass, Encoding.GetEncoding("Shift-JIS"))
            Dim line_shield As String = reader_shield.ReadLine()
            Dim line_shield_array() As String

            line_shield = reader_shield.ReadLine()
            Do Until IsNothing(line_shield)

                line_shield_array = line_shield.Split(",")

                ' Same rule as for guns, with the origin in column 17: a 合成 origin skips the row,
                ' and ancestors are printed before the shield itself.
                If line_shield_array(1) = weapon And Not line_shield_array(17) = "合成" Then
                    weapon_origin(line_shield_array(17), genre)
                    Result.Text = Result.Text & System.Environment.NewLine & "　　　[Rank" & line_shield_array(2) & " " & line_shield_array(1) & "]" & System.Environment.NewLine
                    If Not line_shield_array(8) = "" Then
                        Result.Text = Result.Text & "　　　　・" & line_shield_array(8) & " Lv" & line_shield_array(9) & System.Environment.NewLine
                    End If
                    If Not line_shield_array(10) = "" Then
                        Result.Text = Result.Text & "　　　　・" & line_shield_array(10) & " Lv" & line_shield_array(11) & System.Environment.NewLine
                    End If
                    If Not line_shield_array(12) = "" Then
                        Result.Text = Result.Text & "　　　　・" & line_shield_array(12) & " Lv" & line_shield_array(13) & System.Environment.NewLine
                    End If
                    If Not line_shield_array(14) = "" Then
                        Result.Text = Result.Text & "　　　　・" & line_shield_array(14) & " Lv" & line_shield_array(15) & System.Environment.NewLine
                    End If
                End If

                line_shield = reader_shield.ReadLine()
            Loop
            reader_shield.Close()
        End If
    End Sub

#Region "メニューバー"

#Region "ファイル"

    Private Sub データ追加ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles データ追加ToolStripMenuItem.Click

        ' ShowDialog(Me) blocks until the dialog closes; a form shown this way is not disposed on
        ' close, hence the explicit Dispose.
        Dim form As New weapon_set
        form.ShowDialog(Me)
        form.Dispose()

    End Sub

    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Refresh()
    End Sub

#Region "現在のセットを登録するToolStripMenuItem_Click"
    Private Sub 現在のセットを登録するToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 現在のセットを登録するToolStripMenuItem.Click
        Dim form As New myset
        form.ShowDialog(Me)
        form.Dispose()
        ' Reloads the saved-set list after the dialog closes, so a set it registered can be picked
        ' at once.
        myset_method()
    End Sub

#End Region

    '定義セットの選択
    Private Sub myset_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles myset.SelectedIndexChanged
        ' Restores the set whose name in column 1 matches the chosen entry. The sword name and
        ' genre come from columns 2 and 3, the gun from 9 and 10, the shield from 16 and 17, and
        ' the unit and parts from 23 to 25. Every matching row is applied, so if several rows
        ' share a name the last one wins.
        Dim reader As New StreamReader("custom/myset.csv", Encoding.GetEncoding("Shift-JIS"))
        Dim line As String = reader.ReadLine()
        Dim line_array() As String

        line = reader.ReadLine()

        Do Until IsNothing(line)

            line_array = line.Split(",")

            If line_array(1) = Me.myset.Text Then

                ' The genre is set before the weapon name. The choice is undone (a drop-down list
                ' ignores Text = "") and its skill list cleared before the saved name is assigned,
                ' so assigning it is always a change of selection.
                genre_sword.Text = line_array(3)
                sword.SelectedIndex = -1
                sword_skill.Items.Clear()
                sword.Text = line_array(2)

                genre_gun.Text = line_array(10)
                gun.SelectedIndex = -1
                gun_skill.Items.Clear()
                gun.Text = line_array(9)

                genre_shield.Text = line_array(17)
                shield.SelectedIndex = -1
                shield_skill.Items.Clear()
                shield.Text = line_array(16)

                ' The saved value is added to the list so it can be shown. Where the list already
                ' holds it, this is a repeat; the Click handlers clear the list, which drops these
                ' extra items.
                unit.Items.Add(line_array(23))
                unit.Text = line_array(23)
                parts1.Items.Add(line_array(24))
                parts1.Text = line_array(24)
                parts2.Items.Add(line_array(25))
                parts2.Text = line_array(25)
                ' Label14 shows the loaded set name after a colon; clear_Click resets it to the
                ' bare colon.
                Label14.Text = "：" & line_array(1)

            End If

            line = reader.ReadLine()

        Loop

        reader.Close()

        ' Runs even when no row matched, so the result is recomputed from whatever the controls
        ' hold.
        submit_Click()

    End Sub

    ''' <summary>
    ''' Fills the saved-set list from column 1 of custom/myset.csv. It also runs on every click on
    ''' the list, so sets written by the registration dialog appear without a restart. The list is
    ''' cleared first to avoid repeats.
    ''' </summary>
    Private Sub myset_method() Handles myset.Click

        myset.Items.Clear()
        Dim reader As New StreamReader("custom/myset.csv", Encoding.GetEncoding("Shift-JIS"))
        Dim line As String = reader.ReadLine()
        Dim line_array() As String
        Dim item As String

        line = reader.ReadLine()

        Do Until IsNothing(line)

            line_array = line.Split(",")
            ' Column 1 holds the set name, the same column myset_SelectedIndexChanged matches
            ' against.
            item = line_array(1)

            myset.Items.Add(item)
            line = reader.ReadLine()
        Loop

        reader.Close()

    End Sub

    '結果部分のコピー
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' SelectAll sets the selection; the length check keeps Copy from running when Result is
        ' empty.
        Result.SelectAll()
        If Result.SelectionLength > 0 Then
            Result.Copy()
        End If
    End Sub

    '逆引きメニュー
    Private Sub スキル逆引きToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スキル逆引きToolStripMenuItem1.Click
        Dim form As New weapon_reverse
        form.ShowDialog(Me)
        form.Dispose()
    End Sub

    Private Sub clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clear.Click
        ' Empties the three weapon lists before the rest of the controls are reset.
        sword.Items.Clear()
        gun.Items.Clear()
        shield.Items.Clear()

        ' Calling the Click handlers reloads the unit and parts lists from their files, which also
        ' drops any items added when a saved set was loaded.
        unit_Click(sender, e)
        parts1_Click(sender, e)
        parts2_Click(sender, e)
        ba.SelectedIndex = -1

        genre_sword.Text = "すべて"
        genre_gun.Text = "すべて"
        genre_shield.Text = "すべて"

        rank_sword.Text = "-"
        rank_gun.Text = "-"
        rank_shield.Text = "-"
        Label14.Text = "："

        ' If this changes the selected category, ba_category_SelectedIndexChanged refills ba; otherwise
        ' ba keeps its list.
        ba_category.Text = "ショートブレード"

        ' The genre handlers are called directly because assigning the text a list already shows
        ' does not change its selected index. Without these calls they would not run when a genre
        ' was already すべて.
        genre_sword_SelectedIndexChanged(sender, e)
        genre_gun_SelectedIndexChanged(sender, e)
        genre_shield_SelectedIndexChanged(sender, e)
        ' submit_Click runs on the reset controls and Result is cleared afterwards, so the result
        ' box ends empty.
        submit_Click()
        Result.Clear()

    End Sub

#End Region

#End Region
    ''' <summary>
    ''' Refills the unit list from column 0 of unit_pass each time the box is clicked, clearing
    ''' first so entries are not repeated.
    ''' </summary>
    Private Sub unit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unit.Click

        unit.Items.Clear()

        Dim reader As New StreamReader(unit_pass, Encoding.GetEncoding("Shift-JIS"))
        Dim line As String = reader.ReadLine()
        Dim line_array() As String
        Dim item As String

        line = reader.ReadLine()

        Do Until IsNothing(line)

            line_array = line.Split(",")
            item = line_array(0)

            unit.Items.Add(item)
            line = reader.ReadLine()
        Loop

        reader.Close()

    End Sub

    ''' <summary>
    ''' parts1 and parts2 read the same parts_pass file, so both boxes offer the same parts.
    ''' </summary>
    Private Sub parts1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles parts1.Click

        parts1.Items.Clear()

        Dim reader_parts As New StreamReader(parts_pass, Encoding.GetEncoding("Shift-JIS"))
        Dim line_parts As String = reader_parts.ReadLine()
        Dim line_parts_array() As String
        Dim set_parts As String

        line_parts = reader_parts.ReadLine()

        Do Until IsNothing(line_parts)

            line_parts_array = line_parts.Split(",")
            set_parts = line_parts_array(0)

            parts1.Items.Add(set_parts)
            line_parts = reader_parts.ReadLine()
        Loop

        reader_parts.Close()

    End Sub

    Private Sub parts2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles parts2.Click

        parts2.Items.Clear()

        Dim reader_parts As New StreamReader(parts_pass, Encoding.GetEncoding("Shift-JIS"))
        Dim line_parts As String = reader_parts.ReadLine()
        Dim line_parts_array() As String
        Dim set_parts As String

        line_parts = reader_parts.ReadLine()

        Do Until IsNothing(line_parts)

            line_parts_array = line_parts.Split(",")
            set_parts = line_parts_array(0)

            parts2.Items.Add(set_parts)
            line_parts = reader_parts.ReadLine()
        Loop

        reader_parts.Close()

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks an item, not when code sets the
    ''' selection. Programmatic changes, such as restoring a set, therefore recompute through their
    ''' own submit_Click calls.
    ''' </summary>
    Private Sub unit_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unit.SelectionChangeCommitted
        submit_Click()
    End Sub

    Private Sub parts1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles parts1.SelectionChangeCommitted
        submit_Click()
    End Sub

    Private Sub parts2_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles parts2.SelectionChangeCommitted
        submit_Click()
    End Sub

    Private Sub shield_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shield.SelectionChangeCommitted
        submit_Click()
    End Sub

    Private Sub gun_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gun.SelectionChangeCommitted
        submit_Click()
    End Sub

    Private Sub sword_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sword.SelectionChangeCommitted
        submit_Click()
    End Sub

    Private Sub myset_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles myset.SelectionChangeCommitted
        ' myset_SelectedIndexChanged also ends with submit_Click, so a user's pick of a set
        ' recomputes twice.
        submit_Click()
    End Sub

#Region "セット選手紹介"
    Private Sub 複合スキル登録ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 複合スキル登録ToolStripMenuItem1.Click
        Dim form As New full_set
        form.ShowDialog(Me)
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Lists in ba the column 1 entry of each ba_pass row whose column 0 equals the chosen
    ''' category; clearing first keeps entries from an earlier category out.
    ''' </summary>
    Private Sub ba_category_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ba_category.SelectedIndexChanged

        ba.Items.Clear()

        Dim reader As New StreamReader(ba_pass, Encoding.GetEncoding("Shift-JIS"))
        Dim line As String = reader.ReadLine
        Dim line_array() As String

        line = reader.ReadLine
        Do Until IsNothing(line)
            line_array = line.Split(",")
            If ba_category.Text = line_array(0) Then ba.Items.Add(line_array(1))
            line = reader.ReadLine
        Loop
        reader.Close()

    End Sub

    Private Sub データ検証ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles データ検証ToolStripMenuItem.Click
        Dim form As New ss_checker
        form.ShowDialog(Me)
        form.Dispose()
    End Sub

    Private Sub カテゴリ逆引きToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim form As New category_reverse
        form.ShowDialog(Me)
        form.Dispose()
    End Sub

    ''' <summary>
    ''' For each row named weapon, adds one "skill LvN" item per filled slot to the genre's skill
    ''' checklist. It then calls itself with that row's origin (column 19 for swords, 18 for guns,
    ''' 17 for shields), so the skills of each ancestor are added too. Unlike weapon_origin there is
    ''' no 合成 test; the walk ends only when the origin matches no row, so the chain in the file has
    ''' to end at such a name. Gun and shield items are added unchecked.
    ''' </summary>
    Public Sub weapon_skill_origin(ByVal weapon As String, ByVal genre As String)

        If genre = "刀身" Then
            Dim reader As New StreamReader(sword_pass, Encoding.GetEncoding("Shift-JIS"))
            Dim line As String = reader.ReadLine()
            Dim line_array() As String

            line = reader.ReadLine()
            Do Until IsNothing(line)

                line_array = line.Split(",")

                If line_array(1) = weapon Then
                    If Not line_array(10) = "" Then
                        sword_skill.Items.Add(line_array(10) & " Lv" & line_array(11))
                    End If
                    If Not line_array(12) = "" Then
                        sword_skill.Items.Add(line_array(12) & " Lv" & line_array(13))
                    End If
                    If Not line_array(14) = "" Then
                        sword_skill.Items.Add(line_array(14) & " Lv" & line_array(15))
                    End If
                    If Not line_array(16) = "" Then
                        sword_skill.Items.Add(line_array(16) & " Lv" & line_array(17))
                    End If
                    weapon_skill_origin(line_array(19), "刀身")
                End If

                line = reader.ReadLine()
            Loop
            reader.Close()

        ElseIf genre = "銃身" Then
            Dim reader As New StreamReader(gun_pass, Encoding.GetEncoding("Shift-JIS"))
            Dim line As String = reader.ReadLine()
            Dim line_array() As String

            line = reader.ReadLine()
            Do Until IsNothing(line)

                line_array = line.Split(",")

                If line_array(1) = weapon Then
                    If Not line_array(9) = "" Then
                        gun_skill.Items.Add(line_array(9) & " Lv" & line_array(10), False)
                    End If
                    If Not line_array(11) = "" Then
                        gun_skill.Items.Add(line_array(11) & " Lv" & line_array(12), False)
                    End If
                    If Not line_array(13) = "" Then
                        gun_skill.Items.Add(line_array(13) & " Lv" & line_array(14), False)
                    End If
                    If Not line_array(15) = "" Then
                        gun_skill.Items.Add(line_array(15) & " Lv" & line_array(16), False)
                    End If
                    weapon_skill_origin(line_array(18), "銃身")
                End If

                line = reader.ReadLine()
            Loop
            reader.Close()

        ElseIf genre = "装甲" Then

            Dim reader As New StreamReader(shield_pass, Encoding.GetEncoding("Shift-JIS"))
            Dim line As String = reader.ReadLine()
            Dim line_array() As String

            line = reader.ReadLine()
            Do Until IsNothing(line)

                line_array = line.Split(",")

                If line_array(1) = weapon Then
                    If Not line_array(8) = "" Then
                        shield_skill.Items.Add(line_array(8) & " Lv" & line_array(9), False)
                    End If
                    If Not line_array(10) = "" Then
                        shield_skill.Items.Add(line_array(10) & " Lv" & line_array(11), False)
                    End If
                    If Not line_array(12) = "" Then
                        shield_skill.Items.Add(line_array(12) & " Lv" & line_array(13), False)
                    End If
                    If Not line_array(14) = "" Then
                        shield_skill.Items.Add(line_array(14) & " Lv" & line_array(15), False)
                    End If
                    weapon_skill_origin(line_array(17), "装甲")
                End If

                line = reader.ReadLine()
            Loop
            reader.Close()

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds sword_skill for the chosen sword. It adds the sword's own skills, then those of its
    ''' origin chain, removes repeats, ticks the first four items and recomputes the result.
    ''' </summary>
    Private Sub sword_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sword.SelectedIndexChanged

        sword_skill.Items.Clear()
        Dim reader As New StreamReader(sword_pass, Encoding.GetEncoding("Shift-JIS"))
        Dim line As String = reader.ReadLine()
        Dim line_array() As String

        line = reader.ReadLine()
        Do Until IsNothing(line)

            line_array = line.Split(",")

            ' A blank line splits into a single field, so it is skipped before column 1 is read.
            If Not line = "" Then
                If sword.Text = line_array(1) Then
                    If Not line_array(10) = "" Then
                        sword_skill.Items.Add(line_array(10) & " Lv" & line_array(11))
                    End If
                    If Not line_array(12) = "" Then
                        sword_skill.Items.Add(line_array(12) & " Lv" & line_array(13))
                    End If
                    If Not line_array(14) = "" Then
                        sword_skill.Items.Add(line_array(14) & " Lv" & line_array(15))
                    End If
                    If Not line_array(16) = "" Then
                        sword_skill.Items.Add(line_array(16) & " Lv" & line_array(17))
                    End If
                End If
            End If

            line = reader.ReadLine()
        Loop
        reader.Close()

        ' This adds the sword's own skills a second time, followed by its ancestors' skills; the
        ' duplicate pass below keeps one copy of each.
        weapon_skill_origin(sword.Text, "刀身")

        'すでにあるスキルを消す
        Dim cnt, cnt2 As Integer
        ' Blanks each item that appears again later, so the last copy survives. Example: [A Lv1, B
        ' Lv2, A Lv1, C Lv3] becomes ["", B Lv2, A Lv1, C Lv3], then [B Lv2, A Lv1, C Lv3] after
        ' removal. Real items always contain " Lv", so only blanked ones are empty.
        For cnt = 0 To sword_skill.Items.Count - 1
            For cnt2 = cnt + 1 To sword_skill.Items.Count - 1
                If sword_skill.Items.Item(cnt) = sword_skill.Items.Item(cnt2) Then
                    sword_skill.Items.Item(cnt) = ""
                End If
            Next
        Next

        ' Removal runs from the end so deleting an item does not shift the indexes still to be
        ' visited.
        For cnt = sword_skill.Items.Count - 1 To 0 Step -1
            If sword_skill.Items.Item(cnt) = "" Then
                sword_skill.Items.RemoveAt(cnt)
            End If
        Next

        'checkをつける
        If sword_skill.Items.Count >= 4 Then
            ' Ticks the first four items, or all of them if there are fewer: six items tick 0 to
            ' 3, two items tick 0 and 1, and an empty list ticks nothing; the rest stay as added.
            sword_skill.SetItemChecked(0, True)
            sword_skill.SetItemChecked(1, True)
            sword_skill.SetItemChecked(2, True)
            sword_skill.SetItemChecked(3, True)
        ElseIf sword_skill.Items.Count >= 3 Then
            sword_skill.SetItemChecked(0, True)
            sword_skill.SetItemChecked(1, True)
            sword_skill.SetItemChecked(2, True)
        ElseIf sword_skill.Items.Count >= 2 Then
            sword_skill.SetItemChecked(0, True)
            sword_skill.SetItemChecked(1, True)
        ElseIf sword_skill.Items.Count >= 1 Then
            sword_skill.SetItemChecked(0, True)
        End If

        submit_Click()

    End Sub

    ''' <summary>
    ''' Same steps as sword_SelectedIndexChanged, for gun_skill, with skill pairs in columns 9–16.
    ''' The gun's own skills are added checked here, but weapon_skill_origin adds them again
    ''' unchecked, and the duplicate pass keeps those later copies. The ticks therefore come only
    ''' from the step at the end.
    ''' </summary>
    Private Sub gun_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gun.SelectedIndexChanged

        gun_skill.Items.Clear()
        Dim reader As New StreamReader(gun_pass, Encoding.GetEncoding("Shift-JIS"))
        Dim line As String = reader.ReadLine()
        Dim line_array() As String

        line = reader.ReadLine()
        Do Until IsNothing(line)

            line_array = line.Split(",")

            If gun.Text = line_array(1) Then
                If Not line_array(9) = "" Then
                    gun_skill.Items.Add(line_array(9) & " Lv" & line_array(10), True)
                End If
                If Not line_array(11) = "" Then
                    gun_skill.Items.Add(line_array(11) & " Lv" & line_array(12), True)
                End If
                If Not line_array(13) = "" Then
                    gun_skill.Items.Add(line_array(13) & " Lv" & line_array(14), True)
                End If
                If Not line_array(15) = "" Then
                    gun_skill.Items.Add(line_array(15) & " Lv" & line_array(16), True)
                End If
            End If

            line = reader.ReadLine()
        Loop
        reader.Close()

        weapon_skill_origin(gun.Text, "銃身")

        'すでにあるスキルを消す
        Dim cnt, cnt2 As Integer
        ' Same keep-last duplicate pass as for swords, followed by the same backward removal.
        For cnt = 0 To gun_skill.Items.Count - 1
            For cnt2 = cnt + 1 To gun_skill.Items.Count - 1
                If gun_skill.Items.Item(cnt) = gun_skill.Items.Item(cnt2) Then
                    gun_skill.Items.Item(cnt) = ""
                End If
            Next
        Next

        For cnt = gun_skill.Items.Count - 1 To 0 Step -1
            If gun_skill.Items.Item(cnt) = "" Then
                gun_skill.Items.RemoveAt(cnt)
            End If
        Next

        'checkをつける
        If gun_skill.Items.Count >= 4 Then
            ' Ticks the first four items, or fewer if the list is shorter, as for swords;
            ' submit_Click then recomputes with them.
            gun_skill.SetItemChecked(0, True)
            gun_skill.SetItemChecked(1, True)
            gun_skill.SetItemChecked(2, True)
            gun_skill.SetItemChecked(3, True)
        ElseIf gun_skill.Items.Count >= 3 Then
            gun_skill.SetItemChecked(0, True)
            gun_skill.SetItemChecked(1, True)
            gun_skill.SetItemChecked(2, True)
        ElseIf gun_skill.Items.Count >= 2 Then
            gun_skill.SetItemChecked(0, True)
            gun_skill.SetItemChecked(1, True)
        ElseIf gun_skill.Items.Count >= 1 Then
            gun_skill.SetItemChecked(0, True)
        End If

        submit_Click()

    End Sub

#End Region

#End Region

#End Region

End Class
