' Handles the stage 7 and stage 8 rows of a bullet chain editor and draws all eight stages as a
' text tree. Each stage picks a parent stage in its connect box, and that choice fills its
' condition box with phrases built from the parent number; a stage set to 固定 instead fires on a
' button press. Changing a category rebuilds that stage's bullet list by filtering the shared
' data_set table on gun category, chosen category and, except for sniper and assault guns, bullet
' category. Button9_Click reads all eight rows into an array, lays out └, ├ and ｜ glyphs in a grid
' from the parent numbers, and appends one line per filled stage to Result.
Partial Public Class BulletEditorForm
    Inherits Form

    ''' <summary>
    ''' Keeps stage 7's condition list and stage 8's parent choices in step with the parent picked
    ''' for stage 7.
    ''' </summary>
    Private Sub connect7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles connect7.SelectedIndexChanged

        ' And binds tighter than Or, so each clause pairs one parent number with that stage's
        ' label; a stage whose label reads 子接続：NG cannot be chosen as a parent.
        If connect7.Text = "1" And Label1.Text = "子接続：NG" Or _
         connect7.Text = "2" And Label2.Text = "子接続：NG" Or _
         connect7.Text = "3" And Label3.Text = "子接続：NG" Or _
         connect7.Text = "4" And Label4.Text = "子接続：NG" Or _
         connect7.Text = "5" And Label5.Text = "子接続：NG" Or _
         connect7.Text = "6" And Label6.Text = "子接続：NG" Then
                MsgBox("子接続：NGです")
                ' Because Text is now 固定, the numbered branch below is skipped and the 固定 branch
                ' runs in this same call.
                connect7.Text = "固定"
            End If


            If connect7.Text = "1" Or _
             connect7.Text = "2" Or _
             connect7.Text = "3" Or _
             connect7.Text = "4" Or _
             connect7.Text = "5" Or _
             connect7.Text = "6" Then


                ' Every condition names the parent, e.g. parent 3 gives "3と同時に", "3の自然消滅時" and so
                ' on; the first entry becomes the default.
                joken7.Items.Clear()
                joken7.Items.Add(connect7.Text & "と同時に")
                joken7.Items.Add(connect7.Text & "の自然消滅時")
                joken7.Items.Add(connect7.Text & "が何かに衝突時")
                joken7.Items.Add(connect7.Text & "が敵に衝突時")
                joken7.Items.Add(connect7.Text & "が地形に衝突時")
                joken7.Items.Add(connect7.Text & "が味方に衝突時")
                joken7.Items.Add(connect7.Text & "の発生から0.2秒")
                joken7.Items.Add(connect7.Text & "の発生から0.5秒")
                joken7.Items.Add(connect7.Text & "の発生から1秒")
                joken7.Items.Add(connect7.Text & "の発生から2秒")
                joken7.Items.Add(connect7.Text & "の発生から3秒")
                joken7.Items.Add(connect7.Text & "の発生から5秒")
                joken7.Items.Add(connect7.Text & "の発生から10秒")
                joken7.Text = connect7.Text & "と同時に"
            End If


            If connect7.Text = "固定" Then
                joken7.Items.Clear()
                joken7.Items.Add("ボタンを押したら")
                joken7.Text = "ボタンを押したら"
                ' connect_flag is a form field; this handler sets it to 7 only when stage 7 is
                ' fixed.
                connect_flag = 7

                Dim connect8_temp_B As String
                connect8_temp_B = connect8.Text

                ' With stage 7 fixed, stage 8 may only be fixed or hang off stage 7. The current
                ' stage 8 text is saved first so Clear does not lose the user's choice.
                connect8.Items.Clear()
                connect8.Items.Add("固定")
                connect8.Items.Add("7")
                connect8.Text = connect8_temp_B
            Else
                Dim connect8_temp As String
                connect8_temp = connect8.Text
                connect8_temp = connect8.Text

                connect8.Items.Clear()
                connect8.Items.Add("固定")

                Dim d8 As Integer
                ' Parents are listed from 7 down to 1 as Integer items; connect8's handler
                ' compares its Text, so selecting one still matches "7" and the rest.
                For d8 = 7 To 1 Step -1
                    connect8.Items.Add(d8)
                Next

                connect8.Text = connect8_temp
            End If
    End Sub
    ''' <summary>
    ''' Rebuilds stage 7's bullet list from data_set to match the chosen category, putting back the
    ''' previous bullet text afterward.
    ''' </summary>
    Private Sub category7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles category7.SelectedIndexChanged
        Dim i As Integer
        Dim temp As String
        temp = Bullet7.Text

        Bullet7.Items.Clear()
        ' The bound is inclusive, so row DATA_COUNT is read too. A row with an empty column 0
        ' never sets the flag and is never listed.
        For i = 0 To DATA_COUNT
            ' The initializer runs on every pass, so the flag starts False for each data row.
            Dim FLG_bfc = False
            Dim sp_uzi() As String


            If data_set(i, 0) <> "" Then

                '文字列を「・」で分割して配列に代入
                sp_uzi = data_set(i, 0).Split("・")


                ' Column 0 can name several gun categories, e.g. "スナイパー・アサルト" matches either スナイパー
                ' or アサルト.
                For j = 0 To sp_uzi.Length - 1
                    If sp_uzi(j) = gun_category.Text Then
                        FLG_bfc = True
                    End If
                Next

            End If


            ' The sniper and assault branches match only on gun category and on category text;
            ' every other gun also requires column 1 to equal Bullet_category.
            If gun_category.Text = "スナイパー" Then


                ' The category box text must equal column 2 and column 3 joined by one space; the
                ' list entry is column 4 and column 5 joined by a full-width colon.
                If FLG_bfc And category7.Text = data_set(i, 2) & " " & data_set(i, 3) Then
                    Bullet7.Items.Add(data_set(i, 4) & "：" & data_set(i, 5))
                End If
            ElseIf gun_category.Text = "アサルト" Then


                If FLG_bfc And category7.Text = data_set(i, 2) & " " & data_set(i, 3) Then
                    Bullet7.Items.Add(data_set(i, 4) & "：" & data_set(i, 5))
                End If
            Else


                If FLG_bfc And category7.Text = data_set(i, 2) & " " & data_set(i, 3) And data_set(i, 1) = Bullet_category.Text Then
                    Bullet7.Items.Add(data_set(i, 4) & "：" & data_set(i, 5))
                End If
            End If

        Next
        Bullet7.Text = temp

        ' Clearing the category resets Label7, the label that connect8's handler checks for
        ' 子接続：NG.
        If category7.Text = "" Then
            Label7.Text = "子接続："
        End If
    End Sub
    ''' <summary>
    ''' Same as connect7's handler with stage 7 as an extra parent; stage 8 is last, so no later
    ''' parent list is rebuilt.
    ''' </summary>
    Private Sub connect8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles connect8.SelectedIndexChanged

        If connect8.Text = "1" And Label1.Text = "子接続：NG" Or _
         connect8.Text = "2" And Label2.Text = "子接続：NG" Or _
         connect8.Text = "3" And Label3.Text = "子接続：NG" Or _
         connect8.Text = "4" And Label4.Text = "子接続：NG" Or _
         connect8.Text = "5" And Label5.Text = "子接続：NG" Or _
         connect8.Text = "6" And Label6.Text = "子接続：NG" Or _
         connect8.Text = "7" And Label7.Text = "子接続：NG" Then
                MsgBox("子接続：NGです")
                connect8.Text = "固定"
            End If


            If connect8.Text = "1" Or _
             connect8.Text = "2" Or _
             connect8.Text = "3" Or _
             connect8.Text = "4" Or _
             connect8.Text = "5" Or _
             connect8.Text = "6" Or _
             connect8.Text = "7" Then


                joken8.Items.Clear()
                joken8.Items.Add(connect8.Text & "と同時に")
                joken8.Items.Add(connect8.Text & "の自然消滅時")
                joken8.Items.Add(connect8.Text & "が何かに衝突時")
                joken8.Items.Add(connect8.Text & "が敵に衝突時")
                joken8.Items.Add(connect8.Text & "が地形に衝突時")
                joken8.Items.Add(connect8.Text & "が味方に衝突時")
                joken8.Items.Add(connect8.Text & "の発生から0.2秒")
                joken8.Items.Add(connect8.Text & "の発生から0.5秒")
                joken8.Items.Add(connect8.Text & "の発生から1秒")
                joken8.Items.Add(connect8.Text & "の発生から2秒")
                joken8.Items.Add(connect8.Text & "の発生から3秒")
                joken8.Items.Add(connect8.Text & "の発生から5秒")
                joken8.Items.Add(connect8.Text & "の発生から10秒")
                joken8.Text = connect8.Text & "と同時に"
            End If

            ' Only the fixed case sets connect_flag, here to 8.
            If connect8.Text = "固定" Then
                joken8.Items.Clear()
                joken8.Items.Add("ボタンを押したら")
                joken8.Text = "ボタンを押したら"
                connect_flag = 8
            End If
    End Sub
    ''' <summary>
    ''' Same filter as category7's handler, but an empty category leaves Label8 as it is.
    ''' </summary>
    Private Sub category8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles category8.SelectedIndexChanged
        Dim i As Integer
        Dim temp As String
        temp = Bullet8.Text

        Bullet8.Items.Clear()
        For i = 0 To DATA_COUNT
            Dim FLG_bfc = False
            If data_set(i, 0) <> "" Then
                Dim sp_uzi() As String

                '文字列を「・」で分割して配列に代入
                sp_uzi = data_set(i, 0).Split("・")


                For j = 0 To sp_uzi.Length - 1
                    If sp_uzi(j) = gun_category.Text Then
                        FLG_bfc = True
                    End If
                Next

            End If


            If gun_category.Text = "スナイパー" Then


                If FLG_bfc And category8.Text = data_set(i, 2) & " " & data_set(i, 3) Then
                    Bullet8.Items.Add(data_set(i, 4) & "：" & data_set(i, 5))
                End If
            ElseIf gun_category.Text = "アサルト" Then


                If FLG_bfc And category8.Text = data_set(i, 2) & " " & data_set(i, 3) Then
                    Bullet8.Items.Add(data_set(i, 4) & "：" & data_set(i, 5))
                End If
            Else


                If FLG_bfc And category8.Text = data_set(i, 2) & " " & data_set(i, 3) And data_set(i, 1) = Bullet_category.Text Then
                    Bullet8.Items.Add(data_set(i, 4) & "：" & data_set(i, 5))
                End If
            End If

        Next
        Bullet8.Text = temp
    End Sub

    ''' <summary>
    ''' Runs kosetuzoku_check first, then rebuilds bb8 with a blank entry at the top so that nothing
    ''' can always be chosen.
    ''' </summary>
    Private Sub Bullet8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Bullet8.SelectedIndexChanged
        Dim i As Integer = 0

        kosetuzoku_check()
        bb8.Items.Clear()
        bb8.Items.Add("")

        ' Decoration bullets, whose text starts with 装飾, get only the blank option.
        If Mid(Bullet8.Text, 1, 2) = "装飾" Then
        Else


            ' Lists bb_set column 2 only for rows whose gun and bullet categories both match and
            ' whose column 3 is 無し; this loop stops before BB_COUNT.
            For i = 0 To BB_COUNT - 1
                If gun_category.Text = bb_set(i, 0) And Bullet_category.Text = bb_set(i, 1) And bb_set(i, 3) = "無し" Then
                    bb8.Items.Add(bb_set(i, 2))
                End If
            Next
        End If

    End Sub

    Private Sub connect1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles connect1.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Builds the tree text in Result from the eight stage rows; stage 1 must have a bullet.
    ''' </summary>
    Public Sub Button9_Click() Handles Button9.Click

        If Bullet1.Text = "" Then
            MsgBox("初弾を選択してください")
            Exit Sub
        End If


        Result.Clear()
        ' Rows 0 to 7 hold stages 1 to 8; columns 0 to 7 hold connect, condition, category,
        ' bullet, bb and the x, y, z values.
        Dim bullet_data(8, 9) As String

        bullet_data(0, 0) = connect1.Text
        bullet_data(0, 1) = joken1.Text
        bullet_data(0, 2) = category1.Text
        bullet_data(0, 3) = Bullet1.Text
        bullet_data(0, 4) = bb1.Text
        bullet_data(0, 5) = x_1.Text
        bullet_data(0, 6) = y_1.Text
        bullet_data(0, 7) = z_1.Text

        bullet_data(1, 0) = connect2.Text
        bullet_data(1, 1) = joken2.Text
        bullet_data(1, 2) = category2.Text
        bullet_data(1, 3) = Bullet2.Text
        bullet_data(1, 4) = bb2.Text
        bullet_data(1, 5) = x_2.Text
        bullet_data(1, 6) = y_2.Text
        bullet_data(1, 7) = z_2.Text

        bullet_data(2, 0) = connect3.Text
        bullet_data(2, 1) = joken3.Text
        bullet_data(2, 2) = category3.Text
        bullet_data(2, 3) = Bullet3.Text
        bullet_data(2, 4) = bb3.Text
        bullet_data(2, 5) = x_3.Text
        bullet_data(2, 6) = y_3.Text
        bullet_data(2, 7) = z_3.Text

        bullet_data(3, 0) = connect4.Text
        bullet_data(3, 1) = joken4.Text
        bullet_data(3, 2) = category4.Text
        bullet_data(3, 3) = Bullet4.Text
        bullet_data(3, 4) = bb4.Text
        bullet_data(3, 5) = x_4.Text
        bullet_data(3, 6) = y_4.Text
        bullet_data(3, 7) = z_4.Text

        bullet_data(4, 0) = connect5.Text
        bullet_data(4, 1) = joken5.Text
        bullet_data(4, 2) = category5.Text
        bullet_data(4, 3) = Bullet5.Text
        bullet_data(4, 4) = bb5.Text
        bullet_data(4, 5) = x_5.Text
        bullet_data(4, 6) = y_5.Text
        bullet_data(4, 7) = z_5.Text

        bullet_data(5, 0) = connect6.Text
        bullet_data(5, 1) = joken6.Text
        bullet_data(5, 2) = category6.Text
        bullet_data(5, 3) = Bullet6.Text
        bullet_data(5, 4) = bb6.Text
        bullet_data(5, 5) = x_6.Text
        bullet_data(5, 6) = y_6.Text
        bullet_data(5, 7) = z_6.Text

        bullet_data(6, 0) = connect7.Text
        bullet_data(6, 1) = joken7.Text
        bullet_data(6, 2) = category7.Text
        bullet_data(6, 3) = Bullet7.Text
        bullet_data(6, 4) = bb7.Text
        bullet_data(6, 5) = x_7.Text
        bullet_data(6, 6) = y_7.Text
        bullet_data(6, 7) = z_7.Text

        bullet_data(7, 0) = connect8.Text
        bullet_data(7, 1) = joken8.Text
        bullet_data(7, 2) = category8.Text
        bullet_data(7, 3) = Bullet8.Text
        bullet_data(7, 4) = bb8.Text
        bullet_data(7, 5) = x_8.Text
        bullet_data(7, 6) = y_8.Text
        bullet_data(7, 7) = z_8.Text

        ' One glyph per stage row and indent column. The upper bound 8 keeps the lookups at row
        ' i+1 in range when i is 7; row 8 is never filled, so it compares equal to "".
        Dim connect_map(8, 8) As String

        For i = 0 To 7
            For j = 0 To 7
                connect_map(i, j) = ""
            Next
        Next

        ''全チェック項目が同じかを判定するフラグを用意（初期値False）
        Dim FLG As Boolean


        ''短縮表示用の変数を諸初期化
        Dim zero_start(7) As Integer

        Dim spase_count As Integer


        ' The header is the bullet name and OP framed by rule lines.
        Result.Text = Result.Text & "/////////////////////////////////////////////////////" _
         & System.Environment.NewLine & Bullet_name.Text & "　　　　OP：" & Bullet_OP.Text _
         & System.Environment.NewLine & "/////////////////////////////////////////////////////" _
         & System.Environment.NewLine

        ' First pass: a row whose parent is p gets └ in column p-1, and zero_start counts the
        ' columns to its left. E.g. stage 4 with parent 2 gives connect_map(3,1) = └ and
        ' zero_start(3) = 1.
        For i = 0 To 7
            ''for用フラグを諸初期化
            FLG = False


            For g = 0 To 7

                ''フラグが立っていないなら実行
                If FLG = False Then

                    ' A fixed row skips every column, so it keeps no glyph and zero_start stays 0.
                    ' Any other row needs a numeric connect text, or the subtraction below throws.
                    If bullet_data(i, 0) = "固定" Then
                        Continue For
                    End If


                    ''ある定数 g = i+1 ならば (g+1番目の接続行によって「└」が発動する場合)、
                    ''今のi番目の行は次のg+1番目の接続に従属させる必要があるので、
                    '((bullet_data(i,0)) -1 )=gならば・・・  と変換する。
                    ' 例：3の与えられた値は「2弾前」(※-1されているため)、つまり2の値を取る（'START(0)に[0]が格納されているため）
                    '　　　3弾目において「└」が必要になるならば、左真横に「└」設置する必要があるからである。
                    If g = Integer.Parse(bullet_data(i, 0) - 1) Then

                        ''対象行（g行）の該当(i)列に「└」の文字配列を代入
                        connect_map(i, g) = ("└")
                        FLG = True
                    Else
                        ' If the parent number is outside 1 to 8, no column matches and zero_start
                        ' reaches 8, leaving the row with no └.
                        zero_start(i) = zero_start(i) + 1
                    End If
                Else
                    ' Columns after the └ stay empty.
                    connect_map(i, g) = ("")

                    If i <> 7 Then
                        zero_start(i + 1) = 0
                    End If
                End If
            Next
        Next


        '「└」が行列で交わる数をカウンターを基に表記していく
        For i = 0 To 7
            For l = 0 To zero_start(i) - 1
                connect_map(i, l) = "　"
            Next
        Next

        ''↑の工程を終えて、次に「├」を表記する
        For i = 0 To 7
            For g = 0 To 7
                ' Two stages in a row under the same parent: the upper └ becomes ├.
                If connect_map(i, g) = "└" And connect_map(i + 1, g) = "└" Then
                    connect_map(i, g) = "├"
                End If
            Next
        Next

        ' Draws vertical bars. For a └ or ├ whose cell above is padding, every padded cell in that
        ' column from this row up to row 0 becomes ｜. E.g. parents 1, 2, 1 for stages 2 to 4 turn
        ' connect_map(2,0) into ｜.
        For i = 0 To 7
            For g = 0 To 7
                ''「└」があったら
                If connect_map(i, g) = "└" Or connect_map(i, g) = "├" Then
                    ' A branch in row 0 has no row above it to join, so an error box is shown
                    ' instead.
                    If i > 0 Then
                        '１つ前の行(g-1)の該当列(g行目)を参照し、未設定文字配列ならば
                        If connect_map(i - 1, g) = "　" Then
                            ''現在到達している所から１つ上の行へと評価
                            For spase_count = i To 0 Step -1
                                ''次に評価する行の該当列が未設定文字配列ならば
                                If connect_map(spase_count, g) = "　" Then
                                    ''該当列を「｜」の文字配列を代入し
                                    connect_map(spase_count, g) = "｜"
                                End If
                            Next
                        End If
                    Else

                        'エラー
                        MsgBox("エラー")
                    End If
                End If
            Next
        Next

        ''ここからが罠。
        ''各列では準備が整っている為現在から行ごとに自分より上にあるものを拾っていき、該当列の種類を
        ''上へと評価し最終的な図を作るにあたる。

        For i = 0 To 7
            ' Second pass: a └ sitting above a ｜ becomes ├, so the example above reads ├, ｜└, └.
            ' Cell (6,6) is emptied on every pass, so row 6 never shows a glyph in column 6.
            For g = 0 To 7
                If connect_map(i, g) = "└" And connect_map(i + 1, g) = "｜" Then
                    connect_map(i, g) = "├"
                End If
                'テスト
                connect_map(6, 6) = ""
            Next
        Next

        ' Joins each row's glyphs with its stage details, one output line per stage.
        For i = 0 To 7
            '全部を一つに出してみる。
            Dim convertChar As String = ""
            For g = 0 To 7

                ' When stage N is fixed, rows N to 7 lose columns 0 to N-2, e.g. a fixed stage 4
                ' blanks rows 4 to 7 in columns 0 to 2. The blanking is repeated for each column
                ' but always ends the same, and connect8 is not checked.
                If connect2.Text = "固定" Then
                    connect_map(2, 0) = ""
                    connect_map(3, 0) = ""
                    connect_map(4, 0) = ""
                    connect_map(5, 0) = ""
                    connect_map(6, 0) = ""
                    connect_map(7, 0) = ""
                End If
                If connect3.Text = "固定" Then
                    connect_map(3, 0) = ""
                    connect_map(3, 1) = ""
                    connect_map(4, 0) = ""
                    connect_map(4, 1) = ""
                    connect_map(5, 0) = ""
                    connect_map(5, 1) = ""
                    connect_map(6, 0) = ""
                    connect_map(6, 1) = ""
                    connect_map(7, 0) = ""
                    connect_map(7, 1) = ""
                End If
                If connect4.Text = "固定" Then
                    connect_map(4, 0) = ""
                    connect_map(4, 1) = ""
                    connect_map(4, 2) = ""
                    connect_map(5, 0) = ""
                    connect_map(5, 1) = ""
                    connect_map(5, 2) = ""
                    connect_map(6, 0) = ""
                    connect_map(6, 1) = ""
                    connect_map(6, 2) = ""
                    connect_map(7, 0) = ""
                    connect_map(7, 1) = ""
                    connect_map(7, 2) = ""
                End If
                If connect5.Text = "固定" Then
                    connect_map(5, 0) = ""
                    connect_map(5, 1) = ""
                    connect_map(5, 2) = ""
                    connect_map(5, 3) = ""
                    connect_map(6, 0) = ""
                    connect_map(6, 1) = ""
                    connect_map(6, 2) = ""
                    connect_map(6, 3) = ""
                    connect_map(7, 0) = ""
                    connect_map(7, 1) = ""
                    connect_map(7, 2) = ""
                    connect_map(7, 3) = ""
                End If
                If connect6.Text = "固定" Then
                    connect_map(6, 0) = ""
                    connect_map(6, 1) = ""
                    connect_map(6, 2) = ""
                    connect_map(6, 3) = ""
                    connect_map(6, 4) = ""
                    connect_map(7, 4) = ""
                    connect_map(7, 0) = ""
                    connect_map(7, 1) = ""
                    connect_map(7, 2) = ""
                    connect_map(7, 3) = ""
                End If
                If connect7.Text = "固定" Then
                    connect_map(7, 4) = ""
                    connect_map(7, 0) = ""
                    connect_map(7, 1) = ""
                    connect_map(7, 2) = ""
                    connect_map(7, 3) = ""
                    connect_map(7, 5) = ""
                End If

                ' Empty cells add nothing, so the indent width comes only from cells that hold a
                ' glyph or padding.
                convertChar = convertChar + connect_map(i, g)
            Next

            ' A stage with no bullet prints no line, even though its glyphs were laid out.
            If bullet_data(i, 3) = "" Then

            Else
                ' The line format is prefix, category, bullet, then the condition and the x, y, z
                ' values in full-width brackets, followed by the bb choice.
                Result.Text = Result.Text & convertChar & bullet_data(i, 2) & " " & bullet_data(i, 3) & " （" & bullet_data(i, 1) & " x." & bullet_data(i, 5) & " y." & bullet_data(i, 6) & " z." & bullet_data(i, 7) & "）" & bullet_data(i, 4) _
             & System.Environment.NewLine
            End If

        Next


    End Sub

End Class
