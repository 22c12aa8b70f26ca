''' <summary>
''' Checks a user-chosen CSV file against one data category. On load, the category list is filled.
''' Button1 stores the chosen path in pass and shows the bare file name in Label1. Button2 then
''' requires that name to equal the category's expected file name. It reads the file as Shift-JIS,
''' skips the header, and on each line indexes the name field and one higher field. Any line too
''' short to reach that field sets Label2 to an error with its line number. Choose a file with
''' Button1 and pick a category before Button2 does anything.
''' </summary>
Public Class ss_checker
    ''' <summary>
    ''' Full path from the last OK in the file dialog; it stays Nothing until then.
    ''' </summary>
    Public pass As String

    Private Sub ss_checker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A fixed border plus no maximize box keeps the window at its designed size.
        FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        MaximizeBox = False
        ' These texts must match, character for character, the strings Button2 compares against; a
        ' new category needs both an item here and a branch there.
        category.Items.Add("刀身データ")
        category.Items.Add("銃身データ")
        category.Items.Add("装甲データ")
        category.Items.Add("制御ユニットデータ")
        category.Items.Add("パーツデータ")
        category.Items.Add("複合スキルデータ")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'When the button is clicked, open the file selection dialog box
        Dim FD As New System.Windows.Forms.OpenFileDialog()
        FD.FileName = ""
        FD.InitialDirectory = ""
        FD.Filter = "CSVファイル(*.csv;*.CSV)|*.csv;*.|すべてのファイル(*.*)|*.*"
        ' The filter string holds text|pattern pairs numbered from 1, so index 2 preselects the
        ' "all files" entry.
        FD.FilterIndex = 2
        FD.Title = "開くファイルを選択してください"
        ' Restores the process working directory after the dialog closes, so relative paths such
        ' as db/skill.csv in skill_list still resolve as before.
        FD.RestoreDirectory = True
        FD.CheckFileExists = True
        FD.CheckPathExists = True
        Dim dr As DialogResult
        dr = FD.ShowDialog()
        'Display selected file name when the OK button is clicked on the screen
        If dr = Windows.Forms.DialogResult.OK Then
            ' Button2 checks this bare name, not pass, against the expected file name, and the
            ' match is case-sensitive, so Sword.csv is rejected.
            Label1.Text = System.IO.Path.GetFileName(FD.FileName)
            ' On Cancel, neither pass nor Label1 changes, so an earlier choice stays in effect.
            pass = FD.FileName
        End If
    End Sub

    ''' <summary>
    ''' Each branch differs only in the expected file name and the highest field index it reads.
    ''' With no category or no file chosen, nothing runs.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' VB's = treats a Nothing string as equal to "", so this also exits when no file was ever
        ' chosen.
        If pass = "" Then Exit Sub
        'Start error check if the weapon type is selected
        If category.Text = "刀身データ" Then
            '===============================Sword checking process====================================================
            'File read settings
            Dim track As Integer
            Dim skillFile As System.IO.StreamReader
            Dim csv_cut() As String
            Dim line As String
            'Open the file
            skillFile = New System.IO.StreamReader(pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
            line = skillFile.ReadLine()
            ' The first read discards the header. The second gives the first data line, or Nothing
            ' for a header-only file, which skips the loop and leaves the normal message.
            line = skillFile.ReadLine()
            track = 1
            ' The normal message is set first and only overwritten on failure. Later good lines
            ' never reset it, so after several bad lines the label shows the last one.
            Label2.Text = "正常なデータです"
            If Label1.Text = "sword.csv" Then
                While IsNothing(line) = False
                    Try
                        ' Split handles no quoting, so a comma inside a quoted value adds an extra
                        ' field and shifts the later ones.
                        csv_cut = line.Split(",")
                        Dim weapon As String = csv_cut(1)  'Read the weapon name
                        ' The values are never used; only the indexing matters. A line with fewer
                        ' than 19 fields throws here, and the catch turns that into the error
                        ' message.
                        Dim image As String = csv_cut(18)  'Read the path of image
                    Catch ex As Exception
                        Label2.Text = "異常データです。" + CStr(track + 1) + "行目"
                    End Try
                    track += 1
                    line = skillFile.ReadLine
                End While
            Else
                ' With the wrong file name, no line is read and no line number is given.
                Label2.Text = "異常データです。"
            End If
            ' Reached on every path in this branch, because per-line errors are caught inside the
            ' loop.
            skillFile.Close()
            '=================================Sword checking process===================================================
        ElseIf category.Text = "銃身データ" Then
            '=================================Gun checking process===================================================
            'File read settings
            Dim track As Integer
            Dim skillFile As System.IO.StreamReader
            Dim csv_cut() As String
            Dim line As String
            'Open the file
            skillFile = New System.IO.StreamReader(pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
            line = skillFile.ReadLine()
            line = skillFile.ReadLine()
            track = 1
            Label2.Text = "正常なデータです"
            If Label1.Text = "gun.csv" Then
                While IsNothing(line) = False
                    Try
                        csv_cut = line.Split(",")
                        Dim weapon As String = csv_cut(1)  'Read the weapon name
                        ' Here a line needs at least 18 fields to pass.
                        Dim image As String = csv_cut(17)  'Read the path of image
                    Catch ex As Exception
                        Label2.Text = "異常データです。" + CStr(track + 1) + "行目"
                    End Try
                    track += 1
                    line = skillFile.ReadLine
                End While
            Else
                Label2.Text = "異常データです。"
            End If
            skillFile.Close()
        ElseIf category.Text = "装甲データ" Then
            '=================================Shield checking process===================================================
            'File read settings
            Dim track As Integer
            Dim skillFile As System.IO.StreamReader
            Dim csv_cut() As String
            Dim line As String
            'Open the file
            skillFile = New System.IO.StreamReader(pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
            line = skillFile.ReadLine()
            line = skillFile.ReadLine()
            track = 1
            Label2.Text = "正常なデータです"
            If Label1.Text = "shield.csv" Then
                While IsNothing(line) = False
                    Try
                        csv_cut = line.Split(",")
                        Dim shield As String = csv_cut(1)  'Read the shield name
                        ' Shield lines need at least 17 fields.
                        Dim image As String = csv_cut(16)  'Read the path of image
                    Catch ex As Exception
                        Label2.Text = "異常データです。" + CStr(track + 1) + "行目"
                    End Try
                    track += 1
                    line = skillFile.ReadLine
                End While
            Else
                Label2.Text = "異常データです。"
            End If
            skillFile.Close()
            '=================================Shield checking process===================================================
        ElseIf category.Text = "制御ユニットデータ" Then
            '=================================Burst_Engine checking process===================================================
            'File read settings
            Dim track As Integer
            Dim skillFile_Burst As System.IO.StreamReader
            Dim csv_cut() As String
            Dim line As String
            'Open the file
            skillFile_Burst = New System.IO.StreamReader(pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
            line = skillFile_Burst.ReadLine()
            line = skillFile_Burst.ReadLine()
            track = 1
            Label2.Text = "正常なデータです"
            If Label1.Text = "burst.csv" Then
                While IsNothing(line) = False
                    Try
                        csv_cut = line.Split(",")
                        Dim burst As String = csv_cut(1)  'Read the control unit name
                        ' Control-unit lines need at least 9 fields; the parts and compound-skill
                        ' branches below use the same limit.
                        Dim image As String = csv_cut(8)  'Read the path of image
                    Catch ex As Exception
                        Label2.Text = "異常データです。" + CStr(track + 1) + "行目"
                    End Try
                    track += 1
                    line = skillFile_Burst.ReadLine
                End While
            Else
                Label2.Text = "異常データです。"
            End If
            skillFile_Burst.Close()
            '=================================Burst_Engine checking process===================================================
        ElseIf category.Text = "パーツデータ" Then
            '=================================Parts checking process===================================================
            'File read settings
            Dim track As Integer
            Dim skillFile_Parts As System.IO.StreamReader
            Dim csv_cut() As String
            Dim line As String
            'Open the file
            skillFile_Parts = New System.IO.StreamReader(pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
            line = skillFile_Parts.ReadLine()
            line = skillFile_Parts.ReadLine()
            track = 1
            Label2.Text = "正常なデータです"
            If Label1.Text = "parts.csv" Then
                While IsNothing(line) = False
                    Try
                        csv_cut = line.Split(",")
                        Dim parts As String = csv_cut(1)  'Read the parts name
                        ' Parts lines are checked exactly like the control-unit lines, with only
                        ' the expected file name differing.
                        Dim image As String = csv_cut(8)  'Read the path of image
                    Catch ex As Exception
                        Label2.Text = "異常データです。" + CStr(track + 1) + "行目"
                    End Try
                    track += 1
                    line = skillFile_Parts.ReadLine
                End While
            Else
                Label2.Text = "異常データです。"
            End If
            skillFile_Parts.Close()
            '=================================Parts checking process===================================================
        ElseIf category.Text = "複合スキルデータ" Then
            '=================================Ex_Skill checking process===================================================
            'File read settings
            Dim track As Integer
            Dim skillFile_Ex As System.IO.StreamReader
            Dim csv_cut() As String
            Dim line As String
            'Open the file
            skillFile_Ex = New System.IO.StreamReader(pass, System.Text.Encoding.GetEncoding("Shift-JIS"))
            line = skillFile_Ex.ReadLine()
            line = skillFile_Ex.ReadLine()
            track = 1
            Label2.Text = "正常なデータです"
            If Label1.Text = "ex_skill.csv" Then
                While IsNothing(line) = False
                    Try
                        csv_cut = line.Split(",")
                        Dim ex_skill As String = csv_cut(1)  'Read the skill name
                        ' Same 9-field limit as the parts and control-unit branches.
                        Dim image As String = csv_cut(8)  'Read the path of image
                    Catch ex As Exception
                        Label2.Text = "異常データです。" + CStr(track + 1) + "行目"
                    End Try
                    track += 1
                    line = skillFile_Ex.ReadLine
                End While
            Else
                Label2.Text = "異常データです。"
            End If
            ' If the category text matches none of the branches, no file is opened at all.
            skillFile_Ex.Close()
        End If
    End Sub

    Private Sub ss_checker_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        ' Shows a status-bar hint whenever the pointer enters the form.
        ToolStripStatusLabel1.Text = "各データ型が正しいかチェックします"
    End Sub

End Class
