''' <summary>
''' Lets the user narrow a weapon part through four cascading lists and then copies the chosen part
''' into Form1. Loading fixes the window style and fills category1 with three fixed categories; each
''' selection handler clears the lists that depend on it and refills the next one. category_sub is
''' filled from fixed strings, while series and weaponList are filled from a Shift-JIS CSV chosen by
''' category1's text, whose field 0 is matched to category_sub, field 1 is the weapon name, field 2
''' the rank and field 3 the series. Button1 writes the chosen row's fields into the matching combo
''' boxes on Form1 and closes this form. Every handler reopens and rescans the whole file, so
''' nothing read is kept between events.
''' </summary>
Public Class category_reverse

    Private Sub category_reverse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '表示設定
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ' Button1 is the accept button, so pressing Enter runs Button1_Click with whatever
        ' weaponList currently shows.
        Me.AcceptButton = Me.Button1
        Me.MaximizeBox = False

        category1.Items.Clear()
        category1.Items.Add("刀身")
        category1.Items.Add("銃身")
        category1.Items.Add("装甲")
        ' Setting Text to one of the items just added selects it, which starts the chain:
        ' category1_SelectedIndexChanged fills category_sub, whose default selection then fills
        ' series.
        category1.Text = "刀身"

    End Sub

    Private Sub category1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles category1.SelectedIndexChanged

        ' All three lower lists depend on the category, so all are emptied before category_sub is
        ' refilled for the new one.
        category_sub.Items.Clear()
        series.Items.Clear()
        weaponList.Items.Clear()

        If category1.Text = "刀身" Then
            category_sub.Items.Add("ショートブレード")
            category_sub.Items.Add("ロングブレード")
            category_sub.Items.Add("バスターブレード")
            category_sub.Items.Add("ブーストハンマー")
            category_sub.Items.Add("チャージスピア")
            category_sub.Items.Add("ヴァリアントサイズ")
            category_sub.Text = "ショートブレード"
        ElseIf category1.Text = "銃身" Then
            category_sub.Items.Add("スナイパー")
            category_sub.Items.Add("ブラスト")
            category_sub.Items.Add("アサルト")
            category_sub.Items.Add("ショットガン")
            category_sub.Text = "スナイパー"
        ElseIf category1.Text = "装甲" Then
            category_sub.Items.Add("バックラー")
            category_sub.Items.Add("シールド")
            category_sub.Items.Add("タワーシールド")
            category_sub.Text = "バックラー"
        End If

    End Sub

    Private Sub category_sub_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles category_sub.SelectedIndexChanged

        ' Only series is emptied here; weaponList keeps its entries until
        ' series_SelectedIndexChanged runs.
        series.Items.Clear()
        Dim csvline_mod(), csvline_mod2() As String
        Dim csvline, csv_c As String
        Dim series_sw(), series_gn(), series_sh() As String
        Dim sr As System.IO.StreamReader

        If category1.Text = "刀身" Then
            sr = New System.IO.StreamReader("db/series_data/sword_series_data.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
            ' The first line is read and then overwritten, so it is skipped and matching starts at
            ' the second line.
            csvline = sr.ReadLine
            csvline = sr.ReadLine
            Dim row_c As Integer
            ' ReDim(100) gives 101 slots, indexes 0 to 100, grown below when more rows match.
            ' Slots with no match stay Nothing.
            ReDim series_sw(100)
            row_c = 0
            Do Until IsNothing(csvline)
                csvline_mod = csvline.Split(",")
                ' Field 0 must equal the chosen subcategory text exactly; field 3 of a matching
                ' row is its series name.
                If csvline_mod(0) = category_sub.Text Then
                    ' The array grows one slot at a time past the first 101: the 102nd match has
                    ' row_c 101, above UBound 100, so the array becomes 0 to 101.
                    If row_c > UBound(series_sw) Then ReDim Preserve series_sw(row_c)
                    series_sw(row_c) = csvline_mod(3)
                    row_c += 1
                End If
                csvline = sr.ReadLine
            Loop
            ' Repeats are removed by blanking every later copy, so fields A, B, A end up as A, B,
            ' "". VB string equality treats Nothing as equal to Nothing, so unused slots are
            ' blanked as well.
            For i = 0 To series_sw.Length - 1
                For i2 = i + 1 To series_sw.Length - 1
                    If series_sw(i) = series_sw(i2) Then
                        series_sw(i2) = ""
                    End If
                Next
            Next
            ' After sorting, the blank entries come first and the names follow in order, so each
            ' series is listed once, sorted.
            Array.Sort(series_sw)

            For i = 0 To series_sw.Length - 1
                ' The <> test skips both "" and Nothing, because VB compares Nothing as an empty
                ' string.
                If series_sw(i) <> "" Then
                    series.Items.Add(series_sw(i))
                End If
            Next
            sr.Close()
        ElseIf category1.Text = "銃身" Then
            ' Same steps as the 刀身 branch, applied to the gun file and collected in series_gn.
            sr = New System.IO.StreamReader("db/series_data/gun_series_data.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

            csv_c = sr.ReadLine
            csv_c = sr.ReadLine
            Dim row_c As Integer
            ReDim series_gn(100)
            row_c = 0
            Do Until IsNothing(csv_c)
                csvline_mod2 = csv_c.Split(",")
                If csvline_mod2(0) = category_sub.Text Then
                    If row_c > UBound(series_gn) Then ReDim Preserve series_gn(row_c)
                    series_gn(row_c) = csvline_mod2(3)
                    row_c += 1
                End If
                csv_c = sr.ReadLine
            Loop
            For i = 0 To series_gn.Length - 1
                For i2 = i + 1 To series_gn.Length - 1
                    If series_gn(i) = series_gn(i2) Then
                        series_gn(i2) = ""
                    End If
                Next
            Next
            Array.Sort(series_gn)

            For i = 0 To series_gn.Length - 1
                If series_gn(i) <> "" Then
                    series.Items.Add(series_gn(i))
                End If
            Next
            sr.Close()
        ElseIf category1.Text = "装甲" Then
            ' Same steps as the 刀身 branch, applied to the shield file and collected in series_sh.
            sr = New System.IO.StreamReader("db/series_data/shield_series_data.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

            csv_c = sr.ReadLine
            csv_c = sr.ReadLine
            Dim row_c As Integer
            ReDim series_sh(100)
            row_c = 0
            Do Until IsNothing(csv_c)
                csvline_mod2 = csv_c.Split(",")
                If csvline_mod2(0) = category_sub.Text Then
                    If row_c > UBound(series_sh) Then ReDim Preserve series_sh(row_c)
                    series_sh(row_c) = csvline_mod2(3)
                    row_c += 1
                End If
                csv_c = sr.ReadLine
            Loop
            For i = 0 To series_sh.Length - 1
                For i2 = i + 1 To series_sh.Length - 1
                    If series_sh(i) = series_sh(i2) Then
                        series_sh(i2) = ""
                    End If
                Next
            Next
            Array.Sort(series_sh)

            For i = 0 To series_sh.Length - 1
                If series_sh(i) <> "" Then
                    series.Items.Add(series_sh(i))
                End If
            Next
            sr.Close()
        End If
    End Sub

    Private Sub series_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles series.SelectedIndexChanged
        weaponList.Items.Clear()
        Dim csvline_mod() As String
        Dim csvline As String
        Dim select_csv As String = ""
        Dim sr As System.IO.StreamReader

        If category1.Text = "刀身" Then
            select_csv = "db/series_data/sword_series_data.csv"
        ElseIf category1.Text = "銃身" Then
            select_csv = "db/series_data/gun_series_data.csv"
        ElseIf category1.Text = "装甲" Then
            select_csv = "db/series_data/shield_series_data.csv"
        End If

        ' The file is chosen from category1 alone; the subcategory and series are filtered per row
        ' below.
        sr = New System.IO.StreamReader(select_csv, System.Text.Encoding.GetEncoding("Shift-JIS"))

        csvline = sr.ReadLine
        csvline = sr.ReadLine
        Dim row_c As Integer
        ReDim csvline_mod(100)
        row_c = 0
        ' Finally closes the reader even if a row with fewer than four fields throws while its
        ' fields are indexed.
        Try
            Do Until IsNothing(csvline)
                csvline_mod = csvline.Split(",")
                ' And evaluates both sides, so field 3 is read on every row, not only rows whose
                ' field 0 matches; matching names from field 1 are added in file order, with no
                ' de-duplication.
                If csvline_mod(0) = category_sub.Text And csvline_mod(3) = series.Text Then
                    weaponList.Items.Add(csvline_mod(1))
                End If

                csvline = sr.ReadLine
            Loop
        Finally
            sr.Close()
        End Try
    End Sub

    Private Sub weaponList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles weaponList.SelectedIndexChanged
        Dim csvline_mod() As String
        Dim csvline As String
        Dim select_csv As String = ""
        Dim sr As System.IO.StreamReader

        If category1.Text = "刀身" Then
            select_csv = "db/series_data/sword_series_data.csv"
        ElseIf category1.Text = "銃身" Then
            select_csv = "db/series_data/gun_series_data.csv"
        ElseIf category1.Text = "装甲" Then
            select_csv = "db/series_data/shield_series_data.csv"
        End If

        sr = New System.IO.StreamReader(select_csv, System.Text.Encoding.GetEncoding("Shift-JIS"))

        csvline = sr.ReadLine
        csvline = sr.ReadLine
        Dim row_c As Integer
        ReDim csvline_mod(100)
        row_c = 0
        Do Until IsNothing(csvline)
            csvline_mod = csvline.Split(",")
            ' Weapons are matched on field 1 alone, across every subcategory in the file; if
            ' several rows share that name, the last one's rank stays in Label5.
            If csvline_mod(1) = weaponList.Text Then
                Label5.Text = "ランク：" & csvline_mod(2)
            End If

            csvline = sr.ReadLine
        Loop
        sr.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim csvline_mod() As String
        Dim csvline As String
        Dim select_csv As String = ""
        Dim sr As System.IO.StreamReader

        If category1.Text = "刀身" Then
            select_csv = "db/series_data/sword_series_data.csv"
        ElseIf category1.Text = "銃身" Then
            select_csv = "db/series_data/gun_series_data.csv"
        ElseIf category1.Text = "装甲" Then
            select_csv = "db/series_data/shield_series_data.csv"
        End If

        sr = New System.IO.StreamReader(select_csv, System.Text.Encoding.GetEncoding("Shift-JIS"))

        csvline = sr.ReadLine
        csvline = sr.ReadLine
        Dim row_c As Integer
        ReDim csvline_mod(100)
        row_c = 0
        Do Until IsNothing(csvline)
            csvline_mod = csvline.Split(",")
            ' Each row whose field 1 equals the chosen weapon writes into Form1; when several rows
            ' match, the last sets Text and each adds its own item.
            If csvline_mod(1) = weaponList.Text Then
                If category1.Text = "刀身" Then
                    ' Text and Items.Add are both used so the genre, rank and weapon name show on
                    ' Form1 and also stay in its lists to be picked again.
                    My.Forms.Form1.genre_sword.Text = csvline_mod(0)
                    My.Forms.Form1.genre_sword.Items.Add(csvline_mod(0))
                    My.Forms.Form1.rank_sword.Text = csvline_mod(2)
                    My.Forms.Form1.rank_sword.Items.Add(csvline_mod(2))
                    My.Forms.Form1.sword.Text = csvline_mod(1)
                    My.Forms.Form1.sword.Items.Add(csvline_mod(1))
                ElseIf category1.Text = "銃身" Then
                    My.Forms.Form1.genre_gun.Text = csvline_mod(0)
                    My.Forms.Form1.genre_gun.Items.Add(csvline_mod(0))
                    My.Forms.Form1.rank_gun.Text = csvline_mod(2)
                    My.Forms.Form1.rank_gun.Items.Add(csvline_mod(2))
                    My.Forms.Form1.gun.Text = csvline_mod(1)
                    My.Forms.Form1.gun.Items.Add(csvline_mod(1))
                ElseIf category1.Text = "装甲" Then
                    My.Forms.Form1.genre_shield.Text = csvline_mod(0)
                    My.Forms.Form1.genre_shield.Items.Add(csvline_mod(0))
                    My.Forms.Form1.rank_shield.Text = csvline_mod(2)
                    My.Forms.Form1.rank_shield.Items.Add(csvline_mod(2))
                    My.Forms.Form1.shield.Text = csvline_mod(1)
                    My.Forms.Form1.shield.Items.Add(csvline_mod(1))
                End If

            End If

            csvline = sr.ReadLine
        Loop
        sr.Close()

        ' The form closes only after the whole file has been scanned and the reader closed, so
        ' Form1 already holds the copied values.
        Me.Close()
    End Sub
End Class
