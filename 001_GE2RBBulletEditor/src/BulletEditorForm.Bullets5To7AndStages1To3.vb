' Handles edits to bullet slots 5 to 7 and to the first stages of the chain between bullets,
' keeping the combo boxes consistent with the shared tables data_set and bb_set. Choosing a bullet
' in slot 5, 6 or 7 looks up its data_set row and shows that row's child-connection value in the
' slot's label. It then runs kosetuzoku_check and rebuilds the slot's add-on decoration list from
' bb_set. Choosing a category in slot 1 or 2 rebuilds that slot's bullet list from rows whose
' weapon list contains the current gun category. Choosing a connection for stage 2 or 3 refuses a
' parent whose label reads NG, fills the stage's trigger list, and rebuilds the connection choices
' of every later stage. kosetuzoku_check is the shared rule: a later stage pointing at a slot
' labelled NG is reset to 固定.
Partial Public Class BulletEditorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A row matches when three things hold: its weapon list in column 0 contains the gun category,
    ''' columns 4 and 5 joined by ： equal the chosen bullet, and columns 2 and 3 joined by a space
    ''' equal category5's text. The loop does not stop at a match, so if several rows match, Label5
    ''' shows column 8 of the last one.
    ''' </summary>
    Private Sub Bullet5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bullet5.SelectedIndexChanged
        '子弾5
        Dim i As Integer = 0
        Dim flag As Boolean
        While i < DATA_COUNT
            flag = False
            '対応武器を含むデータ
            If data_set(i, 0) <> "" Then
                Dim words() As String
                Dim j As Integer
                ' For example, a column 0 value of スナイパー・アサルト splits into two words, and the row
                ' counts for either gun category. An empty column 0 skips the split and leaves
                ' flag False, so that row can never match.
                words = data_set(i, 0).Split("・"c) '分割して配列に代入
                For j = 0 To words.Length - 1
                    If words(j) = gun_category.Text Then
                        flag = True
                    End If
                Next
            End If
            If flag = True And Bullet5.Text = data_set(i, 4) & "：" & data_set(i, 5) And category5.Text = data_set(i, 2) & " " & data_set(i, 3) Then
                Label5.Text = "子接続：" & data_set(i, 8)
            End If
            i += 1

        End While

        ' Runs after Label5 is updated, so that a later stage already pointing at slot 5 is reset
        ' to 固定 when the new label reads NG.
        Call kosetuzoku_check() '子弾を追加時に接続チェック
        '---後付装飾を取り付けたときの変更---
        bb5.Items.Clear() '後付装飾初期化
        ' The list always starts with an empty entry, so choosing no decoration stays possible
        ' even when no bb_set row qualifies.
        bb5.Items.Add("")
        '弾選択！=装飾
        If Mid(Bullet5.Text, 1, 2) <> "装飾" Then
            '後付コンボボックスの項目
            i = 0
            ' Offers column 2 of each bb_set row whose columns 0 and 1 match the gun and bullet
            ' categories and whose column 3 is 無し. A bullet whose text starts with 装飾 gets only
            ' the empty entry.
            While i < BB_COUNT
                If gun_category.Text = bb_set(i, 0) And Bullet_category.Text = bb_set(i, 1) And bb_set(i, 3) = "無し" Then '後付装飾がある条件
                    bb5.Items.Add(bb_set(i, 2))
                End If
                i += 1
            End While
        End If


    End Sub
    ''' <summary>
    ''' Same lookup as for slot 5, applied to Bullet6, category6 and Label6, followed by the same
    ''' connection check and the rebuild of bb6.
    ''' </summary>
    Private Sub Bullet6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bullet6.SelectedIndexChanged
        '子弾6
        Dim i As Integer = 0
        Dim flag As Boolean
        While i < DATA_COUNT
            flag = False
            '対応武器を含むデータ
            If data_set(i, 0) <> "" Then
                Dim words() As String
                Dim j As Integer
                words = data_set(i, 0).Split("・"c) '分割して配列に代入
                For j = 0 To words.Length - 1
                    If words(j) = gun_category.Text Then
                        flag = True
                    End If
                Next
            End If
            If flag = True And Bullet6.Text = data_set(i, 4) & "：" & data_set(i, 5) And category6.Text = data_set(i, 2) & " " & data_set(i, 3) Then
                Label6.Text = "子接続：" & data_set(i, 8)
            End If
            i += 1

        End While
        ' As in slot 5, the check comes after the label update, so it sees the new value of
        ' Label6.
        Call kosetuzoku_check() '子弾を追加時に接続チェック

        '---後付装飾を取り付けたときの変更---
        bb6.Items.Clear() '後付装飾初期化
        bb6.Items.Add("")
        '弾選択！=装飾
        If Mid(Bullet6.Text, 1, 2) <> "装飾" Then
            '後付コンボボックスの項目
            i = 0
            While i < BB_COUNT
                If gun_category.Text = bb_set(i, 0) And Bullet_category.Text = bb_set(i, 1) And bb_set(i, 3) = "無し" Then '後付装飾がある条件
                    bb6.Items.Add(bb_set(i, 2))
                End If
                i += 1
            End While
        End If
    End Sub
    ''' <summary>
    ''' Same lookup as for slot 5, applied to Bullet7, category7 and Label7. Label7 is the last
    ''' label kosetuzoku_check reads, and it is checked only against connect8.
    ''' </summary>
    Private Sub Bullet7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bullet7.SelectedIndexChanged
        '子弾7
        Dim i As Integer = 0
        Dim flag As Boolean
        While i < DATA_COUNT
            flag = False
            '対応武器を含むデータ
            If data_set(i, 0) <> "" Then
                Dim words() As String
                Dim j As Integer
                words = data_set(i, 0).Split("・"c) '分割して配列に代入
                For j = 0 To words.Length - 1
                    If words(j) = gun_category.Text Then
                        flag = True
                    End If
                Next
            End If
            If flag = True And Bullet7.Text = data_set(i, 4) & "：" & data_set(i, 5) And category7.Text = data_set(i, 2) & " " & data_set(i, 3) Then
                Label7.Text = "子接続：" & data_set(i, 8)
            End If
            i += 1

        End While

        Call kosetuzoku_check() '子弾を追加時に接続チェック

        '---後付装飾を取り付けたときの変更---
        bb7.Items.Clear() '後付装飾初期化
        bb7.Items.Add("")
        '弾選択！=装飾
        If Mid(Bullet7.Text, 1, 2) <> "装飾" Then
            '後付コンボボックスの項目
            i = 0
            While i < BB_COUNT
                If gun_category.Text = bb_set(i, 0) And Bullet_category.Text = bb_set(i, 1) And bb_set(i, 3) = "無し" Then '後付装飾がある条件
                    bb7.Items.Add(bb_set(i, 2))
                End If
                i += 1
            End While
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the bullet choices for slot 1 whenever its category changes. Each item has the form
    ''' column 4 ： column 5, the same form the bullet handlers compare against.
    ''' </summary>
    Private Sub category1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles category1.SelectedIndexChanged
        Dim i As Integer
        Dim old_text As String
        ' Saved before Items.Clear, which resets the selection, and put back once the list is
        ' rebuilt, so the bullet shown does not change just because the category did.
        old_text = Bullet1.Text
        Bullet1.Items.Clear()
        For i = 0 To DATA_COUNT
            Dim flag As Boolean = False
            '対応武器を含むデータ
            If data_set(i, 0) <> "" Then
                Dim words() As String
                Dim j As Integer
                words = data_set(i, 0).Split("・"c) '分割して配列に代入
                For j = 0 To words.Length - 1
                    If words(j) = gun_category.Text Then
                        flag = True
                    End If
                Next
            End If

            '~以上、全員共通
            If gun_category.Text = "スナイパー" Then
                '参照データ=武器
                If flag = True And data_set(i, 10) = "初弾限定" And category1.Text = data_set(i, 2) & " " & data_set(i, 3) Then
                    ' For スナイパー and アサルト, the slot-1 list ignores Bullet_category and admits only
                    ' rows whose column 10 is 初弾限定.
                    Bullet1.Items.Add(data_set(i, 4) & "：" & data_set(i, 5))
                End If
            ElseIf gun_category.Text = "アサルト" Then
                '参照データ=武器
                If flag = True And data_set(i, 10) = "初弾限定" And category1.Text = data_set(i, 2) & " " & data_set(i, 3) Then
                    Bullet1.Items.Add(data_set(i, 4) & "：" & data_set(i, 5))
                End If
            Else
                ' Every other gun category instead requires column 1 to equal Bullet_category, and
                ' column 10 is not checked.
                If flag = True And category1.Text = data_set(i, 2) & " " & data_set(i, 3) And data_set(i, 1) = Bullet_category.Text Then
                    Bullet1.Items.Add(data_set(i, 4) & "：" & data_set(i, 5))
                End If
            End If


        Next

        Bullet1.Text = old_text


        '大カテゴリの中身が空なら消去
        If category1.Text = "" Then
            ' With no category chosen, the label falls back to the bare prefix, which
            ' kosetuzoku_check does not treat as NG.
            Label1.Text = "子接続："
        End If
    End Sub
    ''' <summary>
    ''' Same as category1 but for slot 2. Here スナイパー and アサルト both take every matching row without
    ''' the 初弾限定 filter, so their two branches behave identically.
    ''' </summary>
    Private Sub category2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles category2.SelectedIndexChanged
        Dim i As Integer
        Dim old_text As String
        old_text = Bullet2.Text
        Bullet2.Items.Clear()
        For i = 0 To DATA_COUNT
            Dim flag As Boolean = False
            '対応武器を含むデータ
            If data_set(i, 0) <> "" Then
                Dim words() As String
                Dim j As Integer
                words = data_set(i, 0).Split("・"c) '分割して配列に代入
                For j = 0 To words.Length - 1
                    If words(j) = gun_category.Text Then
                        flag = True
                    End If
                Next
            End If

            '~以上、全員共通
            If gun_category.Text = "スナイパー" Then
                '参照データ=武器
                If flag = True And category2.Text = data_set(i, 2) & " " & data_set(i, 3) Then
                    Bullet2.Items.Add(data_set(i, 4) & "：" & data_set(i, 5))
                End If
            ElseIf gun_category.Text = "アサルト" Then
                '参照データ=武器
                If flag = True And category2.Text = data_set(i, 2) & " " & data_set(i, 3) Then
                    Bullet2.Items.Add(data_set(i, 4) & "：" & data_set(i, 5))
                End If
            Else
                ' Every other gun category again also requires column 1 to equal Bullet_category.
                If flag = True And category2.Text = data_set(i, 2) & " " & data_set(i, 3) And data_set(i, 1) = Bullet_category.Text Then
                    Bullet2.Items.Add(data_set(i, 4) & "：" & data_set(i, 5))
                End If
            End If


        Next

        ' Restores the previous bullet text after the rebuild, as in slot 1.
        Bullet2.Text = old_text

        '大カテゴリの中身が空なら消去
        If category2.Text = "" Then
            Label2.Text = "子接続："
        End If
    End Sub
    ''' <summary>
    ''' Stage 2 can either hang off slot 1 (1) or be fixed (固定), in which case its condition is the
    ''' button press.
    ''' </summary>
    Private Sub connect2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles connect2.SelectedIndexChanged
        '子接続2

        If connect2.Text = "1" And Label1.Text = "子接続：NG" Then
            ' Slot 1 labelled NG cannot be a parent. After the message the stage is forced to 固定,
            ' so the rest of this handler takes the fixed path below.
            MsgBox("子接続：NGです")
            connect2.Text = "固定"
        End If
        ' Builds the 13 trigger conditions relative to parent 1 and preselects the first. They run
        ' from firing at the same time, through natural expiry and the kinds of collision, to
        ' delays of 0.2 to 10 seconds.
        If connect2.Text = "1" Then
            joken2.Items.Clear()
            joken2.Items.Add(connect2.Text & "と同時に")
            joken2.Items.Add(connect2.Text & "の自然消滅時")
            joken2.Items.Add(connect2.Text & "が何かに衝突時")
            joken2.Items.Add(connect2.Text & "が敵に衝突時")
            joken2.Items.Add(connect2.Text & "が地形に衝突時")
            joken2.Items.Add(connect2.Text & "が味方に衝突時")
            joken2.Items.Add(connect2.Text & "の発生から0.2秒")
            joken2.Items.Add(connect2.Text & "の発生から0.5秒")
            joken2.Items.Add(connect2.Text & "の発生から1秒")
            joken2.Items.Add(connect2.Text & "の発生から2秒")
            joken2.Items.Add(connect2.Text & "の発生から3秒")
            joken2.Items.Add(connect2.Text & "の発生から5秒")
            joken2.Items.Add(connect2.Text & "の発生から10秒")
            joken2.Text = connect2.Text & "と同時に"
        End If

        If connect2.Text = "固定" Then
            joken2.Items.Clear()
            joken2.Items.Add("ボタンを押したら")
            joken2.Text = "ボタンを押したら"
            ' connect_flag is set to this stage's number. connect3's handler sets it to 3 on its
            ' own fixed path in the same way.
            connect_flag = 2
            Dim old_text As String

            ' With stage 2 fixed, each later stage N may choose 固定 or a parent from N−1 down to 2,
            ' never 1. For example, connect5 gets 固定, 4, 3, 2. Each box's previous text is saved
            ' and put back after its list is rebuilt.
            old_text = connect3.Text
            connect3.Items.Clear()
            connect3.Items.Add("固定")
            connect3.Items.Add("2")
            connect3.Text = old_text
            old_text = connect4.Text
            connect4.Items.Clear()
            connect4.Items.Add("固定")
            connect4.Items.Add("3")
            connect4.Items.Add("2")
            connect4.Text = old_text
            old_text = connect5.Text
            connect5.Items.Clear()
            connect5.Items.Add("固定")
            connect5.Items.Add("4")
            connect5.Items.Add("3")
            connect5.Items.Add("2")
            connect5.Text = old_text
            old_text = connect6.Text
            connect6.Items.Clear()
            connect6.Items.Add("固定")
            connect6.Items.Add("5")
            connect6.Items.Add("4")
            connect6.Items.Add("3")
            connect6.Items.Add("2")
            connect6.Text = old_text
            old_text = connect7.Text
            connect7.Items.Clear()
            connect7.Items.Add("固定")
            connect7.Items.Add("6")
            connect7.Items.Add("5")
            connect7.Items.Add("4")
            connect7.Items.Add("3")
            connect7.Items.Add("2")
            connect7.Text = old_text
            old_text = connect8.Text
            connect8.Items.Clear()
            connect8.Items.Add("固定")
            connect8.Items.Add("7")
            connect8.Items.Add("6")
            connect8.Items.Add("5")
            connect8.Items.Add("4")
            connect8.Items.Add("3")
            connect8.Items.Add("2")
            connect8.Text = old_text

        Else
            ' For any other stage-2 choice, each later stage N may again choose any parent from
            ' N−1 down to 1; for example, connect4 gets 固定, 3, 2, 1. These items are Integers
            ' rather than strings, but the boxes still display them as digits, which the .Text
            ' comparisons elsewhere rely on.
            Dim old_text As String

            old_text = connect3.Text
            connect3.Items.Clear()
            connect3.Items.Add("固定")
            For i As Integer = 2 To 1 Step -1
                connect3.Items.Add(i)
            Next
            connect3.Text = old_text
            old_text = connect4.Text
            connect4.Items.Clear()
            connect4.Items.Add("固定")
            For i As Integer = 3 To 1 Step -1
                connect4.Items.Add(i)
            Next
            connect4.Text = old_text
            old_text = connect5.Text
            connect5.Items.Clear()
            connect5.Items.Add("固定")
            For i As Integer = 4 To 1 Step -1
                connect5.Items.Add(i)
            Next
            connect5.Text = old_text
            old_text = connect6.Text
            connect6.Items.Clear()
            connect6.Items.Add("固定")
            For i As Integer = 5 To 1 Step -1
                connect6.Items.Add(i)
            Next
            connect6.Text = old_text
            old_text = connect7.Text
            connect7.Items.Clear()
            connect7.Items.Add("固定")
            For i As Integer = 6 To 1 Step -1
                connect7.Items.Add(i)
            Next
            connect7.Text = old_text
            old_text = connect8.Text
            connect8.Items.Clear()
            connect8.Items.Add("固定")
            For i As Integer = 7 To 1 Step -1
                connect8.Items.Add(i)
            Next
            connect8.Text = old_text
        End If

    End Sub
    Private Sub joken2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles joken2.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Enforces that no stage uses an NG slot as its parent. For each slot k from 1 to 7 whose
    ''' label reads 子接続：NG, every later connect box whose text is k is reset to 固定. For example,
    ''' with Label2 NG and connect5 set to 2, connect5 becomes 固定. Slot 1 is checked against
    ''' connect2 to connect8 and slot 7 only against connect8, because a stage can point only at
    ''' earlier slots.
    ''' </summary>
    Sub kosetuzoku_check() '子弾を追加時に接続チェック
        If Label1.Text = "子接続：NG" Then '子接続2:NGの場合
            If connect2.Text = "1" Then '2が1ならNGで2を固定する
                connect2.Text = "固定"
            End If
            If connect3.Text = "1" Then
                connect3.Text = "固定"
            End If
            If connect4.Text = "1" Then
                connect4.Text = "固定"
            End If
            If connect5.Text = "1" Then
                connect5.Text = "固定"
            End If
            If connect6.Text = "1" Then
                connect6.Text = "固定"
            End If
            If connect7.Text = "1" Then
                connect7.Text = "固定"
            End If
            If connect8.Text = "1" Then
                connect8.Text = "固定"
            End If
        End If
        ' A stage whose text is 固定 or a different number is left unchanged, so running this check
        ' repeatedly has no further effect.
        If Label2.Text = "子接続：NG" Then
            If connect3.Text = "2" Then
                connect3.Text = "固定"
            End If
            If connect4.Text = "2" Then
                connect4.Text = "固定"
            End If
            If connect5.Text = "2" Then
                connect5.Text = "固定"
            End If
            If connect6.Text = "2" Then
                connect6.Text = "固定"
            End If
            If connect7.Text = "2" Then
                connect7.Text = "固定"
            End If
            If connect8.Text = "2" Then
                connect8.Text = "固定"
            End If
        End If
        If Label3.Text = "子接続：NG" Then
            If connect4.Text = "3" Then
                connect4.Text = "固定"
            End If
            If connect5.Text = "3" Then
                connect5.Text = "固定"
            End If
            If connect6.Text = "3" Then
                connect6.Text = "固定"
            End If
            If connect7.Text = "3" Then
                connect7.Text = "固定"
            End If
            If connect8.Text = "3" Then
                connect8.Text = "固定"
            End If
        End If
        If Label4.Text = "子接続：NG" Then
            If connect5.Text = "4" Then
                connect5.Text = "固定"
            End If
            If connect6.Text = "4" Then
                connect6.Text = "固定"
            End If
            If connect7.Text = "4" Then
                connect7.Text = "固定"
            End If
            If connect8.Text = "4" Then
                connect8.Text = "固定"
            End If
        End If
        If Label5.Text = "子接続：NG" Then
            If connect6.Text = "5" Then
                connect6.Text = "固定"
            End If
            If connect7.Text = "5" Then
                connect7.Text = "固定"
            End If
            If connect8.Text = "5" Then
                connect8.Text = "固定"
            End If
        End If
        If Label6.Text = "子接続：NG" Then
            If connect7.Text = "6" Then
                connect7.Text = "固定"
            End If
            If connect8.Text = "6" Then
                connect8.Text = "固定"
            End If
        End If
        If Label7.Text = "子接続：NG" Then
            If connect8.Text = "7" Then
                connect8.Text = "固定"
            End If
        End If
    End Sub


    Private Sub connect3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles connect3.SelectedIndexChanged
        '子接続3
        If connect3.Text = "1" And Label1.Text = "子接続：NG" Or connect3.Text = "2" And Label2.Text = "子接続：NG" Then
            ' The test above groups as (1 and Label1 NG) or (2 and Label2 NG), because And binds
            ' tighter than Or in VB. Either NG parent therefore triggers the message and the reset
            ' to 固定.
            MsgBox("子接続：NGです")
            connect3.Text = "固定"
        End If
        ' The trigger list is built as for stage 2 but prefixed with whichever parent, 1 or 2, was
        ' chosen. For example, parent 2 yields 2と同時に through 2の発生から10秒.
        If connect3.Text = "1" Or connect3.Text = "2" Then
            joken3.Items.Clear()
            joken3.Items.Add(connect3.Text & "と同時に")
            joken3.Items.Add(connect3.Text & "の自然消滅時")
            joken3.Items.Add(connect3.Text & "が何かに衝突時")
            joken3.Items.Add(connect3.Text & "が敵に衝突時")
            joken3.Items.Add(connect3.Text & "が地形に衝突時")
            joken3.Items.Add(connect3.Text & "が味方に衝突時")
            joken3.Items.Add(connect3.Text & "の発生から0.2秒")
            joken3.Items.Add(connect3.Text & "の発生から0.5秒")
            joken3.Items.Add(connect3.Text & "の発生から1秒")
            joken3.Items.Add(connect3.Text & "の発生から2秒")
            joken3.Items.Add(connect3.Text & "の発生から3秒")
            joken3.Items.Add(connect3.Text & "の発生から5秒")
            joken3.Items.Add(connect3.Text & "の発生から10秒")
            joken3.Text = connect3.Text & "と同時に"
        End If
        If connect3.Text = "固定" Then
            joken3.Items.Clear()
            joken3.Items.Add("ボタンを押したら")
            joken3.Text = "ボタンを押したら"
            connect_flag = 3
            Dim old_text As String

            ' Fixing stage 3 bars stages 4 to 8 from choosing 1 or 2: connectN gets 固定 and N−1
            ' down to 3. For example, connect6 gets 固定, 5, 4, 3. Earlier texts are restored as in
            ' stage 2.
            old_text = connect4.Text
            connect4.Items.Clear()
            connect4.Items.Add("固定")
            connect4.Items.Add("3")
            connect4.Text = old_text
            old_text = connect5.Text
            connect5.Items.Clear()
            connect5.Items.Add("固定")
            connect5.Items.Add("4")
            connect5.Items.Add("3")
            connect5.Text = old_text
            old_text = connect6.Text
            connect6.Items.Clear()
            connect6.Items.Add("固定")
            connect6.Items.Add("5")
            connect6.Items.Add("4")
            connect6.Items.Add("3")
            connect6.Text = old_text
            old_text = connect7.Text
            connect7.Items.Clear()
            connect7.Items.Add("固定")
            connect7.Items.Add("6")
            connect7.Items.Add("5")
            connect7.Items.Add("4")
            connect7.Items.Add("3")
            connect7.Text = old_text
            old_text = connect8.Text
            connect8.Items.Clear()
            connect8.Items.Add("固定")
            connect8.Items.Add("7")
            connect8.Items.Add("6")
            connect8.Items.Add("5")
            connect8.Items.Add("4")
            connect8.Items.Add("3")
            connect8.Text = old_text
        Else
            ' For any other stage-3 choice, stages 4 to 8 are offered parents down to 1 again,
            ' with the same Integer items and text restoring as in stage 2's handler.
            Dim old_text As String

            old_text = connect4.Text
            connect4.Items.Clear()
            connect4.Items.Add("固定")
            For i As Integer = 3 To 1 Step -1
                connect4.Items.Add(i)
            Next
            connect4.Text = old_text
            old_text = connect5.Text
            connect5.Items.Clear()
            connect5.Items.Add("固定")
            For i As Integer = 4 To 1 Step -1
                connect5.Items.Add(i)
            Next
            connect5.Text = old_text
            old_text = connect6.Text
            connect6.Items.Clear()
            connect6.Items.Add("固定")
            For i As Integer = 5 To 1 Step -1
                connect6.Items.Add(i)
            Next
            connect6.Text = old_text
            old_text = connect7.Text
            connect7.Items.Clear()
            connect7.Items.Add("固定")
            For i As Integer = 6 To 1 Step -1
                connect7.Items.Add(i)
            Next
            connect7.Text = old_text
            old_text = connect8.Text
            connect8.Items.Clear()
            connect8.Items.Add("固定")
            For i As Integer = 7 To 1 Step -1
                connect8.Items.Add(i)
            Next
            connect8.Text = old_text
        End If

    End Sub


End Class
