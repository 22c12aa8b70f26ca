' Form1's handlers for the shield picker, the menus, the status-bar hints and the three skill
' check lists. Picking a shield rebuilds the shield_skill check list from the shield CSV, merges
' duplicates, checks the first entries and calls submit_Click. The three skill lists call
' submit_Click on every selection change. Most menu items open another form as a modal dialog. One
' menu item copies custom-weapon rows from an older program's db folder into the current db files.
' MouseEnter handlers put a Japanese hint for the hovered control into ToolStripStatusLabel1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds shield_skill for the shield now named in shield.Text. Each CSV row for that shield
    ''' adds its skills, duplicates are collapsed, and up to four entries are checked.
    ''' </summary>
    Private Sub shield_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shield.SelectedIndexChanged

        Dim data As String()
        Dim line As String
        Dim sr As System.IO.StreamReader

        Dim i As Integer
        Dim j As Integer
        Dim c As Integer

        ' Clearing first drops the previous shield's entries and their check states, so nothing
        ' carries over between selections.
        shield_skill.Items.Clear()

        ' The file named by shield_pass is read as Shift-JIS, so the Japanese names in column 1
        ' compare correctly with shield.Text.
        sr = New System.IO.StreamReader(shield_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
        ' The first line is read and thrown away, so the header row is never matched against a
        ' shield name.
        line = sr.ReadLine
        line = sr.ReadLine

        Try
            While Not IsNothing(line)
                ' A plain comma split has no quote handling. Every row needs at least two fields,
                ' and a matching row needs at least sixteen; a shorter row throws
                ' IndexOutOfRangeException out of the handler.
                data = line.Split(","c)

                ' Every row whose column 1 equals the selected name contributes, not only the
                ' first match.
                If shield.Text = data(1) Then
                    ' Columns 8 to 15 hold up to four name/level pairs, and a blank name skips its
                    ' pair. For example, data(8)="X" and data(9)="2" give the entry "X Lv2".
                    If data(8) <> "" Then
                        shield_skill.Items.Add(data(8) & " Lv" & data(9))
                    End If

                    If data(10) <> "" Then
                        shield_skill.Items.Add(data(10) & " Lv" & data(11))
                    End If

                    If data(12) <> "" Then
                        shield_skill.Items.Add(data(12) & " Lv" & data(13))
                    End If

                    If data(14) <> "" Then
                        shield_skill.Items.Add(data(14) & " Lv" & data(15))
                    End If
                End If

                line = sr.ReadLine
            End While
        Finally
            ' Sitting in Finally, the close also runs when a short row throws inside the loop.
            sr.Close()
        End Try

        ' This call comes after the CSV pass and before the duplicate pass below, so both passes
        ' see the list as it stands at that point.
        weapon_skill_origin(shield.Text, "装甲")

        ' An item is blanked when any later item equals it, so the last copy survives. For
        ' example, [A, B, A] becomes ["", B, A] and then [B, A].
        For i = 0 To shield_skill.Items.Count - 1
            For j = (i + 1) To shield_skill.Items.Count - 1
                If shield_skill.Items.Item(i) = shield_skill.Items.Item(j) Then
                    shield_skill.Items.Item(i) = ""
                End If
            Next
        Next

        ' Walking backwards means each RemoveAt only shifts items that have already been checked.
        For c = shield_skill.Items.Count - 1 To 0 Step -1
            If shield_skill.Items(c) = "" Then
                shield_skill.Items.RemoveAt(c)
            End If
        Next


        ' Checks the first min(count, 4) entries. With three items, indexes 0 to 2 are checked;
        ' with none, nothing is checked.
        If shield_skill.Items.Count >= 4 Then
            shield_skill.SetItemChecked(0, True)
            shield_skill.SetItemChecked(1, True)
            shield_skill.SetItemChecked(2, True)
            shield_skill.SetItemChecked(3, True)

        ElseIf shield_skill.Items.Count >= 3 Then
            shield_skill.SetItemChecked(0, True)
            shield_skill.SetItemChecked(1, True)
            shield_skill.SetItemChecked(2, True)

        ElseIf shield_skill.Items.Count >= 2 Then
            shield_skill.SetItemChecked(0, True)
            shield_skill.SetItemChecked(1, True)

        ElseIf shield_skill.Items.Count >= 1 Then
            shield_skill.SetItemChecked(0, True)
        End If

        ' Ends with the same parameterless submit_Click call that the three skill-list handlers
        ' make.
        submit_Click()
    End Sub

    'ミッション一覧クリック
    Private Sub ミッション一覧ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ミッション一覧ToolStripMenuItem.Click
        Dim T_mission As mission
        T_mission = New mission()
        ' ShowDialog blocks until the dialog closes. A form shown this way is not disposed on
        ' closing, so the explicit Dispose after it releases it; the other menu dialogs below
        ' repeat this pattern.
        T_mission.ShowDialog(Me)
        T_mission.Dispose()
    End Sub

    '複合スキル逆引きクリック
    Private Sub 複合スキル逆引きToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 複合スキル逆引きToolStripMenuItem.Click
        Dim T_ex_skill_reverse As ex_skill_reverse
        T_ex_skill_reverse = New ex_skill_reverse()
        T_ex_skill_reverse.ShowDialog(Me)
        T_ex_skill_reverse.Dispose()
    End Sub

    'InfoLabel
    Private Sub Form1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        ' Hovering over the bare form area restores the general instruction to pick equipment and
        ' press SUBMIT.
        ToolStripStatusLabel1.Text = "各装備を選択して「SUBMIT」ボタンを押してください。"
    End Sub

    Private Sub genre_sword_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles genre_sword.MouseEnter
        ToolStripStatusLabel1.Text = "刀身のカテゴリです"
    End Sub

    Private Sub rank_sword_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rank_sword.MouseEnter
        ToolStripStatusLabel1.Text = "刀身のランクです"
    End Sub
    Private Sub sword_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sword.MouseEnter
        ToolStripStatusLabel1.Text = "刀身を選択してください"
    End Sub

    Private Sub genre_gun_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles genre_gun.MouseEnter
        ToolStripStatusLabel1.Text = "銃身のカテゴリです"
    End Sub

    Private Sub rank_gun_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rank_gun.MouseEnter
        ToolStripStatusLabel1.Text = "銃身のランクです"
    End Sub
    Private Sub gun_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gun.MouseEnter
        ToolStripStatusLabel1.Text = "銃身を選択してください"
    End Sub

    Private Sub genre_shield_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles genre_shield.MouseEnter
        ToolStripStatusLabel1.Text = "装甲のカテゴリです"
    End Sub

    Private Sub rank_shield_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rank_shield.MouseEnter
        ToolStripStatusLabel1.Text = "装甲のランクです"
    End Sub
    Private Sub shield_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shield.MouseEnter
        ToolStripStatusLabel1.Text = "装甲を選択してください"
    End Sub
    Private Sub unit_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unit.MouseEnter
        ToolStripStatusLabel1.Text = "制御ユニットを選択してください"
    End Sub

    ''' <summary>
    ''' One handler serves both upgrade-part pickers, which share the same hint.
    ''' </summary>
    Private Sub parts1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles parts1.MouseEnter, parts2.MouseEnter
        ToolStripStatusLabel1.Text = "強化パーツを選択してください"
    End Sub

    Private Sub ba_category_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ba_category.MouseEnter
        ToolStripStatusLabel1.Text = "BAのカテゴリです"
    End Sub

    Private Sub ba_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ba.MouseEnter
        ToolStripStatusLabel1.Text = "ブラッドアーツを選択してください"
    End Sub

    Private Sub myset_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles myset.MouseEnter
        ToolStripStatusLabel1.Text = "マイセット一覧です"
    End Sub

    Private Sub CheckBox1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.MouseEnter
        ToolStripStatusLabel1.Text = "各パーツのスキルを表示するか選択します"
    End Sub

    Private Sub submit_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles submit.MouseEnter
        ToolStripStatusLabel1.Text = "装備の概要を表示しますも"
    End Sub

    Private Sub clear_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clear.MouseEnter
        ToolStripStatusLabel1.Text = "各データをクリアします"
    End Sub

    Private Sub Button1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.MouseEnter
        ToolStripStatusLabel1.Text = "結果をクリップボードにコピーします"
    End Sub

    Private Sub 編集ToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 編集ToolStripMenuItem.MouseEnter
        ToolStripStatusLabel1.Text = "データ関係のメニューです"
    End Sub

    Private Sub マイセットToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles マイセットToolStripMenuItem.MouseEnter
        ToolStripStatusLabel1.Text = "マイセット関係のメニューです"
    End Sub

    Private Sub スキル逆引きToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripStatusLabel1.Text = "スキルから装備を逆引きします"
    End Sub

    Private Sub ミッション一覧ToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ミッション一覧ToolStripMenuItem.MouseEnter
        ToolStripStatusLabel1.Text = "ミッション一覧を表示します"
    End Sub

    Private Sub 複合スキル関連ToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 複合スキル関連ToolStripMenuItem.MouseEnter
        ToolStripStatusLabel1.Text = "複合スキル関係のメニューです"
    End Sub

    Private Sub Result_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Result.MouseEnter
        ToolStripStatusLabel1.Text = "ここの枠内に装備のシミュレーション結果が表示されます"
    End Sub

    Private Sub スキル一式逆引きToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スキル一式逆引きToolStripMenuItem.Click
        Dim T_gan_Sim As gan_Sim

        T_gan_Sim = New gan_Sim()
        T_gan_Sim.ShowDialog(Me)
        T_gan_Sim.Dispose()

    End Sub

    Private Sub スキル一式逆引きToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スキル一式逆引きToolStripMenuItem.MouseEnter
        ToolStripStatusLabel1.Text = "スキルから装備一式を表示します"
    End Sub

    Private Sub スキル逆引きToolStripMenuItem_MouseEnter_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripStatusLabel1.Text = "条件から装備を逆引きします"
    End Sub

    Private Sub バージョンToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョンToolStripMenuItem.Click
        Dim ext As ex

        ext = New ex()
        ext.ShowDialog(Me)
        ext.Dispose()
    End Sub

    Private Sub GE2RB公式サイトへToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GE2RB公式サイトへToolStripMenuItem.Click
        Try
            ' Passing a bare address relies on the shell to open it with the default browser. If
            ' that launch raises Win32Exception, the catch below retries through xdg-open.
            System.Diagnostics.Process.Start("http://www.godeater.jp/")
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono on Linux hands no address to a browser by itself; xdg-open does.
            System.Diagnostics.Process.Start("xdg-open", "http://www.godeater.jp/")
        End Try
    End Sub

    Private Sub 属性装備逆引きToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 属性装備逆引きToolStripMenuItem.Click
        Dim pro_re As property_reverse
        pro_re = New property_reverse()
        pro_re.ShowDialog(Me)
        pro_re.Dispose()
    End Sub

    Private Sub 神機データ呼出ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 神機データ呼出ToolStripMenuItem.Click
        Dim custom_r As custom_read
        custom_r = New custom_read()
        custom_r.ShowDialog(Me)
        custom_r.Dispose()
    End Sub

    Private Sub スキル一覧ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles スキル一覧ToolStripMenuItem.Click
        Dim skill_l As skill_list
        skill_l = New skill_list()
        skill_l.ShowDialog(Me)
        skill_l.Dispose()
    End Sub

    Private Sub 遺された神機登録ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 遺された神機登録ToolStripMenuItem.Click
        Dim herit As Heritage

        herit = New Heritage()
        herit.ShowDialog(Me)
        herit.Dispose()
    End Sub

    ''' <summary>
    ''' Carries custom-weapon rows over from the "旧プログラム" folder in three sections: sword, gun, then
    ''' shield. The old folder is deleted only when all three sections finish.
    ''' </summary>
    Private Sub 神機データ引継ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 神機データ引継ToolStripMenuItem.Click
        Dim sr As System.IO.StreamReader
        Dim sw As System.IO.StreamWriter
        Dim data As String()
        Dim line As String

        '刀身
        Try
            ' The path is relative to the working directory. No header line is skipped, so the
            ' first line is tested like any other row.
            sr = New System.IO.StreamReader("旧プログラム/db/sword.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            line = sr.ReadLine

            While Not IsNothing(line)
                data = line.Split(","c)

                ' A row is copied only when column 0 is non-empty and its marker column holds
                ' "【カスタム神機】". The marker sits in column 18 for swords, 17 for guns and 16 for
                ' shields.
                If data(0) <> "" Then
                    If data(18) = "【カスタム神機】" Then
                        ' The writer is opened in append mode and closed again for each matching
                        ' row, so every copied row is on disk before the next one is read.
                        sw = New System.IO.StreamWriter("db/sword.csv", True, System.Text.Encoding.GetEncoding("shift_jis"))
                        ' Writing an empty line first puts the copied row on a fresh line even
                        ' when the target file does not end with a newline. For example, "...rowX"
                        ' becomes "...rowX", a line break, then the new row.
                        sw.WriteLine("")
                        sw.Write(line)
                        sw.Flush()
                        sw.Close()
                    End If
                End If

                line = sr.ReadLine
            End While

            sr.Close()
        Catch ex As Exception
            ' A failure ends the whole handler, so the later sections never run and the old folder
            ' is kept. A rerun therefore re-reads every old file from the start.
            MsgBox("ファイルに書き込めませんでした")
            Return
        End Try


        '銃身
        Try
            sr = New System.IO.StreamReader("旧プログラム/db/gun.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            line = sr.ReadLine

            While Not IsNothing(line)
                data = line.Split(","c)

                If data(0) <> "" Then
                    ' Gun rows keep the marker in column 17.
                    If data(17) = "【カスタム神機】" Then
                        sw = New System.IO.StreamWriter("db/gun.csv", True, System.Text.Encoding.GetEncoding("shift_jis"))
                        sw.WriteLine("")
                        sw.Write(line)
                        sw.Flush()
                        sw.Close()
                    End If
                End If

                line = sr.ReadLine
            End While

            sr.Close()
        Catch ex As Exception
            MsgBox("ファイルに書き込めませんでした")
            Return
        End Try


        '装甲
        Try
            sr = New System.IO.StreamReader("旧プログラム/db/shield.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            line = sr.ReadLine

            While Not IsNothing(line)
                data = line.Split(","c)

                If data(0) <> "" Then
                    ' Shield rows keep the marker in column 16.
                    If data(16) = "【カスタム神機】" Then
                        sw = New System.IO.StreamWriter("db/shield.csv", True, System.Text.Encoding.GetEncoding("shift_jis"))
                        sw.WriteLine("")
                        sw.Write(line)
                        sw.Flush()
                        sw.Close()
                    End If
                End If

                line = sr.ReadLine
            End While

            sr.Close()
        Catch ex As Exception
            MsgBox("ファイルに書き込めませんでした")
            Return
        End Try


        MsgBox("完了しました")
        ' The old folder and everything under it are removed only after all three sections
        ' succeed, so a finished migration cannot run a second time.
        IO.Directory.Delete("旧プログラム", True)

    End Sub

    ''' <summary>
    ''' Changing the selection in any of the three skill lists calls submit_Click right away, with
    ''' no extra button press.
    ''' </summary>
    Private Sub sword_skill_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sword_skill.SelectedIndexChanged
        submit_Click()
    End Sub

    Private Sub gun_skill_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gun_skill.SelectedIndexChanged
        submit_Click()
    End Sub

    Private Sub shield_skill_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shield_skill.SelectedIndexChanged
        submit_Click()
    End Sub

    Private Sub カテゴリ逆引きToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles カテゴリ逆引きToolStripMenuItem1.Click
        Dim cat_re As category_reverse

        cat_re = New category_reverse()
        ' The category reverse-lookup dialog follows the same modal show-then-dispose pattern as
        ' the other menu dialogs.
        cat_re.ShowDialog(Me)
        cat_re.Dispose()
    End Sub

End Class
