''' <summary>
''' Fills the grid with the skill list when the form loads, reading db/skill.csv as Shift-JIS and
''' skipping its first line as a header. Each later line is split on commas. Fields 0–4 go to
''' columns 0–4, field 6 goes to column 5, and field 5 is not shown. Adding a row is turned off
''' first, so track always matches the row just added. A line with fewer than seven fields throws an
''' uncaught IndexOutOfRangeException.
''' </summary>
Public Class skill_list

    Private Sub skill_list_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.Columns(0).Frozen = True
        Me.MaximizeBox = False
        DataGridView1.AllowUserToAddRows = False


        Dim track As Integer
        Dim skillFile As System.IO.StreamReader
        Dim csv_cut() As String
        Dim line As String


        skillFile = New System.IO.StreamReader(("db/skill.csv"), System.Text.Encoding.GetEncoding("Shift-JIS"))
        line = skillFile.ReadLine()
        line = skillFile.ReadLine()
        track = 0
        While IsNothing(line) = False
            csv_cut = line.Split(",")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(track).Cells(0).Value = csv_cut(0)
            DataGridView1.Rows(track).Cells(1).Value = csv_cut(1)
            DataGridView1.Rows(track).Cells(2).Value = csv_cut(2)
            DataGridView1.Rows(track).Cells(3).Value = csv_cut(3)
            DataGridView1.Rows(track).Cells(4).Value = csv_cut(4)
            DataGridView1.Rows(track).Cells(5).Value = csv_cut(6)


            line = skillFile.ReadLine
            track += 1
        End While
        skillFile.Close()

    End Sub

End Class
