''' <summary>
''' スキル一式逆引き (gan_Sim), opened from Form1's menu as the program starts it, in a fresh copy of
''' the Skill Simulator's shipped data.
''' </summary>
Public Class SkillSimulatorGanSimTests
    Implements IDisposable

    ''' <summary>
    ''' Dispose closes the form before disposing this folder, so the form is gone before its data
    ''' folder is released.
    ''' </summary>
    ReadOnly work As New WorkFolder("002_GE2RBSkillSimulator")
    ''' <summary>
    ''' My.Forms gives the default instance of Form1, the same object the program's own menu
    ''' handlers work on.
    ''' </summary>
    ReadOnly f As GE2RB_SkillSimulator.Form1 = GE2RB_SkillSimulator.My.MyProject.Forms.Form1

    Sub New()
        ' Show raises Load, so the form's lists are filled before any test clicks its menu.
        f.Show()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        work.Dispose()
    End Sub

    ''' <summary>攻撃力UP Lv5 and 被ダメージカット Lv5, searched; each row's blade, gun, shield.</summary>
    Shared Function Search(g As GE2RB_SkillSimulator.gan_Sim) As String()
        ' Both skill rows get a skill and a level before Button1 runs the search; each value is
        ' chosen by its item text.
        Pick(g.skill1, "攻撃力UP")
        Pick(g.lv1, "5")
        Pick(g.skill2, "被ダメージカット")
        Pick(g.lv2, "5")
        g.Button1.PerformClick()
        ' Cells 0 to 2 are joined by single spaces, giving strings such as "炎刃 長銃 小盾"; cell 3, the
        ' skill totals, is left out.
        Return g.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value & " " & r.Cells(1).Value & " " & r.Cells(2).Value)).ToArray()
    End Function

    <Fact>
    Sub Search_ListsExactlyTheSetsReachingBothSkills()
        Dim found As String() = Nothing, skills As String = Nothing
        Dim opened = Modals(Sub() f.スキル一式逆引きToolStripMenuItem.PerformClick(),
                            Sub(dialog)
                                Dim g As GE2RB_SkillSimulator.gan_Sim = dialog
                                found = Search(g)
                                ' Row 4 is the fifth and last row, 炎刃 長銃改 中盾; its cell 3 joins
                                ' each skill total with 、.
                                skills = g.DataGridView1.Rows(4).Cells(3).Value
                            End Sub)
        Assert.Equal({"スキル一式逆引き"}, opened)
        Assert.Equal({"炎刃 長銃 小盾", "炎刃 長銃 小盾改", "炎刃 長銃 中盾", "炎刃 長銃 大盾", "炎刃 長銃改 中盾"}, found)
        Assert.Equal("攻撃力UP Lv6、被ダメージカット Lv5、体力UP Lv1、救命時攻撃力UP Lv7、移動速度 Lv3", skills)
    End Sub

    <Fact>
    Sub PartLeftOutInExcludeWeapon_LosesItsSets()
        Dim found As String() = Nothing, saved As String() = Nothing
        Dim opened = Modals(Sub() f.スキル一式逆引きToolStripMenuItem.PerformClick(),
                            Sub(dialog)
                                Dim g As GE2RB_SkillSimulator.gan_Sim = dialog
                                ' The exclusion dialog opens from inside the search dialog, so it
                                ' is handled by a nested Modals call.
                                Modals(Sub() g.Button2.PerformClick(),
                                       Sub(dialog2)
                                           Dim x As GE2RB_SkillSimulator.exclude_weapon = dialog2
                                           x.TabControl1.SelectedTab = x.TabPage3  ' 銃身
                                           Pick(x.ComboBox2, "スナイパー")
                                           ' The 長銃 box is unchecked only after the tab and the
                                           ' スナイパー genre are chosen, so it is the sniper list that
                                           ' changes.
                                           x.CheckedListBox2.SetItemChecked(x.CheckedListBox2.Items.IndexOf("長銃"), False)
                                           x.Button2.PerformClick()
                                       End Sub)
                                ' The file is read in code page 932, the same as the other data
                                ' files; the unchecked 長銃 is written with ○ and the still-checked
                                ' 長銃改 with -.
                                saved = File.ReadAllLines("db/set/exclude/exclude_sniper.csv", Encoding.GetEncoding(932))
                                found = Search(g)
                            End Sub)
        Assert.Equal({"スキル一式逆引き"}, opened)
        Assert.Equal({"スナイパー,長銃,○", "スナイパー,長銃改,-"}, saved)
        ' Of the five sets found before, only the one that uses 長銃改 is left.
        Assert.Equal({"炎刃 長銃改 中盾"}, found)
    End Sub
End Class
