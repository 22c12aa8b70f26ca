' Keeps the combo boxes for stages 3 to 6 of the bullet editor consistent with each other. A
' categoryN change rebuilds BulletN from the data_set rows that match the gun category and the
' chosen category text; for guns other than sniper or assault, the row's bullet category must also
' match Bullet_category. A connectN change refuses a parent stage whose label shows the
' child-connection NG text. It then fills jokenN with trigger phrases built from the parent number
' and rebuilds the parent choices of the later connect combos. Choosing "固定" (fixed) stores that
' stage in connect_flag and limits later stages to parents from that stage upward.
Partial Public Class BulletEditorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds stage 3's bullet choices whenever its category changes; stages 4, 5 and 6 repeat
    ''' the same filter with their own controls.
    ''' </summary>
    Private Sub category3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles category3.SelectedIndexChanged
        Dim Index As Integer
        ' The current bullet text is saved before the clear and written back after the loop, so
        ' rebuilding the items does not drop what Bullet3 showed.
        Dim category_tmp As String = Bullet3.Text
        Bullet3.Items.Clear()
        ' DATA_COUNT is an inclusive upper bound, so data_set must have DATA_COUNT + 1 rows; each
        ' row is read in columns 0 to 5.
        For Index = 0 To DATA_COUNT
            ' flag is reset for every row and becomes True only if one of the row's gun categories
            ' equals gun_category.Text exactly.
            Dim flag As Boolean = False
            ' A blank column 0 leaves flag False, so that row is never listed.
            If data_set(Index, 0) <> "" Then
                Dim Sarray() As String
                Dim i As Integer
                ' Column 0 can hold several gun categories joined by "・"; for example,
                ' "スナイパー・アサルト" splits into two entries and matches either gun category, but never
                ' a partial name.
                Sarray = data_set(Index, 0).Split("・"c)
                For i = 0 To Sarray.Length - 1
                    If Sarray(i) = gun_category.Text Then
                        flag = True
                    End If
                Next
            End If

            ' For sniper and assault guns the bullet category is ignored; every other gun category
            ' also needs column 1 to equal Bullet_category.Text.
            If gun_category.Text = "スナイパー" Then
                ' The category text must equal columns 2 and 3 joined by one space: with column 2
                ' = "A" and column 3 = "B", only "A B" matches.
                If flag = True And category3.Text = data_set(Index, 2) & " " & data_set(Index, 3) Then
                    ' Each entry is column 4 and column 5 joined by a full-width colon, for
                    ' example "X：Y".
                    Bullet3.Items.Add(data_set(Index, 4) & "：" & data_set(Index, 5))
                End If
            ElseIf gun_category.Text = "アサルト" Then
                If flag = True And category3.Text = data_set(Index, 2) & " " & data_set(Index, 3) Then
                    Bullet3.Items.Add(data_set(Index, 4) & "：" & data_set(Index, 5))
                End If
            ElseIf flag = True And category3.Text = data_set(Index, 2) & " " & data_set(Index, 3) And data_set(Index, 1) = Bullet_category.Text then
                Bullet3.Items.Add(data_set(Index, 4) & "：" & data_set(Index, 5))
            End If

        Next
        Bullet3.Text = category_tmp

        ' Clearing the category resets Label3 to the bare prefix, so the NG check in later connect
        ' handlers stops refusing stage 3 as a parent.
        If category3.Text = "" Then
            Label3.Text = "子接続："
        End If

    End Sub


    ''' <summary>
    ''' Handles what stage 4 attaches to: either "固定" (fixed) or the number of an earlier stage.
    ''' </summary>
    Private Sub connect4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles connect4.SelectedIndexChanged

        ' And binds tighter than Or, so this reads as three pairs: choosing stage k as parent is
        ' refused when Label k shows the NG text, for example connect4 = "2" while Label2 reads
        ' "子接続：NG".
        If connect4.Text = "1" And Label1.Text = "子接続：NG" Or connect4.Text = "2" And Label2.Text = "子接続：NG" Or connect4.Text = "3" And Label3.Text = "子接続：NG" Then
            MsgBox("子接続：NGです")
            ' The refused choice is replaced with "固定", so the code below takes the fixed path.
            connect4.Text = "固定"
        End If

        ' A numeric parent gets 13 trigger options, each prefixed with the parent number: together
        ' with the parent, at natural disappearance, on collisions by target type, and at fixed
        ' delays from 0.2 to 10 seconds.
        If connect4.Text = "1" Or connect4.Text = "2" Or connect4.Text = "3" Then
            ' The list is cleared first, so repeated selections don't pile up duplicate entries.
            joken4.Items.Clear()
            joken4.Items.Add(connect4.Text & "と同時に")
            joken4.Items.Add(connect4.Text & "の自然消滅時")
            joken4.Items.Add(connect4.Text & "が何かに衝突時")
            joken4.Items.Add(connect4.Text & "が敵に衝突時")
            joken4.Items.Add(connect4.Text & "が地形に衝突時")
            joken4.Items.Add(connect4.Text & "が味方に衝突時")
            joken4.Items.Add(connect4.Text & "の発生から0.2秒")
            joken4.Items.Add(connect4.Text & "の発生から0.5秒")
            joken4.Items.Add(connect4.Text & "の発生から1秒")
            joken4.Items.Add(connect4.Text & "の発生から2秒")
            joken4.Items.Add(connect4.Text & "の発生から3秒")
            joken4.Items.Add(connect4.Text & "の発生から5秒")
            joken4.Items.Add(connect4.Text & "の発生から10秒")

            ' The first option, firing together with the parent, is preselected.
            joken4.Text = connect4.Text & "と同時に"

        End If

        ' A fixed stage fires on a button press, so its trigger list holds only that entry.
        If connect4.Text = "固定" Then
            joken4.Items.Clear()
            joken4.Items.Add("ボタンを押したら")
            joken4.Text = "ボタンを押したら"
            ' connect_flag holds the stage most recently set to fixed by these handlers, here 4.
            connect_flag = 4

            ' Each later connect combo is limited to "固定" or parents from stage 4 up to the stage
            ' just before it; for example, connect7 offers 固定, 6, 5, 4 and no longer 1 to 3. Each
            ' combo's previous text is written back after its rebuild.
            Dim category_tmp As String
            category_tmp = connect5.Text
            connect5.Items.Clear()
            connect5.Items.Add("固定")
            connect5.Items.Add("4")
            connect5.Text = category_tmp

            category_tmp = connect6.Text
            connect6.Items.Clear()
            connect6.Items.Add("固定")
            connect6.Items.Add("5")
            connect6.Items.Add("4")
            connect6.Text = category_tmp

            category_tmp = connect7.Text
            connect7.Items.Clear()
            connect7.Items.Add("固定")
            connect7.Items.Add("6")
            connect7.Items.Add("5")
            connect7.Items.Add("4")
            connect7.Text = category_tmp

            category_tmp = connect8.Text
            connect8.Items.Clear()
            connect8.Items.Add("固定")
            connect8.Items.Add("7")
            connect8.Items.Add("6")
            connect8.Items.Add("5")
            connect8.Items.Add("4")
            connect8.Text = category_tmp

        Else

            ' Otherwise each later combo gets the full range: 固定 followed by every earlier stage
            ' number in descending order, for example 固定, 7, 6 … 1 for connect8.
            Dim category_tmp As String
            category_tmp = connect5.Text
            connect5.Items.Clear()
            connect5.Items.Add("固定")
            For i = 4 To 1 Step -1
                ' Integers are added as items; their text is the digit string, which the connect
                ' handlers compare against "1", "2" and so on.
                connect5.Items.Add(i)
            Next
            connect5.Text = category_tmp

            category_tmp = connect6.Text
            connect6.Items.Clear()
            connect6.Items.Add("固定")
            For i = 5 To 1 Step -1
                connect6.Items.Add(i)
            Next
            connect6.Text = category_tmp


            category_tmp = connect7.Text
            connect7.Items.Clear()
            connect7.Items.Add("固定")
            For i = 6 To 1 Step -1
                connect7.Items.Add(i)
            Next
            connect7.Text = category_tmp


            category_tmp = connect8.Text
            connect8.Items.Clear()
            connect8.Items.Add("固定")
            For i = 7 To 1 Step -1
                connect8.Items.Add(i)
            Next
            connect8.Text = category_tmp


        End If


    End Sub

    ''' <summary>
    ''' Does nothing; the connect handlers fill and preselect the trigger list.
    ''' </summary>
    Private Sub joken4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles joken4.SelectedIndexChanged
    End Sub


    Private Sub joken3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles joken3.SelectedIndexChanged
    End Sub

    Private Sub joken1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles joken1.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Same filter as the stage 3 handler, applied to category4, Bullet4 and Label4.
    ''' </summary>
    Private Sub category4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles category4.SelectedIndexChanged

        Dim Index As Integer
        Dim category_tmp As String = Bullet4.Text
        Bullet4.Items.Clear()
        For Index = 0 To DATA_COUNT
            Dim flag As Boolean = False
            If data_set(Index, 0) <> "" Then
                Dim Sarray() As String
                Dim i As Integer
                Sarray = data_set(Index, 0).Split("・"c)
                For i = 0 To Sarray.Length - 1
                    If Sarray(i) = gun_category.Text Then
                        flag = True
                    End If
                Next
            End If

            If gun_category.Text = "スナイパー" Then
                If flag = True And category4.Text = data_set(Index, 2) & " " & data_set(Index, 3) Then
                    Bullet4.Items.Add(data_set(Index, 4) & "：" & data_set(Index, 5))
                End If
            ElseIf gun_category.Text = "アサルト" Then
                If flag = True And category4.Text = data_set(Index, 2) & " " & data_set(Index, 3) Then
                    Bullet4.Items.Add(data_set(Index, 4) & "：" & data_set(Index, 5))
                End If
            ElseIf flag = True And category4.Text = data_set(Index, 2) & " " & data_set(Index, 3) And data_set(Index, 1) = Bullet_category.Text Then
                Bullet4.Items.Add(data_set(Index, 4) & "：" & data_set(Index, 5))
            End If

        Next
        Bullet4.Text = category_tmp

        If category4.Text = "" Then
            Label4.Text = "子接続："
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the stage 4 handler, with stages 1 to 4 as possible parents; a fixed choice
    ''' limits connect6 to connect8 to parents from 5 upward.
    ''' </summary>
    Private Sub connect5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles connect5.SelectedIndexChanged

        ' Four pairs here; each refuses parent k when Label k shows the NG text.
        If connect5.Text = "1" And Label1.Text = "子接続：NG" Or connect5.Text = "2" And Label2.Text = "子接続：NG" Or connect5.Text = "3" And Label3.Text = "子接続：NG" Or connect5.Text = "4" And Label4.Text = "子接続：NG" Then
            MsgBox("子接続：NGです")
            connect5.Text = "固定"
        End If


        If connect5.Text = "1" Or connect5.Text = "2" Or connect5.Text = "3" Or connect5.Text = "4" Then
            joken5.Items.Clear()
            joken5.Items.Add(connect5.Text & "と同時に")
            joken5.Items.Add(connect5.Text & "の自然消滅時")
            joken5.Items.Add(connect5.Text & "が何かに衝突時")
            joken5.Items.Add(connect5.Text & "が敵に衝突時")
            joken5.Items.Add(connect5.Text & "が地形に衝突時")
            joken5.Items.Add(connect5.Text & "が味方に衝突時")
            joken5.Items.Add(connect5.Text & "の発生から0.2秒")
            joken5.Items.Add(connect5.Text & "の発生から0.5秒")
            joken5.Items.Add(connect5.Text & "の発生から1秒")
            joken5.Items.Add(connect5.Text & "の発生から2秒")
            joken5.Items.Add(connect5.Text & "の発生から3秒")
            joken5.Items.Add(connect5.Text & "の発生から5秒")
            joken5.Items.Add(connect5.Text & "の発生から10秒")

            joken5.Text = connect5.Text & "と同時に"

        End If

        If connect5.Text = "固定" Then
            joken5.Items.Clear()
            joken5.Items.Add("ボタンを押したら")

            joken5.Text = "ボタンを押したら"
            ' Overwrites any value stored by an earlier stage's fixed choice; for example, 4
            ' becomes 5.
            connect_flag = 5

            Dim category_tmp As String
            category_tmp = connect6.Text
            connect6.Items.Clear()
            connect6.Items.Add("固定")
            connect6.Items.Add("5")
            connect6.Text = category_tmp

            category_tmp = connect7.Text
            connect7.Items.Clear()
            connect7.Items.Add("固定")
            connect7.Items.Add("6")
            connect7.Items.Add("5")
            connect7.Text = category_tmp

            category_tmp = connect8.Text
            connect8.Items.Clear()
            connect8.Items.Add("固定")
            connect8.Items.Add("7")
            connect8.Items.Add("6")
            connect8.Items.Add("5")
            connect8.Text = category_tmp

        Else

            ' Restores the full ranges for connect6 to connect8, undoing the limits from a fixed
            ' stage 5; connect5's own list is not touched.
            Dim category_tmp As String
            category_tmp = connect6.Text
            category_tmp = connect6.Text
            connect6.Items.Clear()
            connect6.Items.Add("固定")
            For i = 5 To 1 Step -1
                connect6.Items.Add(i)
            Next
            connect6.Text = category_tmp


            category_tmp = connect7.Text
            connect7.Items.Clear()
            connect7.Items.Add("固定")
            For i = 6 To 1 Step -1
                connect7.Items.Add(i)
            Next
            connect7.Text = category_tmp


            category_tmp = connect8.Text
            connect8.Items.Clear()
            connect8.Items.Add("固定")
            For i = 7 To 1 Step -1
                connect8.Items.Add(i)
            Next
            connect8.Text = category_tmp


        End If


    End Sub

    Private Sub joken5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles joken5.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Stage 5 version of the bullet filter, tied to category5, Bullet5 and Label5.
    ''' </summary>
    Private Sub category5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles category5.SelectedIndexChanged

        Dim Index As Integer
        Dim category_tmp As String = Bullet5.Text
        Bullet5.Items.Clear()
        For Index = 0 To DATA_COUNT
            Dim flag As Boolean = False
            If data_set(Index, 0) <> "" Then
                Dim Sarray() As String
                Dim i As Integer
                Sarray = data_set(Index, 0).Split("・"c)
                For i = 0 To Sarray.Length - 1
                    If Sarray(i) = gun_category.Text Then
                        flag = True
                    End If
                Next
            End If

            If gun_category.Text = "スナイパー" Then
                If flag = True And category5.Text = data_set(Index, 2) & " " & data_set(Index, 3) Then
                    Bullet5.Items.Add(data_set(Index, 4) & "：" & data_set(Index, 5))
                End If
            ElseIf gun_category.Text = "アサルト" Then
                If flag = True And category5.Text = data_set(Index, 2) & " " & data_set(Index, 3) Then
                    Bullet5.Items.Add(data_set(Index, 4) & "：" & data_set(Index, 5))
                End If
            ElseIf flag = True And category5.Text = data_set(Index, 2) & " " & data_set(Index, 3) And data_set(Index, 1) = Bullet_category.Text Then
                Bullet5.Items.Add(data_set(Index, 4) & "：" & data_set(Index, 5))
            End If

        Next
        Bullet5.Text = category_tmp

        If category5.Text = "" Then
            Label5.Text = "子接続："
        End If

    End Sub

    ''' <summary>
    ''' Stage 6 linking with parents 1 to 5; a fixed choice leaves connect7 with 固定, 6 and connect8
    ''' with 固定, 7, 6.
    ''' </summary>
    Private Sub connect6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles connect6.SelectedIndexChanged

        If connect6.Text = "1" And Label1.Text = "子接続：NG" Or connect6.Text = "2" And Label2.Text = "子接続：NG" Or connect6.Text = "3" And Label3.Text = "子接続：NG" Or connect6.Text = "4" And Label4.Text = "子接続：NG" Or connect6.Text = "5" And Label5.Text = "子接続：NG" Then
            MsgBox("子接続：NGです")
            connect6.Text = "固定"
        End If

        If connect6.Text = "1" Or connect6.Text = "2" Or connect6.Text = "3" Or connect6.Text = "4" Or connect6.Text = "5" Then
            joken6.Items.Clear()
            joken6.Items.Add(connect6.Text & "と同時に")
            joken6.Items.Add(connect6.Text & "の自然消滅時")
            joken6.Items.Add(connect6.Text & "が何かに衝突時")
            joken6.Items.Add(connect6.Text & "が敵に衝突時")
            joken6.Items.Add(connect6.Text & "が地形に衝突時")
            joken6.Items.Add(connect6.Text & "が味方に衝突時")
            joken6.Items.Add(connect6.Text & "の発生から0.2秒")
            joken6.Items.Add(connect6.Text & "の発生から0.5秒")
            joken6.Items.Add(connect6.Text & "の発生から1秒")
            joken6.Items.Add(connect6.Text & "の発生から2秒")
            joken6.Items.Add(connect6.Text & "の発生から3秒")
            joken6.Items.Add(connect6.Text & "の発生から5秒")
            joken6.Items.Add(connect6.Text & "の発生から10秒")

            joken6.Text = connect6.Text & "と同時に"

        End If

        If connect6.Text = "固定" Then
            joken6.Items.Clear()
            joken6.Items.Add("ボタンを押したら")
            joken6.Text = "ボタンを押したら"
            ' connect_flag becomes 6, replacing any lower stage stored earlier.
            connect_flag = 6

            Dim category_tmp As String
            category_tmp = connect7.Text
            connect7.Items.Clear()
            connect7.Items.Add("固定")
            connect7.Items.Add("6")
            connect7.Text = category_tmp

            category_tmp = connect8.Text
            connect8.Items.Clear()
            connect8.Items.Add("固定")
            connect8.Items.Add("7")
            connect8.Items.Add("6")
            connect8.Text = category_tmp


        Else

            ' Only connect7 and connect8 are rebuilt, the stages that can follow stage 6.
            Dim category_tmp As String
            category_tmp = connect7.Text
            category_tmp = connect7.Text
            connect7.Items.Clear()
            connect7.Items.Add("固定")
            For i = 6 To 1 Step -1
                connect7.Items.Add(i)
            Next
            connect7.Text = category_tmp


            category_tmp = connect8.Text
            connect8.Items.Clear()
            connect8.Items.Add("固定")
            For i = 7 To 1 Step -1
                connect8.Items.Add(i)
            Next
            connect8.Text = category_tmp


        End If


    End Sub

    ''' <summary>
    ''' Stage 6 bullet filter; as in the other stages, an empty category resets Label6 so later
    ''' stages may use stage 6 as a parent again.
    ''' </summary>
    Private Sub category6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles category6.SelectedIndexChanged


        Dim Index As Integer
        Dim category_tmp As String = Bullet6.Text
        Bullet6.Items.Clear()
        For Index = 0 To DATA_COUNT
            Dim flag As Boolean = False
            If data_set(Index, 0) <> "" Then
                Dim Sarray() As String
                Dim i As Integer
                Sarray = data_set(Index, 0).Split("・"c)
                For i = 0 To Sarray.Length - 1
                    If Sarray(i) = gun_category.Text Then
                        flag = True
                    End If
                Next
            End If

            If gun_category.Text = "スナイパー" Then
                If flag = True And category6.Text = data_set(Index, 2) & " " & data_set(Index, 3) Then
                    Bullet6.Items.Add(data_set(Index, 4) & "：" & data_set(Index, 5))
                End If
            ElseIf gun_category.Text = "アサルト" Then
                If flag = True And category6.Text = data_set(Index, 2) & " " & data_set(Index, 3) Then
                    Bullet6.Items.Add(data_set(Index, 4) & "：" & data_set(Index, 5))
                End If
            ElseIf flag = True And category6.Text = data_set(Index, 2) & " " & data_set(Index, 3) And data_set(Index, 1) = Bullet_category.Text Then
                Bullet6.Items.Add(data_set(Index, 4) & "：" & data_set(Index, 5))
            End If

        Next
        Bullet6.Text = category_tmp

        If category6.Text = "" Then
            Label6.Text = "子接続："
        End If

    End Sub

End Class
