Imports GE2RB_BulletEditor_γ

''' <summary>
''' The Bullet Editor's jobs, done on the main form as the program starts it (My.Forms, shown,
''' Load run) in a fresh copy of the shipped db/BE data; then the rules those jobs rest on.
''' </summary>
Public Class BulletEditorTests
    Implements IDisposable

    ''' <summary>
    ''' Declared before f, so the copied data folder is already the current directory when the form
    ''' is created and shown; xUnit builds a new instance per test, so each test starts from the
    ''' shipped db/BE data.
    ''' </summary>
    ReadOnly work As New WorkFolder("001_GE2RBBulletEditor")
    ''' <summary>
    ''' The default instance from My.Forms, as the program itself uses; closing it in Dispose lets
    ''' the next test's access build a fresh form.
    ''' </summary>
    ReadOnly f As BulletEditorForm = GE2RB_BulletEditor_γ.My.MyProject.Forms.BulletEditorForm

    Sub New()
        ' Show raises Load, which fills the weapon, bullet-type and stage lists that every test
        ' reads.
        f.Show()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        ' The form closes first, then WorkFolder restores the old current directory and deletes
        ' the copy.
        f.Close()
        work.Dispose()
    End Sub

    ''' <summary>
    ''' Searches child controls at every depth; Single fails the test if the name is missing or
    ''' found twice.
    ''' </summary>
    Function Combo(name As String) As ComboBox
        Return CType(f.Controls.Find(name, True).Single(), ComboBox)
    End Function

    Sub Pick(name As String, item As String)
        FormTestHelpers.Pick(Combo(name), item)
    End Sub

    ''' <summary>Links stage n to its parent, then chooses its category and bullet.</summary>
    Sub Stage(n As Integer, parent As String, category As String, bullet As String)
        ' Names are built from the stage number: n = 3 gives connect3, category3 and Bullet3.
        Pick("connect" & n, parent)
        Pick("category" & n, category)
        Pick("Bullet" & n, bullet)
    End Sub

    ''' <summary>
    ''' Returns the texts of the message boxes that Button10's click shows, so a refusal or 登録しました
    ''' can be checked from the list.
    ''' </summary>
    Function Register(name As String, op As String) As List(Of String)
        f.Bullet_name.Text = name
        f.Bullet_OP.Text = op
        Return Modals(Sub() f.Button10.PerformClick())
    End Function

    ''' <summary>
    ''' Reads with code page 932 (Shift-JIS) and drops the header, so an empty array means nothing
    ''' was registered.
    ''' </summary>
    Function SavedRows() As String()
        Return File.ReadAllLines("db/BE/be_set.csv", Encoding.GetEncoding(932)).Skip(1).ToArray()
    End Function

    ''' <summary>The tree lines of Result: what stands before each printed bullet's category.</summary>
    Function TreeMarks() As String()
        ' Skips the first three lines of Result and any blank line, then cuts each line at the
        ' first 火 S: "｜├火 S …" gives "｜├", and a root stage gives "". Every printed stage must use
        ' category 火 S, or IndexOf gives -1 and Substring throws.
        Return f.Result.Lines.Skip(3).Where(Function(l) l <> "").Select(Function(l) l.Substring(0, l.IndexOf("火 S"))).ToArray()
    End Function

    <Fact>
    Sub Start_FillsWeaponAndBulletTypes_AndReadiesEveryStage()
        Assert.Equal({"ブラスト", "スナイパー", "アサルト", "ショットガン"}, ItemsOf(f.gun_category))
        Assert.Equal({"攻撃弾", "回復・補助"}, ItemsOf(f.Bullet_category))
        Assert.Equal("ブラスト", f.gun_category.Text)
        Assert.Equal("攻撃弾", f.Bullet_category.Text)
        ' All eight stages start as 固定 with the trigger ボタンを押したら, and each category list holds an
        ' empty entry plus 火 S.
        For n = 1 To 8
            Assert.Equal("固定", Combo("connect" & n).Text)
            Assert.Equal("ボタンを押したら", Combo("joken" & n).Text)
            Assert.Equal({"", "火 S"}, ItemsOf(Combo("category" & n)))
        Next
    End Sub

    <Fact>
    Sub ChoosingTypesCategoryAndBullet_FillsTheStageLists()
        Pick("category1", "火 S")
        Assert.Equal({"弾丸：直進弾", "レーザー：曲射", "装飾：花火"}, ItemsOf(f.Bullet1))
        Pick("Bullet1", "弾丸：直進弾")
        ' A bullet that can take children sets stage 1's label to 子接続：OK, and its box list
        ' includes 初弾強化.
        Assert.Equal("子接続：OK", f.Label1.Text)
        Assert.Equal({"", "威力＋", "初弾強化"}, ItemsOf(f.bb1))

        Pick("gun_category", "アサルト")
        ' Under アサルト, stage 1 gets eight M categories with no empty entry, while stages 2 to 8
        ' keep "" plus 火 M.
        Assert.Equal({"火 M", "氷 M", "雷 M", "神 M", "毒 M", "麻痺 M", "対神抗体 M", "無属性 M"}, ItemsOf(f.category1))
        For n = 2 To 8
            Assert.Equal({"", "火 M"}, ItemsOf(Combo("category" & n)))
        Next
        ' The support bullet type leaves every stage only 回復 S.
        Pick("Bullet_category", "回復・補助")
        For n = 1 To 8
            Assert.Equal({"回復 S"}, ItemsOf(Combo("category" & n)))
        Next
        Pick("gun_category", "スナイパー")
        ' Changing the weapon puts the bullet type back to 攻撃弾; a sniper's stage 1 has 16
        ' categories.
        Assert.Equal("攻撃弾", f.Bullet_category.Text)
        Assert.Equal(16, f.category1.Items.Count)
        Assert.Equal({"", "火 M"}, ItemsOf(f.category2))
    End Sub

    <Fact>
    Sub Links_FillTriggers_RefuseAnNGParent_NarrowAfterFixed_AndModuleCountOpensStage5()
        Stage(1, "固定", "火 S", "レーザー：曲射")
        ' Stage 1's レーザー：曲射 takes no children, so linking stage 2 to it shows the NG message and
        ' connect2 goes back to 固定.
        Assert.Equal({"子接続：NGです"}, Modals(Sub() Pick("connect2", "1")))
        Assert.Equal("固定", f.connect2.Text)

        Pick("Bullet1", "弾丸：直進弾")
        Pick("connect2", "1")
        ' Once the link is allowed, joken2 offers 13 triggers, starts at 1と同時に and ends at
        ' 1の発生から10秒.
        Assert.Equal("1と同時に", f.joken2.Text)
        Assert.Equal(13, f.joken2.Items.Count)
        Assert.Equal("1の発生から10秒", f.joken2.Items(12))

        Pick("connect3", "2")
        Pick("connect3", "固定")
        ' Unlinking stage 3 cuts its trigger list back to the single ボタンを押したら.
        Assert.Equal({"ボタンを押したら"}, ItemsOf(f.joken3))
        ' A stage offers 固定 and then earlier stages, counting down only as far as the latest 固定
        ' stage: stage 3 is 固定, so connect4 offers 3 and connect8 offers 7 down to 3.
        Assert.Equal({"固定", "3"}, ItemsOf(f.connect4))
        Assert.Equal({"固定", "7", "6", "5", "4", "3"}, ItemsOf(f.connect8))

        Pick("gun_category", "アサルト")
        ' Under アサルト, Panel5 (stage 5) stays disabled until stage 1's box is モジュール数＋.
        Assert.False(f.Panel5.Enabled)
        Stage(1, "固定", "火 M", "連射弾：直進")
        Pick("bb1", "モジュール数＋")
        Assert.True(f.Panel5.Enabled)
    End Sub

    <Fact>
    Sub Show_PrintsTheBullet_OrAsksForTheFirstBullet()
        ' Without a stage-1 bullet, Button9 shows only a message and leaves Result empty.
        Assert.Equal({"初弾を選択してください"}, Modals(Sub() f.Button9.PerformClick()))
        Assert.Equal("", f.Result.Text)

        Stage(1, "固定", "火 S", "弾丸：直進弾")
        Pick("bb1", "威力＋")
        f.x_1.Text = "1"
        f.Bullet_name.Text = "テスト"
        f.Bullet_OP.Text = "12"
        f.Button9.PerformClick()
        ' The header pairs the name with OP, and the stage line is category, bullet, trigger and
        ' x/y/z in brackets, then the box; lines starting with / are ignored.
        Assert.Equal({"テスト　　　　OP：12", "火 S 弾丸：直進弾 （ボタンを押したら x.1 y. z.）威力＋"},
                     f.Result.Lines.Where(Function(l) Not l.StartsWith("/") And l <> "").ToArray())
    End Sub

    <Fact>
    Sub Register_AppendsTheBullet_AndRefusesAnEmptyNameOrOP()
        Stage(1, "固定", "火 S", "弾丸：直進弾")
        Assert.Equal({"バレット名を入力してください"}, Register("", "10"))
        Assert.Equal({"OPを入力してください"}, Register("A", ""))
        ' Both refusals come before anything is written.
        Assert.Empty(SavedRows())

        Assert.Equal({"登録しました"}, Register("A", "10"))
        Dim row = Assert.Single(SavedRows()).Split(","c)
        ' A saved row has 69 fields: weapon, name, bullet type and OP, then the link, trigger,
        ' category and bullet of stage 1, and so on.
        Assert.Equal(69, row.Length)
        Assert.Equal({"ブラスト", "A", "攻撃弾", "10", "固定", "ボタンを押したら", "火 S", "弾丸：直進弾"}, row.Take(8))
    End Sub

    <Fact>
    Sub SavedBulletList_ListsTheWeaponsBullets_AndLoadsOneBack()
        Stage(1, "固定", "火 S", "弾丸：直進弾")
        Pick("bb1", "威力＋")
        Stage(2, "1", "火 S", "装飾：花火")
        Register("A", "10")
        Assert.Equal({"攻撃弾：A　　OP:10"}, ItemsOf(f.Bullet_list))

        Pick("gun_category", "スナイパー")
        ' The list holds only the bullets of the current weapon; switching back also clears stage
        ' 1.
        Assert.Empty(ItemsOf(f.Bullet_list))
        Pick("gun_category", "ブラスト")
        Assert.Equal("", f.category1.Text)
        ' Picking an entry reloads the name, the OP and each stage, including the label and stage
        ' 2's link and trigger.
        Pick("Bullet_list", "攻撃弾：A　　OP:10")

        Assert.Equal({"A", "10"}, {f.Bullet_name.Text, f.Bullet_OP.Text})
        Assert.Equal({"火 S", "弾丸：直進弾", "威力＋", "子接続：OK"}, {f.category1.Text, f.Bullet1.Text, f.bb1.Text, f.Label1.Text})
        Assert.Equal({"1", "1と同時に", "火 S", "装飾：花火"}, {f.connect2.Text, f.joken2.Text, f.category2.Text, f.Bullet2.Text})
    End Sub

    <Fact>
    Sub CopyClearAndOP_CopyTheResult_ClearTheStages_AndTakeDigitsOnly()
        Stage(1, "固定", "火 S", "弾丸：直進弾")
        Stage(2, "1", "火 S", "弾丸：直進弾")
        f.Bullet_name.Text = "A"
        f.Button9.PerformClick()
        f.Button1.PerformClick()
        ' Button1 copies the whole Result text to the clipboard.
        Assert.Equal(f.Result.Text, Clipboard.GetText())

        f.Button2.PerformClick()
        ' Button2 clears the name and the stages and puts connect2 back to 固定.
        Assert.Equal({"", "", "", "固定"}, {f.Bullet_name.Text, f.category1.Text, f.Bullet1.Text, f.connect2.Text})

        For Each key In {"a"c, "５"c, "7"c, ControlChars.Back}
            Dim press As New KeyPressEventArgs(key)
            Raise(f.Bullet_OP, "OnKeyPress", press)
            ' Only ASCII digits and Backspace pass into the OP box; a letter or a full-width ５
            ' comes back marked Handled.
            Assert.Equal(key = "7"c Or key = ControlChars.Back, Not press.Handled)
        Next
    End Sub

    <Fact>
    Sub BulletManager_ListsAndDeletes_AndTheSavedListNoLongerOffersIt()
        Stage(1, "固定", "火 S", "弾丸：直進弾")
        Register("A", "10")
        Register("B", "20")

        Dim listed As String() = Nothing
        ' The manager opens modally, so its work runs in the onModal callback; Modals records its
        ' title.
        Assert.Equal({"バレット管理画面"}, Modals(Sub() f.バレット管理画面ToolStripMenuItem.PerformClick(),
            Sub(screen)
                Dim manager = CType(screen, BulletManagerForm)
                listed = manager.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join(",", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToArray()
                ' Selecting the first row and pressing Button1 deletes bullet A.
                manager.ListView1.Items(0).Selected = True
                manager.Button1.PerformClick()
            End Sub))

        Assert.Equal({"ブラスト,攻撃弾,A,10", "ブラスト,攻撃弾,B,20"}, listed)
        Assert.Equal("B", Assert.Single(SavedRows()).Split(","c)(1))
        ' The header row survives the delete.
        Assert.StartsWith("武器種,", File.ReadAllLines("db/BE/be_set.csv", Encoding.GetEncoding(932))(0))
        ' Bullet_list is refilled on click, so after the delete it no longer offers A.
        Raise(f.Bullet_list, "OnClick", EventArgs.Empty)
        Assert.Equal({"攻撃弾：B　　OP:20"}, ItemsOf(f.Bullet_list))
    End Sub

    ' Rules the jobs rest on.

    <Fact>
    Sub Tree_MarksSiblingsAndLines_AndAFixedStageStartsANewTree()
        Stage(1, "固定", "火 S", "弾丸：直進弾")
        Stage(2, "1", "火 S", "弾丸：直進弾")
        Stage(3, "2", "火 S", "弾丸：直進弾")
        Stage(4, "2", "火 S", "弾丸：直進弾")
        Stage(5, "1", "火 S", "弾丸：直進弾")
        Stage(6, "固定", "火 S", "弾丸：直進弾")
        Stage(7, "6", "火 S", "弾丸：直進弾")
        f.Button9.PerformClick()
        ' Stages 2 and 5 are children of 1, and 3 and 4 are children of 2. A middle child gets ├
        ' and a last child └, with ｜ in front while an ancestor still has later siblings. Stage 6
        ' is 固定, so it starts a new tree with "", and its only child 7 gets └.
        Assert.Equal({"", "├", "｜├", "｜└", "└", "", "└"}, TreeMarks())
    End Sub

    <Fact>
    Sub FirstShot_OnlyStage1OffersFirstShotBulletsAndBoxes_AndDecorationsTakeNoBox()
        Pick("gun_category", "スナイパー")
        Assert.Equal(16, f.category1.Items.Count)
        Pick("category1", "火 S")
        ' Under スナイパー, stage 1's 火 S offers only 狙撃弾：貫通, and later stages get "" plus 火 M.
        Assert.Equal({"狙撃弾：貫通"}, ItemsOf(f.Bullet1))
        Assert.Equal({"", "火 M"}, ItemsOf(f.category2))

        Pick("gun_category", "ブラスト")
        Stage(1, "固定", "火 S", "弾丸：直進弾")
        Stage(2, "1", "火 S", "弾丸：直進弾")
        Stage(3, "1", "火 S", "装飾：花火")
        ' Only stage 1 offers 初弾強化, and a decoration bullet (装飾：花火) offers just "".
        Assert.Equal({"", "威力＋", "初弾強化"}, ItemsOf(f.bb1))
        Assert.Equal({"", "威力＋"}, ItemsOf(f.bb2))
        Assert.Equal({""}, ItemsOf(f.bb3))
    End Sub

    <Fact>
    Sub NG_AStageTurningNGUnlinksOnlyItsChildren_AndAnEmptyCategoryClearsIt()
        Stage(1, "固定", "火 S", "弾丸：直進弾")
        Stage(2, "1", "火 S", "弾丸：直進弾")
        Stage(3, "2", "火 S", "弾丸：直進弾")
        Pick("Bullet1", "レーザー：曲射")
        ' Stage 1 turning NG unlinks its child, stage 2, but stage 3 stays linked to 2.
        Assert.Equal({"子接続：NG", "固定", "2"}, {f.Label1.Text, f.connect2.Text, f.connect3.Text})

        Pick("category1", "")
        ' An empty category blanks the label, so linking to stage 1 again is no longer refused.
        Assert.Equal("子接続：", f.Label1.Text)
        Assert.Empty(Modals(Sub() Pick("connect2", "1")))
        Assert.Equal("1と同時に", f.joken2.Text)
    End Sub

    <Fact>
    Sub DuplicateName_IsRefusedForAnyWeapon()
        Stage(1, "固定", "火 S", "弾丸：直進弾")
        Register("A", "10")
        Pick("gun_category", "スナイパー")
        Stage(1, "固定", "火 S", "狙撃弾：貫通")
        ' The name check looks at every saved row, whatever the weapon.
        Assert.Equal({"既に登録されているバレット名です"}, Register("A", "30"))
        Assert.Single(SavedRows())
    End Sub
End Class
