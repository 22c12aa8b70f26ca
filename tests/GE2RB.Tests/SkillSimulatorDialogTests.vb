Imports GE2RB_SkillSimulator

''' <summary>
''' The Skill Simulator's lookup and data-entry dialogs, each opened from Form1's menu as the
''' program starts it, in a fresh copy of the shipped data; then the rules they rest on.
''' </summary>
Public Class SkillSimulatorDialogTests
    Implements IDisposable

    ''' <summary>
    ''' Code page 932 (Shift-JIS), the encoding myset uses for its csv, is used here to read and
    ''' write every data file.
    ''' </summary>
    Shared ReadOnly SJIS As Encoding = Encoding.GetEncoding(932)
    ''' <summary>
    ''' Declared before f so the copy is the current directory before Form1 is created and shown.
    ''' </summary>
    ReadOnly work As New WorkFolder("002_GE2RBSkillSimulator")
    ReadOnly f As Form1 = GE2RB_SkillSimulator.My.MyProject.Forms.Form1

    Sub New()
        f.Show()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        work.Dispose()
    End Sub

    ''' <summary>Opens a dialog from its menu item and runs use on it; returns every modal's message.</summary>
    Shared Function Dialog(Of T As Form)(item As ToolStripMenuItem, use As Action(Of T)) As List(Of String)
        ' The dialog, opened modally by the menu click, is handed to use as T and closed once use
        ' returns.
        Return Modals(Sub() item.PerformClick(), Sub(d) use(CType(d, T)))
    End Function

    Shared Function Column(grid As DataGridView, index As Integer) As String()
        ' Leaves out the grid's new-row placeholder, so only data rows are counted.
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(index).Value)).ToArray()
    End Function

    Shared Function Lines(file As String) As String()
        Return IO.File.ReadAllLines(file, SJIS)
    End Function

    Shared Sub Write(file As String, ParamArray rows As String())
        ' GetFullPath gives even a bare file name a folder, and CreateDirectory makes new folders
        ' such as bad/ or 旧プログラム/db.
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(file)))
        IO.File.WriteAllLines(file, rows, SJIS)
    End Sub

    ''' <summary>A user's click on a grid cell: button down, up, click at the cell's middle.</summary>
    Shared Sub ClickCell(grid As DataGridView, col As Integer, row As Integer)
        ' Aims at the middle of the displayed cell, so the cell must be visible.
        Dim r = grid.GetCellDisplayRectangle(col, row, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each m In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            ' Raises the grid's protected mouse methods in a real click's order, so its own
            ' handling of a click at that point runs.
            Raise(grid, m, e)
        Next
    End Sub

    ''' <summary>Runs action with a stand-in xdg-open first on PATH; returns the addresses it was handed.</summary>
    Shared Function Browsed(action As Action) As String()
        ' A shell script named xdg-open that appends its arguments to opened.txt; chmod makes it
        ' executable, and putting bin first on PATH (":" separator) lets any xdg-open launch reach
        ' it.
        Write("bin/xdg-open", "#!/bin/sh", "echo ""$*"" >> opened.txt")
        Process.Start("chmod", "+x bin/xdg-open").WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", IO.Path.GetFullPath("bin") & ":" & path)
        Try
            action()
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        ' The script runs in another process, so this waits up to 100 × 50 ms for opened.txt, then
        ' 200 ms more for later lines; with no file it returns an empty array.
        For i = 1 To 100
            If IO.File.Exists("opened.txt") Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Threading.Thread.Sleep(200)
        Return If(IO.File.Exists("opened.txt"), IO.File.ReadAllLines("opened.txt"), {})
    End Function

    ' ---- Jobs from the menus ----

    <Fact>
    Sub AddPart_AppendsTheBladeAndListsItInTheMainForm_AndRefusesAUsedName()
        Dim said As New List(Of String)
        Dim opened = Dialog(Of weapon_set)(f.データ追加ToolStripMenuItem,
            Sub(w)
                Pick(w.rank, "1")
                Pick(w.base_jinki, "鉄刃")
                ' With the bonus empty, Button2 does nothing and shows no message.
                w.Button2.PerformClick()   ' bonus left empty: nothing to add
                ' The first registration lacks a custom name and is refused.
                said.AddRange(Modals(Sub() w.Button1.PerformClick()))
                w.customName.Text = "鉄刃真"
                said.AddRange(Modals(Sub() w.Button1.PerformClick()))
            End Sub)
        Assert.Equal({"神機登録画面"}, opened)
        Assert.Equal({"固有の名前を入力してください", "登録しました"}, said)
        ' The blade is appended as 20 fields under the custom name, with the skills 攻撃力UP 2 and
        ' スタミナUP 1 and the marks 【カスタム神機】 and 合成.
        Assert.Equal("ショートブレード,鉄刃真,1,100,40,20,－,－,－,－,攻撃力UP,2,スタミナUP,1,,,,,【カスタム神機】,合成", Lines("db/sword.csv").Last())
        ' The blade list is refilled on click, so the new blade can be picked, and its skills show
        ' as "name LvN".
        Raise(f.sword, "OnClick", EventArgs.Empty)
        Pick(f.sword, "鉄刃真")
        Assert.Equal({"攻撃力UP Lv2", "スタミナUP Lv1"}, f.sword_skill.Items.Cast(Of String)())
    End Sub

    <Fact>
    Sub DbCheck_PassesAGoodFile_GivesTheLineOfAShortRow_AndFailsAWrongFileName()
        Dim blade = Lines("db/sword.csv")
        Write("bad/sword.csv", blade(0), blade(1), "ショートブレード,短刃,1,100", blade(2))
        Dim results As New List(Of String)
        Dialog(Of ss_checker)(f.データ検証ToolStripMenuItem,
            Sub(c)
                Pick(c.category, "刀身データ")
                ' With no file chosen, Label2 stays empty.
                c.Button2.PerformClick()   ' no file chosen yet
                results.Add(c.Label2.Text)
                For Each file In {"db/sword.csv", "bad/sword.csv", "db/gun.csv"}
                    ' Sets pass and Label1 directly, as the file dialog's OK would.
                    c.pass = Path.GetFullPath(file)   ' what the file dialog's OK sets
                    c.Label1.Text = Path.GetFileName(file)
                    c.Button2.PerformClick()
                    results.Add(c.Label2.Text)
                Next
            End Sub)
        ' gun.csv under 刀身データ fails with no line number.
        Assert.Equal({"", "正常なデータです", "異常データです。3行目", "異常データです。"}, results)
    End Sub

    <Fact>
    Sub Inherit_AppendsTheOldCustomParts_AndRemovesTheOldFolder()
        ' Custom rows end with 【カスタム神機】 and 合成; plain rows leave that field empty.
        Dim custom = {"ロングブレード,旧自作刃,3,120,40,20,◎,－,－,－,攻撃力UP,3,,,,,,,【カスタム神機】,合成",
                      "ブラスト,旧自作砲,2,100,40,－,－,－,－,体力UP,1,,,,,,,【カスタム神機】,合成",
                      "シールド,旧自作盾,2,70,－,－,－,－,防御力UP,2,,,,,,,【カスタム神機】,合成"}
        Dim plain = {"ショートブレード,旧刃,1,100,40,20,－,－,－,－,攻撃力UP,2,,,,,,,,合成",
                     "ブラスト,旧砲,2,100,40,－,－,－,－,体力UP,1,,,,,,,,合成",
                     "シールド,旧盾,2,70,－,－,－,－,防御力UP,1,,,,,,,,合成"}
        Dim files = {"sword", "gun", "shield"}
        Dim before = files.Select(Function(n) Lines("db/" & n & ".csv")).ToArray()
        For i = 0 To 2
            Write("旧プログラム/db/" & files(i) & ".csv", before(i)(0), plain(i), custom(i))
        Next
        Assert.Equal({"完了しました"}, Modals(Sub() f.神機データ引継ToolStripMenuItem.PerformClick()))
        For i = 0 To 2
            ' Only the custom rows are appended after the existing rows, and the old folder is
            ' then deleted.
            Assert.Equal(before(i).Concat({custom(i)}), Lines("db/" & files(i) & ".csv"))
        Next
        Assert.False(Directory.Exists("旧プログラム"))
    End Sub

    <Fact>
    Sub SkillReverse_ListsPartsWithTheSkillOrACompoundOfIt_AndSendsChosenRowsToTheMainForm()
        Dim found As String() = Nothing
        Dialog(Of weapon_reverse)(f.スキル逆引きToolStripMenuItem1,
            Sub(r)
                Pick(r.Skill_name, "防御力UP")
                r.submit.PerformClick()
                found = Column(r.DataGridView1, 1)
                For Each i In {1, 2, 4}
                    r.DataGridView1.Rows(i).Selected = True
                Next
                r.Button1.PerformClick()
            End Sub)
        ' A part is found whether it carries 防御力UP itself or a compound skill holding it.
        Assert.Equal({"鉄刃改", "氷塊", "大砲", "小盾", "小盾改"}, found)
        ' Each chosen row goes to the slot of its kind, and the main form also takes the blade's
        ' genre and rank and lists its skills.
        Assert.Equal({"氷塊", "大砲", "小盾改"}, {f.sword.Text, f.gun.Text, f.shield.Text})
        Assert.Equal({"バスターブレード", "3"}, {f.genre_sword.Text, f.rank_sword.Text})
        Assert.Contains("防御力UP Lv2", f.shield_skill.Items.Cast(Of String)())
    End Sub

    <Fact>
    Sub ElementReverse_FindsFireThunderGod_AndSendsChosenRowsToTheMainForm()
        Dim found As String() = Nothing
        Dialog(Of property_reverse)(f.属性装備逆引きToolStripMenuItem,
            Sub(p)
                Pick(p.Propertys, "火＋雷＋神属性")
                Pick(p.Property＿VAL, "◎")
                p.submit.PerformClick()
                found = Column(p.DataGridView1, 1)
                p.DataGridView1.Rows(0).Selected = True
                p.DataGridView1.Rows(1).Selected = True
                p.Button1.PerformClick()
            End Sub)
        Assert.Equal({"炎刃", "散弾銃", "大盾"}, found)
        ' The two chosen rows fill the blade and gun along with their genres.
        Assert.Equal({"炎刃", "散弾銃", "ロングブレード", "ショットガン"}, {f.sword.Text, f.gun.Text, f.genre_sword.Text, f.genre_gun.Text})
    End Sub

    <Fact>
    Sub CompoundReverse_ListsCompoundsHoldingTheSkill_RedForPlusBlueForMinus()
        Dim names As String() = Nothing, colours As Drawing.Color() = Nothing
        Dialog(Of ex_skill_reverse)(f.複合スキル逆引きToolStripMenuItem,
            Sub(x)
                Pick(x.skill1, "防御力UP")
                x.Button1.PerformClick()
                names = Column(x.DataGridView1, 0)
                colours = {x.DataGridView1(3, 0).Style.BackColor, x.DataGridView1(1, 1).Style.BackColor, x.DataGridView1(1, 0).Style.BackColor}
            End Sub)
        Assert.Equal({"剛腕", "守護"}, names)
        ' Cells are coloured by the sign of the skill's shift, LightCoral for plus and LightBlue
        ' for minus; cell (1,0) keeps no colour.
        Assert.Equal({Drawing.Color.LightBlue, Drawing.Color.LightCoral, Drawing.Color.Empty}, colours)
    End Sub

    <Fact>
    Sub CompoundRegister_AppendsTheSkill_AndShowsItInItsList()
        Dim said As List(Of String) = Nothing, shown As String() = Nothing
        Dialog(Of full_set)(f.複合スキル登録ToolStripMenuItem1,
            Sub(s)
                ' Skill 2 is given with a shift of -1.
                s.TextBox1.Text = "鉄壁" : s.TextBox2.Text = "防御力UP" : s.TextBox3.Text = "攻撃力UP" : s.TextBox7.Text = "-1"
                said = Modals(Sub() s.Button1.PerformClick())
                shown = Column(s.DataGridView1, 0)
            End Sub)
        ' Success shows no message; the saved row gains the field 遺された神機.
        Assert.Empty(said)
        Assert.Equal("鉄壁,防御力UP,1,攻撃力UP,-1,,,,,遺された神機", Lines("db/ex_skill.csv").Last())
        Assert.Equal({"剛腕", "守護", "鉄壁"}, shown)
    End Sub

    <Fact>
    Sub MissionList_ColoursMonstersByElement_AndAClickOnOneShowsItsDetails()
        Dim names As String() = Nothing, colours As Drawing.Color() = Nothing, said As List(Of String) = Nothing
        ' A blank line at the end of the monster file must not break the list.
        IO.File.AppendAllText("db/mission/aragami.csv", vbCrLf, SJIS)   ' a blank line
        Dialog(Of mission)(f.ミッション一覧ToolStripMenuItem,
            Sub(m)
                m.Button1.PerformClick()
                names = Column(m.DataGridView1, 2)
                ' Reads the colours of monster columns 3 to 6 in the third mission.
                colours = {3, 4, 5, 6}.Select(Function(c) m.DataGridView1(c, 2).Style.BackColor).ToArray()
                said = Modals(Sub() ClickCell(m.DataGridView1, 4, 1))
                ' A click on an empty monster cell shows nothing, so said holds one message.
                said.AddRange(Modals(Sub() ClickCell(m.DataGridView1, 4, 0)))   ' an empty monster cell
            End Sub)
        Assert.Equal({"最初の任務", "雪原の任務", "連戦の任務", "特務の任務"}, names)
        Assert.Equal({Drawing.Color.LightCoral, Drawing.Color.LightBlue, Drawing.Color.Khaki, Drawing.Color.Plum}, colours)
        Assert.Equal({String.Join(Environment.NewLine, "雷鳥", "攻撃属性：[雷]", "弱点属性：[神]", "結合崩壊：翼", "", "素材名：雷鳥の羽")}, said)
    End Sub

    <Fact>
    Sub SkillList_ShowsEverySkillWithItsLimitsAndDescription()
        Dim rows As String()() = Nothing
        Dialog(Of skill_list)(f.スキル一覧ToolStripMenuItem,
            Sub(s) rows = Enumerable.Range(0, 6).Select(Function(c) Column(s.DataGridView1, c)).ToArray())
        Assert.Equal(15, rows(0).Length)
        ' Row 5 across all six columns: name, three limits, and the description.
        Assert.Equal({"被ダメージカット", "1", "1", "-10", "4", "受けるダメージが減る"}, rows.Select(Function(c) c(5)))
    End Sub

    <Fact>
    Sub CategoryReverse_ListsEachSeriesOfTheTypeOnce_AlsoPastAHundredRows()
        ' 102 rows alternate between series S0 and S1, running past a hundred rows.
        Write("db/series_data/sword_series_data.csv", {"h"}.Concat(Enumerable.Range(0, 102).Select(Function(i) "ショートブレード,刃" & i & ",1,S" & i Mod 2)).ToArray())
        Dim found As String() = Nothing
        Dialog(Of category_reverse)(f.カテゴリ逆引きToolStripMenuItem1, Sub(c) found = ItemsOf(c.series))
        Assert.Equal({"S0", "S1"}, found)
    End Sub

    <Fact>
    Sub OfficialSiteAndVersionLink_HandTheirAddressesToTheBrowser()
        Dim opened As List(Of String) = Nothing
        Dim addresses = Browsed(
            Sub()
                f.GE2RB公式サイトへToolStripMenuItem.PerformClick()
                ' Raises the first link of the version dialog's LinkLabel as a click would.
                opened = Dialog(Of ex)(f.バージョンToolStripMenuItem, Sub(v) Raise(v.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(v.LinkLabel1.Links(0))))
            End Sub)
        Assert.Equal({"GE2RB SS"}, opened)
        ' Sorted by length, since the two launches can write in either order.
        Assert.Equal({"http://www.godeater.jp/", "http://tools.example/etc/ge2rb_ss.html"}, addresses.OrderBy(Function(a) a.Length))
    End Sub

    ' ---- Rules the dialogs rest on ----

    <Fact>
    Sub AddPart_WritesGunsAndShieldsInTheirOwnLayouts()
        Dialog(Of weapon_set)(f.データ追加ToolStripMenuItem,
            Sub(w)
                For Each part In {({"銃身", "3", "長銃改", "長銃零"}), ({"装甲", "2", "小盾改", "小盾零"})}
                    Pick(w.category, part(0))
                    Pick(w.rank, part(1))
                    Pick(w.base_jinki, part(2))
                    w.customName.Text = part(3)
                    Modals(Sub() w.Button1.PerformClick())
                Next
            End Sub)
        ' A gun row has 19 fields and a shield row 18, each keeping its base part's layout under
        ' the new name.
        Assert.Equal("スナイパー,長銃零,3,90,140,－,－,◎,－,攻撃力UP,2,移動速度,3,,,,,【カスタム神機】,合成", Lines("db/gun.csv").Last())
        Assert.Equal("バックラー,小盾零,2,60,◎,－,－,－,防御力UP,2,耐久値上限,2,,,,,【カスタム神機】,合成", Lines("db/shield.csv").Last())
        Raise(f.gun, "OnClick", EventArgs.Empty)
        Pick(f.gun, "長銃零")
        Raise(f.shield, "OnClick", EventArgs.Empty)
        Pick(f.shield, "小盾零")
        Assert.Equal({"攻撃力UP Lv2", "移動速度 Lv3"}, f.gun_skill.Items.Cast(Of String)())
        Assert.Equal({"防御力UP Lv2", "耐久値上限 Lv2"}, f.shield_skill.Items.Cast(Of String)())
    End Sub

    <Fact>
    Sub DbCheck_EachKindWantsItsOwnNameAndFieldCount()
        Dim kinds = {({"刀身データ", "sword", "19"}), ({"銃身データ", "gun", "18"}), ({"装甲データ", "shield", "17"}),
                     ({"制御ユニットデータ", "burst", "9"}), ({"パーツデータ", "parts", "9"}), ({"複合スキルデータ", "ex_skill", "9"})}
        For Each k In kinds
            Dim rows = Lines("db/" & k(1) & ".csv")
            Write("short/" & k(1) & ".csv", rows(0), String.Join(",", rows(1).Split(","c).Take(CInt(k(2)) - 1)), rows(1))
        Next
        Dim results As New List(Of String)
        Dialog(Of ss_checker)(f.データ検証ToolStripMenuItem,
            Sub(c)
                For Each k In kinds
                    Pick(c.category, k(0))
                    For Each file In {"db/" & k(1) & ".csv", "short/" & k(1) & ".csv"}
                        c.pass = Path.GetFullPath(file)
                        c.Label1.Text = Path.GetFileName(file)
                        c.Button2.PerformClick()
                        results.Add(c.Label2.Text)
                    Next
                Next
            End Sub)
        Assert.Equal(Enumerable.Repeat({"正常なデータです", "異常データです。2行目"}, 6).SelectMany(Function(x) x), results)
    End Sub

    <Fact>
    Sub CompoundRegister_EachCheckGivesItsMessage_AndWritesNothing()
        ' Each case gives name, skill 1, skill 2, shift 1, shift 2 and the message expected; the
        ' fourth gives a shift for an empty skill 2, and the fifth reuses an existing name.
        Dim cases = {({"", "攻撃力UP", "", "1", "", "スキル名を入力してください"}),
                     ({"X", "", "", "", "", "スキルはひとつは入力してください"}),
                     ({"X", "攻撃力UP", "", "1", "2", "変動値は１か-1で入力してください"}),
                     ({"X", "攻撃力UP", "", "1", "1", "数値のみの入力はしないでください"}),
                     ({"剛腕", "攻撃力UP", "", "1", "", "既に登録されています"}),
                     ({"X", "攻撃力UP", "", "", "", "数値を入力してください"})}
        Dim before = Lines("db/ex_skill.csv")
        Dim said As New List(Of String)
        Dialog(Of full_set)(f.複合スキル登録ToolStripMenuItem1,
            Sub(s)
                For Each c In cases   ' name, skill 1, skill 2, shift 1, shift 2
                    s.TextBox1.Text = c(0) : s.TextBox2.Text = c(1) : s.TextBox3.Text = c(2) : s.TextBox6.Text = c(3) : s.TextBox7.Text = c(4)
                    said.AddRange(Modals(Sub() s.Button1.PerformClick()))
                Next
            End Sub)
        Assert.Equal(cases.Select(Function(c) c(5)), said)
        ' No refused case touches the file.
        Assert.Equal(before, Lines("db/ex_skill.csv"))
    End Sub

    <Fact>
    Sub MissionFilters_NarrowByKindDifficultyAndMonster_AndSizeNarrowsTheMonsters()
        Dim found As New List(Of String())
        Dim monsters As String() = Nothing
        Dialog(Of mission)(f.ミッション一覧ToolStripMenuItem,
            Sub(m)
                Dim search = Sub()
                                 m.Button1.PerformClick()
                                 found.Add(Column(m.DataGridView1, 2))
                             End Sub
                ' 通常難度 gives the first two missions, and 難易度２ narrows them to 雪原の任務.
                Pick(m.big_category, "通常難度") : search()
                Pick(m.category, "難易度２") : search()
                Pick(m.big_category, "すべて") : Pick(m.category, "難易度１０") : search()
                ' The size 小型 leaves 雷鳥 as the only monster offered.
                Pick(m.aragami_category, "小型")
                monsters = ItemsOf(m.aragami)
                Pick(m.category, "すべて") : search()
                ' 高難易度 combined with the monster leaves only 連戦の任務.
                Pick(m.big_category, "高難易度") : search()
            End Sub)
        Assert.Equal({"雷鳥"}, monsters)
        Assert.Equal({({"最初の任務", "雪原の任務"}), ({"雪原の任務"}), ({"連戦の任務"}), ({"雪原の任務", "連戦の任務"}), ({"連戦の任務"})}, found)
    End Sub

    <Fact>
    Sub ReverseSearches_NarrowByStrengthPartKindSubtypeAndRank()
        Dim found As New List(Of String())
        Dialog(Of property_reverse)(f.属性装備逆引きToolStripMenuItem,
            Sub(p)
                ' ◎◎ fire and ◎ fire give different parts, and ◎ 無属性 gives five; blade with
                ' ヴァリアントサイズ leaves 自作鎌.
                For Each q In {({"火属性", "◎◎"}), ({"火属性", "◎"}), ({"無属性", "◎"})}
                    Pick(p.Propertys, q(0)) : Pick(p.Property＿VAL, q(1))
                    p.submit.PerformClick()
                    found.Add(Column(p.DataGridView1, 1))
                Next
                Pick(p.soubi_category, "刀身") : Pick(p.ComboBox1, "ヴァリアントサイズ")
                p.submit.PerformClick()
                found.Add(Column(p.DataGridView1, 1))
            End Sub)
        Dialog(Of weapon_reverse)(f.スキル逆引きToolStripMenuItem1,
            Sub(r)
                Pick(r.Skill_name, "防御力UP")
                Pick(r.soubi_category, "装甲") : r.submit.PerformClick()
                found.Add(Column(r.DataGridView1, 1))
                ' Limiting 装甲 to rank 2 narrows 小盾 and 小盾改 down to 小盾改.
                Pick(r.rank, "2") : r.submit.PerformClick()
                found.Add(Column(r.DataGridView1, 1))
            End Sub)
        Assert.Equal({({"炎刃", "大盾"}), ({"鉄刃改", "炎刃", "大砲", "散弾銃", "小盾改", "大盾"}),
                      ({"鉄刃", "自作鎌", "長銃", "小盾", "中盾"}), ({"自作鎌"}), ({"小盾", "小盾改"}), ({"小盾改"})}, found)
    End Sub
End Class
