''' <summary>
''' Lists missions from db/mission/mission.csv filtered by mission type, difficulty and one monster,
''' then tints monster cells by attack attribute and shows monster details on click. Load fills the
''' type and size boxes and sets their text, which fills the difficulty and monster boxes through
''' their change handlers. Button1, also triggered by Enter, clears the grid, copies each matching
''' CSV line into it, then calls color_change, which reads db/mission/aragami.csv. Every handler
''' reopens its Shift-JIS file on each call, skips the first line and splits on plain commas with no
''' quote handling.
''' </summary>
Public Class mission


    Private Sub mission_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

        ' Freezing column 2 also freezes the columns to its left, so the first three columns stay
        ' in view when the grid scrolls sideways.
        DataGridView1.Columns(2).Frozen = True

        ' Cells only show CSV data, so a click selects cells rather than starting an edit;
        ' CellMouseClick then reads the selection.
        DataGridView1.ReadOnly = True

        MaximizeBox = False

        ' Pressing Enter anywhere on the form runs the search in Button1_Click.
        AcceptButton = Button1

        ' These labels are compared with field 0 of each mission.csv line, so each must match the
        ' CSV text exactly; すべて means no filter on that field.
        big_category.Items.Add("すべて")
        big_category.Items.Add("通常難度")
        big_category.Items.Add("高難易度")
        big_category.Items.Add("エクストラ")
        big_category.Items.Add("DLC")
        big_category.Items.Add("特務")
        big_category.Items.Add("特務（DLC）")
        big_category.Items.Add("その他")

        ' Setting Text to a listed item selects it, which raises big_category_SelectedIndexChanged
        ' and so fills the difficulty list.
        big_category.Text = "すべて"

        ' Sizes are compared with field 1 of aragami.csv lines in
        ' aragami_category_SelectedIndexChanged.
        aragami_category.Items.Add("すべて")
        aragami_category.Items.Add("大型")
        aragami_category.Items.Add("中型")
        aragami_category.Items.Add("小型")

        ' Selecting すべて here raises aragami_category_SelectedIndexChanged, which fills the monster
        ' list with every name and selects すべて.
        aragami_category.Text = "すべて"

    End Sub


    ''' <summary>
    ''' The same difficulty list is rebuilt whatever type was chosen, so changing the type always
    ''' resets the difficulty to すべて; clearing first keeps repeated selections from stacking
    ''' duplicate items.
    ''' </summary>
    Private Sub big_category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles big_category.SelectedIndexChanged
        category.Items.Clear()
        category.Items.Add("すべて")
        category.Items.Add("難易度１")
        category.Items.Add("難易度２")
        category.Items.Add("難易度３")
        category.Items.Add("難易度４")
        category.Items.Add("難易度５")
        category.Items.Add("難易度６")
        category.Items.Add("難易度７")
        category.Items.Add("難易度８")
        category.Items.Add("難易度９")
        category.Items.Add("難易度１０")
        category.Items.Add("難易度１１")
        category.Items.Add("難易度１２")
        category.Items.Add("難易度１３")
        category.Items.Add("難易度１４")
        category.Items.Add("難易度１５")
        category.Items.Add("難易度１５相当")
        category.Text = "すべて"
    End Sub


    ''' <summary>
    ''' A line is kept when field 0 equals the type or the type is すべて, field 1 equals the
    ''' difficulty or the difficulty is すべて, and, unless the monster box is すべて, the monster is in
    ''' any of fields 3 to 6. For example, with type DLC, difficulty すべて and one monster chosen, a
    ''' DLC line at any difficulty naming that monster in field 5 is shown.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim file As System.IO.StreamReader
        Dim str As String
        Dim str2 As String()
        Dim I As Integer

        DataGridView1.Rows.Clear()
        DataGridView1.Focus()

        ' The path is relative, so it resolves against the process's current directory.
        file = New System.IO.StreamReader("db/mission/mission.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

        ' The first line is read and dropped; the loop starts with the second.
        str = file.ReadLine
        str = file.ReadLine

        I = 0

        ' ReadLine returns Nothing at end of file, which ends the loop.
        While (IsNothing(str) = False)
            ' A field that contains a comma shifts every later field. A kept line needs at least
            ' nine fields, since fields 0 to 8 are copied.
            str2 = str.Split(",")

            ' VB's And and Or evaluate both sides, so fields 3 to 6 are read for every line on
            ' this path, not only for lines whose type and difficulty match.
            If (aragami.Text <> "すべて") Then
                ' Every branch on this path shares one monster test: any of the four monster
                ' fields equals the chosen name.
                If big_category.Text = str2(0) And category.Text = str2(1) And (str2(3) = aragami.Text Or str2(4) = aragami.Text Or str2(5) = aragami.Text Or str2(6) = aragami.Text) Then

                    DataGridView1.Rows.Add()

                    ' Columns 0 to 8 take fields 0 to 8 in order; fields past 8 are not shown.
                    DataGridView1.Rows(I).Cells(0).Value = str2(0)
                    DataGridView1.Rows(I).Cells(1).Value = str2(1)
                    DataGridView1.Rows(I).Cells(2).Value = str2(2)
                    DataGridView1.Rows(I).Cells(3).Value = str2(3)
                    DataGridView1.Rows(I).Cells(4).Value = str2(4)
                    DataGridView1.Rows(I).Cells(5).Value = str2(5)
                    DataGridView1.Rows(I).Cells(6).Value = str2(6)
                    DataGridView1.Rows(I).Cells(7).Value = str2(7)
                    DataGridView1.Rows(I).Cells(8).Value = str2(8)

                    I = I + 1

                ElseIf (big_category.Text = "すべて") And (category.Text = "すべて") And (str2(3) = aragami.Text Or str2(4) = aragami.Text Or str2(5) = aragami.Text Or str2(6) = aragami.Text) Then

                    ' Type and difficulty are both すべて here, so only the monster test decides.
                    DataGridView1.Rows.Add()

                    DataGridView1.Rows(I).Cells(0).Value = str2(0)
                    DataGridView1.Rows(I).Cells(1).Value = str2(1)
                    DataGridView1.Rows(I).Cells(2).Value = str2(2)
                    DataGridView1.Rows(I).Cells(3).Value = str2(3)
                    DataGridView1.Rows(I).Cells(4).Value = str2(4)
                    DataGridView1.Rows(I).Cells(5).Value = str2(5)
                    DataGridView1.Rows(I).Cells(6).Value = str2(6)
                    DataGridView1.Rows(I).Cells(7).Value = str2(7)
                    DataGridView1.Rows(I).Cells(8).Value = str2(8)

                    I = I + 1

                ElseIf (big_category.Text = "すべて") And (category.Text = str2(1)) And (str2(3) = aragami.Text Or str2(4) = aragami.Text Or str2(5) = aragami.Text Or str2(6) = aragami.Text) Then

                    ' Any type, but the difficulty must match field 1.
                    DataGridView1.Rows.Add()

                    DataGridView1.Rows(I).Cells(0).Value = str2(0)
                    DataGridView1.Rows(I).Cells(1).Value = str2(1)
                    DataGridView1.Rows(I).Cells(2).Value = str2(2)
                    DataGridView1.Rows(I).Cells(3).Value = str2(3)
                    DataGridView1.Rows(I).Cells(4).Value = str2(4)
                    DataGridView1.Rows(I).Cells(5).Value = str2(5)
                    DataGridView1.Rows(I).Cells(6).Value = str2(6)
                    DataGridView1.Rows(I).Cells(7).Value = str2(7)
                    DataGridView1.Rows(I).Cells(8).Value = str2(8)

                    I = I + 1

                ElseIf (big_category.Text = str2(0)) And (category.Text = "すべて") And (str2(3) = aragami.Text Or str2(4) = aragami.Text Or str2(5) = aragami.Text Or str2(6) = aragami.Text) Then

                    ' The type must match field 0, at any difficulty.
                    DataGridView1.Rows.Add()

                    DataGridView1.Rows(I).Cells(0).Value = str2(0)
                    DataGridView1.Rows(I).Cells(1).Value = str2(1)
                    DataGridView1.Rows(I).Cells(2).Value = str2(2)
                    DataGridView1.Rows(I).Cells(3).Value = str2(3)
                    DataGridView1.Rows(I).Cells(4).Value = str2(4)
                    DataGridView1.Rows(I).Cells(5).Value = str2(5)
                    DataGridView1.Rows(I).Cells(6).Value = str2(6)
                    DataGridView1.Rows(I).Cells(7).Value = str2(7)
                    DataGridView1.Rows(I).Cells(8).Value = str2(8)

                    I = I + 1

                ElseIf (big_category.Text = str2(0)) And (category.Text = "すべて") And (str2(3) = aragami.Text Or str2(4) = aragami.Text Or str2(5) = aragami.Text Or str2(6) = aragami.Text) Then

                    DataGridView1.Rows.Add()

                    DataGridView1.Rows(I).Cells(0).Value = str2(0)
                    DataGridView1.Rows(I).Cells(1).Value = str2(1)
                    DataGridView1.Rows(I).Cells(2).Value = str2(2)
                    DataGridView1.Rows(I).Cells(3).Value = str2(3)
                    DataGridView1.Rows(I).Cells(4).Value = str2(4)
                    DataGridView1.Rows(I).Cells(5).Value = str2(5)
                    DataGridView1.Rows(I).Cells(6).Value = str2(6)
                    DataGridView1.Rows(I).Cells(7).Value = str2(7)
                    DataGridView1.Rows(I).Cells(8).Value = str2(8)

                    I = I + 1

                End If

            Else

                ' With no monster filter, only type and difficulty decide, through the same
                ' combinations in the same order.
                If (big_category.Text = str2(0)) And (category.Text = str2(1)) Then

                    DataGridView1.Rows.Add()

                    DataGridView1.Rows(I).Cells(0).Value = str2(0)
                    DataGridView1.Rows(I).Cells(1).Value = str2(1)
                    DataGridView1.Rows(I).Cells(2).Value = str2(2)
                    DataGridView1.Rows(I).Cells(3).Value = str2(3)
                    DataGridView1.Rows(I).Cells(4).Value = str2(4)
                    DataGridView1.Rows(I).Cells(5).Value = str2(5)
                    DataGridView1.Rows(I).Cells(6).Value = str2(6)
                    DataGridView1.Rows(I).Cells(7).Value = str2(7)
                    DataGridView1.Rows(I).Cells(8).Value = str2(8)

                    I = I + 1

                ElseIf (big_category.Text = "すべて") And (category.Text = "すべて") Then

                    DataGridView1.Rows.Add()

                    DataGridView1.Rows(I).Cells(0).Value = str2(0)
                    DataGridView1.Rows(I).Cells(1).Value = str2(1)
                    DataGridView1.Rows(I).Cells(2).Value = str2(2)
                    DataGridView1.Rows(I).Cells(3).Value = str2(3)
                    DataGridView1.Rows(I).Cells(4).Value = str2(4)
                    DataGridView1.Rows(I).Cells(5).Value = str2(5)
                    DataGridView1.Rows(I).Cells(6).Value = str2(6)
                    DataGridView1.Rows(I).Cells(7).Value = str2(7)
                    DataGridView1.Rows(I).Cells(8).Value = str2(8)

                    I = I + 1

                ElseIf (big_category.Text = "すべて") And (category.Text = str2(1)) Then

                    DataGridView1.Rows.Add()

                    DataGridView1.Rows(I).Cells(0).Value = str2(0)
                    DataGridView1.Rows(I).Cells(1).Value = str2(1)
                    DataGridView1.Rows(I).Cells(2).Value = str2(2)
                    DataGridView1.Rows(I).Cells(3).Value = str2(3)
                    DataGridView1.Rows(I).Cells(4).Value = str2(4)
                    DataGridView1.Rows(I).Cells(5).Value = str2(5)
                    DataGridView1.Rows(I).Cells(6).Value = str2(6)
                    DataGridView1.Rows(I).Cells(7).Value = str2(7)
                    DataGridView1.Rows(I).Cells(8).Value = str2(8)

                    I = I + 1

                ElseIf (big_category.Text = str2(0)) And (category.Text = "すべて") Then

                    DataGridView1.Rows.Add()

                    DataGridView1.Rows(I).Cells(0).Value = str2(0)
                    DataGridView1.Rows(I).Cells(1).Value = str2(1)
                    DataGridView1.Rows(I).Cells(2).Value = str2(2)
                    DataGridView1.Rows(I).Cells(3).Value = str2(3)
                    DataGridView1.Rows(I).Cells(4).Value = str2(4)
                    DataGridView1.Rows(I).Cells(5).Value = str2(5)
                    DataGridView1.Rows(I).Cells(6).Value = str2(6)
                    DataGridView1.Rows(I).Cells(7).Value = str2(7)
                    DataGridView1.Rows(I).Cells(8).Value = str2(8)

                    I = I + 1

                ElseIf (big_category.Text = str2(0)) And (category.Text = "すべて") Then

                    DataGridView1.Rows.Add()

                    DataGridView1.Rows(I).Cells(0).Value = str2(0)
                    DataGridView1.Rows(I).Cells(1).Value = str2(1)
                    DataGridView1.Rows(I).Cells(2).Value = str2(2)
                    DataGridView1.Rows(I).Cells(3).Value = str2(3)
                    DataGridView1.Rows(I).Cells(4).Value = str2(4)
                    DataGridView1.Rows(I).Cells(5).Value = str2(5)
                    DataGridView1.Rows(I).Cells(6).Value = str2(6)
                    DataGridView1.Rows(I).Cells(7).Value = str2(7)
                    DataGridView1.Rows(I).Cells(8).Value = str2(8)

                    I = I + 1

                End If

            End If

            ' The next line is read at the end of the body so the loop test sees it.
            str = file.ReadLine()

        End While

        file.Close()

        ' Colouring runs only after all rows exist, because color_change looks only at rows
        ' already in the grid.
        color_change()

    End Sub
    ''' <summary>
    ''' Tints each grid cell whose text equals a monster name from aragami.csv, using field 2 of
    ''' that line: [火] LightCoral, [氷] LightBlue, [雷] Khaki, [神] Plum; any other value leaves the
    ''' cell as it is. The work is lines × rows × columns. When a name appears on several lines, the
    ''' last line with one of these four values sets the colour.
    ''' </summary>
    Sub color_change()
        Dim file As System.IO.StreamReader
        Dim str As String
        Dim str2 As String()

        Dim I As Integer
        Dim II As Integer

        ' The file is reopened on each call, and its first line is skipped as in the other
        ' readers.
        file = New System.IO.StreamReader("db/mission/aragami.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

        str = file.ReadLine
        str = file.ReadLine

        While IsNothing(str) = False
            str2 = str.Split(",")

            ' Blank lines are skipped, since they split into a single field and field 2 is read
            ' below.
            If str <> "" Then

                For II = 0 To DataGridView1.RowCount - 1
                    For I = 0 To DataGridView1.ColumnCount - 1
                        ' The new-record row and the last column (Remarks) are never coloured.
                        If Not DataGridView1.Rows(II).IsNewRow Then
                            If I <> (DataGridView1.ColumnCount - 1) Then

                                ' The cell value is compared as text with field 0, so only an
                                ' exact match is tinted.
                                If DataGridView1(I, II).Value = str2(0) Then

                                    If str2(2) = "[火]" Then
                                        DataGridView1(I, II).Style.BackColor = Color.LightCoral
                                        ' Giving SelectionBackColor the same colour keeps the
                                        ' attribute colour visible while the cell is selected.
                                        DataGridView1(I, II).Style.SelectionBackColor = Color.LightCoral
                                    ElseIf str2(2) = "[氷]" Then
                                        DataGridView1(I, II).Style.BackColor = Color.LightBlue
                                        DataGridView1(I, II).Style.SelectionBackColor = Color.LightBlue
                                    ElseIf str2(2) = "[雷]" Then
                                        DataGridView1(I, II).Style.BackColor = Color.Khaki
                                        DataGridView1(I, II).Style.SelectionBackColor = Color.Khaki
                                    ElseIf str2(2) = "[神]" Then
                                        DataGridView1(I, II).Style.BackColor = Color.Plum
                                        DataGridView1(I, II).Style.SelectionBackColor = Color.Plum
                                    End If

                                End If
                            End If
                        End If
                    Next
                Next

            End If

            str = file.ReadLine
        End While

        file.Close()

    End Sub

    ''' <summary>
    ''' A size of すべて lists every name after a leading すべて entry and selects that entry. A specific
    ''' size lists only names whose field 1 equals it and selects the first, with no すべて entry, so
    ''' Button1_Click then filters by one monster. If no line matches, no item is added.
    ''' </summary>
    Private Sub aragami_category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles aragami_category.SelectedIndexChanged
        Dim file As System.IO.StreamReader
        Dim str As String
        Dim str2 As String()

        Dim first As Boolean

        aragami.Items.Clear()

        file = New System.IO.StreamReader("db/mission/aragami.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

        str = file.ReadLine
        str = file.ReadLine

        ' first turns true at the first listed name, so the leading entry is added and the
        ' selection set only once.
        first = False

        While IsNothing(str) = False
            str2 = str.Split(",")

            ' Blank lines are skipped before any field is read, since they split into a single
            ' field.
            If (str <> "") Then
                If (aragami_category.Text = "すべて") Then

                    ' The すべて entry is added just before the first name, so when no non-blank line
                    ' follows the skipped first line, the list gets no entry at all.
                    If Not first Then
                        aragami.Items.Add("すべて")
                        aragami.Text = "すべて"
                    End If

                    first = True

                    aragami.Items.Add(str2(0))

                ElseIf (aragami_category.Text = str2(1)) Then
                    aragami.Items.Add(str2(0))

                    ' The first matching name becomes the selection, so the monster box holds a
                    ' choice whenever the size has members.
                    If Not first Then
                        aragami.Text = str2(0)
                    End If

                    first = True

                End If
            End If

            str = file.ReadLine
        End While

        file.Close()
    End Sub


    ''' <summary>
    ''' Each selected cell in a monster column, not only the clicked one, shows the details of every
    ''' matching row in aragami.csv. A name listed twice gives two message boxes. CellMouseClick comes
    ''' after the click has selected its cell; under Mono CellClick comes before.
    ''' </summary>
    Private Sub DataGridView1_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick


        Dim oneCell As DataGridViewCell
        Dim str As String
        Dim str2 As String()

        Dim file As System.IO.StreamReader

        For Each oneCell In DataGridView1.SelectedCells

            ' Columns 3 to 6 receive the monster fields 3 to 6 that Button1_Click copies; selected
            ' cells in other columns are passed over.
            If oneCell.ColumnIndex >= 3 And oneCell.ColumnIndex <= 6 Then
                ' Each monster cell gets its own pass over the whole file, skipping the first
                ' line.
                file = New System.IO.StreamReader("db/mission/aragami.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))

                str = file.ReadLine
                str = file.ReadLine

                While (IsNothing(str) = False)
                    str2 = str.Split(",")

                    ' A matching line needs at least six fields, since field 5 is shown.
                    If str <> "" And str2(0) = oneCell.Value Then
                        ' The box shows the name, then the attack attribute from field 2, the weak
                        ' attribute from field 3 and the bond break from field 4, and after a
                        ' blank line the material name from field 5.
                        MsgBox(oneCell.Value & Environment.NewLine & "攻撃属性：" & str2(2) & Environment.NewLine & "弱点属性：" & str2(3) & Environment.NewLine & "結合崩壊：" & str2(4) & Environment.NewLine & Environment.NewLine & "素材名：" & str2(5))
                    End If

                    str = file.ReadLine
                End While

                file.Close()

            End If

        Next


    End Sub

    ''' <summary>
    ''' Status-bar hints: entering each control shows a one-line guide, and the form's own hint says
    ''' cells are coloured by attack attribute, which color_change does.
    ''' </summary>
    Private Sub mission_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        ToolStripStatusLabel1.Text = "ミッション一覧です。アラガミの攻撃属性に対応して色がついてます"
    End Sub

    Private Sub aragami_category_MouseEnter(sender As Object, e As EventArgs) Handles aragami_category.MouseEnter
        ToolStripStatusLabel1.Text = "アラガミのサイズを指定してください"
    End Sub

    Private Sub aragami_MouseEnter(sender As Object, e As EventArgs) Handles aragami.MouseEnter
        ToolStripStatusLabel1.Text = "アラガミを選択してください"
    End Sub

    Private Sub big_category_MouseEnter(sender As Object, e As EventArgs) Handles big_category.MouseEnter
        ToolStripStatusLabel1.Text = "難易度の種類を選択してください"
    End Sub

    Private Sub category_MouseEnter(sender As Object, e As EventArgs) Handles category.MouseEnter
        ToolStripStatusLabel1.Text = "難易度を選択してください"
    End Sub

    ''' <summary>
    ''' Hint for the search button, which Enter also triggers through AcceptButton.
    ''' </summary>
    Private Sub Button1_MouseEnter(sender As Object, e As EventArgs) Handles Button1.MouseEnter
        ToolStripStatusLabel1.Text = "ミッションを表示します"
    End Sub

End Class
