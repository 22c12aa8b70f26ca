''' <summary>
''' Searches three Shift-JIS CSV tables, db/sword.csv, db/gun.csv and db/shield.csv, for lines whose
''' rank, subtype and element marks match the combo settings, lists the matches in DataGridView1,
''' and copies chosen rows into Form1. Load fills the filter combos with fixed texts, and choosing a
''' large category refills ComboBox1 with that table's subtypes. submit_Click clears the grid and
''' runs one add function, or all three for すべて. The add functions read the combo texts directly and
''' pass the next free grid row on through their return values. Button1_Click routes each selected
''' row by its category cell to Form1's matching combos, then closes the window.
''' </summary>
Public Class property_reverse
    ''' <summary>
    ''' Sets up the window and fills the filter combos. Texts added here are compared character for
    ''' character elsewhere, so each must stay identical to its counterpart in the search and
    ''' transfer code.
    ''' </summary>
    Private Sub property_reverse_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Together with FixedSingle, this keeps the window at its designed size, which the fixed
        ' control positions depend on.
        Me.MaximizeBox = False
        ' With the placeholder new row turned off, every grid row is a matched item, and
        ' Rows.Count stays equal to the running idx the add functions write through.
        Me.DataGridView1.AllowUserToAddRows = False
        ' With FixedSingle the border cannot be dragged, so the user cannot resize the window by
        ' its edges.
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        ' Enter pressed anywhere on the form runs the search, just as clicking the 検索 button does.
        Me.AcceptButton = submit

        '--------------属性コンボボックス--------------------------------------
        Propertys.Items.Clear()
        ' Each text must equal a Propertys.Text test in sword_add, gun_add and shield_add,
        ' including the full-width ＋. An item without such a test always gives an empty result.
        Propertys.Items.Add("無属性")
        ' Single-element entries test one column only, so 火属性 at ◎ lists a row with fire ◎ even
        ' when its other three marks are all ◎◎ or all －.
        Propertys.Items.Add("火属性")
        Propertys.Items.Add("氷属性")
        Propertys.Items.Add("雷属性")
        Propertys.Items.Add("神属性")
        ' Pairs begin here. A pair joins two single-element tests at the same strength with And,
        ' so at the same settings every row listed for 火＋氷属性 is also listed for 火属性 and for 氷属性.
        Propertys.Items.Add("火＋氷属性")
        Propertys.Items.Add("火＋雷属性")
        Propertys.Items.Add("火＋神属性")
        Propertys.Items.Add("氷＋雷属性")
        Propertys.Items.Add("氷＋神属性")
        Propertys.Items.Add("雷＋神属性")
        ' Triples begin here. The element a triple does not name is never read, so 火＋氷＋雷属性 at ◎◎
        ' lists a row with fire, ice and thunder at ◎◎ whatever its god mark is.
        Propertys.Items.Add("火＋氷＋雷属性")
        Propertys.Items.Add("火＋氷＋神属性")
        Propertys.Items.Add("火＋雷＋神属性")
        Propertys.Items.Add("氷＋雷＋神属性")
        ' 全属性 needs all four element columns to pass, so at the same settings its result is
        ' contained in the result of every pair and every triple.
        Propertys.Items.Add("全属性")
        ' The Text must equal an item exactly to select it as the starting filter.
        Propertys.Text = "無属性"

        ' Only two strengths exist. ◎ is the lower threshold and matches ◎ and ◎◎; ◎◎ is the
        ' higher one and matches only ◎◎. Label6 shows 以上 under the combo.
        Property＿VAL.Items.Add("◎◎")
        ' The stricter ◎◎ is listed first. List order only sets what the dropdown shows, because
        ' the add functions compare Text and never the index.
        Property＿VAL.Items.Add("◎")
        ' The add functions treat only the exact text ◎ as the lenient threshold. This starting
        ' value, like any other text, sends them into their ◎◎-only branches, so the first search
        ' counts only ◎◎ marks.
        Property＿VAL.Text = "◎◎"


        '----------------大カテゴリ追加----------------------
        soubi_category.Items.Clear()
        ' The three names after すべて must equal the tests in submit_Click and in
        ' soubi_category_SelectedIndexChanged, or choosing them runs no search or shows no
        ' subtypes.
        soubi_category.Items.Add("すべて")
        ' 刀身 makes submit_Click search db/sword.csv alone and makes the category handler list six
        ' subtypes in ComboBox1.
        soubi_category.Items.Add("刀身")
        ' 銃身 leads to gun_add alone and to four subtypes in ComboBox1.
        soubi_category.Items.Add("銃身")
        ' 装甲 leads to shield_add alone and to three subtypes in ComboBox1.
        soubi_category.Items.Add("装甲")
        ' ComboBox1 starts with no items, so a first search with すべて applies no subtype filter.
        soubi_category.Text = "すべて"

        '--------------ランクコンボボックス--------------------------------------
        rank.Items.Clear()
        ' Ranks are kept as text and compared with part(2) as text. すべて skips the rank test, and
        ' the numbers run from 15 down to 1.
        rank.Items.Add("すべて")
        ' Choosing 15 keeps only lines whose rank field reads 15. Lines of rank 14 and lower are
        ' dropped, because the test is equality and not a range.
        rank.Items.Add("15")
        rank.Items.Add("14")
        rank.Items.Add("13")
        rank.Items.Add("12")
        rank.Items.Add("11")
        rank.Items.Add("10")
        rank.Items.Add("9")
        rank.Items.Add("8")
        rank.Items.Add("7")
        rank.Items.Add("6")
        rank.Items.Add("5")
        rank.Items.Add("4")
        rank.Items.Add("3")
        rank.Items.Add("2")
        ' The numbers stop at 1. No item here equals a rank field such as 16 or 0, so such a line
        ' can be reached through すべて but not through any rank in this list.
        rank.Items.Add("1")
        ' Because すべて is the starting rank, the first search is narrowed only by element strength
        ' and by a subtype, if one is chosen.
        rank.Text = "すべて"

    End Sub

    ''' <summary>
    ''' Appends to DataGridView1 every row of db/sword.csv that passes the rank, subtype and element
    ''' filters, and returns the index one past the last row written. On entry idx must equal
    ''' DataGridView1.Rows.Count, because each Rows.Add() creates the row at that index and the
    ''' cells are then filled through Rows(idx). An empty category matches every subtype. No return
    ''' type is declared, so the Integer comes back as Object.
    ''' </summary>
    Public Function sword_add(idx As Integer, category As String)
        ' The path is relative to the process's current directory, and the file must be Shift-JIS
        ' encoded. A missing file throws here, before any row is added.
        Dim stReader As New System.IO.StreamReader(
        "db/sword.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim line As String
        ' Each Split assigns a new array to part, so the tests on one line never see fields left
        ' over from the line before.
        Dim part() As String

        line = stReader.ReadLine() '項目部分は取得してはいけないので最初に一行読み込んでおく
        line = stReader.ReadLine() '項目の一行飛び
        ' line is Nothing only at end of file. The first read drops the header and the second
        ' loads the first data row, which the loop handles before reading the next. A header-only
        ' or empty file adds nothing and returns idx unchanged.
        While Not IsNothing(line)
            ' The split is a plain comma split with no quoting, so a field that contains a comma
            ' shifts every later index. Every line needs at least three fields, because part(2) is
            ' read for all of them; a blank line throws here at the rank test. A line that is
            ' added to the grid needs ten fields, because part(6) to part(9) are copied.
            part = line.Split(","c)
            ' In VB, Or evaluates both operands, so part(2) is read even when すべて is selected.
            ' Rank is compared as text, so the CSV field must read exactly like the combo item:
            ' "15", not " 15" or "015".
            If rank.Text = "すべて" Or rank.Text = part(2) Then
                ' The subtype test runs only after the rank test has passed. A chosen subtype must
                ' equal part(0) as a whole: ロングブレード keeps lines whose first field is ロングブレード and
                ' drops every other blade type, while a longer or shorter text matches nothing.
                If category = "" Or category = part(0) Then

                    ' Element columns in sword.csv are part(6) fire, part(7) ice, part(8) thunder
                    ' and part(9) god, in the same order as grid cells 3 to 6 and their 火, 氷, 雷, 神
                    ' headers. Property＿VAL offers only ◎◎ and ◎. ◎ means ◎ or stronger and
                    ' accepts both marks, so each Else branch is the ◎◎-only case; any other mark,
                    ' such as －, fails both. A Propertys text with no branch in this chain adds no
                    ' rows at all.
                    If Propertys.Text = "火属性" Then
                        ' Property＿VAL.Text is read again for each line that reaches this point,
                        ' so the strength applied is whatever the combo shows while the loop runs.
                        If Property＿VAL.Text = "◎" Then
                            ' Example: three lines whose fire fields are ◎◎, ◎ and － give two rows
                            ' here, from the first two lines. The third line fails both this test
                            ' and the ◎◎ test below.
                            If part(6) = "◎" Or part(6) = "◎◎" Then
                                ' The row is appended before any of its cells is written, so
                                ' Rows(idx) exists on the next lines. Writing Cells(6) needs the
                                ' grid to have at least seven columns.
                                DataGridView1.Rows.Add()
                                ' Every match writes the same seven cells whatever element was
                                ' searched: category, name, rank, then all four element marks. A
                                ' fire search therefore still shows the other three marks.
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                ' Cell 1 holds the name from part(1). Button1_Click later copies
                                ' it into Form1's name combo for the row's category.
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                ' The rank is copied as the CSV text, for example 12, and
                                ' Button1_Click passes that same text on unchanged.
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                ' Marks are shown exactly as stored, so a ◎ search lists ◎ rows
                                ' and ◎◎ rows side by side and the grid shows which is which.
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                ' idx grows only when a row is added, so it counts matches.
                                ' Entering with 0 and matching the second and fifth data lines
                                ' fills rows 0 and 1 and leaves idx at 2, the value returned if
                                ' nothing else matches.
                                idx = 1 + idx
                            End If
                        Else
                            ' Only an exact ◎◎ passes. With the fire fields ◎◎, ◎ and －, only the
                            ' first of those three lines is listed.
                            If part(6) = "◎◎" Then
                                ' This branch writes the same seven cells as the ◎ branch above. A
                                ' change to the row layout has to be repeated in both branches of
                                ' every element, and in all three add functions with their own
                                ' column offsets.
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                ' Each added row advances idx by exactly one, so the next match is
                                ' written into the next new row.
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "氷属性" Then
                        ' Ice reads part(7), the field that is copied into cell 4.
                        If Property＿VAL.Text = "◎" Then
                            ' Example: a line with ice ◎ and fire － passes here; the fire field
                            ' plays no part in an ice search.
                            If part(7) = "◎" Or part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' Ice must read ◎◎ exactly. An ice ◎ line, which the branch above
                            ' accepts, is not listed here.
                            If part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "雷属性" Then
                        ' Thunder reads part(8), the field that is copied into cell 5.
                        If Property＿VAL.Text = "◎" Then
                            ' Example: a line with thunder ◎◎ passes, and so does one with thunder
                            ' ◎; thunder － fails.
                            If part(8) = "◎" Or part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' Thunder must read ◎◎ exactly.
                            If part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "神属性" Then
                        ' God reads part(9), the last field read from a sword line and the one
                        ' copied into cell 6.
                        If Property＿VAL.Text = "◎" Then
                            ' Example: a line with god ◎ and every other mark － passes here, and
                            ' would fail 火属性, 氷属性 and 雷属性 at either strength.
                            If part(9) = "◎" Or part(9) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' God must read ◎◎ exactly.
                            If part(9) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If

                    ElseIf Propertys.Text = "火＋氷属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' For combined elements, every named column must pass. Example row:
                            ' fire ◎◎, ice ◎, thunder －, god －. 火＋氷 with ◎ matches it. 火＋氷 with ◎◎
                            ' fails because ice is only ◎. 火＋雷 fails at either strength because
                            ' thunder is －.
                            If (part(6) = "◎" Or part(6) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' At ◎◎ both fire and ice must read ◎◎; the thunder and god fields are
                            ' not read.
                            If part(6) = "◎◎" And part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋雷属性" Then
                        ' This pair reads part(6) and part(8) and skips part(7), so the ice mark
                        ' has no effect on the result.
                        If Property＿VAL.Text = "◎" Then
                            ' Example: fire ◎, ice －, thunder ◎◎, god － passes, because each of
                            ' the two named columns holds ◎ or ◎◎.
                            If (part(6) = "◎" Or part(6) = "◎◎") And (part(8) = "◎" Or part(8) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' The same example row fails here, because its fire mark is only ◎.
                            If part(6) = "◎◎" And part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋神属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Fire and god are part(6) and part(9). Example: fire ◎◎, ice ◎◎,
                            ' thunder －, god ◎ passes at ◎.
                            If (part(6) = "◎" Or part(6) = "◎◎") And (part(9) = "◎" Or part(9) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' That example row fails at ◎◎ because god is only ◎. Its ◎◎ ice mark
                            ' does not help, since ice is not read.
                            If part(6) = "◎◎" And part(9) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "氷＋雷属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Ice and thunder are part(7) and part(8); the fire and god fields are
                            ' ignored.
                            If (part(7) = "◎" Or part(7) = "◎◎") And (part(8) = "◎" Or part(8) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(7) and part(8) must read ◎◎.
                            If part(7) = "◎◎" And part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "氷＋神属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Ice and god are part(7) and part(9). Example: ice ◎ with god ◎◎
                            ' passes at ◎.
                            If (part(7) = "◎" Or part(7) = "◎◎") And (part(9) = "◎" Or part(9) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' That example row fails here, because ice is only ◎.
                            If part(7) = "◎◎" And part(9) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "雷＋神属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Thunder and god are part(8) and part(9), the last two element
                            ' fields.
                            If (part(8) = "◎" Or part(8) = "◎◎") And (part(9) = "◎" Or part(9) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(8) and part(9) must read ◎◎.
                            If part(8) = "◎◎" And part(9) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋氷＋雷属性" Then
                        If Property＿VAL.Text = "◎" Then

                            ' Fire, ice and thunder must each be ◎ or ◎◎, and god, part(9), is not
                            ' read. Example: ◎, ◎◎, ◎, － in fire, ice, thunder, god order passes.
                            If (part(6) = "◎" Or part(6) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") And (part(8) = "◎" Or part(8) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' At ◎◎ the example ◎, ◎◎, ◎, － fails on its fire mark, since all
                            ' three named columns must read ◎◎.
                            If part(6) = "◎◎" And part(7) = "◎◎" And part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋氷＋神属性" Then
                        If Property＿VAL.Text = "◎" Then

                            ' Fire, ice and god are part(6), part(7) and part(9); thunder,
                            ' part(8), is not read.
                            If (part(6) = "◎" Or part(6) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") And (part(9) = "◎" Or part(9) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' All three named fields must read ◎◎, so a single ◎ among them drops
                            ' the row.
                            If part(6) = "◎◎" And part(7) = "◎◎" And part(9) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋雷＋神属性" Then
                        If Property＿VAL.Text = "◎" Then

                            ' Fire, thunder and god are part(6), part(8) and part(9); ice,
                            ' part(7), is not read.
                            If (part(6) = "◎" Or part(6) = "◎◎") And (part(8) = "◎" Or part(8) = "◎◎") And (part(9) = "◎" Or part(9) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' Fire, thunder and god must all read ◎◎.
                            If part(6) = "◎◎" And part(8) = "◎◎" And part(9) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "氷＋雷＋神属性" Then
                        ' The element this triple leaves out is fire, part(6).
                        If Property＿VAL.Text = "◎" Then

                            ' The columns are tested in the order god, ice, thunder. And evaluates
                            ' every operand and the result does not depend on their order, so this
                            ' covers the same three elements as ice, thunder, god.
                            If (part(9) = "◎" Or part(9) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") And (part(8) = "◎" Or part(8) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' The ◎◎ test names the same three columns, in the same order, as the
                            ' ◎ test above.
                            If part(9) = "◎◎" And part(7) = "◎◎" And part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "全属性" Then
                        If Property＿VAL.Text = "◎" Then

                            ' All four fields, part(6) to part(9), must be ◎ or ◎◎. Example: ◎,
                            ' ◎◎, ◎, ◎ passes.
                            If (part(6) = "◎" Or part(6) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") And (part(8) = "◎" Or part(8) = "◎◎") And (part(9) = "◎" Or part(9) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If
                        Else
                            ' The example ◎, ◎◎, ◎, ◎ fails here; only a line with ◎◎ in all four
                            ' fields is listed.
                            If part(6) = "◎◎" And part(7) = "◎◎" And part(8) = "◎◎" And part(9) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(6)
                                DataGridView1.Rows(idx).Cells(4).Value = part(7)
                                DataGridView1.Rows(idx).Cells(5).Value = part(8)
                                DataGridView1.Rows(idx).Cells(6).Value = part(9)
                                idx = 1 + idx
                            End If

                        End If

                    ElseIf Propertys.Text = "無属性" Then
                        ' 無属性 ignores Property＿VAL. A row matches only when all four element
                        ' columns hold exactly this － character; a different dash or an empty
                        ' field leaves the row unmatched.
                        If part(6) = "－" And part(7) = "－" And part(8) = "－" And part(9) = "－" Then
                            ' Example: －, －, －, － is listed whatever Property＿VAL shows, while －,
                            ' ◎, －, － is not.
                            DataGridView1.Rows.Add()
                            DataGridView1.Rows(idx).Cells(0).Value = part(0)
                            DataGridView1.Rows(idx).Cells(1).Value = part(1)
                            DataGridView1.Rows(idx).Cells(2).Value = part(2)
                            DataGridView1.Rows(idx).Cells(3).Value = part(6)
                            DataGridView1.Rows(idx).Cells(4).Value = part(7)
                            DataGridView1.Rows(idx).Cells(5).Value = part(8)
                            DataGridView1.Rows(idx).Cells(6).Value = part(9)
                            idx = 1 + idx
                        End If
                    End If
                End If
            End If
            ' Every path through the filters, matched or not, ends at this read, so the loop
            ' always moves on to the next line.
            line = stReader.ReadLine()
        End While

        ' The file is closed after the last ReadLine has returned Nothing, before the caller opens
        ' the next table in the すべて chain.
        stReader.Close()
        ' The caller uses this value as the first row for the next table when all categories are
        ' searched.
        Return idx

    End Function

    ''' <summary>
    ''' Same filters and row layout as sword_add, applied to db/gun.csv. Here the element marks sit
    ''' in part(5) to part(8).
    ''' </summary>
    Public Function gun_add(idx As Integer, category As String)
        ' The same relative path and Shift-JIS rules apply as in sword_add. In a すべて search this
        ' file is opened only after sword_add has returned, so if db/gun.csv is missing, the sword
        ' rows already added stay in the grid.
        Dim stReader As New System.IO.StreamReader(
        "db/gun.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim line As String
        Dim part() As String

        line = stReader.ReadLine() '項目部分は取得してはいけないので最初に一行読み込んでおく
        line = stReader.ReadLine() '項目の一行飛び
        While Not IsNothing(line)
            ' Every line needs three fields for the rank test, and a line added to the grid needs
            ' nine, because part(5) to part(8) are copied.
            part = line.Split(","c)
            ' Rank and subtype are tested before any element mark, so a line that fails either is
            ' never checked for marks.
            If rank.Text = "すべて" Or rank.Text = part(2) Then
                ' With 銃身 chosen, ComboBox1 offers スナイパー, ブラスト, アサルト and ショットガン, and a pick keeps
                ' only lines whose part(0) equals it.
                If category = "" Or category = part(0) Then

                    ' gun.csv holds the element marks one column earlier than sword.csv: part(5)
                    ' fire, part(6) ice, part(7) thunder, part(8) god. part(6) is ice here but
                    ' fire in sword_add, so a branch cannot be moved between the functions without
                    ' shifting every index.
                    If Propertys.Text = "火属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Fire is part(5) for guns. A gun line whose fire field is ◎ or ◎◎
                            ' passes here.
                            If part(5) = "◎" Or part(5) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                ' Cell k (3 to 6) receives part(k+2) here, against part(k+3) in
                                ' sword_add and part(k+1) in shield_add. For example, cell 3
                                ' (fire) gets part(6) for swords, part(5) for guns and part(4) for
                                ' shields.
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                ' Cell 3 gets part(5), so gun fire marks appear in the same grid
                                ' column as sword fire marks, which come from part(6).
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                ' As in sword_add, idx now names the next row to be appended.
                                idx = 1 + idx
                            End If
                        Else
                            ' Only ◎◎ in part(5) passes.
                            If part(5) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "氷属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Ice is part(6) for guns. Example: a gun with ice ◎ and every other
                            ' mark － is listed here and under no other single element.
                            If part(6) = "◎" Or part(6) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            ' part(6) must read ◎◎.
                            If part(6) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "雷属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Thunder is part(7) for guns.
                            If part(7) = "◎" Or part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            ' part(7) must read ◎◎.
                            If part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "神属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' God is part(8), the last element field of a gun line, which is
                            ' copied into cell 6.
                            If part(8) = "◎" Or part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            ' part(8) must read ◎◎.
                            If part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If

                    ElseIf Propertys.Text = "火＋氷属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Fire and ice for guns are part(5) and part(6).
                            If (part(5) = "◎" Or part(5) = "◎◎") And (part(6) = "◎" Or part(6) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(5) and part(6) must read ◎◎.
                            If part(5) = "◎◎" And part(6) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋雷属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Fire and thunder are part(5) and part(7); ice, part(6), is skipped.
                            If (part(5) = "◎" Or part(5) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(5) and part(7) must read ◎◎.
                            If part(5) = "◎◎" And part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋神属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Fire and god are part(5) and part(8).
                            If (part(5) = "◎" Or part(5) = "◎◎") And (part(8) = "◎" Or part(8) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(5) and part(8) must read ◎◎.
                            If part(5) = "◎◎" And part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "氷＋雷属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Ice and thunder are part(6) and part(7).
                            If (part(6) = "◎" Or part(6) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(6) and part(7) must read ◎◎.
                            If part(6) = "◎◎" And part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "氷＋神属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Ice and god are part(6) and part(8).
                            If (part(6) = "◎" Or part(6) = "◎◎") And (part(8) = "◎" Or part(8) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(6) and part(8) must read ◎◎.
                            If part(6) = "◎◎" And part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "雷＋神属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Thunder and god are part(7) and part(8).
                            If (part(7) = "◎" Or part(7) = "◎◎") And (part(8) = "◎" Or part(8) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(7) and part(8) must read ◎◎.
                            If part(7) = "◎◎" And part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋氷＋雷属性" Then
                        If Property＿VAL.Text = "◎" Then

                            ' Fire, ice and thunder are part(5) to part(7); god, part(8), is not
                            ' read.
                            If (part(5) = "◎" Or part(5) = "◎◎") And (part(6) = "◎" Or part(6) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            ' All three of part(5), part(6) and part(7) must read ◎◎.
                            If part(5) = "◎◎" And part(6) = "◎◎" And part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋氷＋神属性" Then
                        If Property＿VAL.Text = "◎" Then

                            ' Fire, ice and god are part(5), part(6) and part(8); thunder,
                            ' part(7), is not read.
                            If (part(5) = "◎" Or part(5) = "◎◎") And (part(6) = "◎" Or part(6) = "◎◎") And (part(8) = "◎" Or part(8) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            ' All three of part(5), part(6) and part(8) must read ◎◎.
                            If part(5) = "◎◎" And part(6) = "◎◎" And part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋雷＋神属性" Then
                        If Property＿VAL.Text = "◎" Then

                            ' Fire, thunder and god are part(5), part(7) and part(8); ice,
                            ' part(6), is not read.
                            If (part(5) = "◎" Or part(5) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") And (part(8) = "◎" Or part(8) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            ' All three of part(5), part(7) and part(8) must read ◎◎.
                            If part(5) = "◎◎" And part(7) = "◎◎" And part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "氷＋雷＋神属性" Then
                        ' This triple leaves out fire, which for guns is part(5).
                        If Property＿VAL.Text = "◎" Then

                            ' Tested in the order god, ice, thunder; the result is the same as any
                            ' other order of these three columns.
                            If (part(8) = "◎" Or part(8) = "◎◎") And (part(6) = "◎" Or part(6) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            If part(8) = "◎◎" And part(6) = "◎◎" And part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "全属性" Then
                        If Property＿VAL.Text = "◎" Then

                            ' All four gun element fields, part(5) to part(8), must be ◎ or ◎◎.
                            If (part(5) = "◎" Or part(5) = "◎◎") And (part(6) = "◎" Or part(6) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") And (part(8) = "◎" Or part(8) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If
                        Else
                            ' All four gun element fields must read ◎◎.
                            If part(5) = "◎◎" And part(6) = "◎◎" And part(7) = "◎◎" And part(8) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(5)
                                DataGridView1.Rows(idx).Cells(4).Value = part(6)
                                DataGridView1.Rows(idx).Cells(5).Value = part(7)
                                DataGridView1.Rows(idx).Cells(6).Value = part(8)
                                idx = 1 + idx
                            End If

                        End If

                    ElseIf Propertys.Text = "無属性" Then
                        ' Same 無属性 rule as sword_add, over part(5) to part(8): all four must hold
                        ' －.
                        If part(5) = "－" And part(6) = "－" And part(7) = "－" And part(8) = "－" Then
                            ' Example: a gun line with －, －, －, － in part(5) to part(8) is listed
                            ' whatever Property＿VAL shows.
                            DataGridView1.Rows.Add()
                            DataGridView1.Rows(idx).Cells(0).Value = part(0)
                            DataGridView1.Rows(idx).Cells(1).Value = part(1)
                            DataGridView1.Rows(idx).Cells(2).Value = part(2)
                            DataGridView1.Rows(idx).Cells(3).Value = part(5)
                            DataGridView1.Rows(idx).Cells(4).Value = part(6)
                            DataGridView1.Rows(idx).Cells(5).Value = part(7)
                            DataGridView1.Rows(idx).Cells(6).Value = part(8)
                            idx = 1 + idx
                        End If
                    End If
                End If
            End If
            ' As in sword_add, the next line is read on every path, matched or not.
            line = stReader.ReadLine()
        End While

        ' db/gun.csv is closed before shield_add opens db/shield.csv in the すべて chain.
        stReader.Close()
        ' Next free row, used by the caller as shield_add's starting index in the すべて search.
        Return idx

    End Function

    ''' <summary>
    ''' Same filters and row layout as sword_add, applied to db/shield.csv. Here the element marks
    ''' sit in part(4) to part(7), so a line added to the grid needs eight fields.
    ''' </summary>
    Public Function shield_add(idx As Integer, category As String)

        ' A missing db/shield.csv throws here. In a すべて search, the sword and gun rows already
        ' added stay in the grid.
        Dim stReader As New System.IO.StreamReader(
        "db/shield.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim line As String
        Dim part() As String

        line = stReader.ReadLine() '項目部分は取得してはいけないので最初に一行読み込んでおく
        line = stReader.ReadLine() '項目の一行飛び
        While Not IsNothing(line)
            ' Every shield line needs at least three fields, because part(2) is read for the rank
            ' test.
            part = line.Split(","c)
            ' The rank test is the same as in the other two functions, compared as text.
            If rank.Text = "すべて" Or rank.Text = part(2) Then
                ' With 装甲 chosen, ComboBox1 offers バックラー, シールド and タワーシールド, and a pick keeps only
                ' lines whose part(0) equals it.
                If category = "" Or category = part(0) Then

                    ' shield.csv element columns are part(4) fire, part(5) ice, part(6) thunder
                    ' and part(7) god. Each is one column earlier than in gun.csv and two earlier
                    ' than in sword.csv.
                    If Propertys.Text = "火属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Fire is part(4) for shields.
                            If part(4) = "◎" Or part(4) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                ' Cells 3 to 6 take part(4) to part(7), so cell k gets part(k+1).
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                ' idx again names the next row to be appended.
                                idx = 1 + idx
                            End If
                        Else
                            ' Only ◎◎ in part(4) passes.
                            If part(4) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "氷属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Ice is part(5) for shields, the field that holds fire in gun.csv.
                            If part(5) = "◎" Or part(5) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            ' part(5) must read ◎◎.
                            If part(5) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "雷属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Thunder is part(6) for shields.
                            If part(6) = "◎" Or part(6) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            ' part(6) must read ◎◎.
                            If part(6) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "神属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' God is part(7), the last element field of a shield line.
                            If part(7) = "◎" Or part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            ' part(7) must read ◎◎.
                            If part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If

                    ElseIf Propertys.Text = "火＋氷属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Fire and ice for shields are part(4) and part(5).
                            If (part(4) = "◎" Or part(4) = "◎◎") And (part(5) = "◎" Or part(5) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(4) and part(5) must read ◎◎.
                            If part(4) = "◎◎" And part(5) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋雷属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Fire and thunder are part(4) and part(6); ice, part(5), is skipped.
                            If (part(4) = "◎" Or part(4) = "◎◎") And (part(6) = "◎" Or part(6) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(4) and part(6) must read ◎◎.
                            If part(4) = "◎◎" And part(6) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋神属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Fire and god are part(4) and part(7).
                            If (part(4) = "◎" Or part(4) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(4) and part(7) must read ◎◎.
                            If part(4) = "◎◎" And part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "氷＋雷属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Ice and thunder are part(5) and part(6).
                            If (part(5) = "◎" Or part(5) = "◎◎") And (part(6) = "◎" Or part(6) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(5) and part(6) must read ◎◎.
                            If part(5) = "◎◎" And part(6) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "氷＋神属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Ice and god are part(5) and part(7).
                            If (part(5) = "◎" Or part(5) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(5) and part(7) must read ◎◎.
                            If part(5) = "◎◎" And part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "雷＋神属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' Thunder and god are part(6) and part(7).
                            If (part(6) = "◎" Or part(6) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            ' Both part(6) and part(7) must read ◎◎.
                            If part(6) = "◎◎" And part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋氷＋雷属性" Then
                        If Property＿VAL.Text = "◎" Then

                            ' Fire, ice and thunder are part(4) to part(6); god, part(7), is not
                            ' read.
                            If (part(4) = "◎" Or part(4) = "◎◎") And (part(5) = "◎" Or part(5) = "◎◎") And (part(6) = "◎" Or part(6) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            ' All three of part(4), part(5) and part(6) must read ◎◎.
                            If part(4) = "◎◎" And part(5) = "◎◎" And part(6) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋氷＋神属性" Then
                        If Property＿VAL.Text = "◎" Then

                            ' Fire, ice and god are part(4), part(5) and part(7); thunder,
                            ' part(6), is not read.
                            If (part(4) = "◎" Or part(4) = "◎◎") And (part(5) = "◎" Or part(5) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            ' All three of part(4), part(5) and part(7) must read ◎◎.
                            If part(4) = "◎◎" And part(5) = "◎◎" And part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "火＋雷＋神属性" Then
                        If Property＿VAL.Text = "◎" Then

                            ' Fire, thunder and god are part(4), part(6) and part(7); ice,
                            ' part(5), is not read.
                            If (part(4) = "◎" Or part(4) = "◎◎") And (part(6) = "◎" Or part(6) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            ' All three of part(4), part(6) and part(7) must read ◎◎.
                            If part(4) = "◎◎" And part(6) = "◎◎" And part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "氷＋雷＋神属性" Then
                        ' This triple leaves out fire, which for shields is part(4).
                        If Property＿VAL.Text = "◎" Then

                            ' Tested in the order god, ice, thunder; the order of these And
                            ' operands does not change the result.
                            If (part(7) = "◎" Or part(7) = "◎◎") And (part(5) = "◎" Or part(5) = "◎◎") And (part(6) = "◎" Or part(6) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            If part(7) = "◎◎" And part(5) = "◎◎" And part(6) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If
                    ElseIf Propertys.Text = "全属性" Then
                        If Property＿VAL.Text = "◎" Then
                            ' All four shield element fields, part(4) to part(7), must be ◎ or ◎◎.
                            ' Example: ◎◎, ◎, ◎, ◎◎ passes.
                            If (part(4) = "◎" Or part(4) = "◎◎") And (part(5) = "◎" Or part(5) = "◎◎") And (part(6) = "◎" Or part(6) = "◎◎") And (part(7) = "◎" Or part(7) = "◎◎") Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If
                        Else
                            ' All four must read ◎◎, so the example ◎◎, ◎, ◎, ◎◎ fails here.
                            If part(4) = "◎◎" And part(5) = "◎◎" And part(6) = "◎◎" And part(7) = "◎◎" Then
                                DataGridView1.Rows.Add()
                                DataGridView1.Rows(idx).Cells(0).Value = part(0)
                                DataGridView1.Rows(idx).Cells(1).Value = part(1)
                                DataGridView1.Rows(idx).Cells(2).Value = part(2)
                                DataGridView1.Rows(idx).Cells(3).Value = part(4)
                                DataGridView1.Rows(idx).Cells(4).Value = part(5)
                                DataGridView1.Rows(idx).Cells(5).Value = part(6)
                                DataGridView1.Rows(idx).Cells(6).Value = part(7)
                                idx = 1 + idx
                            End If

                        End If

                    ElseIf Propertys.Text = "無属性" Then
                        ' Same 無属性 rule over part(4) to part(7): all four must hold －, and
                        ' Property＿VAL is not consulted.
                        If part(4) = "－" And part(5) = "－" And part(6) = "－" And part(7) = "－" Then
                            ' Example: a shield line with －, －, －, － in part(4) to part(7) is
                            ' listed whatever Property＿VAL shows.
                            DataGridView1.Rows.Add()
                            DataGridView1.Rows(idx).Cells(0).Value = part(0)
                            DataGridView1.Rows(idx).Cells(1).Value = part(1)
                            DataGridView1.Rows(idx).Cells(2).Value = part(2)
                            DataGridView1.Rows(idx).Cells(3).Value = part(4)
                            DataGridView1.Rows(idx).Cells(4).Value = part(5)
                            DataGridView1.Rows(idx).Cells(5).Value = part(6)
                            DataGridView1.Rows(idx).Cells(6).Value = part(7)
                            idx = 1 + idx
                        End If
                    End If
                End If
            End If
            ' The next line is read on every path, matched or not, as in the other two functions.
            line = stReader.ReadLine()
        End While

        ' db/shield.csv is closed once its last line has been read.
        stReader.Close()
        ' The last search in the chain; its return value is not used further.
        Return idx

    End Function

    ''' <summary>
    ''' Runs the search for the chosen large category. Only the four texts added in
    ''' property_reverse_Load start a search; any other text leaves the grid cleared and empty.
    ''' </summary>
    Private Sub submit_Click(sender As Object, e As EventArgs) Handles submit.Click
        ' Clearing first empties the grid, so row 0, the starting idx, is the row the first
        ' Rows.Add creates.
        DataGridView1.Rows.Clear()
        ' idx is passed by value, so it stays 0 here. Only a returned value carries the next free
        ' row on to another search.
        Dim idx = 0
        ' Exactly one branch runs per click. With すべて the grid lists every sword match, then every
        ' gun match, then every shield match, each group in file order.
        If soubi_category.Text = "刀身" Then
            ' Only one table is searched, so the returned next-row index is not needed.
            sword_add(idx, ComboBox1.Text)
        ElseIf soubi_category.Text = "銃身" Then
            ' The grid has just been cleared, so gun_add starts at row 0. Its returned index is
            ' dropped, as in the branch above.
            gun_add(idx, ComboBox1.Text)
        ElseIf soubi_category.Text = "装甲" Then
            ' shield_add alone also starts at row 0 of the cleared grid.
            shield_add(idx, ComboBox1.Text)
        ElseIf soubi_category.Text = "すべて" Then
            ' The three searches are chained through their return values. Each one returns the row
            ' index just past its last added row, and the next search starts writing there. With 3
            ' sword matches (rows 0 to 2), sword_add returns 3. gun_add with 2 matches then fills
            ' rows 3 and 4 and returns 5, and shield_add starts at row 5. If idx were passed to
            ' each call instead, gun_add and shield_add would write into rows 0, 1 and so on,
            ' while their Rows.Add calls kept appending blank rows at the end.
            shield_add(gun_add(sword_add(idx, ComboBox1.Text), ComboBox1.Text), ComboBox1.Text)
        End If

    End Sub

    ''' <summary>
    ''' Refills the subtype combo for the chosen large category. Each list starts with "", which the
    ''' add functions treat as any subtype. The names must equal part(0) in the matching CSV and the
    ''' names tested in Button1_Click, or matching rows would not be found or would not be passed
    ''' on.
    ''' </summary>
    Private Sub soubi_category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles soubi_category.SelectedIndexChanged
        ' The texts tested here are the three large categories added in Load; すべて falls to the
        ' Else branch.
        If soubi_category.Text = "刀身" Then
            ' Clearing before adding keeps one category's subtypes from piling onto another's, and
            ' it also drops the previously selected subtype.
            ComboBox1.Items.Clear()
            ' The leading "" item lets the user go back to no subtype filter after picking one.
            ComboBox1.Items.Add("")
            ' Each blade subtype is passed to sword_add as category and compared with part(0) of
            ' the sword.csv lines.
            ComboBox1.Items.Add("ショートブレード")
            ComboBox1.Items.Add("ロングブレード")
            ComboBox1.Items.Add("バスターブレード")
            ComboBox1.Items.Add("ブーストハンマー")
            ComboBox1.Items.Add("チャージスピア")
            ' Six blade subtypes in all. Button1_Click tests the same six names to route rows to
            ' Form1's sword controls.
            ComboBox1.Items.Add("ヴァリアントサイズ")

        ElseIf soubi_category.Text = "銃身" Then
            ComboBox1.Items.Clear()
            ' The same "" entry stands for any gun subtype.
            ComboBox1.Items.Add("")
            ' Each gun subtype is passed to gun_add and compared with part(0) of gun.csv lines;
            ' Button1_Click tests the same four names.
            ComboBox1.Items.Add("スナイパー")
            ComboBox1.Items.Add("ブラスト")
            ComboBox1.Items.Add("アサルト")
            ComboBox1.Items.Add("ショットガン")
        ElseIf soubi_category.Text = "装甲" Then
            ComboBox1.Items.Clear()
            ' The same "" entry stands for any shield subtype.
            ComboBox1.Items.Add("")
            ' Each shield subtype is passed to shield_add and compared with part(0) of shield.csv
            ' lines; Button1_Click tests the same three names.
            ComboBox1.Items.Add("バックラー")
            ComboBox1.Items.Add("シールド")
            ComboBox1.Items.Add("タワーシールド")

        Else
            ' For すべて the list is left empty, so ComboBox1.Text is "" and every table is searched
            ' without a subtype filter.
            ComboBox1.Items.Clear()

        End If
    End Sub

    ''' <summary>
    ''' Passes each selected grid row to Form1, the project's default instance of that form, and
    ''' then closes this form. Cell 0 (category) decides whether the sword, gun or shield controls
    ''' receive the row; cell 2 gives the rank and cell 1 the name. A row whose category is in none
    ''' of the three lists is skipped. With nothing selected, nothing is passed and the form only
    ''' closes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' SelectedRows holds only rows selected as a whole. With the grid's default selection
        ' mode, clicking a cell does not select its row, so a row must be picked by its row header
        ' to be passed on.
        For Each reverse_select As DataGridViewRow In DataGridView1.SelectedRows

            ' These names must match the subtype lists in soubi_category_SelectedIndexChanged and
            ' the part(0) values in sword.csv. Comparing the Object cell value with a string
            ' depends on Option Strict being off.
            If DataGridView1.Rows(reverse_select.Index).Cells(0).Value = "ショートブレード" _
                Or DataGridView1.Rows(reverse_select.Index).Cells(0).Value = "ロングブレード" _
                Or DataGridView1.Rows(reverse_select.Index).Cells(0).Value = "バスターブレード" _
                Or DataGridView1.Rows(reverse_select.Index).Cells(0).Value = "チャージスピア" _
                Or DataGridView1.Rows(reverse_select.Index).Cells(0).Value = "ブーストハンマー" _
                Or DataGridView1.Rows(reverse_select.Index).Cells(0).Value = "ヴァリアントサイズ" Then
                '------刀身--------------
                '------刀身ジャンル--------------
                Form1.genre_sword.Items.Add(DataGridView1.Rows(reverse_select.Index).Cells(0).Value)
                ' The value is added to Items before Text is assigned, so it is already in the
                ' combo's list at that point. Each transfer adds it again, so the list can hold
                ' the same entry more than once.
                Form1.genre_sword.Text = DataGridView1.Rows(reverse_select.Index).Cells(0).Value
                '------刀身ランク--------------
                Form1.rank_sword.Items.Add(DataGridView1.Rows(reverse_select.Index).Cells(2).Value)
                ' The rank is set after the genre and before the name; the gun and shield branches
                ' keep the same order.
                Form1.rank_sword.Text = DataGridView1.Rows(reverse_select.Index).Cells(2).Value

                ' Cell 1 is the name column, filled from part(1) of the matched line, and the name
                ' is added to Form1.sword's list before it becomes the Text.
                Form1.sword.Items.Add(DataGridView1.Rows(reverse_select.Index).Cells(1).Value)
                ' If several sword rows are selected, each one reassigns Text in turn, and only
                ' the last row handled stays shown.
                Form1.sword.Text = DataGridView1.Rows(reverse_select.Index).Cells(1).Value

            ElseIf DataGridView1.Rows(reverse_select.Index).Cells(0).Value = "スナイパー" _
                Or DataGridView1.Rows(reverse_select.Index).Cells(0).Value = "ブラスト" _
                Or DataGridView1.Rows(reverse_select.Index).Cells(0).Value = "アサルト" _
                Or DataGridView1.Rows(reverse_select.Index).Cells(0).Value = "ショットガン" Then
                '------銃身--------------
                '------銃身ジャンル--------------
                Form1.genre_gun.Items.Add(DataGridView1.Rows(reverse_select.Index).Cells(0).Value)
                ' Gun rows go to the gun controls with the same Add-then-Text steps and the same
                ' genre, rank, name order as swords.
                Form1.genre_gun.Text = DataGridView1.Rows(reverse_select.Index).Cells(0).Value
                '------銃身ランク--------------
                Form1.rank_gun.Items.Add(DataGridView1.Rows(reverse_select.Index).Cells(2).Value)
                ' Cell 2 still holds the rank as the CSV text, for example 12, and rank_gun
                ' receives it unchanged.
                Form1.rank_gun.Text = DataGridView1.Rows(reverse_select.Index).Cells(2).Value

                ' Each gun transfer adds its name to Form1.gun's list again, so repeated transfers
                ' of one row leave repeated entries.
                Form1.gun.Items.Add(DataGridView1.Rows(reverse_select.Index).Cells(1).Value)
                ' With several gun rows selected, only the last one handled stays shown.
                Form1.gun.Text = DataGridView1.Rows(reverse_select.Index).Cells(1).Value

            ElseIf DataGridView1.Rows(reverse_select.Index).Cells(0).Value = "バックラー" _
                Or DataGridView1.Rows(reverse_select.Index).Cells(0).Value = "シールド" _
                Or DataGridView1.Rows(reverse_select.Index).Cells(0).Value = "タワーシールド" Then
                '------装甲--------------
                '------装甲ジャンル--------------
                Form1.genre_shield.Items.Add(DataGridView1.Rows(reverse_select.Index).Cells(0).Value)
                ' Shield rows go to the shield controls with the same Add-then-Text steps and the
                ' same genre, rank, name order.
                Form1.genre_shield.Text = DataGridView1.Rows(reverse_select.Index).Cells(0).Value
                '------装甲ランク--------------
                Form1.rank_shield.Items.Add(DataGridView1.Rows(reverse_select.Index).Cells(2).Value)
                ' rank_shield receives the rank text exactly as it is stored in cell 2.
                Form1.rank_shield.Text = DataGridView1.Rows(reverse_select.Index).Cells(2).Value

                ' Each row is routed on its own, so a selection that holds a sword row, a gun row
                ' and a shield row updates all three sets of Form1 controls in one click.
                Form1.shield.Items.Add(DataGridView1.Rows(reverse_select.Index).Cells(1).Value)
                ' With several shield rows selected, only the last one handled stays shown.
                Form1.shield.Text = DataGridView1.Rows(reverse_select.Index).Cells(1).Value

            End If

        Next
        ' Close runs after the loop, so this button both applies the selection and dismisses the
        ' form.
        Me.Close()
    End Sub
End Class
