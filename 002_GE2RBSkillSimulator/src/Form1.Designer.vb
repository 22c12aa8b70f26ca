Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.sword = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gun = New System.Windows.Forms.ComboBox()
        Me.shield = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.parts1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.parts2 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.unit = New System.Windows.Forms.ComboBox()
        Me.rank_sword = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rank_gun = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.rank_shield = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.genre_sword = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.genre_gun = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.genre_shield = New System.Windows.Forms.ComboBox()
        Me.Result = New System.Windows.Forms.RichTextBox()
        Me.submit = New System.Windows.Forms.Button()
        Me.MenuStrip3 = New System.Windows.Forms.MenuStrip()
        Me.編集ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.データ追加ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.神機データ呼出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.データ検証ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.神機データ引継ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.装備逆引きToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.スキル一式逆引きToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.カテゴリ逆引きToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.スキル逆引きToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.属性装備逆引きToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.マイセットToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.現在のセットを登録するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.複合スキル関連ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.複合スキル逆引きToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.複合スキル登録ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.遺された神機登録ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ミッション一覧ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.スキル一覧ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.その他ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GE2RB公式サイトへToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョンToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.myset = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.clear = New System.Windows.Forms.Button()
        Me.ba_category = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ba = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.sword_skill = New System.Windows.Forms.CheckedListBox()
        Me.gun_skill = New System.Windows.Forms.CheckedListBox()
        Me.shield_skill = New System.Windows.Forms.CheckedListBox()
        Me.MenuStrip3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sword
        '
        Me.sword.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sword.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.sword.FormattingEnabled = True
        Me.sword.Location = New System.Drawing.Point(67, 81)
        Me.sword.Name = "sword"
        Me.sword.Size = New System.Drawing.Size(198, 23)
        Me.sword.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "刀身"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 182)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "銃身"
        '
        'gun
        '
        Me.gun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.gun.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gun.FormattingEnabled = True
        Me.gun.Location = New System.Drawing.Point(67, 221)
        Me.gun.Name = "gun"
        Me.gun.Size = New System.Drawing.Size(198, 23)
        Me.gun.TabIndex = 6
        '
        'shield
        '
        Me.shield.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.shield.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.shield.FormattingEnabled = True
        Me.shield.Location = New System.Drawing.Point(67, 356)
        Me.shield.Name = "shield"
        Me.shield.Size = New System.Drawing.Size(198, 23)
        Me.shield.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 316)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "装甲"
        '
        'parts1
        '
        Me.parts1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.parts1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.parts1.FormattingEnabled = True
        Me.parts1.Location = New System.Drawing.Point(112, 499)
        Me.parts1.Name = "parts1"
        Me.parts1.Size = New System.Drawing.Size(153, 23)
        Me.parts1.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 501)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "強化パーツ１"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 538)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "強化パーツ２"
        '
        'parts2
        '
        Me.parts2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.parts2.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.parts2.FormattingEnabled = True
        Me.parts2.Location = New System.Drawing.Point(112, 536)
        Me.parts2.Name = "parts2"
        Me.parts2.Size = New System.Drawing.Size(153, 23)
        Me.parts2.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 461)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "制御ユニット"
        '
        'unit
        '
        Me.unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.unit.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.unit.FormattingEnabled = True
        Me.unit.Location = New System.Drawing.Point(112, 459)
        Me.unit.Name = "unit"
        Me.unit.Size = New System.Drawing.Size(153, 23)
        Me.unit.TabIndex = 10
        '
        'rank_sword
        '
        Me.rank_sword.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.rank_sword.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rank_sword.FormattingEnabled = True
        Me.rank_sword.Location = New System.Drawing.Point(315, 43)
        Me.rank_sword.Name = "rank_sword"
        Me.rank_sword.Size = New System.Drawing.Size(47, 23)
        Me.rank_sword.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(271, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 15)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "ランク"
        '
        'rank_gun
        '
        Me.rank_gun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.rank_gun.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rank_gun.FormattingEnabled = True
        Me.rank_gun.Location = New System.Drawing.Point(315, 181)
        Me.rank_gun.Name = "rank_gun"
        Me.rank_gun.Size = New System.Drawing.Size(47, 23)
        Me.rank_gun.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(271, 183)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 15)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "ランク"
        '
        'rank_shield
        '
        Me.rank_shield.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.rank_shield.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rank_shield.FormattingEnabled = True
        Me.rank_shield.Location = New System.Drawing.Point(315, 318)
        Me.rank_shield.Name = "rank_shield"
        Me.rank_shield.Size = New System.Drawing.Size(47, 23)
        Me.rank_shield.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(271, 321)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 15)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "ランク"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(64, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 15)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "カテゴリ"
        '
        'genre_sword
        '
        Me.genre_sword.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.genre_sword.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.genre_sword.FormattingEnabled = True
        Me.genre_sword.Location = New System.Drawing.Point(122, 43)
        Me.genre_sword.Name = "genre_sword"
        Me.genre_sword.Size = New System.Drawing.Size(143, 23)
        Me.genre_sword.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(64, 183)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 15)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "カテゴリ"
        '
        'genre_gun
        '
        Me.genre_gun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.genre_gun.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.genre_gun.FormattingEnabled = True
        Me.genre_gun.Location = New System.Drawing.Point(122, 180)
        Me.genre_gun.Name = "genre_gun"
        Me.genre_gun.Size = New System.Drawing.Size(143, 23)
        Me.genre_gun.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(64, 318)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 15)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "カテゴリ"
        '
        'genre_shield
        '
        Me.genre_shield.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.genre_shield.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.genre_shield.FormattingEnabled = True
        Me.genre_shield.Location = New System.Drawing.Point(122, 318)
        Me.genre_shield.Name = "genre_shield"
        Me.genre_shield.Size = New System.Drawing.Size(143, 23)
        Me.genre_shield.TabIndex = 7
        '
        'Result
        '
        Me.Result.Location = New System.Drawing.Point(394, 29)
        Me.Result.Name = "Result"
        Me.Result.Size = New System.Drawing.Size(367, 610)
        Me.Result.TabIndex = 18
        Me.Result.Text = ""
        '
        'submit
        '
        Me.submit.Location = New System.Drawing.Point(274, 668)
        Me.submit.Name = "submit"
        Me.submit.Size = New System.Drawing.Size(100, 20)
        Me.submit.TabIndex = 16
        Me.submit.Text = "SUBMIT"
        Me.submit.UseVisualStyleBackColor = True
        '
        'MenuStrip3
        '
        Me.MenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.編集ToolStripMenuItem, Me.装備逆引きToolStripMenuItem, Me.マイセットToolStripMenuItem, Me.複合スキル関連ToolStripMenuItem, Me.ミッション一覧ToolStripMenuItem, Me.スキル一覧ToolStripMenuItem, Me.その他ToolStripMenuItem})
        Me.MenuStrip3.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip3.Name = "MenuStrip3"
        Me.MenuStrip3.Size = New System.Drawing.Size(774, 26)
        Me.MenuStrip3.TabIndex = 20
        Me.MenuStrip3.Text = "MenuStrip3"
        '
        '編集ToolStripMenuItem
        '
        Me.編集ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.データ追加ToolStripMenuItem, Me.神機データ呼出ToolStripMenuItem, Me.データ検証ToolStripMenuItem, Me.神機データ引継ToolStripMenuItem})
        Me.編集ToolStripMenuItem.Name = "編集ToolStripMenuItem"
        Me.編集ToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.編集ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.編集ToolStripMenuItem.Size = New System.Drawing.Size(80, 22)
        Me.編集ToolStripMenuItem.Text = "神機データ"
        '
        'データ追加ToolStripMenuItem
        '
        Me.データ追加ToolStripMenuItem.Name = "データ追加ToolStripMenuItem"
        Me.データ追加ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.データ追加ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.データ追加ToolStripMenuItem.Text = "神機データ追加"
        '
        '神機データ呼出ToolStripMenuItem
        '
        Me.神機データ呼出ToolStripMenuItem.Name = "神機データ呼出ToolStripMenuItem"
        Me.神機データ呼出ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.神機データ呼出ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.神機データ呼出ToolStripMenuItem.Text = "神機データ読込"
        Me.神機データ呼出ToolStripMenuItem.Visible = False
        '
        'データ検証ToolStripMenuItem
        '
        Me.データ検証ToolStripMenuItem.Name = "データ検証ToolStripMenuItem"
        Me.データ検証ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.データ検証ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.データ検証ToolStripMenuItem.Text = "神機DB型検証"
        '
        '神機データ引継ToolStripMenuItem
        '
        Me.神機データ引継ToolStripMenuItem.Name = "神機データ引継ToolStripMenuItem"
        Me.神機データ引継ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.神機データ引継ToolStripMenuItem.Text = "神機データ引継"
        '
        '装備逆引きToolStripMenuItem
        '
        Me.装備逆引きToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.スキル一式逆引きToolStripMenuItem, Me.カテゴリ逆引きToolStripMenuItem1, Me.スキル逆引きToolStripMenuItem1, Me.属性装備逆引きToolStripMenuItem})
        Me.装備逆引きToolStripMenuItem.Name = "装備逆引きToolStripMenuItem"
        Me.装備逆引きToolStripMenuItem.Size = New System.Drawing.Size(80, 22)
        Me.装備逆引きToolStripMenuItem.Text = "装備逆引き"
        '
        'スキル一式逆引きToolStripMenuItem
        '
        Me.スキル一式逆引きToolStripMenuItem.Name = "スキル一式逆引きToolStripMenuItem"
        Me.スキル一式逆引きToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.スキル一式逆引きToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.スキル一式逆引きToolStripMenuItem.Text = "スキル一式逆引き"
        '
        'カテゴリ逆引きToolStripMenuItem1
        '
        Me.カテゴリ逆引きToolStripMenuItem1.Name = "カテゴリ逆引きToolStripMenuItem1"
        Me.カテゴリ逆引きToolStripMenuItem1.Size = New System.Drawing.Size(244, 22)
        Me.カテゴリ逆引きToolStripMenuItem1.Text = "カテゴリ逆引き"
        Me.カテゴリ逆引きToolStripMenuItem1.Visible = False
        '
        'スキル逆引きToolStripMenuItem1
        '
        Me.スキル逆引きToolStripMenuItem1.Name = "スキル逆引きToolStripMenuItem1"
        Me.スキル逆引きToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.スキル逆引きToolStripMenuItem1.Size = New System.Drawing.Size(244, 22)
        Me.スキル逆引きToolStripMenuItem1.Text = "スキル単一装備逆引き"
        '
        '属性装備逆引きToolStripMenuItem
        '
        Me.属性装備逆引きToolStripMenuItem.Name = "属性装備逆引きToolStripMenuItem"
        Me.属性装備逆引きToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.属性装備逆引きToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.属性装備逆引きToolStripMenuItem.Text = "属性装備逆引き"
        '
        'マイセットToolStripMenuItem
        '
        Me.マイセットToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.現在のセットを登録するToolStripMenuItem})
        Me.マイセットToolStripMenuItem.Name = "マイセットToolStripMenuItem"
        Me.マイセットToolStripMenuItem.Size = New System.Drawing.Size(80, 22)
        Me.マイセットToolStripMenuItem.Text = "マイセット"
        '
        '現在のセットを登録するToolStripMenuItem
        '
        Me.現在のセットを登録するToolStripMenuItem.Name = "現在のセットを登録するToolStripMenuItem"
        Me.現在のセットを登録するToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.現在のセットを登録するToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.現在のセットを登録するToolStripMenuItem.Text = "現在のセットを登録する"
        '
        '複合スキル関連ToolStripMenuItem
        '
        Me.複合スキル関連ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.複合スキル逆引きToolStripMenuItem, Me.複合スキル登録ToolStripMenuItem1, Me.遺された神機登録ToolStripMenuItem})
        Me.複合スキル関連ToolStripMenuItem.Name = "複合スキル関連ToolStripMenuItem"
        Me.複合スキル関連ToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.複合スキル関連ToolStripMenuItem.Text = "複合スキル関連"
        '
        '複合スキル逆引きToolStripMenuItem
        '
        Me.複合スキル逆引きToolStripMenuItem.Name = "複合スキル逆引きToolStripMenuItem"
        Me.複合スキル逆引きToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.複合スキル逆引きToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.複合スキル逆引きToolStripMenuItem.Text = "複合スキル逆引き"
        '
        '複合スキル登録ToolStripMenuItem1
        '
        Me.複合スキル登録ToolStripMenuItem1.Name = "複合スキル登録ToolStripMenuItem1"
        Me.複合スキル登録ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.複合スキル登録ToolStripMenuItem1.Size = New System.Drawing.Size(220, 22)
        Me.複合スキル登録ToolStripMenuItem1.Text = "複合スキル登録"
        '
        '遺された神機登録ToolStripMenuItem
        '
        Me.遺された神機登録ToolStripMenuItem.Name = "遺された神機登録ToolStripMenuItem"
        Me.遺された神機登録ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.遺された神機登録ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.遺された神機登録ToolStripMenuItem.Text = "遺された神機登録"
        Me.遺された神機登録ToolStripMenuItem.Visible = False
        '
        'ミッション一覧ToolStripMenuItem
        '
        Me.ミッション一覧ToolStripMenuItem.Name = "ミッション一覧ToolStripMenuItem"
        Me.ミッション一覧ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.ミッション一覧ToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.ミッション一覧ToolStripMenuItem.Text = "ミッション一覧"
        '
        'スキル一覧ToolStripMenuItem
        '
        Me.スキル一覧ToolStripMenuItem.Name = "スキル一覧ToolStripMenuItem"
        Me.スキル一覧ToolStripMenuItem.Size = New System.Drawing.Size(80, 22)
        Me.スキル一覧ToolStripMenuItem.Text = "スキル一覧"
        '
        'その他ToolStripMenuItem
        '
        Me.その他ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GE2RB公式サイトへToolStripMenuItem, Me.バージョンToolStripMenuItem})
        Me.その他ToolStripMenuItem.Name = "その他ToolStripMenuItem"
        Me.その他ToolStripMenuItem.Size = New System.Drawing.Size(56, 22)
        Me.その他ToolStripMenuItem.Text = "その他"
        '
        'GE2RB公式サイトへToolStripMenuItem
        '
        Me.GE2RB公式サイトへToolStripMenuItem.Name = "GE2RB公式サイトへToolStripMenuItem"
        Me.GE2RB公式サイトへToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.GE2RB公式サイトへToolStripMenuItem.Text = "GE2RB 公式サイトへ"
        '
        'バージョンToolStripMenuItem
        '
        Me.バージョンToolStripMenuItem.Name = "バージョンToolStripMenuItem"
        Me.バージョンToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.バージョンToolStripMenuItem.Text = "バージョン情報"
        '
        'myset
        '
        Me.myset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.myset.FormattingEnabled = True
        Me.myset.Location = New System.Drawing.Point(11, 668)
        Me.myset.Name = "myset"
        Me.myset.Size = New System.Drawing.Size(254, 20)
        Me.myset.TabIndex = 19
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 649)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 12)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "マイセットを表示"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(98, 649)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(11, 12)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "："
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(626, 668)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(135, 20)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "クリップボードにコピーする"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'clear
        '
        Me.clear.Location = New System.Drawing.Point(416, 669)
        Me.clear.Name = "clear"
        Me.clear.Size = New System.Drawing.Size(75, 20)
        Me.clear.TabIndex = 17
        Me.clear.Text = "CLEAR"
        Me.clear.UseVisualStyleBackColor = True
        '
        'ba_category
        '
        Me.ba_category.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ba_category.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ba_category.FormattingEnabled = True
        Me.ba_category.Location = New System.Drawing.Point(112, 585)
        Me.ba_category.Name = "ba_category"
        Me.ba_category.Size = New System.Drawing.Size(197, 23)
        Me.ba_category.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 587)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 16)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "ブラッドアーツ"
        '
        'ba
        '
        Me.ba.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ba.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ba.FormattingEnabled = True
        Me.ba.Location = New System.Drawing.Point(112, 614)
        Me.ba.Name = "ba"
        Me.ba.Size = New System.Drawing.Size(197, 23)
        Me.ba.TabIndex = 14
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(262, 648)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(113, 16)
        Me.CheckBox1.TabIndex = 15
        Me.CheckBox1.Text = "各装備スキル表示"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 698)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(774, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 31
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(381, 645)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(127, 16)
        Me.CheckBox2.TabIndex = 32
        Me.CheckBox2.Text = "強化ツリースキル表示"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'sword_skill
        '
        Me.sword_skill.CheckOnClick = True
        Me.sword_skill.FormattingEnabled = True
        Me.sword_skill.Location = New System.Drawing.Point(67, 110)
        Me.sword_skill.Name = "sword_skill"
        Me.sword_skill.Size = New System.Drawing.Size(198, 60)
        Me.sword_skill.TabIndex = 33
        '
        'gun_skill
        '
        Me.gun_skill.CheckOnClick = True
        Me.gun_skill.FormattingEnabled = True
        Me.gun_skill.Location = New System.Drawing.Point(67, 250)
        Me.gun_skill.Name = "gun_skill"
        Me.gun_skill.Size = New System.Drawing.Size(198, 60)
        Me.gun_skill.TabIndex = 34
        '
        'shield_skill
        '
        Me.shield_skill.CheckOnClick = True
        Me.shield_skill.FormattingEnabled = True
        Me.shield_skill.Location = New System.Drawing.Point(67, 385)
        Me.shield_skill.Name = "shield_skill"
        Me.shield_skill.Size = New System.Drawing.Size(198, 60)
        Me.shield_skill.TabIndex = 35
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 720)
        Me.Controls.Add(Me.shield_skill)
        Me.Controls.Add(Me.gun_skill)
        Me.Controls.Add(Me.sword_skill)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ba)
        Me.Controls.Add(Me.ba_category)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.clear)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.myset)
        Me.Controls.Add(Me.submit)
        Me.Controls.Add(Me.Result)
        Me.Controls.Add(Me.genre_shield)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.genre_gun)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.genre_sword)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.rank_shield)
        Me.Controls.Add(Me.rank_gun)
        Me.Controls.Add(Me.rank_sword)
        Me.Controls.Add(Me.unit)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.parts2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.parts1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.shield)
        Me.Controls.Add(Me.gun)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sword)
        Me.Controls.Add(Me.MenuStrip3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "GE2RB スキルシミュレーター（狩り）　Ver1.30"
        Me.MenuStrip3.ResumeLayout(False)
        Me.MenuStrip3.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
