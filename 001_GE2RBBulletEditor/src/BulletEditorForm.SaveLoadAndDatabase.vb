Partial Public Class BulletEditorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registers the form's current contents as a new row. Before writing, it reads every data row
    ''' in full and clears unused_name if column 1 exactly equals Bullet_name, with no trimming. The
    ''' scan keeps going after a match.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim sr As New System.IO.StreamReader("db/BE/be_set.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

        Dim line As String
        line = sr.ReadLine()    ' 一行読み飛ばし
        line = sr.ReadLine()    ' ひとまず一行読み込んでおく

        Dim unused_name As Boolean
        unused_name = True

        Try
            ' If the file holds only its header, line is already Nothing here, so the loop does
            ' not run and the name counts as unused.
            Do Until IsNothing(line)

                ' A non-empty row with no comma splits into one field, so data(1) throws. The
                ' Finally still closes the reader before the exception leaves the method.
                Dim data() As String = line.Split(","c)

                If data(1) = Bullet_name.Text Then
                    unused_name = False
                End If

                line = sr.ReadLine()
            Loop
        Finally
            sr.Close()
        End Try


        ' When the save is refused, the ElseIf chain reports only the first failing check, in the
        ' order name, OP, duplicate. So a form with both fields empty shows only the name message.
        If (Bullet_name.Text <> "" And Bullet_OP.Text <> "") And unused_name = True Then

            Dim sw As System.IO.StreamWriter
            ' The True argument opens the file for appending, so existing rows are kept. The new
            ' row always goes last, after the existing rows.
            sw = New System.IO.StreamWriter("db/BE/be_set.csv", _
                                            True, _
                                            System.Text.Encoding.GetEncoding("shift_jis"))
            ' Field order is the file layout that Bullet_list_SelectedIndexChanged reads back.
            ' It runs 0 weapon type, 1 name, 2 bullet category and 3 OP. Then come eight
            ' fields per slot (connect, joken, category, Bullet, bb, X, Y, Z) starting
            ' at 4 + 8 × (slot − 1), so slot 3 starts at 20 and slot 8 ends at 67. The
            ' trailing comma adds an empty field 68. Nothing is quoted, so text holding a
            ' comma shifts every later column.
            sw.WriteLine(gun_category.Text + "," +
                         Bullet_name.Text + "," +
                         Bullet_category.Text + "," +
                         Bullet_OP.Text + "," +
                         connect1.Text + "," +
                         joken1.Text + "," +
                         category1.Text + "," +
                         Bullet1.Text + "," +
                         bb1.Text + "," +
                         x_1.Text + "," +
                         y_1.Text + "," +
                         z_1.Text + "," +
                         connect2.Text + "," +
                         joken2.Text + "," +
                         category2.Text + "," +
                         Bullet2.Text + "," +
                         bb2.Text + "," +
                         x_2.Text + "," +
                         y_2.Text + "," +
                         z_2.Text + "," +
                         connect3.Text + "," +
                         joken3.Text + "," +
                         category3.Text + "," +
                         Bullet3.Text + "," +
                         bb3.Text + "," +
                         x_3.Text + "," +
                         y_3.Text + "," +
                         z_3.Text + "," +
                         connect4.Text + "," +
                         joken4.Text + "," +
                         category4.Text + "," +
                         Bullet4.Text + "," +
                         bb4.Text + "," +
                         x_4.Text + "," +
                         y_4.Text + "," +
                         z_4.Text + "," +
                         connect5.Text + "," +
                         joken5.Text + "," +
                         category5.Text + "," +
                         Bullet5.Text + "," +
                         bb5.Text + "," +
                         x_5.Text + "," +
                         y_5.Text + "," +
                         z_5.Text + "," +
                         connect6.Text + "," +
                         joken6.Text + "," +
                         category6.Text + "," +
                         Bullet6.Text + "," +
                         bb6.Text + "," +
                         x_6.Text + "," +
                         y_6.Text + "," +
                         z_6.Text + "," +
                         connect7.Text + "," +
                         joken7.Text + "," +
                         category7.Text + "," +
                         Bullet7.Text + "," +
                         bb7.Text + "," +
                         x_7.Text + "," +
                         y_7.Text + "," +
                         z_7.Text + "," +
                         connect8.Text + "," +
                         joken8.Text + "," +
                         category8.Text + "," +
                         Bullet8.Text + "," +
                         bb8.Text + "," +
                         x_8.Text + "," +
                         y_8.Text + "," +
                         z_8.Text + ",")
            sw.Flush()
            sw.Close()
            MsgBox("登録しました")
            ' Reloads the list from the file. The new row appears only if its column 0 equals the
            ' current gun_category, which holds because that column was just written from
            ' gun_category.
            Bullet_list_Click(sender, e)

        ElseIf Bullet_name.Text = "" Then
            MsgBox("バレット名を入力してください")
        ElseIf Bullet_OP.Text = "" Then
            MsgBox("OPを入力してください")
        ElseIf unused_name = False Then
            MsgBox("既に登録されているバレット名です")
        End If

        gun_category.Text = gun_category.Text

    End Sub
    Private Sub Bullet_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bullet_list.SelectedIndexChanged

        ' 初期化する
        clear_window()

        Dim sr As New System.IO.StreamReader("db/BE/be_set.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

        Dim data() As String
        Dim line As String
        line = sr.ReadLine()    ' 一行読み飛ばし
        line = sr.ReadLine()    ' ひとまず一行読み込んでおく

        Do Until IsNothing(line)
            data = line.Split(","c)

            If Bullet_list.Text = data(2) + "：" + data(1) + "　　OP:" + data(3) Then
                ' A matching row needs at least 68 fields (indexes 0–67), otherwise a later index
                ' throws and the reader is not closed. gun_category is not set from column 0,
                ' because only rows of the current weapon type are listed.
                Bullet_name.Text = data(1)
                Bullet_category.Text = data(2)
                Bullet_OP.Text = data(3)
                connect1.Text = data(4)
                joken1.Text = data(5)
                category1.Text = data(6)
                Bullet1.Text = data(7)
                bb1.Text = data(8)
                x_1.Text = data(9)
                y_1.Text = data(10)
                z_1.Text = data(11)
                connect2.Text = data(12)
                joken2.Text = data(13)
                category2.Text = data(14)
                Bullet2.Text = data(15)
                bb2.Text = data(16)
                x_2.Text = data(17)
                y_2.Text = data(18)
                z_2.Text = data(19)
                connect3.Text = data(20)
                joken3.Text = data(21)
                category3.Text = data(22)
                Bullet3.Text = data(23)
                bb3.Text = data(24)
                x_3.Text = data(25)
                y_3.Text = data(26)
                z_3.Text = data(27)
                connect4.Text = data(28)
                joken4.Text = data(29)
                category4.Text = data(30)
                Bullet4.Text = data(31)
                bb4.Text = data(32)
                x_4.Text = data(33)
                y_4.Text = data(34)
                z_4.Text = data(35)
                connect5.Text = data(36)
                joken5.Text = data(37)
                category5.Text = data(38)
                Bullet5.Text = data(39)
                bb5.Text = data(40)
                x_5.Text = data(41)
                y_5.Text = data(42)
                z_5.Text = data(43)
                connect6.Text = data(44)
                joken6.Text = data(45)
                category6.Text = data(46)
                Bullet6.Text = data(47)
                bb6.Text = data(48)
                x_6.Text = data(49)
                y_6.Text = data(50)
                z_6.Text = data(51)
                connect7.Text = data(52)
                joken7.Text = data(53)
                category7.Text = data(54)
                Bullet7.Text = data(55)
                bb7.Text = data(56)
                x_7.Text = data(57)
                y_7.Text = data(58)
                z_7.Text = data(59)
                connect8.Text = data(60)
                joken8.Text = data(61)
                category8.Text = data(62)
                Bullet8.Text = data(63)
                bb8.Text = data(64)
                x_8.Text = data(65)
                y_8.Text = data(66)
                z_8.Text = data(67)
            End If
            line = sr.ReadLine()
        Loop

        sr.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the whole list from the file on every click. Rows whose column 0 differs from
    ''' gun_category are left out, and the match is exact.
    ''' </summary>
    Sub Bullet_list_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bullet_list.Click

        ' バレットリストを初期化
        Bullet_list.Items.Clear()

        ' ファイルを読み込む
        Dim sr As New System.IO.StreamReader("db/BE/be_set.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim data() As String
        Dim line As String
        line = sr.ReadLine()    ' 一行読み飛ばし
        line = sr.ReadLine()    ' ひとまず一行読み込んでおく

        Do Until IsNothing(line)

            data = line.Split(","c)

            If gun_category.Text = data(0) Then
                Bullet_list.Items.Add(data(2) + "：" + data(1) + "　　OP:" + data(3))
            End If

            line = sr.ReadLine()

        Loop

        sr.Close()

    End Sub

    ''' <summary>
    ''' Empties the category and Bullet item lists of all eight slots, then adds the label "column 2
    ''' + space + column 3" for each data_set row that fits both selections. A row fits when one of
    ''' its weapon types equals gun_category and its column 1 equals Bullet_category. Every slot
    ''' gets the same list.
    ''' </summary>
    Private Sub Bullet_category_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bullet_category.SelectedIndexChanged

        category1.Items.Clear()
        Bullet1.Items.Clear()

        category2.Items.Clear()
        Bullet2.Items.Clear()

        category3.Items.Clear()
        Bullet3.Items.Clear()

        category4.Items.Clear()
        Bullet4.Items.Clear()

        category5.Items.Clear()
        Bullet5.Items.Clear()

        category6.Items.Clear()
        Bullet6.Items.Clear()

        category7.Items.Clear()
        Bullet7.Items.Clear()

        category8.Items.Clear()
        Bullet8.Items.Clear()

        ' Only back-to-back repeats are dropped. Rows labelled "A B", "A B", "C D", "A B" add "A
        ' B", "C D", "A B".
        Dim last_data As String = ""

        For i As Integer = 0 To DATA_COUNT - 1 Step 1

            Dim exist_category As Boolean = False

            ' Rows make_db never filled hold Nothing, which VB compares as "", so they are skipped
            ' here.
            If data_set(i, 0) <> "" Then
                ' Column 0 can name several weapon types joined by "・". For example, "X・Y" matches
                ' when gun_category is X or Y.
                Dim category() As String = data_set(i, 0).Split("・"c)
                For j As Integer = 0 To category.Length - 1 Step 1
                    If category(j) = gun_category.Text Then
                        exist_category = True
                    End If
                Next
            End If


            If exist_category = True And _
                last_data <> data_set(i, 2) + " " + data_set(i, 3) And _
                Bullet_category.Text = data_set(i, 1) Then

                category1.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category2.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category3.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category4.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category5.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category6.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category7.Items.Add(data_set(i, 2) + " " + data_set(i, 3))
                category8.Items.Add(data_set(i, 2) + " " + data_set(i, 3))

                last_data = data_set(i, 2) + " " + data_set(i, 3)

            End If

        Next

    End Sub
    ''' <summary>
    ''' Resets the name, OP, slot categories and coordinates to "". It sets every connect box to
    ''' "固定" and empties the item lists of bb1–bb8. joken, Bullet, damage, Bullet_category and
    ''' gun_category are left untouched.
    ''' </summary>
    Sub clear_window()

        Bullet_name.Text = ""

        connect1.Text = "固定"
        connect2.Text = "固定"
        connect3.Text = "固定"
        connect4.Text = "固定"
        connect5.Text = "固定"
        connect6.Text = "固定"
        connect7.Text = "固定"
        connect8.Text = "固定"

        category1.Text = ""
        category2.Text = ""
        category3.Text = ""
        category4.Text = ""
        category5.Text = ""
        category6.Text = ""
        category7.Text = ""
        category8.Text = ""

        x_1.Text = ""
        y_1.Text = ""
        z_1.Text = ""
        x_2.Text = ""
        y_2.Text = ""
        z_2.Text = ""
        x_3.Text = ""
        y_3.Text = ""
        z_3.Text = ""
        x_4.Text = ""
        y_4.Text = ""
        z_4.Text = ""
        x_5.Text = ""
        y_5.Text = ""
        z_5.Text = ""
        x_6.Text = ""
        y_6.Text = ""
        z_6.Text = ""
        x_7.Text = ""
        y_7.Text = ""
        z_7.Text = ""
        x_8.Text = ""
        y_8.Text = ""
        z_8.Text = ""

        Bullet_OP.Text = ""

        bb1.Items.Clear()
        bb2.Items.Clear()
        bb3.Items.Clear()
        bb4.Items.Clear()
        bb5.Items.Clear()
        bb6.Items.Clear()
        bb7.Items.Clear()
        bb8.Items.Clear()

    End Sub
    ''' <summary>
    ''' Choosing "モジュール数＋" in bb1 enables Panel5. Any other choice disables Panel5 and resets slot 5
    ''' only when gun_category is "アサルト". For other weapon types, Panel5 keeps its previous state.
    ''' </summary>
    Private Sub bb1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb1.SelectedIndexChanged
        If bb1.Text = "モジュール数＋" Then
            Panel5.Enabled = True
        ElseIf gun_category.Text = "アサルト" And bb1.Text <> "モジュール数＋" Then
            Panel5.Enabled = False
            connect5.Text = "固定"
            Bullet5.Items.Clear()
            category5.Items.Clear()
            x_5.Text = ""
            y_5.Text = ""
            z_5.Text = ""
            damage5.Text = ""
        End If
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clipboard.SetText throws on an empty string, so an empty Result is skipped.
        If Result.Text <> "" Then
            Clipboard.SetText(Result.Text)
        End If
    End Sub
    ''' <summary>
    ''' ShowDialog blocks until the manager form closes. A form shown modally is not disposed when
    ''' it closes, hence the explicit Dispose.
    ''' </summary>
    Private Sub バレット管理画面ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バレット管理画面ToolStripMenuItem.Click
        Dim manager As New BulletManagerForm
        manager.ShowDialog(Me)
        manager.Dispose()
    End Sub
    ''' <summary>
    ''' Copies be_data.csv into data_set columns 0–10 and bb.csv into bb_set columns 0–5, one array
    ''' row per data line, starting at index 0. Each line needs at least 11 or 6 fields
    ''' respectively, and extra fields are ignored. A file with more lines than the array holds
    ''' throws on the out-of-range index. Earlier contents beyond the last line read stay as they
    ''' were.
    ''' </summary>
    Private Sub make_db()
        Dim sr As New System.IO.StreamReader("db/BE/be_data.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim line As String
        line = sr.ReadLine()    ' 一行読み飛ばし
        line = sr.ReadLine()    ' ひとまず一行読み込んでおく

        Dim data() As String

        Dim roop_count As Integer
        roop_count = 0

        Do Until IsNothing(line)

            data = line.Split(","c)

            data_set(roop_count, 0) = data(0)
            data_set(roop_count, 1) = data(1)
            data_set(roop_count, 2) = data(2)
            data_set(roop_count, 3) = data(3)
            data_set(roop_count, 4) = data(4)
            data_set(roop_count, 5) = data(5)
            data_set(roop_count, 6) = data(6)
            data_set(roop_count, 7) = data(7)
            data_set(roop_count, 8) = data(8)
            data_set(roop_count, 9) = data(9)
            data_set(roop_count, 10) = data(10)

            roop_count = roop_count + 1

            line = sr.ReadLine()
        Loop
        sr.Close()


        Dim sr_bb As New System.IO.StreamReader("db/BE/bb.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim line_bb As String
        line_bb = sr_bb.ReadLine()    ' 一行読み飛ばし
        line_bb = sr_bb.ReadLine()    ' ひとまず一行読み込んでおく

        Dim data_bb() As String

        ' roop_count is shared with the first loop, so it must return to 0 here or bb_set would
        ' start at the row after the last data_set row.
        roop_count = 0

        Do Until IsNothing(line_bb)

            data_bb = line_bb.Split(","c)

            bb_set(roop_count, 0) = data_bb(0)
            bb_set(roop_count, 1) = data_bb(1)
            bb_set(roop_count, 2) = data_bb(2)
            bb_set(roop_count, 3) = data_bb(3)
            bb_set(roop_count, 4) = data_bb(4)
            bb_set(roop_count, 5) = data_bb(5)

            roop_count = roop_count + 1

            line_bb = sr_bb.ReadLine()
        Loop
        sr_bb.Close()

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        clear_window()
    End Sub
    ''' <summary>
    ''' Accepts only the ASCII digits 0–9 and Backspace in the OP box. Setting Handled discards
    ''' every other key, including minus, a decimal point and full-width digits.
    ''' </summary>
    Private Sub Bullet_OP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Bullet_OP.KeyPress
        If e.KeyChar < "0"c OrElse "9"c < e.KeyChar Then
            If e.KeyChar <> ControlChars.Back Then
                e.Handled = True
            End If
        End If
    End Sub
End Class
