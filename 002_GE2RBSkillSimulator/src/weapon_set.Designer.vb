<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class weapon_set
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(weapon_set))
        Me.category = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rank = New System.Windows.Forms.ComboBox()
        Me.genre = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.customName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.skill1 = New System.Windows.Forms.TextBox()
        Me.skill2 = New System.Windows.Forms.TextBox()
        Me.skill3 = New System.Windows.Forms.TextBox()
        Me.skill4 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cut = New System.Windows.Forms.TextBox()
        Me.clash = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.spear = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.thunder = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ice = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.fire = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.god = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lv1 = New System.Windows.Forms.ComboBox()
        Me.lv2 = New System.Windows.Forms.ComboBox()
        Me.lv3 = New System.Windows.Forms.ComboBox()
        Me.lv4 = New System.Windows.Forms.ComboBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.base_jinki = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Plus = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'category
        '
        Me.category.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.category.FormattingEnabled = True
        Me.category.Location = New System.Drawing.Point(62, 35)
        Me.category.Name = "category"
        Me.category.Size = New System.Drawing.Size(121, 20)
        Me.category.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "カテゴリ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(189, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ランク"
        '
        'rank
        '
        Me.rank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.rank.FormattingEnabled = True
        Me.rank.Location = New System.Drawing.Point(225, 35)
        Me.rank.Name = "rank"
        Me.rank.Size = New System.Drawing.Size(56, 20)
        Me.rank.TabIndex = 2
        '
        'genre
        '
        Me.genre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.genre.FormattingEnabled = True
        Me.genre.Location = New System.Drawing.Point(328, 35)
        Me.genre.Name = "genre"
        Me.genre.Size = New System.Drawing.Size(121, 20)
        Me.genre.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(293, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "武器"
        '
        'customName
        '
        Me.customName.Location = New System.Drawing.Point(68, 119)
        Me.customName.Name = "customName"
        Me.customName.Size = New System.Drawing.Size(187, 19)
        Me.customName.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "カスタム神機"
        '
        'skill1
        '
        Me.skill1.Location = New System.Drawing.Point(104, 290)
        Me.skill1.Name = "skill1"
        Me.skill1.Size = New System.Drawing.Size(144, 19)
        Me.skill1.TabIndex = 12
        '
        'skill2
        '
        Me.skill2.Location = New System.Drawing.Point(104, 315)
        Me.skill2.Name = "skill2"
        Me.skill2.Size = New System.Drawing.Size(144, 19)
        Me.skill2.TabIndex = 14
        '
        'skill3
        '
        Me.skill3.Location = New System.Drawing.Point(104, 340)
        Me.skill3.Name = "skill3"
        Me.skill3.Size = New System.Drawing.Size(144, 19)
        Me.skill3.TabIndex = 16
        '
        'skill4
        '
        Me.skill4.Location = New System.Drawing.Point(104, 365)
        Me.skill4.Name = "skill4"
        Me.skill4.Size = New System.Drawing.Size(144, 19)
        Me.skill4.TabIndex = 18
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(377, 382)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "submit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "武器名"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(33, 174)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "切断攻撃力"
        '
        'cut
        '
        Me.cut.Location = New System.Drawing.Point(104, 171)
        Me.cut.Name = "cut"
        Me.cut.Size = New System.Drawing.Size(58, 19)
        Me.cut.TabIndex = 5
        Me.cut.Text = "0"
        '
        'clash
        '
        Me.clash.Location = New System.Drawing.Point(104, 195)
        Me.clash.Name = "clash"
        Me.clash.Size = New System.Drawing.Size(58, 19)
        Me.clash.TabIndex = 6
        Me.clash.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(33, 198)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "破砕攻撃力"
        '
        'spear
        '
        Me.spear.Location = New System.Drawing.Point(104, 219)
        Me.spear.Name = "spear"
        Me.spear.Size = New System.Drawing.Size(58, 19)
        Me.spear.TabIndex = 7
        Me.spear.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(33, 222)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "貫通攻撃力"
        '
        'thunder
        '
        Me.thunder.Location = New System.Drawing.Point(254, 223)
        Me.thunder.Name = "thunder"
        Me.thunder.Size = New System.Drawing.Size(58, 19)
        Me.thunder.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(231, 226)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "雷"
        '
        'ice
        '
        Me.ice.Location = New System.Drawing.Point(254, 199)
        Me.ice.Name = "ice"
        Me.ice.Size = New System.Drawing.Size(58, 19)
        Me.ice.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(231, 202)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 12)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "氷"
        '
        'fire
        '
        Me.fire.Location = New System.Drawing.Point(254, 175)
        Me.fire.Name = "fire"
        Me.fire.Size = New System.Drawing.Size(58, 19)
        Me.fire.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(231, 178)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 12)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "火"
        '
        'god
        '
        Me.god.Location = New System.Drawing.Point(254, 247)
        Me.god.Name = "god"
        Me.god.Size = New System.Drawing.Size(58, 19)
        Me.god.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(231, 250)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "神"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(54, 293)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 12)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "スキル１"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(56, 318)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 12)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "スキル２"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(56, 343)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 12)
        Me.Label15.TabIndex = 47
        Me.Label15.Text = "スキル３"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(56, 368)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 12)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "スキル４"
        '
        'lv1
        '
        Me.lv1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lv1.FormattingEnabled = True
        Me.lv1.Location = New System.Drawing.Point(263, 289)
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(63, 20)
        Me.lv1.TabIndex = 13
        '
        'lv2
        '
        Me.lv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lv2.FormattingEnabled = True
        Me.lv2.Location = New System.Drawing.Point(263, 315)
        Me.lv2.Name = "lv2"
        Me.lv2.Size = New System.Drawing.Size(63, 20)
        Me.lv2.TabIndex = 15
        '
        'lv3
        '
        Me.lv3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lv3.FormattingEnabled = True
        Me.lv3.Location = New System.Drawing.Point(263, 340)
        Me.lv3.Name = "lv3"
        Me.lv3.Size = New System.Drawing.Size(63, 20)
        Me.lv3.TabIndex = 17
        '
        'lv4
        '
        Me.lv4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lv4.FormattingEnabled = True
        Me.lv4.Location = New System.Drawing.Point(263, 365)
        Me.lv4.Name = "lv4"
        Me.lv4.Size = New System.Drawing.Size(63, 20)
        Me.lv4.TabIndex = 19
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 408)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(464, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 49
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'base_jinki
        '
        Me.base_jinki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.base_jinki.FormattingEnabled = True
        Me.base_jinki.Location = New System.Drawing.Point(76, 77)
        Me.base_jinki.Name = "base_jinki"
        Me.base_jinki.Size = New System.Drawing.Size(121, 20)
        Me.base_jinki.TabIndex = 50
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 80)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 12)
        Me.Label17.TabIndex = 51
        Me.Label17.Text = "ベース神機"
        '
        'Plus
        '
        Me.Plus.Location = New System.Drawing.Point(347, 119)
        Me.Plus.Name = "Plus"
        Me.Plus.Size = New System.Drawing.Size(37, 19)
        Me.Plus.TabIndex = 52
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(278, 122)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 12)
        Me.Label18.TabIndex = 53
        Me.Label18.Text = "プラス値　＋"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(390, 117)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(59, 23)
        Me.Button2.TabIndex = 54
        Me.Button2.Text = "セット"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'weapon_set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 430)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Plus)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.base_jinki)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lv4)
        Me.Controls.Add(Me.lv3)
        Me.Controls.Add(Me.lv2)
        Me.Controls.Add(Me.lv1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.god)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.thunder)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ice)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.fire)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.spear)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.clash)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cut)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.skill4)
        Me.Controls.Add(Me.skill3)
        Me.Controls.Add(Me.skill2)
        Me.Controls.Add(Me.skill1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.customName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.genre)
        Me.Controls.Add(Me.rank)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.category)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "weapon_set"
        Me.Text = "神機登録画面"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents category As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rank As System.Windows.Forms.ComboBox
    Friend WithEvents genre As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents customName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents skill1 As System.Windows.Forms.TextBox
    Friend WithEvents skill2 As System.Windows.Forms.TextBox
    Friend WithEvents skill3 As System.Windows.Forms.TextBox
    Friend WithEvents skill4 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cut As System.Windows.Forms.TextBox
    Friend WithEvents clash As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents spear As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents thunder As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ice As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents fire As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents god As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lv1 As System.Windows.Forms.ComboBox
    Friend WithEvents lv2 As System.Windows.Forms.ComboBox
    Friend WithEvents lv3 As System.Windows.Forms.ComboBox
    Friend WithEvents lv4 As System.Windows.Forms.ComboBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents base_jinki As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Plus As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
