''' <summary>
''' The Skill Simulator's jobs, done on Form1 as the program starts it (My.Forms, shown, Load run)
''' in a fresh copy of the shipped db/ and custom/ data; then the rules those jobs rest on.
''' </summary>
Public Class SkillSimulatorTests
    Implements IDisposable

    ReadOnly work As New WorkFolder("002_GE2RBSkillSimulator")
    ''' <summary>
    ''' f stays Nothing until Start runs, so Dispose only closes a form that was started.
    ''' </summary>
    Dim f As GE2RB_SkillSimulator.Form1

    Sub Dispose() Implements IDisposable.Dispose
        If f IsNot Nothing Then f.Close()
        work.Dispose()
    End Sub

    ''' <summary>Starts the main form as the program does; after a Close, that is a restart.</summary>
    Sub Start()
        ' Once the default instance has been closed, My.Forms builds a new Form1 on the next
        ' access, and Show runs Load again from the files.
        f = GE2RB_SkillSimulator.My.MyProject.Forms.Form1
        f.Show()
    End Sub

    ''' <summary>A user's choice in a drop-down: the click that opens it, the item, the commit.</summary>
    Sub Choose(list As ComboBox, item As String)
        ' WinForms raises SelectionChangeCommitted only for changes the user makes, not for code
        ' that sets the selection, so it is raised here by hand around Pick.
        Raise(list, "OnClick", EventArgs.Empty)
        Pick(list, item)
        Raise(list, "OnSelectionChangeCommitted", EventArgs.Empty)
    End Sub

    ''' <summary>The lines of the result section whose header names title, up to its blank line.</summary>
    Function Section(title As String) As String()
        ' For example, Section("付かない") finds the header "///////付かない or マイナススキル///////", drops it,
        ' and stops at the first empty line; if no header matches, the result is empty.
        Return f.Result.Lines.SkipWhile(Function(l) Not (l.StartsWith("/") And l.Contains(title))).Skip(1).TakeWhile(Function(l) l <> "").ToArray()
    End Function

    Function SavedRows() As String()
        ' The first line is the header row; every line after it is one saved set.
        Return File.ReadAllLines("custom/myset.csv", Encoding.GetEncoding(932)).Skip(1).ToArray()
    End Function

    ''' <summary>
    ''' マイセット > 現在のセットを登録する: types name and presses 登録. The dialog's own MsgBox opens
    ''' inside the first watcher's tick, so a second watcher closes it.
    ''' </summary>
    Function Register(name As String) As String()
        Dim said As List(Of String) = Nothing
        Dim opened = Modals(Sub() f.現在のセットを登録するToolStripMenuItem.PerformClick(),
            Sub(dialog)
                Dim d As GE2RB_SkillSimulator.myset = dialog
                d.TextBox1.Text = name
                ' The inner Modals call catches the message that submit shows, either the success
                ' message or the request for a name.
                said = Modals(Sub() d.submit.PerformClick())
            End Sub)
        ' The dialog's title comes first and the message second, e.g. {"現在のセットを登録する", "登録しました"}.
        Return opened.Concat(said).ToArray()
    End Function

    Function Chosen() As String()
        Return {f.genre_sword.Text, f.sword.Text, f.genre_gun.Text, f.gun.Text, f.genre_shield.Text, f.shield.Text, f.unit.Text, f.parts1.Text, f.parts2.Text}
    End Function

    <Fact>
    Sub Start_FillsFiltersPartListsSavedSetsAndBA()
        ' The row is appended before Start, so Load reads it into the myset list.
        File.AppendAllText("custom/myset.csv", "1,セットA,鉄刃,すべて,,,,,,,すべて,,,,,,,すべて,,,,,,,,," & vbCrLf, Encoding.GetEncoding(932))
        Start()
        Assert.Equal({"すべて", "ショートブレード", "ロングブレード", "バスターブレード", "ブーストハンマー", "チャージスピア", "ヴァリアントサイズ"}, ItemsOf(f.genre_sword))
        Assert.Equal({"すべて", "スナイパー", "ブラスト", "アサルト", "ショットガン"}, ItemsOf(f.genre_gun))
        Assert.Equal({"すべて", "バックラー", "シールド", "タワーシールド"}, ItemsOf(f.genre_shield))
        For Each rank In {f.rank_sword, f.rank_gun, f.rank_shield}
            ' Each rank list holds "-" followed by 1 to 15, sixteen items in all, with "-"
            ' selected.
            Assert.Equal({"-"}.Concat(Enumerable.Range(1, 15).Select(Function(n) n.ToString())), ItemsOf(rank))
            Assert.Equal("-", rank.Text)
        Next
        Assert.Equal({"すべて", "すべて", "すべて"}, {f.genre_sword.Text, f.genre_gun.Text, f.genre_shield.Text})
        Assert.Equal({"鉄刃", "鉄刃改", "炎刃", "氷塊", "鎚", "槍", "自作鎌"}, ItemsOf(f.sword))
        Assert.Equal({"長銃", "長銃改", "大砲", "連射銃", "散弾銃"}, ItemsOf(f.gun))
        Assert.Equal({"小盾", "小盾改", "中盾", "大盾"}, ItemsOf(f.shield))
        Assert.Equal({"セットA"}, ItemsOf(f.myset))
        Assert.Equal({"攻撃ユニット", "防御ユニット"}, ItemsOf(f.unit))
        Assert.Equal({"攻撃パーツ", "体力パーツ"}, ItemsOf(f.parts1))
        Assert.Equal({"攻撃パーツ", "体力パーツ"}, ItemsOf(f.parts2))
        Assert.Equal("ショートブレード", f.ba_category.Text)
        Assert.Equal({"疾風斬り", "回転斬り"}, ItemsOf(f.ba))
    End Sub

    <Fact>
    Sub FiltersAndParts_NarrowTheLists_ListOwnAndOriginSkills_TickFour_AndRefuseAFifth()
        Start()
        Pick(f.genre_gun, "スナイパー")
        Assert.Equal({"長銃", "長銃改"}, ItemsOf(f.gun))
        ' The genre filter is still すべて, so rank 2 alone leaves only 小盾改.
        Pick(f.rank_shield, "2")
        Assert.Equal({"小盾改"}, ItemsOf(f.shield))

        Choose(f.sword, "鉄刃改")
        Choose(f.gun, "長銃改")
        Choose(f.shield, "小盾改")
        Assert.Equal({"攻撃力UP Lv3", "移動速度 Lv3", "剛腕 Lv1", "攻撃力UP Lv2", "スタミナUP Lv1"}, f.sword_skill.Items.Cast(Of String)())
        ' Only the first four of 鉄刃改's five listed skills are ticked when it is chosen.
        Assert.Equal({"攻撃力UP Lv3", "移動速度 Lv3", "剛腕 Lv1", "攻撃力UP Lv2"}, f.sword_skill.CheckedItems.Cast(Of String)())
        Assert.Equal({"攻撃力UP Lv2", "移動速度 Lv3", "攻撃力UP Lv1", "被ダメージカット Lv2"}, f.gun_skill.CheckedItems.Cast(Of String)())
        Assert.Equal({"防御力UP Lv2", "耐久値上限 Lv2", "防御力UP Lv1"}, f.shield_skill.CheckedItems.Cast(Of String)())
        Assert.Equal({"/////////////////装備/////////////////", "//////////////発動スキル//////////////",
                      "///////付かない or マイナススキル///////", "///////////////BA・誓約///////////////"},
                     f.Result.Lines.Where(Function(l) l.StartsWith("/")))
        Assert.Equal({"鉄刃改　（Rank2 ショートブレード）", "長銃改　（Rank3 スナイパー）", "小盾改　（Rank2 バックラー）"},
                     Section("装備").Where(Function(l) l.Contains("Rank")))

        Dim shown = f.Result.Text
        ' Ticking the fifth skill makes five; submit then shows the message and leaves the result
        ' text as it was.
        f.sword_skill.SetItemChecked(4, True)
        Assert.Equal({"刀身のスキルが多すぎます"}, Modals(Sub() f.submit.PerformClick()))
        Assert.Equal(shown, f.Result.Text)
    End Sub

    <Fact>
    Sub SubmitEnterUnitPartsBA_RebuildTheResult_ThenCopyAndClear()
        Start()
        Choose(f.sword, "鉄刃改")
        f.Result.Clear()
        f.submit.PerformClick()
        Assert.Equal("鉄刃改　（Rank2 ショートブレード）", Section("装備")(0))
        f.Result.Clear()
        ' ProcessDialogKey is protected, so it is called through reflection; Enter rebuilds the
        ' result just as submit does.
        f.GetType().GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Keys.Enter})
        Assert.Equal("鉄刃改　（Rank2 ショートブレード）", Section("装備")(0))

        Choose(f.unit, "攻撃ユニット")
        Assert.Equal({"攻撃ユニット", "防御ユニット"}, ItemsOf(f.unit))
        ' The first four lines of the equipment section come before the unit and parts lines.
        Assert.Equal({"制御ユニット：攻撃ユニット"}, Section("装備").Skip(4))
        Choose(f.parts1, "攻撃パーツ")
        Assert.Equal({"制御ユニット：攻撃ユニット", "強化パーツ１：攻撃パーツ"}, Section("装備").Skip(4))
        Choose(f.parts2, "体力パーツ")
        Assert.Equal({"制御ユニット：攻撃ユニット", "強化パーツ１：攻撃パーツ", "強化パーツ２：体力パーツ"}, Section("装備").Skip(4))
        Assert.Equal({"移動速度 Lv3", "バースト時間延長 Lv2", "OP上昇 Lv1", "攻撃力UP Lv8"}, Section("発動スキル"))
        Assert.Equal({"体力UP Lv1", "防御力UP Lv-1"}, Section("付かない"))

        Pick(f.ba, "疾風斬り")
        f.submit.PerformClick()
        Assert.Equal({"BA： 疾風斬り （ステップ派生）", " ＜誓約A）", "　　攻撃力上昇", "移動速度上昇", " ＜誓約B）", "　　会心率上昇"}, Section("BA"))

        f.Button1.PerformClick()
        Assert.Equal(f.Result.Text, Clipboard.GetText())

        f.clear.PerformClick()
        Assert.Equal("", f.Result.Text)
        ' clear empties each weapon box and sets each genre back to すべて, while the unit and parts
        ' lists keep their items with nothing selected.
        Assert.Equal({"すべて", "", "すべて", "", "すべて", "", "", "", ""}, Chosen())
        For Each list In {f.unit, f.parts1, f.parts2}
            Assert.Equal(2, list.Items.Count)
            Assert.Equal(-1, list.SelectedIndex)
        Next
        Assert.Equal({"", "ショートブレード"}, {f.ba.Text, f.ba_category.Text})
        Assert.Equal({"疾風斬り", "回転斬り"}, ItemsOf(f.ba))
        ' The sword list is back to all seven blades, because the genre filter is すべて again.
        Assert.Equal(7, f.sword.Items.Count)
    End Sub

    <Fact>
    Sub MySet_RegistersTheSet_AndPickingItBringsItBack_AlsoAfterARestart()
        Start()
        Pick(f.genre_sword, "ショートブレード")
        Pick(f.genre_gun, "スナイパー")
        Pick(f.genre_shield, "バックラー")
        Choose(f.sword, "鉄刃改")
        Choose(f.gun, "長銃改")
        Choose(f.shield, "小盾改")
        Choose(f.unit, "防御ユニット")
        Choose(f.parts1, "攻撃パーツ")
        Choose(f.parts2, "体力パーツ")
        Dim saved = Chosen(), result = f.Result.Text
        Assert.Equal({"現在のセットを登録する", "登録しました"}, Register("セットA"))
        ' The row holds a number and the name; then, for blade, gun and shield, the part, its
        ' genre and five empty fields; then the unit and both parts. That makes 2 + 3×7 + 3 = 26
        ' fields.
        Assert.Equal("1,セットA,鉄刃改,ショートブレード,,,,,,長銃改,スナイパー,,,,,,小盾改,バックラー,,,,,,防御ユニット,攻撃パーツ,体力パーツ", Assert.Single(SavedRows()))
        Assert.Equal({"セットA"}, ItemsOf(f.myset))

        Pick(f.genre_sword, "ロングブレード")
        Choose(f.sword, "炎刃")
        Choose(f.unit, "攻撃ユニット")
        ' Choosing the set restores every box chosen above, even though the genre, blade and unit
        ' were changed after saving.
        Choose(f.myset, "セットA")
        Assert.Equal(saved, Chosen())
        Assert.Equal(result, f.Result.Text)

        f.Close()
        ' The restart rebuilds the form from custom/myset.csv, so the set shows that it was
        ' written to disk.
        Start()
        Assert.Equal({"セットA"}, ItemsOf(f.myset))
        Choose(f.myset, "セットA")
        Assert.Equal(saved, Chosen())
        Assert.Equal({"攻撃力UP Lv3", "移動速度 Lv3", "剛腕 Lv1", "攻撃力UP Lv2"}, f.sword_skill.CheckedItems.Cast(Of String)())
        Assert.Equal(result, f.Result.Text)
        Assert.Equal("：セットA", f.Label14.Text)
    End Sub

    <Fact>
    Sub MySet_AnEmptyNameIsAskedFor_AndNothingIsWritten()
        Start()
        Choose(f.sword, "鉄刃")
        Assert.Equal({"現在のセットを登録する", "セット名を入力してください"}, Register(""))
        ' When the name is empty, no row is added under the header.
        Assert.Empty(SavedRows())
    End Sub

    ' Rules the jobs rest on.

    <Fact>
    Sub Totals_AddOriginsAndCompoundFactors_AndALevelUnderActivationIsListedApart()
        Start()
        Choose(f.sword, "鉄刃改")
        ' The two ticked 攻撃力UP rows, Lv3 and Lv2, add up to 5, yet the total is Lv6; 剛腕 is not
        ' listed itself, and 防御力UP appears at -1.
        Assert.Equal({"移動速度 Lv3", "攻撃力UP Lv6"}, Section("発動スキル"))
        Assert.Equal({"防御力UP Lv-1"}, Section("付かない"))
        Choose(f.gun, "大砲")
        Assert.Equal({"移動速度 Lv3", "攻撃力UP Lv6", "体力UP Lv3"}, Section("発動スキル"))
        ' 大砲 raises 防御力UP from -1 to 0, which is still under activation, so it stays in the 付かない
        ' section.
        Assert.Equal({"防御力UP Lv0"}, Section("付かない"))
    End Sub

    <Fact>
    Sub OriginBox_ListsTheShieldsEarlierForms()
        ' The leading vbCrLf puts the added row on a line of its own; its last field, 小盾改, is read
        ' as the shield's earlier form.
        File.AppendAllText("db/shield.csv", vbCrLf & "バックラー,小盾真,3,70,◎,－,－,－,防御力UP,3,,,,,,,,小盾改", Encoding.GetEncoding(932))
        Start()
        ' The origin tag appears in the result only while CheckBox2 is checked.
        f.CheckBox2.Checked = True
        Choose(f.shield, "小盾真")
        Assert.Contains("[Rank2 小盾改]", f.Result.Text)
    End Sub

    <Fact>
    Sub Caps_MarkTheLevelsOverEachSkillsCap()
        Start()
        Choose(f.sword, "炎刃")
        Choose(f.shield, "中盾")
        Assert.Equal({"攻撃力UP Lv4", "被ダメージカット Lv5［1オーバー］", "救命時攻撃力UP Lv7［1オーバー］"}, Section("発動スキル"))
        Assert.Equal({"体力UP Lv1"}, Section("付かない"))

        Choose(f.sword, "鉄刃改")
        Choose(f.gun, "長銃改")
        Choose(f.unit, "攻撃ユニット")
        Choose(f.parts1, "攻撃パーツ")
        Choose(f.parts2, "攻撃パーツ")
        ' 攻撃力UP at Lv12 is marked 2 over and 被ダメージカット at Lv4 has no mark, which puts their caps at
        ' 10 and 4, in line with Lv5 being 1 over above.
        Assert.Equal({"移動速度 Lv6［1オーバー］", "被ダメージカット Lv4", "救命時攻撃力UP Lv3", "バースト時間延長 Lv2", "攻撃力UP Lv12［2オーバー］"}, Section("発動スキル"))
    End Sub

    <Fact>
    Sub Filters_GenreAndRankEachAllOrOne_AndTheChoiceStays()
        Start()
        Pick(f.genre_sword, "ロングブレード")
        Assert.Equal({"炎刃"}, ItemsOf(f.sword))
        Assert.Equal({"一閃"}, ItemsOf(f.ba))
        Pick(f.rank_sword, "4")
        ' ロングブレード together with rank 4 matches no blade, so the list is empty.
        Assert.Empty(ItemsOf(f.sword))
        Pick(f.genre_sword, "すべて")
        ' With the genre back at すべて, the rank-4 filter alone leaves 鎚 and 槍, so the two filters
        ' apply together.
        Assert.Equal({"鎚", "槍"}, ItemsOf(f.sword))
        Choose(f.sword, "槍")
        Pick(f.genre_sword, "チャージスピア")
        Assert.Equal({"槍"}, ItemsOf(f.sword))
        ' The chosen blade still passes the new filter, so it stays selected and keeps its ticked
        ' skill.
        Assert.Equal("槍", f.sword.Text)
        Assert.Equal({"スタミナUP Lv3"}, f.sword_skill.CheckedItems.Cast(Of String)())
    End Sub
End Class
