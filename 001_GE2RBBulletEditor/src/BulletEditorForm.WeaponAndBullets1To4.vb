' Fills and refreshes the bullet editor's selection lists from the in-memory tables data_set and
' bb_set and from a CSV file. On load it calls clear_window and make_db, then fills the fixed
' bullet-category, gun-type and connection lists. Choosing a gun type rebuilds the eight category
' lists from data_set rows for that gun and bullet category, and shows or hides Panel1 to Panel8.
' It also loads the matching saved sets from db/BE/be_set.csv into Bullet_list. Each BulletN
' change looks up the data_set row matching slot N to show its 子接続 value, calls kosetuzoku_check,
' and refills bbN from bb_set.
Partial Class BulletEditorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads; clear_window and make_db are called before any list is built,
    ''' and gun_category and Bullet_category get a default text so the gun-type handler has values
    ''' to filter on.
    ''' </summary>
    Private Sub BulletEditorForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'UI初期化
        clear_window()

        'データベースの作成
        make_db()

        'リストの作成
        Bullet_category.Items.Add("攻撃弾")
        ' data_set column 1 and bb_set column 1 are compared against these exact strings, so any
        ' change here must match the table data.
        Bullet_category.Items.Add("回復・補助")
        Bullet_category.Text = "攻撃弾"

        ' These gun names are compared exactly against the parts of data_set column 0, bb_set
        ' column 0 and the first CSV column.
        gun_category.Items.Add("ブラスト")
        gun_category.Items.Add("スナイパー")
        gun_category.Items.Add("アサルト")
        gun_category.Items.Add("ショットガン")
        gun_category.Text = "ブラスト"

        connect1.Items.Add("固定")
        connect1.Text = "固定"
        joken1.Items.Add("ボタンを押したら")
        joken1.Text = "ボタンを押したら"

        ' connectN offers 固定 plus every slot number below N in descending order, e.g. connect4
        ' gets 固定, 3, 2, 1, so a slot can only point to an earlier slot; connect1 has only 固定
        ' because no earlier slot exists.
        connect2.Items.Clear()
        connect2.Items.Add("固定")
        connect2.Items.Add("1")
        connect2.Text = "固定"

        connect3.Items.Clear()
        connect3.Items.Add("固定")
        connect3.Items.Add("2")
        connect3.Items.Add("1")
        connect3.Text = "固定"

        connect4.Items.Clear()
        connect4.Items.Add("固定")
        connect4.Items.Add("3")
        connect4.Items.Add("2")
        connect4.Items.Add("1")
        connect4.Text = "固定"

        connect5.Items.Clear()
        connect5.Items.Add("固定")
        connect5.Items.Add("4")
        connect5.Items.Add("3")
        connect5.Items.Add("2")
        connect5.Items.Add("1")
        connect5.Text = "固定"

        connect6.Items.Clear()
        connect6.Items.Add("固定")
        connect6.Items.Add("5")
        connect6.Items.Add("4")
        connect6.Items.Add("3")
        connect6.Items.Add("2")
        connect6.Items.Add("1")
        connect6.Text = "固定"

        connect7.Items.Clear()
        connect7.Items.Add("固定")
        connect7.Items.Add("6")
        connect7.Items.Add("5")
        connect7.Items.Add("4")
        connect7.Items.Add("3")
        connect7.Items.Add("2")
        connect7.Items.Add("1")
        connect7.Text = "固定"

        connect8.Items.Clear()
        connect8.Items.Add("固定")
        connect8.Items.Add("7")
        connect8.Items.Add("6")
        connect8.Items.Add("5")
        connect8.Items.Add("4")
        connect8.Items.Add("3")
        connect8.Items.Add("2")
        connect8.Items.Add("1")
        connect8.Text = "固定"
    End Sub

    ''' <summary>
    ''' Rebuilds everything that depends on the gun type: window state, category lists, panel layout
    ''' and saved-set list. Bullet_category is set back to 攻撃弾 first, so the row filter below and
    ''' the sniper and assault overrides work from that category.
    ''' </summary>
    Private Sub gun_category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles gun_category.SelectedIndexChanged
        'UI初期化
        clear_window()
        Bullet_category.Text = "攻撃弾"

        ' Clearing both items and text keeps a bullet chosen under the previous gun type from
        ' staying selected.
        Bullet1.Items.Clear()
        Bullet1.Text = ""

        category1.Items.Clear()
        category2.Items.Clear()
        category3.Items.Clear()
        category4.Items.Clear()
        category5.Items.Clear()
        category6.Items.Clear()
        category7.Items.Clear()
        category8.Items.Clear()

        'データセットの読み込み
        Dim i As Integer = 0
        ' tmp holds the last label added, so a row whose label equals the one just added is
        ' skipped.
        Dim tmp As String = ""

        ' Each category list starts with a blank entry so a slot can be left unset.
        category1.Items.Add("")
        category2.Items.Add("")
        category3.Items.Add("")
        category4.Items.Add("")
        category5.Items.Add("")
        category6.Items.Add("")
        category7.Items.Add("")
        category8.Items.Add("")
        Do While i < DATA_COUNT
            Dim data_in As Boolean = False
            ' Column 0 holds gun names joined by ・, e.g. "ブラスト・ショットガン" splits into two names, so
            ' ショットガン matches but スナイパー does not; matching is by whole name, and an empty column 0
            ' leaves data_in False so the row is skipped.
            If data_set(i, 0) <> "" Then
                Dim tmp_data_array() As String = data_set(i, 0).Split("・"c)
                Dim j As Integer = 0
                Do While j <= tmp_data_array.Length - 1
                    If tmp_data_array(j) = gun_category.Text Then
                        data_in = True
                    End If
                    j = j + 1
                Loop
            End If


            '武器種が一致しているか、カテゴリが一致しているかをそれぞれ確認
            If (data_in = True) And (tmp <> data_set(i, 2) + " " + data_set(i, 3)) And (Bullet_category.Text = data_set(i, 1)) And (data_set(i, 10) <> "初弾限定") Then
                category1.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category2.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category3.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category4.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category5.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category6.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category7.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category8.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                tmp = data_set(i, 2) + " " + data_set(i, 3)
            End If
            i = i + 1
        Loop

        '武器種ごとのセットアップ
        If gun_category.Text = "ブラスト" Then
            Panel1.Visible = True
            Panel2.Visible = True
            Panel3.Visible = True
            Panel4.Visible = True
            Panel5.Visible = True
            Panel6.Visible = True
            Panel7.Visible = True
            Panel8.Visible = True

            Panel5.Enabled = True
        ElseIf gun_category.Text = "スナイパー" Then
            Panel1.Visible = True
            Panel2.Visible = True
            Panel3.Visible = True
            Panel4.Visible = True
            Panel5.Visible = True
            Panel6.Visible = True
            Panel7.Visible = False
            Panel8.Visible = False

            Panel5.Enabled = True

            '攻撃弾 or 回復 で処理を分割
            If Bullet_category.Text = "攻撃弾" Then
                ' For attack bullets the sniper replaces category1's data-derived list, including
                ' its blank entry, with fixed S and M labels; category2 to category8 keep the list
                ' built above.
                category1.Items.Clear()
                category1.Items.Add("火 S")
                category1.Items.Add("火 M")
                category1.Items.Add("氷 S")
                category1.Items.Add("氷 M")
                category1.Items.Add("雷 S")
                category1.Items.Add("雷 M")
                category1.Items.Add("神 S")
                category1.Items.Add("神 M")
                category1.Items.Add("毒 S")
                category1.Items.Add("毒 M")
                category1.Items.Add("麻痺 S")
                category1.Items.Add("麻痺 M")
                category1.Items.Add("対神抗体 S")
                category1.Items.Add("対神抗体 M")
                category1.Items.Add("無属性 S")
                category1.Items.Add("無属性 M")
            End If
        ElseIf gun_category.Text = "アサルト" Then
            Panel1.Visible = True
            Panel2.Visible = True
            Panel3.Visible = True
            Panel4.Visible = True
            Panel5.Visible = True
            Panel5.Enabled = False
            Panel6.Visible = False
            Panel7.Visible = False
            Panel8.Visible = False

            If Bullet_category.Text = "攻撃弾" Then
                ' Assault gets only M labels in category1, again without a blank entry.
                category1.Items.Clear()
                category1.Items.Add("火 M")
                category1.Items.Add("氷 M")
                category1.Items.Add("雷 M")
                category1.Items.Add("神 M")
                category1.Items.Add("毒 M")
                category1.Items.Add("麻痺 M")
                category1.Items.Add("対神抗体 M")
                category1.Items.Add("無属性 M")
            End If
        ElseIf gun_category.Text = "ショットガン" Then
            Panel1.Visible = True
            Panel2.Visible = True
            Panel3.Visible = True
            Panel4.Visible = True
            Panel5.Visible = True
            Panel5.Enabled = True
            Panel6.Visible = True
            Panel7.Visible = False
            Panel8.Visible = False
        End If

        'セットリストに追加
        Bullet_list.Items.Clear()

        '各種データセットリストから同種の弾をセットアップする

        'ファイルを開く
        Dim sr As New System.IO.StreamReader("db/BE/be_set.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

        '末尾まで繰り返す
        Dim stBuffer As String
        Dim stSprit() As String
        ' The first line is a header and is discarded. On an empty file both reads return Nothing
        ' and the loop never runs. The path is relative to the working directory and the file is
        ' decoded as Shift-JIS.
        stBuffer = sr.ReadLine()    'ヘッダ行読み込み
        stBuffer = sr.ReadLine()    'ここから読み込み
        Do Until IsNothing(stBuffer)
            stSprit = stBuffer.Split(","c)
            If gun_category.Text = stSprit(0) Then
                Bullet_list.Items.Add(stSprit(2) + "：" + stSprit(1) + "　　OP:" + stSprit(3))
            End If
            '次の行を読み込む
            stBuffer = sr.ReadLine()
        Loop

        ' ファイルを閉じる
        sr.Close()
    End Sub

    'Bullet1が変更された場合
    Private Sub Bullet1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Bullet1.SelectedIndexChanged
        '子接続数をカウント
        Dim i As Integer = 0
        ' Scans every data_set row. Label1 takes column 8 of the last row whose gun list, bullet
        ' text (columns 4 and 5 joined by ：) and category label all match slot 1; with no match
        ' the label keeps its previous text.
        Do While i < DATA_COUNT
            Dim data_in As Boolean = False

            If data_set(i, 0) <> "" Then
                Dim tmp_data_array() As String = data_set(i, 0).Split("・"c)
                Dim j As Integer = 0
                Do While j <= tmp_data_array.Length - 1
                    If tmp_data_array(j) = gun_category.Text Then
                        data_in = True
                    End If
                    j = j + 1
                Loop
            End If

            '武器種が一致しているか、瞬間の弾種が自分と同じか、カテゴリが一致しているか、カテゴリ1を比較
            If (data_in = True) And (Bullet1.Text = data_set(i, 4) + "：" + data_set(i, 5)) And (category1.Text = data_set(i, 2) + " " + data_set(i, 3)) Then
                Label1.Text = "子接続：" + data_set(i, 8)
            End If
            i = i + 1
        Loop

        ' Every BulletN handler calls kosetuzoku_check after setting its own label, so it runs on
        ' each slot change.
        kosetuzoku_check()

        ' bb1 is rebuilt from scratch with a blank first entry, which is all it keeps when the
        ' bullet text starts with 装飾; Mid takes the first two characters, and shorter text simply
        ' fails to match.
        bb1.Items.Clear()
        bb1.Items.Add("")
        ' Bullets starting with "装飾" get only the blank entry.
        If Mid(Bullet1.Text, 1, 2) = "装飾" Then

        Else
            i = 0
            Do While i < BB_COUNT
                ' Slot 1 also accepts bb_set rows whose column 3 is 初弾, while slots 2 to 4 accept
                ' only 無し. Gun type and bullet category must match columns 0 and 1 exactly, and
                ' column 2 is the text added.
                If (gun_category.Text = bb_set(i, 0)) And (Bullet_category.Text = bb_set(i, 1)) And ((bb_set(i, 3) = "無し") Or (bb_set(i, 3) = "初弾")) Then
                    bb1.Items.Add(bb_set(i, 2))
                End If
                i = i + 1
            Loop
        End If
    End Sub

    'Bullet2が変更された場合
    Private Sub Bullet2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Bullet2.SelectedIndexChanged
        '子接続数をカウント
        Dim i As Integer = 0
        ' Same lookup as slot 1, but against category2; Label2 gets column 8 of the last matching
        ' row.
        Do While i < DATA_COUNT
            Dim data_in As Boolean = False

            If data_set(i, 0) <> "" Then
                Dim tmp_data_array() As String = data_set(i, 0).Split("・"c)
                Dim j As Integer = 0
                Do While j <= tmp_data_array.Length - 1
                    If tmp_data_array(j) = gun_category.Text Then
                        data_in = True
                    End If
                    j = j + 1
                Loop
            End If

            '武器種が一致しているか、瞬間の弾種が自分と同じか、カテゴリが一致しているか、カテゴリ2を比較
            If (data_in = True) And (Bullet2.Text = data_set(i, 4) + "：" + data_set(i, 5)) And (category2.Text = data_set(i, 2) + " " + data_set(i, 3)) Then
                Label2.Text = "子接続：" + data_set(i, 8)
            End If
            i = i + 1
        Loop

        kosetuzoku_check()

        bb2.Items.Clear()
        bb2.Items.Add("")
        If Mid(Bullet2.Text, 1, 2) = "装飾" Then

        Else
            i = 0
            Do While i < BB_COUNT
                ' Only 無し rows are offered here, unlike slot 1.
                If (gun_category.Text = bb_set(i, 0)) And (Bullet_category.Text = bb_set(i, 1)) And (bb_set(i, 3) = "無し") Then
                    bb2.Items.Add(bb_set(i, 2))
                End If
                i = i + 1
            Loop
        End If
    End Sub

    'Bullet3が変更された場合
    Private Sub Bullet3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Bullet3.SelectedIndexChanged
        '子接続数をカウント
        Dim i As Integer = 0
        ' Same lookup against category3.
        Do While i < DATA_COUNT
            Dim data_in As Boolean = False

            If data_set(i, 0) <> "" Then
                Dim tmp_data_array() As String = data_set(i, 0).Split("・"c)
                Dim j As Integer = 0
                Do While j <= tmp_data_array.Length - 1
                    If tmp_data_array(j) = gun_category.Text Then
                        data_in = True
                    End If
                    j = j + 1
                Loop
            End If
            '武器種が一致しているか、瞬間の弾種が自分と同じか、カテゴリが一致しているか、カテゴリ3を比較
            If (data_in = True) And (Bullet3.Text = data_set(i, 4) + "：" + data_set(i, 5)) And (category3.Text = data_set(i, 2) + " " + data_set(i, 3)) Then
                Label3.Text = "子接続：" + data_set(i, 8)
                ' Slot 3 also copies column 7 into damage3, the only one of these four handlers to
                ' do so. As with the label, the last matching row wins, and no match leaves
                ' damage3 unchanged.
                damage3.Text = data_set(i, 7)
            End If
            i = i + 1
        Loop

        kosetuzoku_check()

        bb3.Items.Clear()
        bb3.Items.Add("")
        If Mid(Bullet3.Text, 1, 2) = "装飾" Then

        Else
            i = 0
            Do While i < BB_COUNT
                If (gun_category.Text = bb_set(i, 0)) And (Bullet_category.Text = bb_set(i, 1)) And (bb_set(i, 3) = "無し") Then
                    bb3.Items.Add(bb_set(i, 2))
                End If
                i = i + 1
            Loop
        End If
    End Sub

    'Bullet4が変更された場合
    Private Sub Bullet4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Bullet4.SelectedIndexChanged
        '子接続数をカウント
        Dim i As Integer = 0
        ' Same lookup against category4; Label4 gets column 8 of the last matching row.
        Do While i < DATA_COUNT
            Dim data_in As Boolean = False

            If data_set(i, 0) <> "" Then
                Dim tmp_data_array() As String = data_set(i, 0).Split("・"c)
                Dim j As Integer = 0
                Do While j <= tmp_data_array.Length - 1
                    If tmp_data_array(j) = gun_category.Text Then
                        data_in = True
                    End If
                    j = j + 1
                Loop
            End If
            '武器種が一致しているか、瞬間の弾種が自分と同じか、カテゴリが一致しているか、カテゴリ4を比較
            If (data_in = True) And (Bullet4.Text = data_set(i, 4) + "：" + data_set(i, 5)) And (category4.Text = data_set(i, 2) + " " + data_set(i, 3)) Then
                Label4.Text = "子接続：" + data_set(i, 8)
            End If
            i = i + 1
        Loop

        kosetuzoku_check()

        bb4.Items.Clear()
        bb4.Items.Add("")
        If Mid(Bullet4.Text, 1, 2) = "装飾" Then

        Else
            i = 0
            Do While i < BB_COUNT
                ' As in slots 2 and 3, only rows marked 無し for the current gun and bullet category
                ' are added.
                If (gun_category.Text = bb_set(i, 0)) And (Bullet_category.Text = bb_set(i, 1)) And (bb_set(i, 3) = "無し") Then
                    bb4.Items.Add(bb_set(i, 2))
                End If
                i = i + 1
            Loop
        End If
    End Sub
End Class
