' Builds a text report in the Result box when the submit button is clicked, from Shift-JIS CSV
' tables for the chosen sword, gun, shield, control unit and two enhancement parts. Every skill
' these grant goes into one shared name/level array at a running index, which advances four rows
' per matched equipment row. The equipment sections must therefore run before the extra-skill
' expansion, the level merge and the output passes that read the array. Weapon slot skills come
' from the ticked entries of the checked lists, while units and parts take theirs from fixed CSV
' column pairs. The report ends with the skills skillCheck accepts (with cap overruns), those it
' rejects, and the chosen BA's details.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each table file is opened, scanned to the end and closed in turn. An exception from a
    ''' missing file or a row with too few columns ends the handler with later sections unwritten,
    ''' while the text already appended stays in Result.
    ''' </summary>
    Private Sub submit_Click() Handles submit.Click
        Dim i As Integer
        Dim s() As String

        ' Each weapon gets exactly four slots below, so more than four ticked skills cannot be
        ' stored. The check returns before Result is cleared, which leaves the previous report
        ' visible.
        If sword_skill.CheckedIndices.Count > 4 Then
            MsgBox("刀身のスキルが多すぎます")
            Exit Sub
        ElseIf gun_skill.CheckedIndices.Count > 4 Then
            MsgBox("銃身のスキルが多すぎます")
            Exit Sub
        ElseIf shield_skill.CheckedIndices.Count > 4 Then
            MsgBox("装甲のスキルが多すぎます")
            Exit Sub
        End If

        ' The report is rebuilt from empty on every click that passes the slot-count checks.
        Result.Clear()
        Dim s_gun() As String
        Dim s_shield() As String
        Dim s_unit() As String
        Dim s_parts1() As String
        Dim s_parts2() As String
        Dim s_ex_skill() As String
        Dim s_ba() As String

        Dim r_sword As String
        Dim r_gun As String
        Dim r_shield As String
        Dim r_unit As String
        Dim r_parts1 As String
        Dim r_parts2 As String
        Dim r_ex_skill As String
        Dim r_ba As String

        Dim j As Long
        Dim m_sword As System.IO.StreamReader
        Dim m_gun As System.IO.StreamReader
        Dim m_shield As System.IO.StreamReader
        Dim m_unit As System.IO.StreamReader
        Dim m_parts As System.IO.StreamReader
        Dim m_parts2 As System.IO.StreamReader
        Dim m_ex_skill As System.IO.StreamReader
        Dim m_ba As System.IO.StreamReader

        ' Column 0 holds a skill name and column 1 its level as text. Rows are filled from index 0
        ' upward through i, and rows never written stay Nothing, which compares equal to "" in the
        ' tests below.
        Dim skill(,) As String


        '//////////////////////刀身//////////////////////
        Result.Text += "/////////////////装備/////////////////" & Environment.NewLine

        ' There are max_skill_slot + 1 rows. The six equipment sections take 24 rows when each
        ' matches once, and every extra-skill match takes four more, so max_skill_slot must leave
        ' room for both or an index error is raised.
        ReDim skill(max_skill_slot, 3)
        i = 0

        ' This is a three-element placeholder. It is replaced by the array from Split whenever a
        ' ticked entry is read, and the "" resets before each slot then write into that array.
        Dim skillSlot(2) As String

        m_sword = New System.IO.StreamReader(sword_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))

        ' The first ReadLine discards the header row; the second loads the first data row.
        r_sword = m_sword.ReadLine
        r_sword = m_sword.ReadLine
        ' ReadLine returns Nothing at end of file, which ends the scan. Every row is compared, so
        ' a name listed twice adds its slots twice and advances i by eight.
        Do Until IsNothing(r_sword)
            ' Plain Split on commas has no quote handling, so a comma inside a field shifts every
            ' later column.
            s = r_sword.Split(",")

            ' Rows whose first column is empty are skipped before the name comparison.
            If s(0) <> "" Then
                ' Only the row whose column 1 equals the selected sword is reported. If none
                ' matches, no rows are written and i does not advance, so later sections start at
                ' the same index.
                If s(1) = sword.SelectedItem Then

                    ' ba_category receives the matched sword's first column.
                    ba_category.Text = s(0)

                    ' Columns 2 to 9 are the rank and then the cut, crush, pierce, fire, ice,
                    ' thunder and divine values, printed in that order.
                    Result.Text += s(1) & "　（Rank" & s(2) & " " & s(0) & "）" & Environment.NewLine _
                    & "　切断：" & s(3) & "　破砕：" & s(4) & "　貫通：" & s(5) & Environment.NewLine _
                    & "　火：" & s(6) & "　氷：" & s(7) & "　雷：" & s(8) & "　神：" & s(9) & Environment.NewLine
                    'スキルスロット１
                    skillSlot(0) = ""
                    ' Both parts are reset so that an unticked slot is stored as an empty name and
                    ' level. That row later counts as a free slot and is skipped by the merge and
                    ' output passes.
                    skillSlot(1) = ""
                    If sword_skill.CheckedItems.Count > 0 Then
                        ' A ticked entry must be a name, a space, then "Lv" and a level. For
                        ' example, "X Lv3" splits into "X" and "Lv3", and removing "Lv" leaves
                        ' "3". An entry with no space yields one element, and indexing (1) then
                        ' throws.
                        skillSlot = sword_skill.CheckedItems(0).ToString.Split(" ")
                        skillSlot(1) = skillSlot(1).Replace("Lv", "")
                    End If

                    ' Slot skills are written at the running index so they sit in the same array
                    ' as the skills from every later section.
                    skill(i, 0) = skillSlot(0)
                    skill(i, 1) = skillSlot(1)

                    Dim j_sword As Integer
                    ' This counts the slots left empty for this sword, from 0 to 4.
                    j_sword = 0
                    ' The per-weapon listing appears only when CheckBox1 is ticked, but the skill
                    ' is stored either way.
                    If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                        Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                    End If
                    If skill(i, 0) = "" Then
                        j_sword = j_sword + 1
                    End If
                    ' i moves on for every slot, filled or not, so each matched sword uses exactly
                    ' four rows.
                    i = i + 1

                    'スキルスロット2
                    skillSlot(0) = ""
                    skillSlot(1) = ""
                    If sword_skill.CheckedItems.Count > 1 Then
                        ' CheckedItems keeps list order, so slot 2 holds the second ticked entry
                        ' from the top of the list, not the second one clicked.
                        skillSlot = sword_skill.CheckedItems(1).Split(" ")
                        skillSlot(1) = skillSlot(1).Replace("Lv", "")
                    End If

                    skill(i, 0) = skillSlot(0)
                    skill(i, 1) = skillSlot(1)

                    If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                        Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                    End If
                    If skill(i, 0) = "" Then
                        j_sword = j_sword + 1
                    End If
                    i = i + 1

                    'スキルスロット3
                    skillSlot(0) = ""
                    skillSlot(1) = ""
                    If sword_skill.CheckedItems.Count > 2 Then
                        skillSlot = sword_skill.CheckedItems(2).Split(" ")
                        skillSlot(1) = skillSlot(1).Replace("Lv", "")
                    End If

                    skill(i, 0) = skillSlot(0)
                    skill(i, 1) = skillSlot(1)

                    If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                        Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                    End If
                    If skill(i, 0) = "" Then
                        j_sword = j_sword + 1
                    End If
                    i = i + 1

                    'スキルスロット4
                    skillSlot(0) = ""
                    skillSlot(1) = ""
                    If sword_skill.CheckedItems.Count > 3 Then
                        skillSlot = sword_skill.CheckedItems(3).Split(" ")
                        skillSlot(1) = skillSlot(1).Replace("Lv", "")
                    End If

                    skill(i, 0) = skillSlot(0)
                    skill(i, 1) = skillSlot(1)

                    If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                        Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                    End If
                    If skill(i, 0) = "" Then
                        j_sword = j_sword + 1
                    End If
                    i = i + 1

                    ' For example, with two ticked skills, slots 3 and 4 stay empty and 2 is
                    ' printed.
                    Result.Text += "　　　　空きスロット：" & j_sword & Environment.NewLine

                    '武器の合成元
                    If CheckBox2.CheckState = CheckState.Checked And s(19) <> "合成" Then
                        weapon_origin(s(19), "刀身")
                    End If
                End If
            End If

            r_sword = m_sword.ReadLine
        Loop
        ' The reader is closed before the next table is opened.
        m_sword.Close()

        '//////////////////////銃身//////////////////////
        m_gun = New System.IO.StreamReader(gun_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))

        r_gun = m_gun.ReadLine
        r_gun = m_gun.ReadLine
        Do Until IsNothing(r_gun)
            s_gun = r_gun.Split(",")
            If s_gun(0) <> "" Then
                ' Gun rows use columns 3 and 4 for gun crush and pierce and columns 5 to 8 for
                ' elements. Unlike the sword section, this one neither sets ba_category nor calls
                ' weapon_origin.
                If s_gun(1) = gun.SelectedItem Then
                    Result.Text += s_gun(1) & "　（Rank" & s_gun(2) & " " & s_gun(0) & "）" & Environment.NewLine _
                    & "　銃破砕：" & s_gun(3) & "　銃貫通：" & s_gun(4) & Environment.NewLine _
                    & "　火：" & s_gun(5) & "　氷：" & s_gun(6) & "　雷：" & s_gun(7) & "　神：" & s_gun(8) & Environment.NewLine
                    'スキルスロット1
                    skillSlot(0) = ""
                    skillSlot(1) = ""
                    If gun_skill.CheckedItems.Count > 0 Then
                        skillSlot = gun_skill.CheckedItems(0).Split(" ")
                        skillSlot(1) = skillSlot(1).Replace("Lv", "")
                    End If

                    skill(i, 0) = skillSlot(0)
                    skill(i, 1) = skillSlot(1)

                    ' The gun's four slots follow the sword's rows, so they start at index 4 when
                    ' one sword matched.
                    Dim j_gun As Integer
                    j_gun = 0
                    If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                        Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                    End If
                    If skill(i, 0) = "" Then
                        j_gun = j_gun + 1
                    End If
                    i = i + 1

                    'スキルスロット2
                    skillSlot(0) = ""
                    skillSlot(1) = ""
                    If gun_skill.CheckedItems.Count > 1 Then
                        skillSlot = gun_skill.CheckedItems(1).Split(" ")
                        skillSlot(1) = skillSlot(1).Replace("Lv", "")
                    End If

                    skill(i, 0) = skillSlot(0)
                    skill(i, 1) = skillSlot(1)

                    If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                        Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                    End If
                    If skill(i, 0) = "" Then
                        j_gun = j_gun + 1
                    End If
                    i = i + 1

                    'スキルスロット3
                    skillSlot(0) = ""
                    skillSlot(1) = ""
                    If gun_skill.CheckedItems.Count > 2 Then
                        skillSlot = gun_skill.CheckedItems(2).Split(" ")
                        skillSlot(1) = skillSlot(1).Replace("Lv", "")
                    End If

                    skill(i, 0) = skillSlot(0)
                    skill(i, 1) = skillSlot(1)

                    If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                        Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                    End If
                    If skill(i, 0) = "" Then
                        j_gun = j_gun + 1
                    End If
                    i = i + 1

                    'スキルスロット4
                    skillSlot(0) = ""
                    skillSlot(1) = ""
                    If gun_skill.CheckedItems.Count > 3 Then
                        skillSlot = gun_skill.CheckedItems(3).Split(" ")
                        skillSlot(1) = skillSlot(1).Replace("Lv", "")
                    End If

                    skill(i, 0) = skillSlot(0)
                    skill(i, 1) = skillSlot(1)

                    If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                        Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                    End If
                    If skill(i, 0) = "" Then
                        j_gun = j_gun + 1
                    End If
                    i = i + 1

                    ' This prints the same free-slot count as the sword section, from the gun's
                    ' own counter.
                    Result.Text += "　　　　空きスロット：" & j_gun & Environment.NewLine
                End If
            End If
            r_gun = m_gun.ReadLine
        Loop
        m_gun.Close()

        '//////////////////////装甲//////////////////////
        m_shield = New System.IO.StreamReader(shield_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))

        r_shield = m_shield.ReadLine
        r_shield = m_shield.ReadLine
        Do Until IsNothing(r_shield)
            s_shield = r_shield.Split(",")
            If s_shield(0) <> "" Then
                ' Shield rows have one base defense value in column 3 and elements in columns 4 to
                ' 7.
                If s_shield(1) = Me.shield.SelectedItem Then
                    Result.Text += s_shield(1) & "　（Rank" & s_shield(2) & " " & s_shield(0) & "）" & Environment.NewLine _
                    & "　基本防御力：" & s_shield(3) & Environment.NewLine _
                    & "　火：" & s_shield(4) & "　氷：" & s_shield(5) & "　雷：" & s_shield(6) & "　神：" & s_shield(7) & Environment.NewLine
                    skillSlot(0) = ""
                    skillSlot(1) = ""
                    If shield_skill.CheckedItems.Count > 0 Then
                        skillSlot = shield_skill.CheckedItems(0).Split(" ")
                        skillSlot(1) = skillSlot(1).Replace("Lv", "")
                    End If

                    skill(i, 0) = skillSlot(0)
                    skill(i, 1) = skillSlot(1)

                    ' Shield slots come next, starting at index 8 when the sword and the gun each
                    ' matched once.
                    Dim j_shield As Integer
                    j_shield = 0
                    If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                        Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                    End If
                    If skill(i, 0) = "" Then
                        j_shield = j_shield + 1
                    End If
                    i = i + 1

                    'スキルスロット2
                    skillSlot(0) = ""
                    skillSlot(1) = ""
                    If shield_skill.CheckedItems.Count > 1 Then
                        skillSlot = shield_skill.CheckedItems(1).Split(" ")
                        skillSlot(1) = skillSlot(1).Replace("Lv", "")
                    End If

                    skill(i, 0) = skillSlot(0)
                    skill(i, 1) = skillSlot(1)

                    If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                        Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                    End If
                    If skill(i, 0) = "" Then
                        j_shield = j_shield + 1
                    End If
                    i = i + 1

                    'スキルスロット3
                    skillSlot(0) = ""
                    skillSlot(1) = ""
                    If shield_skill.CheckedItems.Count > 2 Then
                        skillSlot = shield_skill.CheckedItems(2).Split(" ")
                        skillSlot(1) = skillSlot(1).Replace("Lv", "")
                    End If

                    skill(i, 0) = skillSlot(0)
                    skill(i, 1) = skillSlot(1)

                    If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                        Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                    End If
                    If skill(i, 0) = "" Then
                        j_shield = j_shield + 1
                    End If
                    i = i + 1

                    'スキルスロット4
                    skillSlot(0) = ""
                    skillSlot(1) = ""
                    If shield_skill.CheckedItems.Count > 3 Then
                        skillSlot = shield_skill.CheckedItems(3).Split(" ")
                        skillSlot(1) = skillSlot(1).Replace("Lv", "")
                    End If

                    skill(i, 0) = skillSlot(0)
                    skill(i, 1) = skillSlot(1)

                    If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                        Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                    End If
                    If skill(i, 0) = "" Then
                        j_shield = j_shield + 1
                    End If
                    i = i + 1

                    Result.Text += "　　　　空きスロット：" & j_shield & Environment.NewLine

                    '武器の合成元
                    If CheckBox2.CheckState = CheckState.Checked And s_shield(17) <> "合成" Then
                        weapon_origin(s_shield(17), "装甲")
                    End If
                End If
            End If
            r_shield = m_shield.ReadLine
        Loop
        m_shield.Close()

        '//////////////////////制御ユニット//////////////////////
        m_unit = New System.IO.StreamReader(unit_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))

        r_unit = m_unit.ReadLine
        r_unit = m_unit.ReadLine
        Do Until IsNothing(r_unit)
            s_unit = r_unit.Split(",")
            ' Unit rows have no category column. Column 0 is the name, and the pairs 1-2, 3-4, 5-6
            ' and 7-8 are skill name and level, stored as they are, empty pairs included, so each
            ' matched unit also takes four rows.
            If s_unit(0) = Me.unit.SelectedItem Then
                Result.Text += "制御ユニット：" & s_unit(0) & Environment.NewLine
                skill(i, 0) = s_unit(1)
                skill(i, 1) = s_unit(2)
                If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                    Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                End If
                i = i + 1
                skill(i, 0) = s_unit(3)
                skill(i, 1) = s_unit(4)
                If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                    Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                End If
                i = i + 1
                skill(i, 0) = s_unit(5)
                skill(i, 1) = s_unit(6)
                If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                    Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                End If
                i = i + 1
                skill(i, 0) = s_unit(7)
                skill(i, 1) = s_unit(8)
                If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                    Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                End If
                i = i + 1
            End If
            r_unit = m_unit.ReadLine
        Loop
        m_unit.Close()

        '//////////////////////強化パーツ1//////////////////////
        m_parts = New System.IO.StreamReader(parts_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))

        r_parts1 = m_parts.ReadLine
        r_parts1 = m_parts.ReadLine
        Do Until IsNothing(r_parts1)
            s_parts1 = r_parts1.Split(",")
            If s_parts1(0) = Me.parts1.SelectedItem Then
                Result.Text += "強化パーツ１：" & s_parts1(0) & Environment.NewLine
                skill(i, 0) = s_parts1(1)
                skill(i, 1) = s_parts1(2)
                If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                    Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                End If
                i = i + 1
                skill(i, 0) = s_parts1(3)
                skill(i, 1) = s_parts1(4)
                If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                    Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                End If
                i = i + 1
                skill(i, 0) = s_parts1(5)
                skill(i, 1) = s_parts1(6)
                If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                    Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                End If
                i = i + 1
                skill(i, 0) = s_parts1(7)
                skill(i, 1) = s_parts1(8)
                If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                    Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                End If
                i = i + 1
            End If
            r_parts1 = m_parts.ReadLine
        Loop
        m_parts.Close()

        '//////////////////////強化パーツ2//////////////////////
        m_parts2 = New System.IO.StreamReader(parts_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))

        r_parts2 = m_parts2.ReadLine
        r_parts2 = m_parts2.ReadLine
        Do Until IsNothing(r_parts2)
            s_parts2 = r_parts2.Split(",")
            ' This section is matched against the second parts selection and written after the
            ' first part's rows.
            If s_parts2(0) = Me.parts2.SelectedItem Then
                Result.Text += "強化パーツ２：" & s_parts2(0) & Environment.NewLine
                skill(i, 0) = s_parts2(1)
                skill(i, 1) = s_parts2(2)
                If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                    Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                End If
                i = i + 1
                skill(i, 0) = s_parts2(3)
                skill(i, 1) = s_parts2(4)
                If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                    Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                End If
                i = i + 1
                skill(i, 0) = s_parts2(5)
                skill(i, 1) = s_parts2(6)
                If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                    Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                End If
                i = i + 1
                skill(i, 0) = s_parts2(7)
                skill(i, 1) = s_parts2(8)
                If skill(i, 0) <> "" And CheckBox1.Checked = True Then
                    Result.Text += "　　・" & skill(i, 0) & " Lv" & skill(i, 1) & Environment.NewLine
                End If
                i = i + 1
            End If
            r_parts2 = m_parts2.ReadLine
        Loop
        m_parts2.Close()

        '//////////////////////追加スキル//////////////////////
        m_ex_skill = New System.IO.StreamReader(ex_skill_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))

        r_ex_skill = m_ex_skill.ReadLine
        r_ex_skill = m_ex_skill.ReadLine
        Do Until IsNothing(r_ex_skill)
            ' Column 0 of each extra-skill row names a source skill; columns 1-2, 3-4, 5-6 and 7-8
            ' hold up to four derived skill names with multipliers.
            s_ex_skill = r_ex_skill.Split(",")

            ' Every array row is scanned, including rows written for earlier table rows, so a
            ' derived skill can be expanded again by a later table row. A source skill held in
            ' several array rows expands once for each of them.
            For j = 0 To max_skill_slot Step 1
                If s_ex_skill(0) = skill(j, 0) Then  'スキル名の比較
                    'レベル差分のポイント
                    If s_ex_skill(1) <> "" Then
                        skill(i, 0) = s_ex_skill(1)
                        ' The derived level is the multiplier times the source level, both
                        ' converted implicitly from text. For example, multiplier 2 on a Lv3
                        ' source stores "6".
                        skill(i, 1) = s_ex_skill(2) * skill(j, 1)
                    End If
                    i = i + 1
                    If s_ex_skill(3) <> "" Then
                        skill(i, 0) = s_ex_skill(3)
                        skill(i, 1) = s_ex_skill(4) * skill(j, 1)
                    End If
                    i = i + 1
                    If s_ex_skill(5) <> "" Then
                        skill(i, 0) = s_ex_skill(5)
                        skill(i, 1) = s_ex_skill(6) * skill(j, 1)
                    End If
                    i = i + 1
                    If s_ex_skill(7) <> "" Then
                        skill(i, 0) = s_ex_skill(7)
                        skill(i, 1) = s_ex_skill(8) * skill(j, 1)
                    End If
                    i = i + 1

                    ' Clearing the source name keeps it out of the merge and the accepted-skill
                    ' output. Its level text stays in column 1.
                    skill(j, 0) = ""
                End If
            Next j


            r_ex_skill = m_ex_skill.ReadLine
        Loop
        m_ex_skill.Close()

        Result.Text += Environment.NewLine & "//////////////発動スキル//////////////" & Environment.NewLine
        'スキルレベルの加算
        For i = 0 To max_skill_slot Step 1
            ' Each row is compared with every later row of the same name. The later row receives
            ' the sum and the earlier name is cleared, so the total collects in the last
            ' occurrence. For example, rows 2, 7 and 15 named A with levels 3, 2 and 1 give row 7
            ' = 5, then row 15 = 6.
            For j = i + 1 To max_skill_slot Step 1
                If skill(j, 0) = skill(i, 0) Then
                    ' A same-named row with an empty level is not merged and keeps its name.
                    If Not (skill(j, 1) = "" Or skill(i, 1) = "") Then
                        ' Integer.Parse needs both levels to be whole numbers. A fractional
                        ' product from the expansion, or non-numeric text, throws here.
                        skill(j, 1) = Integer.Parse(skill(j, 1)) + Integer.Parse(skill(i, 1))
                        skill(i, 0) = ""
                    End If
                End If
            Next j
        Next i

        '正しいスキル名であればスキル名とレベルを出力
        For j = 0 To max_skill_slot Step 1
            ' Only rows with both a name and a level are considered, and only pairs that
            ' skillCheck accepts are printed in this section.
            If Not (skill(j, 0) = "" Or skill(j, 1) = "") Then
                If skillCheck(skill(j, 0), skill(j, 1)) Then
                    '///////////////合計のスキルレベルを出力
                    Result.Text += skill(j, 0) & " Lv" & skill(j, 1)

                    'スキルレベル付最高レベル（10）以上の時はオーバーしていることを付け加える
                    '       耐久値　カット　他10
                    If skill(j, 0) = "耐久値上限" Then
                        '//////////拡張スキルが最大値超える
                        If skill(j, 1) > 3 Then
                            ' 耐久値上限 is capped at 3 and only flagged; the amount over the cap is
                            ' not shown.
                            Result.Text += "［オーバー］"
                        End If
                        Result.Text += Environment.NewLine
                    ElseIf skill(j, 0) = "被ダメージカット" Then
                        ' 被ダメージカット is capped at 4, and the level text is compared numerically
                        ' through implicit conversion. For example, Lv6 prints ［2オーバー］.
                        If skill(j, 1) > 4 Then
                            Result.Text += "［" & skill(j, 1) - 4 & "オーバー］"
                        End If
                        Result.Text += Environment.NewLine
                    ElseIf skill(j, 0) = "ノックバック距離" Or skill(j, 0) = "移動速度" Or skill(j, 0) = "耐久値減少防止" Or skill(j, 0) = "【B】アイテム速度" Or skill(j, 0) = "【B】回復アイテム速度" Then
                        ' These five skills share a cap of 5.
                        If skill(j, 1) > 5 Then
                            Result.Text += "［" & skill(j, 1) - 5 & "オーバー］"
                        End If
                        Result.Text += Environment.NewLine
                    ElseIf skill(j, 0) = "救命時攻撃力UP" Or skill(j, 0) = "救命時防御力UP" Or skill(j, 0) = "被救命時攻撃力UP" Or skill(j, 0) = "被救命時防御力UP" Then
                        ' These four skills share a cap of 6.
                        If skill(j, 1) > 6 Then
                            Result.Text += "［" & skill(j, 1) - 6 & "オーバー］"
                        End If
                        Result.Text += Environment.NewLine
                    Else
                        ' Every other accepted skill uses a cap of 10, so Lv13 prints ［3オーバー］.
                        If skill(j, 1) > 10 Then
                            Result.Text += "［" & skill(j, 1) - 10 & "オーバー］"
                        End If
                        Result.Text += Environment.NewLine
                    End If
                Else
                    '//////////////////正しいスキル名でない場合
                    skill(j, 2) = skillCheck(skill(j, 0), skill(j, 1))
                End If
            End If
        Next j

        '//////////////////読み込まれないスキルの出力/////////////////
        Result.Text += Environment.NewLine & "///////付かない or マイナススキル///////" & Environment.NewLine
        ' This pass lists every row with a level that skillCheck rejects. Rows whose names were
        ' cleared by the merge or the expansion still carry a level, so they reach skillCheck here
        ' with an empty name.
        For j = 0 To max_skill_slot Step 1
            If skill(j, 1) <> "" Then
                If Not skillCheck(skill(j, 0), skill(j, 1)) Then
                    Result.Text += skill(j, 0) & " Lv" & skill(j, 1) & Environment.NewLine
                End If
            End If
        Next j


        Result.Text += Environment.NewLine & "///////////////BA・誓約///////////////" & Environment.NewLine
        m_ba = New System.IO.StreamReader(ba_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
        r_ba = m_ba.ReadLine
        ' The header row of the BA table is skipped the same way as for the other tables.
        r_ba = m_ba.ReadLine
        Do Until IsNothing(r_ba)
            s_ba = r_ba.Split(",")
            ' The BA is matched on ba.Text rather than a selected item, so the text in that
            ' control must equal column 1 exactly.
            If s_ba(1) = ba.Text Then
                Result.Text += "BA： " & s_ba(1) & " （" & s_ba(2) & "）"
                If s_ba(3) <> "" Then
                    ' Columns 3-4 and 5-6 are optional labelled entries. Spaces in column 4 become
                    ' plain line breaks, while in column 6 each new line is also indented.
                    Result.Text += Environment.NewLine & " ＜" & s_ba(3) & "）" & Environment.NewLine & "　　" & s_ba(4).Replace(" ", Environment.NewLine)
                End If
                If s_ba(5) <> "" Then
                    Result.Text += Environment.NewLine & " ＜" & s_ba(5) & "）" & Environment.NewLine & "　　" & s_ba(6).Replace(" ", Environment.NewLine & "　　")
                End If
            End If
            r_ba = m_ba.ReadLine
        Loop
        ' The last reader is closed; the report ends with the BA section and nothing further is
        ' appended.
        m_ba.Close()

    End Sub

End Class
