''' <summary>
''' Lets the user check or uncheck individual weapons for each weapon type, keeping each type's list
''' in its own Shift-JIS CSV file under db/set/exclude. The form has three parallel sections: melee
''' blades, guns and shields. Each section is made of a combo box, a checked list box, a select-all
''' check box, a save button and a path field (pass, gun_pass, shield_pass). Picking a type in a
''' combo sets that section's path and reloads its list from the file. The save button writes the
''' list back to that same path, so saving depends on a selection having set the path first. A third
''' CSV field of "-" loads as a checked item and is saved back from one; anything else loads
''' unchecked and is saved as "○".
''' </summary>
Public Class exclude_weapon
    ''' <summary>
    ''' Path of the melee CSV, set by ComboBox1_SelectedIndexChanged and reused by Button1_Click; it
    ''' is Nothing until a blade type has been selected.
    ''' </summary>
    Dim pass As String
    ''' <summary>
    ''' Path of the gun CSV, set by ComboBox2_SelectedIndexChanged and written by Button2_Click.
    ''' </summary>
    Dim gun_pass As String
    ''' <summary>
    ''' Path of the shield CSV, set by ComboBox3_SelectedIndexChanged and written by Button3_Click.
    ''' </summary>
    Dim shield_pass As String
    '除外武器フォーム
    Private Sub exclude_weapon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '刀身リストボックスに代入
        Me.ComboBox1.Items.Add("ショートブレード")
        Me.ComboBox1.Items.Add("ロングブレード")
        Me.ComboBox1.Items.Add("バスターブレード")
        Me.ComboBox1.Items.Add("ブーストハンマー")
        Me.ComboBox1.Items.Add("チャージスピア")
        Me.ComboBox1.Items.Add("ヴァリアントサイズ")

        ' Assigning Text that matches an item selects it, which raises SelectedIndexChanged and
        ' loads that list during Load; the same holds for the gun and shield combos below, so all
        ' three paths are set before the user can press a save button.
        Me.ComboBox1.Text = "ショートブレード"

        Me.ComboBox2.Items.Add("ブラスト")
        Me.ComboBox2.Items.Add("スナイパー")
        Me.ComboBox2.Items.Add("アサルト")
        Me.ComboBox2.Items.Add("ショットガン")

        Me.ComboBox2.Text = "ブラスト"

        Me.ComboBox3.Items.Add("バックラー")
        Me.ComboBox3.Items.Add("シールド")
        Me.ComboBox3.Items.Add("タワーシールド")

        Me.ComboBox3.Text = "バックラー"

        Me.TabControl1.SizeMode = TabSizeMode.Fixed
        ' In Fixed mode every tab header is 101 by 20 pixels, whatever its caption length.
        Me.TabControl1.ItemSize = New Size(101, 20)

    End Sub

    ''' <summary>
    ''' Rebuilds CheckedListBox1 from the melee CSV for the blade type now selected.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' 刀身（近接）
        '　リストボックスリセット
        CheckedListBox1.Items.Clear()
        CheckedListBox1.Focus()

        'パスの切り替え
        If Me.ComboBox1.Text = "ショートブレード" Then
            ' Each blade name maps to its own file. Text matching none of these leaves pass at its
            ' previous value, so the old file is reread, and since no row's first field equals
            ' that text the list stays empty.
            pass = "db/set/exclude/exclude_short.csv"
        ElseIf Me.ComboBox1.Text = "ロングブレード" Then
            pass = "db/set/exclude/exclude_long.csv"
        ElseIf Me.ComboBox1.Text = "バスターブレード" Then
            pass = "db/set/exclude/exclude_buster.csv"
        ElseIf Me.ComboBox1.Text = "ブーストハンマー" Then
            pass = "db/set/exclude/exclude_hammer.csv"
        ElseIf Me.ComboBox1.Text = "チャージスピア" Then
            pass = "db/set/exclude/exclude_spear.csv"
        ElseIf Me.ComboBox1.Text = "ヴァリアントサイズ" Then
            pass = "db/set/exclude/exclude_scythe.csv"
        End If

        Dim str As String
        Dim strsp() As String
        'なんだかよくわからないがsjis
        Dim sr As New System.IO.StreamReader(pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
        'フィールドは１行目なしで
        str = sr.ReadLine()
        ' Every line, including the first, is read as a data row. Each row needs at least three
        ' comma-separated fields or strsp(2) throws, and a weapon name containing a comma would be
        ' split apart.
        Do Until IsNothing(str)
            'カンマで分離
            strsp = str.Split(","c)
            'コンボボックスの選択が一緒なら追加
            If strsp(0) = Me.ComboBox1.Text Then
                ' Example: the row ショートブレード,X,- adds X checked, while ショートブレード,X,○ or any other
                ' third field adds it unchecked. Rows whose first field names another type are
                ' skipped.
                If strsp(2) = "-" Then
                    CheckedListBox1.Items.Add(strsp(1), True)
                Else
                    CheckedListBox1.Items.Add(strsp(1), False)
                End If
            End If
            str = sr.ReadLine()
        Loop
        'ファイルを閉じる
        sr.Close()

    End Sub

    ''' <summary>
    ''' Works inverted to the list: unchecking this box checks every item and relabels it to offer
    ''' clearing, while checking it clears every item and relabels it to offer checking all.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' 刀身（近接）
        Dim i As Integer

        'チェックを入れた状態で無ければ全てのチェックを外す
        If Not CheckBox1.Checked Then
            'ボタン文言変更
            CheckBox1.Text = "すべてのチェックを外す"
            '全解除
            For i = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemChecked(i, True)
            Next
            'チェック状態にする
            CheckBox1.CheckState = CheckState.Unchecked
        Else
            'ボタン文言変更
            CheckBox1.Text = "すべてにチェックをつける"
            '全チェック
            For i = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemChecked(i, False)
            Next
            'チェックを外した状態にする
            CheckBox1.CheckState = CheckState.Checked
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the file at pass with one row per listed item, in list order, using the current
    ''' ComboBox1 text as every row's first field. Rows in that file for any other type are not
    ''' kept.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '刀身（近接）
        Dim i As Integer
        Dim backup As String
        Dim strbuf As String
        'ファイルをすべて書き換える
        Dim sw As New System.IO.StreamWriter(pass, False, System.Text.Encoding.GetEncoding("shift_jis"))

        ' The file was truncated when the writer opened, so an empty list leaves an empty file.
        For i = 0 To CheckedListBox1.Items.Count - 1
            '検索区分
            strbuf = ""
            ' Unchecked becomes ○ and checked becomes -, the inverse of the load mapping. An
            ' unchanged list therefore saves what it read, except that third fields other than -
            ' come back as ○.
            If Not CheckedListBox1.GetItemChecked(i) Then
                strbuf = "○"
            Else
                strbuf = "-"
            End If
            ' Example: type ショートブレード with item X checked writes ショートブレード,X,-.
            backup = Me.ComboBox1.Text & "," & Me.CheckedListBox1.Items.Item(i) & "," & strbuf
            sw.WriteLine(backup)
        Next
        'ファイルを閉じる
        sw.Flush()
        sw.Close()
    End Sub

    ''' <summary>
    ''' The same inverted select-all toggle as CheckBox1_CheckedChanged, applied to the gun list.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Dim i As Integer

        'チェックを入れた状態で無ければ全てのチェックを外す
        If Not CheckBox2.Checked Then
            'ボタン文言変更
            CheckBox2.Text = "すべてのチェックを外す"
            '全解除
            For i = 0 To CheckedListBox2.Items.Count - 1
                CheckedListBox2.SetItemChecked(i, True)
            Next
            'チェック状態にする
            CheckBox2.CheckState = CheckState.Unchecked
        Else
            'ボタン文言変更
            CheckBox2.Text = "すべてにチェックをつける"
            '全チェック
            For i = 0 To CheckedListBox2.Items.Count - 1
                CheckedListBox2.SetItemChecked(i, False)
            Next
            'チェックを外した状態にする
            CheckBox2.CheckState = CheckState.Checked
        End If

    End Sub

    ''' <summary>
    ''' Gun counterpart of Button1_Click: rewrites gun_pass from CheckedListBox2 with the same ○/-
    ''' mapping and ComboBox2's text as the first field.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '銃身（射撃）
        Dim i As Integer
        Dim backup As String
        Dim strbuf As String
        'ファイルをすべて書き換える
        Dim sw As New System.IO.StreamWriter(gun_pass, False, System.Text.Encoding.GetEncoding("shift_jis"))

        For i = 0 To CheckedListBox2.Items.Count - 1
            '検索区分
            strbuf = ""
            If Not CheckedListBox2.GetItemChecked(i) Then
                strbuf = "○"
            Else
                strbuf = "-"
            End If
            backup = Me.ComboBox2.Text & "," & Me.CheckedListBox2.Items.Item(i) & "," & strbuf
            sw.WriteLine(backup)
        Next
        'ファイルを閉じる
        sw.Flush()
        sw.Close()
    End Sub

    ''' <summary>
    ''' Gun counterpart of ComboBox1_SelectedIndexChanged. Because the file is chosen by comparing
    ''' text, the branch order differing from the combo's item order has no effect.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        '銃身（射撃）
        'リストボックスリセット
        CheckedListBox2.Items.Clear()
        CheckedListBox2.Focus()

        'パスの切り替え
        If Me.ComboBox2.Text = "ブラスト" Then
            gun_pass = "db/set/exclude/exclude_blast.csv"
        ElseIf Me.ComboBox2.Text = "アサルト" Then
            gun_pass = "db/set/exclude/exclude_assault.csv"
        ElseIf Me.ComboBox2.Text = "スナイパー" Then
            gun_pass = "db/set/exclude/exclude_sniper.csv"
        ElseIf Me.ComboBox2.Text = "ショットガン" Then
            gun_pass = "db/set/exclude/exclude_shot.csv"
        End If

        Dim str As String
        Dim strsp() As String
        'なんだかよくわからないがsjis
        Dim sr As New System.IO.StreamReader(gun_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
        'フィールドは１行目なしで
        str = sr.ReadLine()
        ' Same row rules as the melee loader: three fields are needed, the first must equal the
        ' selected gun type, and - in the third means checked.
        Do Until IsNothing(str)
            'カンマで分離
            strsp = str.Split(","c)
            'コンボボックスの選択が一緒なら追加
            If strsp(0) = Me.ComboBox2.Text Then
                If strsp(2) = "-" Then
                    CheckedListBox2.Items.Add(strsp(1), True)
                Else
                    CheckedListBox2.Items.Add(strsp(1), False)
                End If
            End If
            str = sr.ReadLine()
        Loop
        'ファイルを閉じる
        sr.Close()
    End Sub

    Private Sub CheckedListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox3.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Shield counterpart of Button1_Click, writing CheckedListBox3 back to shield_pass with
    ''' ComboBox3's text as the first field.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' 装甲（防御）
        Dim i As Integer
        Dim backup As String
        Dim strbuf As String

        'ファイルをすべて書き換える
        ' 装甲
        Dim sw As New System.IO.StreamWriter(shield_pass, False, System.Text.Encoding.GetEncoding("shift_jis"))

        For i = 0 To CheckedListBox3.Items.Count - 1
            '検索区分
            strbuf = ""
            If Not CheckedListBox3.GetItemChecked(i) Then
                strbuf = "○"
            Else
                strbuf = "-"
            End If
            backup = Me.ComboBox3.Text & "," & Me.CheckedListBox3.Items.Item(i) & "," & strbuf
            sw.WriteLine(backup)
        Next
        'ファイルを閉じる
        sw.Flush()
        sw.Close()
    End Sub

    ''' <summary>
    ''' The same inverted select-all toggle, applied to the shield list.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' 装甲（防御）
        Dim i As Integer

        'チェックを入れた状態で無ければ全てのチェックを外す
        If Not CheckBox3.Checked Then
            'ボタン文言変更
            CheckBox3.Text = "すべてのチェックを外す"
            '全解除
            For i = 0 To CheckedListBox3.Items.Count - 1
                CheckedListBox3.SetItemChecked(i, True)
            Next
            'チェック状態にする
            CheckBox3.CheckState = CheckState.Unchecked
        Else
            'ボタン文言変更
            CheckBox3.Text = "すべてにチェックをつける"
            '全チェック
            For i = 0 To CheckedListBox3.Items.Count - 1
                CheckedListBox3.SetItemChecked(i, False)
            Next
            'チェックを外した状態にする
            CheckBox3.CheckState = CheckState.Checked
        End If
    End Sub

    ''' <summary>
    ''' Shield counterpart of the melee loader, reading the file picked by the ComboBox3 text under
    ''' the same row rules.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' 装甲（防御）
        'リストボックスリセット
        CheckedListBox3.Items.Clear()
        CheckedListBox3.Focus()

        'パスの切り替え
        If Me.ComboBox3.Text = "バックラー" Then
            shield_pass = "db/set/exclude/exclude_back.csv"
        ElseIf Me.ComboBox3.Text = "シールド" Then
            shield_pass = "db/set/exclude/exclude_shield.csv"
        ElseIf Me.ComboBox3.Text = "タワーシールド" Then
            shield_pass = "db/set/exclude/exclude_tower.csv"
        End If

        Dim str As String
        Dim strsp() As String
        'なんだかよくわからないがsjis
        Dim sr As New System.IO.StreamReader(shield_pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
        'フィールドは１行目なしで
        str = sr.ReadLine()
        Do Until IsNothing(str)
            'カンマで分離
            strsp = str.Split(","c)
            'コンボボックスの選択が一緒なら追加
            If strsp(0) = Me.ComboBox3.Text Then
                If strsp(2) = "-" Then
                    CheckedListBox3.Items.Add(strsp(1), True)
                Else
                    CheckedListBox3.Items.Add(strsp(1), False)
                End If
            End If
            str = sr.ReadLine()
        Loop
        'ファイルを閉じる
        sr.Close()
    End Sub

    Private Sub CheckedListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox2.SelectedIndexChanged

    End Sub
End Class
