' Sets up the form's fixed layout, CSV database paths and filter combo boxes on load, then
' rebuilds the sword, gun and shield name lists from their CSV files whenever a genre or rank
' filter changes or the item box is clicked. Each filter handler reads its file as Shift-JIS,
' skips the header row, and adds the column 1 name of rows whose column 0 (type) and column 2
' (rank) match the filters, where "すべて" and "-" mean no filter. The paths are assigned before any
' combo box is filled, so a filter handler raised while the boxes fill already has its file name.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '変数定義

    ''' <summary>
    ''' 初期設定
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>コンボボックス等の初期化設定</remarks>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A fixed single border with no maximize box keeps the window at its designed size, and
        ' AcceptButton makes Enter press submit.
        FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        AcceptButton = submit
        MaximizeBox = False
        '
        '初期設定
        '
        sword_pass = "db/sword.csv"     'データベース(武器)
        ' These paths are relative, so the db folder is resolved against the process's current
        ' working directory, not the executable's folder.
        gun_pass = "db/gun.csv"         'データベース(銃)
        shield_pass = "db/shield.csv"   'データベース(盾)

        skill_pass = "db/skill.csv"     'データベース(スキル)
        unit_pass = "db/burst.csv"      'データベース(バースト)
        parts_pass = "db/parts.csv"     'データベース(パーツ)
        ba_pass = "db/ba.csv"           'データベース(BA)
        ex_skill_pass = "db/ex_skill.csv"   'データベース(EXスキル)
        max_skill_slot = 100    'スキルスロット総数制限

        '初期化
        genre_sword.Items.Clear()
        ' "すべて" is the no-filter value that the handlers compare against literally, so this text
        ' must stay identical to the strings in those comparisons.
        genre_sword.Items.Add("すべて")
        genre_sword.Items.Add("ショートブレード")
        genre_sword.Items.Add("ロングブレード")
        genre_sword.Items.Add("バスターブレード")
        genre_sword.Items.Add("ブーストハンマー")
        genre_sword.Items.Add("チャージスピア")
        genre_sword.Items.Add("ヴァリアントサイズ")   '武器種読み込み
        genre_sword.Text = "すべて"          'エラー（ものによる）を回避するため表示
        rank_sword.Items.Clear()
        rank_sword.Items.Add("-")
        ' Ranks are added as strings "1" to "15" because the handlers compare them as text with
        ' column 2 of each CSV row; "-" means any rank.
        For i As Integer = 1 To 15 Step 1
            rank_sword.Items.Add(i.ToString)
        Next i
        rank_sword.Text = "-"

        genre_gun.Items.Clear()
        genre_gun.Items.Add("すべて")
        genre_gun.Items.Add("スナイパー")
        genre_gun.Items.Add("ブラスト")
        genre_gun.Items.Add("アサルト")
        genre_gun.Items.Add("ショットガン")
        genre_gun.Text = "すべて"
        rank_gun.Items.Clear()
        rank_gun.Items.Add("-")
        For i As Integer = 1 To 15 Step 1
            rank_gun.Items.Add(i.ToString)
        Next i
        rank_gun.Text = "-"

        genre_shield.Items.Clear()
        genre_shield.Items.Add("すべて")
        genre_shield.Items.Add("バックラー")
        genre_shield.Items.Add("シールド")
        genre_shield.Items.Add("タワーシールド")
        genre_shield.Text = "すべて"
        rank_shield.Items.Clear()
        rank_shield.Items.Add("-")
        For i As Integer = 1 To 15 Step 1
            rank_shield.Items.Add(i.ToString)
        Next i
        rank_shield.Text = "-"


        ' Runs after the weapon filters are filled, then simulates clicks on unit and the two
        ' parts boxes, passing on Load's own sender and e, so those lists start populated.
        myset_method()
        unit_Click(sender, e)
        parts1_Click(sender, e)
        parts2_Click(sender, e)

        'BA関連
        ba_category.Items.Clear()
        ' These six entries match genre_sword apart from "すべて", so the sword handler's copy of a
        ' single type into ba_category lands on an existing item.
        ba_category.Items.Add("ショートブレード")
        ba_category.Items.Add("ロングブレード")
        ba_category.Items.Add("バスターブレード")
        ba_category.Items.Add("ブーストハンマー")
        ba_category.Items.Add("チャージスピア")
        ba_category.Items.Add("ヴァリアントサイズ")
        ba_category.Text = "ショートブレード"

    End Sub

    ''' <summary>
    ''' 武器選択（フィルター）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>ランクの読込を行う</remarks>
    Private Sub genre_sword_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sword.Click, rank_sword.SelectedIndexChanged, genre_sword.SelectedIndexChanged

        Dim str As String, sv As StreamReader
        Dim store As String()
        ' Items.Clear() below empties the box, so the current name is saved and written back after
        ' the list is rebuilt.
        Dim str2 As String = sword.Text '選択していた武器を選択し直せるように
        Dim item_name As String

        '初期化
        sword.Items.Clear()
        ' The skill box is emptied on every refresh, even when the same weapon is put back
        ' afterwards.
        sword_skill.Items.Clear()

        'データベース読み込み
        sv = New StreamReader(sword_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))

        '見出し読込
        str = sv.ReadLine()

        ' The previous ReadLine discarded the header; this reads the first data row, and the loop
        ' ends when ReadLine returns Nothing at end of file.
        str = sv.ReadLine()
        While (Not IsNothing(str))
            ' Blank lines are skipped below. Every other line needs at least three comma-separated
            ' cells.
            'カンマ区切り１セルずつをstore(n)として取得
            store = str.Split(","c)

            'セルに記入がある場合
            If str <> "" Then
                '名前
                item_name = store(1)

                ' Exactly one branch is needed per case. Example: type "ロングブレード" with rank "3"
                ' adds the row "ロングブレード,A,3" through the second branch, while "ロングブレード,B,5"
                ' matches no branch and is skipped; type "すべて" with rank "5" would add only B
                ' through the third.
                If genre_sword.SelectedItem = "すべて" And rank_sword.SelectedItem = "-" Then
                    sword.Items.Add(item_name)
                ElseIf store(0) = genre_sword.SelectedItem And store(2) = rank_sword.SelectedItem Then
                    '武器とランクが一致している場合
                    sword.Items.Add(item_name)
                ElseIf genre_sword.SelectedItem = "すべて" And store(2) = rank_sword.SelectedItem Then
                    '全ての武器でランクが一致している場合
                    sword.Items.Add(item_name)
                ElseIf store(0) = genre_sword.SelectedItem And rank_sword.SelectedItem = "-" Then
                    '武器のみ一致
                    sword.Items.Add(item_name)
                End If
            End If
            ' Reading the next line at the end of the body lets the While test catch end of file
            ' before Split runs on Nothing.
            str = sv.ReadLine()
        End While

        '武器種をba_categoryに適用
        ba_category.Text = genre_sword.Text

        ' Any CSV structure with fewer than three cells in a non-blank line makes store(1) or
        ' store(2) throw before this point is reached.
        sv.Close()

        '再選択
        sword.Text = str2

    End Sub
    ''' <summary>
    ''' 銃選択（フィルター）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>ランクの読込を行う</remarks>
    Private Sub genre_gun_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gun.Click, rank_gun.SelectedIndexChanged, genre_gun.SelectedIndexChanged
        Dim str As String, sv As StreamReader
        Dim store As String()
        ' Saved for the same reason as in the sword handler: the rebuild clears the box.
        Dim str2 As String = gun.Text
        Dim item_name As String

        '初期化
        gun.Items.Clear()
        gun_skill.Items.Clear()

        'データベース読み込み
        sv = New StreamReader(gun_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))

        '見出し読込
        str = sv.ReadLine()

        ' Skips past the header read above; gun.csv must use the same column order as sword.csv:
        ' type, name, rank.
        str = sv.ReadLine()
        While (Not IsNothing(str))
            'カンマ区切り１セルずつをstore(n)として取得
            store = str.Split(","c)

            'セルに記入がある場合
            If str <> "" Then
                '名前
                item_name = store(1)


                ' Same four-way match as the sword handler: both filters open, both matching, any
                ' type with a matching rank, or a matching type with any rank.
                If genre_gun.SelectedItem = "すべて" And rank_gun.SelectedItem = "-" Then
                    gun.Items.Add(item_name)
                ElseIf store(0) = genre_gun.SelectedItem And store(2) = rank_gun.SelectedItem Then
                    '銃とランクが一致している場合
                    gun.Items.Add(item_name)
                ElseIf genre_gun.SelectedItem = "すべて" And store(2) = rank_gun.SelectedItem Then
                    '全ての銃でランクが一致している場合
                    gun.Items.Add(item_name)
                ElseIf store(0) = genre_gun.SelectedItem And rank_gun.SelectedItem = "-" Then
                    '銃のみ一致
                    gun.Items.Add(item_name)
                End If
            End If
            str = sv.ReadLine()
        End While
        ' Unlike the sword handler, this one leaves ba_category untouched.
        sv.Close()

        '再選択
        gun.Text = str2
    End Sub

    ''' <summary>
    ''' 盾選択（フィルター）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>なし</remarks>
    Private Sub genre_shield_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shield.Click, rank_shield.SelectedIndexChanged, genre_shield.SelectedIndexChanged
        Dim str As String, sv As StreamReader
        Dim store As String()
        ' The shield name is saved before shield.Items.Clear() so it can be restored after
        ' filtering.
        Dim str2 As String = shield.Text
        Dim item_name As String

        '初期化
        shield.Items.Clear()
        shield_skill.Items.Clear()

        'データベース読み込み
        sv = New StreamReader(shield_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))

        '見出し読込
        str = sv.ReadLine()

        str = sv.ReadLine()
        While (Not IsNothing(str))
            'カンマ区切り１セルずつをstore(n)として取得
            store = str.Split(","c)

            'セルに記入がある場合
            If str <> "" Then
                '名前
                item_name = store(1)


                ' Shield rows use column 0 for the shield type and column 2 for the rank, compared
                ' as text against the selected filter items.
                If genre_shield.SelectedItem = "すべて" And rank_shield.SelectedItem = "-" Then
                    shield.Items.Add(item_name)
                ElseIf store(0) = genre_shield.SelectedItem And store(2) = rank_shield.SelectedItem Then
                    '盾とランクが一致している場合
                    shield.Items.Add(item_name)
                ElseIf genre_shield.SelectedItem = "すべて" And store(2) = rank_shield.SelectedItem Then
                    '全ての盾でランクが一致している場合
                    shield.Items.Add(item_name)
                ElseIf store(0) = genre_shield.SelectedItem And rank_shield.SelectedItem = "-" Then
                    '盾のみ一致
                    shield.Items.Add(item_name)
                End If
            End If
            str = sv.ReadLine()
        End While
        ' The reader is closed only after the whole file has been read.
        sv.Close()

        '再選択
        shield.Text = str2
    End Sub

End Class
