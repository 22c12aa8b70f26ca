''' <summary>
''' Parses equipment rows and combines three of them into a set with merged skill totals. A
''' jinki_data takes one CSV row of category, name and skill fields. It keeps a comma-joined skill
''' string and a table of name and level pairs, and can report whether it holds a skill at or above
''' a given level. Jinki_set takes three jinki_data objects, concatenates their skill strings and
''' sums the levels of skills that share a name.
''' </summary>
Public Class jinki_data
    Private jinki_name As String        '神機の名前（読み込み用）
    Private Jinki_category As String    ''神機の形状（ブレード、ランス、ガン、シールド）
    ''' <summary>
    ''' Rows use the same index as the CSV field they came from, so rows 0 and 1 stay empty. A row
    ''' with more than 17 fields overruns the array.
    ''' </summary>
    Private Jinki_Skill(16, 2) As String     'スキル名とスキルレベルを保持する2次元配列
    Private skills_str As String             'スキルをまとめたもの

    Sub New(ByVal str As String)
        Dim csv() As String = str.Split(New Char() {","c})
        Dim skill_str() As String

        jinki_name = csv(1)             'エレメントランスのみ、名前にカンマの代わりに全角スペースを使っている
        Jinki_category = csv(0)

        For i As Integer = 2 To csv.Length - 1
            ' Every skill field gets a trailing comma, empty ones included. For example, fields
            ' "S1 Lv2","","","S2 Lv1" give "S1 Lv2,,,,S2 Lv1,", which the replacements below
            ' reduce to "S1 Lv2,S2 Lv1,".
            skills_str += csv(i) & ","
        Next

        '無駄な「，」の削除

        skills_str = skills_str.Replace(",,,,", ",")
        skills_str = skills_str.Replace(",,,", ",")
        skills_str = skills_str.Replace(",,", ",")
        skills_str = skills_str.Replace(",,", ",")

        Dim temp(16) As String

        '配列を初期化しておく。念のため
        For j As Integer = 0 To 15
            Jinki_Skill(j, 0) = ""
            Jinki_Skill(j, 1) = ""
        Next

        For i As Integer = 2 To csv.Length - 1
            '配列が空でないならば
            If csv(i) <> "" Then
                ' Each non-empty field must contain a space separating the name from a level such
                ' as "Lv3". The "Lv" prefix is stripped so the level can be parsed as an integer
                ' in Skill_check.
                skill_str = csv(i).Split(New Char() {" "c})
                'もしスキル名称が2つのスキルの名前を持っていた場合、この部分で最初の部分にしかスキルの名前が入ってこない
                Jinki_Skill(i, 0) = skill_str(0)            'スキル名
                Jinki_Skill(i, 1) = skill_str(1).Replace("Lv", "") 'スキルレベル
            End If
        Next

    End Sub
    Public Function show_skill()
        'return.skills
        Return skills_str

    End Function
    Public Function show_name()
        'return.name
        Return jinki_name
    End Function
    Public Function show_category()
        'return.category
        Return Jinki_category
    End Function

    Public Function Skill_check(ByVal skill_name As String, ByVal skill_lv As String)
        Dim temp As Boolean = False

        ' Scans every row and returns True if any row with the given name has a level of at least
        ' skill_lv; a stored 3 against a requested 2 gives True.
        For i As Integer = 0 To 16
            If Jinki_Skill(i, 0) = skill_name Then
                If Integer.Parse(Jinki_Skill(i, 1)) >= Integer.Parse(skill_lv) Then temp = True
            End If
        Next
        Return temp
    End Function

End Class


Public Class Jinki_set
    Private sword_name As String
    Private gun_name As String
    Private shield_name As String
    Private skills As String

    Sub New(ByVal sword_obj As jinki_data, ByVal gun_obj As jinki_data, ByVal shield_obj As jinki_data)
        Dim temp_skills() As String
        Dim temp_skills1(), temp_skills2() As String
        Dim lv_1, lv_2 As String


        sword_name = sword_obj.show_name()
        gun_name = gun_obj.show_name()
        shield_name = shield_obj.show_name()
        ' Each part already ends with a comma, so this join leaves empty fields, which the merge
        ' loop skips.
        skills = sword_obj.show_skill() + "," + gun_obj.show_skill + "," + shield_obj.show_skill

        'スキルを一度分割、同じ部類のスキル名があればレベルを統合
        temp_skills = skills.Split(New Char() {","c})
        For i As Integer = 0 To temp_skills.Length - 1
            ' Each later entry with the same name is folded into entry i, which is resplit on
            ' every pass. For "A Lv2","A Lv1","A Lv3", entry 0 becomes "A Lv3" and then "A Lv6",
            ' and the other two are blanked.
            For j As Integer = i + 1 To temp_skills.Length - 1
                temp_skills1 = temp_skills(i).Split(New Char() {" "c})
                temp_skills2 = temp_skills(j).Split(New Char() {" "c})
                If temp_skills1(0) <> "" And temp_skills2(0) <> "" Then
                    If temp_skills1(0) = temp_skills2(0) Then
                        lv_1 = temp_skills1(1).Replace("Lv", "")
                        lv_2 = temp_skills2(1).Replace("Lv", "")

                        temp_skills1(1) = "Lv" + (Integer.Parse(lv_1) + Integer.Parse(lv_2)).ToString
                        temp_skills(i) = String.Join(" ", temp_skills1)
                        temp_skills(j) = ""
                    End If
                End If
            Next
        Next

        skills = ""
        ' Blanked and empty entries still get a trailing comma, so the result can contain runs of
        ' commas.
        For i As Integer = 0 To temp_skills.Length - 1
            skills += temp_skills(i) + ","
        Next

    End Sub

    Public Function show_skills()
        Return skills

    End Function
    Public Function show_name()
        Return sword_name & "," & gun_name & "," & shield_name
    End Function

End Class
