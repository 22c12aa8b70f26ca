Partial Class BulletEditorForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager
        resources = New System.ComponentModel.ComponentResourceManager(GetType(BulletEditorForm))
        Me.bb8 = New System.Windows.Forms.ComboBox()
        Me.Bullet5 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.connect5 = New System.Windows.Forms.ComboBox()
        Me.Bullet_OP = New System.Windows.Forms.TextBox()
        Me.joken8 = New System.Windows.Forms.ComboBox()
        Me.z_8 = New System.Windows.Forms.TextBox()
        Me.y_8 = New System.Windows.Forms.TextBox()
        Me.category5 = New System.Windows.Forms.ComboBox()
        Me.Bullet6 = New System.Windows.Forms.ComboBox()
        Me.connect8 = New System.Windows.Forms.ComboBox()
        Me.connect6 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Bullet8 = New System.Windows.Forms.ComboBox()
        Me.joken7 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.joken1 = New System.Windows.Forms.ComboBox()
        Me.bb1 = New System.Windows.Forms.ComboBox()
        Me.z_1 = New System.Windows.Forms.TextBox()
        Me.y_1 = New System.Windows.Forms.TextBox()
        Me.x_1 = New System.Windows.Forms.TextBox()
        Me.category1 = New System.Windows.Forms.ComboBox()
        Me.Bullet1 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.connect1 = New System.Windows.Forms.ComboBox()
        Me.Label = New System.Windows.Forms.Label()
        Me.gun_category = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.bb7 = New System.Windows.Forms.ComboBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.joken5 = New System.Windows.Forms.ComboBox()
        Me.bb5 = New System.Windows.Forms.ComboBox()
        Me.z_5 = New System.Windows.Forms.TextBox()
        Me.y_5 = New System.Windows.Forms.TextBox()
        Me.x_5 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.OperationLabel8 = New System.Windows.Forms.Label()
        Me.OperationLabel7 = New System.Windows.Forms.Label()
        Me.OperationLabel6 = New System.Windows.Forms.Label()
        Me.OperationLabel5 = New System.Windows.Forms.Label()
        Me.OperationLabel4 = New System.Windows.Forms.Label()
        Me.OperationLabel3 = New System.Windows.Forms.Label()
        Me.OperationLabel2 = New System.Windows.Forms.Label()
        Me.OperationLabel1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Bullet_list = New System.Windows.Forms.ComboBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.バレット管理画面ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.z_7 = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.y_7 = New System.Windows.Forms.TextBox()
        Me.x_7 = New System.Windows.Forms.TextBox()
        Me.category7 = New System.Windows.Forms.ComboBox()
        Me.Bullet7 = New System.Windows.Forms.ComboBox()
        Me.connect7 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.joken6 = New System.Windows.Forms.ComboBox()
        Me.bb6 = New System.Windows.Forms.ComboBox()
        Me.z_6 = New System.Windows.Forms.TextBox()
        Me.y_6 = New System.Windows.Forms.TextBox()
        Me.x_6 = New System.Windows.Forms.TextBox()
        Me.category6 = New System.Windows.Forms.ComboBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.x_8 = New System.Windows.Forms.TextBox()
        Me.category8 = New System.Windows.Forms.ComboBox()
        Me.damage8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.joken2 = New System.Windows.Forms.ComboBox()
        Me.bb2 = New System.Windows.Forms.ComboBox()
        Me.bb4 = New System.Windows.Forms.ComboBox()
        Me.z_2 = New System.Windows.Forms.TextBox()
        Me.y_2 = New System.Windows.Forms.TextBox()
        Me.x_2 = New System.Windows.Forms.TextBox()
        Me.category2 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Bullet2 = New System.Windows.Forms.ComboBox()
        Me.connect2 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.damage1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.joken3 = New System.Windows.Forms.ComboBox()
        Me.bb3 = New System.Windows.Forms.ComboBox()
        Me.z_3 = New System.Windows.Forms.TextBox()
        Me.y_3 = New System.Windows.Forms.TextBox()
        Me.x_3 = New System.Windows.Forms.TextBox()
        Me.category3 = New System.Windows.Forms.ComboBox()
        Me.Bullet3 = New System.Windows.Forms.ComboBox()
        Me.connect3 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.joken4 = New System.Windows.Forms.ComboBox()
        Me.z_4 = New System.Windows.Forms.TextBox()
        Me.y_4 = New System.Windows.Forms.TextBox()
        Me.x_4 = New System.Windows.Forms.TextBox()
        Me.category4 = New System.Windows.Forms.ComboBox()
        Me.Bullet4 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.connect4 = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.damage6 = New System.Windows.Forms.Label()
        Me.damage5 = New System.Windows.Forms.Label()
        Me.Result = New System.Windows.Forms.RichTextBox()
        Me.damage7 = New System.Windows.Forms.Label()
        Me.Bullet_name = New System.Windows.Forms.TextBox()
        Me.Bullet_category = New System.Windows.Forms.ComboBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.damage4 = New System.Windows.Forms.Label()
        Me.damage3 = New System.Windows.Forms.Label()
        Me.damage2 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bb8
        '
        Me.bb8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.bb8.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb8.FormattingEnabled = True
        Me.bb8.Location = New System.Drawing.Point(395, 4)
        Me.bb8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.bb8.Name = "bb8"
        Me.bb8.Size = New System.Drawing.Size(120, 23)
        Me.bb8.TabIndex = 49
        '
        'Bullet5
        '
        Me.Bullet5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bullet5.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bullet5.FormattingEnabled = True
        Me.Bullet5.Location = New System.Drawing.Point(115, 37)
        Me.Bullet5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Bullet5.Name = "Bullet5"
        Me.Bullet5.Size = New System.Drawing.Size(242, 23)
        Me.Bullet5.TabIndex = 42
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(359, 35)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 15)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "子接続："
        '
        'connect5
        '
        Me.connect5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.connect5.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.connect5.FormattingEnabled = True
        Me.connect5.Location = New System.Drawing.Point(23, 5)
        Me.connect5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.connect5.Name = "connect5"
        Me.connect5.Size = New System.Drawing.Size(58, 23)
        Me.connect5.TabIndex = 36
        '
        'Bullet_OP
        '
        Me.Bullet_OP.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bullet_OP.Location = New System.Drawing.Point(438, 29)
        Me.Bullet_OP.Name = "Bullet_OP"
        Me.Bullet_OP.Size = New System.Drawing.Size(92, 22)
        Me.Bullet_OP.TabIndex = 99
        '
        'joken8
        '
        Me.joken8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.joken8.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.joken8.FormattingEnabled = True
        Me.joken8.Location = New System.Drawing.Point(91, 4)
        Me.joken8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.joken8.Name = "joken8"
        Me.joken8.Size = New System.Drawing.Size(136, 23)
        Me.joken8.TabIndex = 43
        '
        'z_8
        '
        Me.z_8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.z_8.Location = New System.Drawing.Point(313, 4)
        Me.z_8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.z_8.Name = "z_8"
        Me.z_8.Size = New System.Drawing.Size(34, 19)
        Me.z_8.TabIndex = 46
        '
        'y_8
        '
        Me.y_8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.y_8.Location = New System.Drawing.Point(273, 4)
        Me.y_8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.y_8.Name = "y_8"
        Me.y_8.Size = New System.Drawing.Size(34, 19)
        Me.y_8.TabIndex = 45
        '
        'category5
        '
        Me.category5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.category5.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.category5.FormattingEnabled = True
        Me.category5.Location = New System.Drawing.Point(1, 37)
        Me.category5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.category5.Name = "category5"
        Me.category5.Size = New System.Drawing.Size(111, 23)
        Me.category5.TabIndex = 41
        '
        'Bullet6
        '
        Me.Bullet6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bullet6.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bullet6.FormattingEnabled = True
        Me.Bullet6.Location = New System.Drawing.Point(115, 32)
        Me.Bullet6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Bullet6.Name = "Bullet6"
        Me.Bullet6.Size = New System.Drawing.Size(242, 23)
        Me.Bullet6.TabIndex = 50
        '
        'connect8
        '
        Me.connect8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.connect8.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.connect8.FormattingEnabled = True
        Me.connect8.Location = New System.Drawing.Point(24, 4)
        Me.connect8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.connect8.Name = "connect8"
        Me.connect8.Size = New System.Drawing.Size(58, 23)
        Me.connect8.TabIndex = 42
        '
        'connect6
        '
        Me.connect6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.connect6.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.connect6.FormattingEnabled = True
        Me.connect6.Location = New System.Drawing.Point(24, 3)
        Me.connect6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.connect6.Name = "connect6"
        Me.connect6.Size = New System.Drawing.Size(58, 23)
        Me.connect6.TabIndex = 44
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(359, 40)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 15)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "子接続："
        '
        'Bullet8
        '
        Me.Bullet8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bullet8.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bullet8.FormattingEnabled = True
        Me.Bullet8.Location = New System.Drawing.Point(115, 34)
        Me.Bullet8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Bullet8.Name = "Bullet8"
        Me.Bullet8.Size = New System.Drawing.Size(243, 23)
        Me.Bullet8.TabIndex = 48
        '
        'joken7
        '
        Me.joken7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.joken7.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.joken7.FormattingEnabled = True
        Me.joken7.Location = New System.Drawing.Point(91, 2)
        Me.joken7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.joken7.Name = "joken7"
        Me.joken7.Size = New System.Drawing.Size(136, 23)
        Me.joken7.TabIndex = 61
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(2, 3)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 15)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "６"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(2, 7)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 15)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "８"
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(456, 576)
        Me.Button9.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(74, 23)
        Me.Button9.TabIndex = 115
        Me.Button9.Text = "表示"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(357, 36)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "子接続："
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.joken1)
        Me.Panel1.Controls.Add(Me.bb1)
        Me.Panel1.Controls.Add(Me.z_1)
        Me.Panel1.Controls.Add(Me.y_1)
        Me.Panel1.Controls.Add(Me.x_1)
        Me.Panel1.Controls.Add(Me.category1)
        Me.Panel1.Controls.Add(Me.Bullet1)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.connect1)
        Me.Panel1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(14, 61)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(527, 59)
        Me.Panel1.TabIndex = 105
        '
        'joken1
        '
        Me.joken1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.joken1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.joken1.FormattingEnabled = True
        Me.joken1.Location = New System.Drawing.Point(91, 4)
        Me.joken1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.joken1.Name = "joken1"
        Me.joken1.Size = New System.Drawing.Size(136, 23)
        Me.joken1.TabIndex = 6
        '
        'bb1
        '
        Me.bb1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.bb1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb1.FormattingEnabled = True
        Me.bb1.Location = New System.Drawing.Point(389, 4)
        Me.bb1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.bb1.Name = "bb1"
        Me.bb1.Size = New System.Drawing.Size(120, 23)
        Me.bb1.TabIndex = 11
        '
        'z_1
        '
        Me.z_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.z_1.Location = New System.Drawing.Point(313, 4)
        Me.z_1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.z_1.Name = "z_1"
        Me.z_1.Size = New System.Drawing.Size(34, 19)
        Me.z_1.TabIndex = 9
        '
        'y_1
        '
        Me.y_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.y_1.Location = New System.Drawing.Point(272, 4)
        Me.y_1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.y_1.Name = "y_1"
        Me.y_1.Size = New System.Drawing.Size(34, 19)
        Me.y_1.TabIndex = 8
        '
        'x_1
        '
        Me.x_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x_1.Location = New System.Drawing.Point(233, 4)
        Me.x_1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.x_1.Name = "x_1"
        Me.x_1.Size = New System.Drawing.Size(34, 19)
        Me.x_1.TabIndex = 7
        '
        'category1
        '
        Me.category1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.category1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.category1.FormattingEnabled = True
        Me.category1.Location = New System.Drawing.Point(0, 33)
        Me.category1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.category1.Name = "category1"
        Me.category1.Size = New System.Drawing.Size(110, 23)
        Me.category1.TabIndex = 10
        '
        'Bullet1
        '
        Me.Bullet1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bullet1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bullet1.FormattingEnabled = True
        Me.Bullet1.Location = New System.Drawing.Point(113, 33)
        Me.Bullet1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Bullet1.Name = "Bullet1"
        Me.Bullet1.Size = New System.Drawing.Size(239, 23)
        Me.Bullet1.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(2, 4)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 15)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "１"
        '
        'connect1
        '
        Me.connect1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.connect1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.connect1.FormattingEnabled = True
        Me.connect1.Location = New System.Drawing.Point(23, 4)
        Me.connect1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.connect1.Name = "connect1"
        Me.connect1.Size = New System.Drawing.Size(58, 23)
        Me.connect1.TabIndex = 5
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label.Location = New System.Drawing.Point(25, 35)
        Me.Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(40, 16)
        Me.Label.TabIndex = 114
        Me.Label.Text = "銃身"
        '
        'gun_category
        '
        Me.gun_category.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.gun_category.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gun_category.FormattingEnabled = True
        Me.gun_category.Location = New System.Drawing.Point(78, 33)
        Me.gun_category.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.gun_category.Name = "gun_category"
        Me.gun_category.Size = New System.Drawing.Size(120, 23)
        Me.gun_category.TabIndex = 101
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 4)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 15)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "５"
        '
        'bb7
        '
        Me.bb7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.bb7.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb7.FormattingEnabled = True
        Me.bb7.Location = New System.Drawing.Point(395, 2)
        Me.bb7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.bb7.Name = "bb7"
        Me.bb7.Size = New System.Drawing.Size(120, 23)
        Me.bb7.TabIndex = 67
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.joken5)
        Me.Panel5.Controls.Add(Me.bb5)
        Me.Panel5.Controls.Add(Me.z_5)
        Me.Panel5.Controls.Add(Me.y_5)
        Me.Panel5.Controls.Add(Me.x_5)
        Me.Panel5.Controls.Add(Me.category5)
        Me.Panel5.Controls.Add(Me.Bullet5)
        Me.Panel5.Controls.Add(Me.connect5)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel5.Location = New System.Drawing.Point(12, 310)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(529, 63)
        Me.Panel5.TabIndex = 109
        '
        'joken5
        '
        Me.joken5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.joken5.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.joken5.FormattingEnabled = True
        Me.joken5.Location = New System.Drawing.Point(92, 8)
        Me.joken5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.joken5.Name = "joken5"
        Me.joken5.Size = New System.Drawing.Size(136, 23)
        Me.joken5.TabIndex = 37
        '
        'bb5
        '
        Me.bb5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.bb5.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb5.FormattingEnabled = True
        Me.bb5.Location = New System.Drawing.Point(391, 8)
        Me.bb5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.bb5.Name = "bb5"
        Me.bb5.Size = New System.Drawing.Size(120, 23)
        Me.bb5.TabIndex = 43
        '
        'z_5
        '
        Me.z_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.z_5.Location = New System.Drawing.Point(314, 8)
        Me.z_5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.z_5.Name = "z_5"
        Me.z_5.Size = New System.Drawing.Size(34, 19)
        Me.z_5.TabIndex = 4140
        '
        'y_5
        '
        Me.y_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.y_5.Location = New System.Drawing.Point(275, 8)
        Me.y_5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.y_5.Name = "y_5"
        Me.y_5.Size = New System.Drawing.Size(34, 19)
        Me.y_5.TabIndex = 39
        '
        'x_5
        '
        Me.x_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x_5.Location = New System.Drawing.Point(235, 8)
        Me.x_5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.x_5.Name = "x_5"
        Me.x_5.Size = New System.Drawing.Size(34, 19)
        Me.x_5.TabIndex = 38
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(544, 576)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 136
        Me.Button2.Text = "クリア"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'OperationLabel8
        '
        Me.OperationLabel8.AutoSize = True
        Me.OperationLabel8.Location = New System.Drawing.Point(546, 531)
        Me.OperationLabel8.Name = "OperationLabel8"
        Me.OperationLabel8.Size = New System.Drawing.Size(44, 12)
        Me.OperationLabel8.TabIndex = 134
        Me.OperationLabel8.Text = "Label18"
        Me.OperationLabel8.Visible = False
        '
        'OperationLabel7
        '
        Me.OperationLabel7.AutoSize = True
        Me.OperationLabel7.Location = New System.Drawing.Point(546, 470)
        Me.OperationLabel7.Name = "OperationLabel7"
        Me.OperationLabel7.Size = New System.Drawing.Size(44, 12)
        Me.OperationLabel7.TabIndex = 133
        Me.OperationLabel7.Text = "Label18"
        Me.OperationLabel7.Visible = False
        '
        'OperationLabel6
        '
        Me.OperationLabel6.AutoSize = True
        Me.OperationLabel6.Location = New System.Drawing.Point(546, 391)
        Me.OperationLabel6.Name = "OperationLabel6"
        Me.OperationLabel6.Size = New System.Drawing.Size(44, 12)
        Me.OperationLabel6.TabIndex = 132
        Me.OperationLabel6.Text = "Label18"
        Me.OperationLabel6.Visible = False
        '
        'OperationLabel5
        '
        Me.OperationLabel5.AutoSize = True
        Me.OperationLabel5.Location = New System.Drawing.Point(546, 324)
        Me.OperationLabel5.Name = "OperationLabel5"
        Me.OperationLabel5.Size = New System.Drawing.Size(44, 12)
        Me.OperationLabel5.TabIndex = 131
        Me.OperationLabel5.Text = "Label18"
        Me.OperationLabel5.Visible = False
        '
        'OperationLabel4
        '
        Me.OperationLabel4.AutoSize = True
        Me.OperationLabel4.Location = New System.Drawing.Point(558, 271)
        Me.OperationLabel4.Name = "OperationLabel4"
        Me.OperationLabel4.Size = New System.Drawing.Size(44, 12)
        Me.OperationLabel4.TabIndex = 130
        Me.OperationLabel4.Text = "Label18"
        Me.OperationLabel4.Visible = False
        '
        'OperationLabel3
        '
        Me.OperationLabel3.AutoSize = True
        Me.OperationLabel3.Location = New System.Drawing.Point(546, 198)
        Me.OperationLabel3.Name = "OperationLabel3"
        Me.OperationLabel3.Size = New System.Drawing.Size(44, 12)
        Me.OperationLabel3.TabIndex = 129
        Me.OperationLabel3.Text = "Label18"
        Me.OperationLabel3.Visible = False
        '
        'OperationLabel2
        '
        Me.OperationLabel2.AutoSize = True
        Me.OperationLabel2.Location = New System.Drawing.Point(558, 129)
        Me.OperationLabel2.Name = "OperationLabel2"
        Me.OperationLabel2.Size = New System.Drawing.Size(44, 12)
        Me.OperationLabel2.TabIndex = 128
        Me.OperationLabel2.Text = "Label18"
        Me.OperationLabel2.Visible = False
        '
        'OperationLabel1
        '
        Me.OperationLabel1.AutoSize = True
        Me.OperationLabel1.Location = New System.Drawing.Point(558, 75)
        Me.OperationLabel1.Name = "OperationLabel1"
        Me.OperationLabel1.Size = New System.Drawing.Size(44, 12)
        Me.OperationLabel1.TabIndex = 127
        Me.OperationLabel1.Text = "Label18"
        Me.OperationLabel1.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(697, 572)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(175, 23)
        Me.Button1.TabIndex = 119
        Me.Button1.Text = "クリップボードにコピーする"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Bullet_list
        '
        Me.Bullet_list.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bullet_list.FormattingEnabled = True
        Me.Bullet_list.Location = New System.Drawing.Point(101, 577)
        Me.Bullet_list.Name = "Bullet_list"
        Me.Bullet_list.Size = New System.Drawing.Size(330, 23)
        Me.Bullet_list.TabIndex = 117
        Me.Bullet_list.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バレット管理画面ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(884, 26)
        Me.MenuStrip1.TabIndex = 135
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'バレット管理画面ToolStripMenuItem
        '
        Me.バレット管理画面ToolStripMenuItem.Name = "バレット管理画面ToolStripMenuItem"
        Me.バレット管理画面ToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.バレット管理画面ToolStripMenuItem.Text = "バレット管理画面"
        '
        'z_7
        '
        Me.z_7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.z_7.Location = New System.Drawing.Point(313, 2)
        Me.z_7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.z_7.Name = "z_7"
        Me.z_7.Size = New System.Drawing.Size(34, 19)
        Me.z_7.TabIndex = 64
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Controls.Add(Me.joken7)
        Me.Panel7.Controls.Add(Me.bb7)
        Me.Panel7.Controls.Add(Me.z_7)
        Me.Panel7.Controls.Add(Me.y_7)
        Me.Panel7.Controls.Add(Me.x_7)
        Me.Panel7.Controls.Add(Me.category7)
        Me.Panel7.Controls.Add(Me.Bullet7)
        Me.Panel7.Controls.Add(Me.connect7)
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(12, 438)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(529, 58)
        Me.Panel7.TabIndex = 111
        '
        'y_7
        '
        Me.y_7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.y_7.Location = New System.Drawing.Point(273, 2)
        Me.y_7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.y_7.Name = "y_7"
        Me.y_7.Size = New System.Drawing.Size(34, 19)
        Me.y_7.TabIndex = 63
        '
        'x_7
        '
        Me.x_7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x_7.Location = New System.Drawing.Point(234, 2)
        Me.x_7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.x_7.Name = "x_7"
        Me.x_7.Size = New System.Drawing.Size(34, 19)
        Me.x_7.TabIndex = 62
        '
        'category7
        '
        Me.category7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.category7.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.category7.FormattingEnabled = True
        Me.category7.Location = New System.Drawing.Point(0, 32)
        Me.category7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.category7.Name = "category7"
        Me.category7.Size = New System.Drawing.Size(111, 23)
        Me.category7.TabIndex = 65
        '
        'Bullet7
        '
        Me.Bullet7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bullet7.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bullet7.FormattingEnabled = True
        Me.Bullet7.Location = New System.Drawing.Point(115, 32)
        Me.Bullet7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Bullet7.Name = "Bullet7"
        Me.Bullet7.Size = New System.Drawing.Size(243, 23)
        Me.Bullet7.TabIndex = 66
        '
        'connect7
        '
        Me.connect7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.connect7.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.connect7.FormattingEnabled = True
        Me.connect7.Location = New System.Drawing.Point(23, 2)
        Me.connect7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.connect7.Name = "connect7"
        Me.connect7.Size = New System.Drawing.Size(59, 23)
        Me.connect7.TabIndex = 60
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(2, 5)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 15)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "７"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 603)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(884, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 116
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.joken6)
        Me.Panel6.Controls.Add(Me.bb6)
        Me.Panel6.Controls.Add(Me.z_6)
        Me.Panel6.Controls.Add(Me.y_6)
        Me.Panel6.Controls.Add(Me.x_6)
        Me.Panel6.Controls.Add(Me.category6)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.Bullet6)
        Me.Panel6.Controls.Add(Me.connect6)
        Me.Panel6.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(12, 375)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(528, 61)
        Me.Panel6.TabIndex = 110
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(359, 35)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 15)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "子接続："
        '
        'joken6
        '
        Me.joken6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.joken6.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.joken6.FormattingEnabled = True
        Me.joken6.Location = New System.Drawing.Point(91, 3)
        Me.joken6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.joken6.Name = "joken6"
        Me.joken6.Size = New System.Drawing.Size(136, 23)
        Me.joken6.TabIndex = 45
        '
        'bb6
        '
        Me.bb6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.bb6.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb6.FormattingEnabled = True
        Me.bb6.Location = New System.Drawing.Point(393, 5)
        Me.bb6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.bb6.Name = "bb6"
        Me.bb6.Size = New System.Drawing.Size(120, 23)
        Me.bb6.TabIndex = 51
        '
        'z_6
        '
        Me.z_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.z_6.Location = New System.Drawing.Point(314, 4)
        Me.z_6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.z_6.Name = "z_6"
        Me.z_6.Size = New System.Drawing.Size(34, 19)
        Me.z_6.TabIndex = 48
        '
        'y_6
        '
        Me.y_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.y_6.Location = New System.Drawing.Point(273, 4)
        Me.y_6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.y_6.Name = "y_6"
        Me.y_6.Size = New System.Drawing.Size(34, 19)
        Me.y_6.TabIndex = 47
        '
        'x_6
        '
        Me.x_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x_6.Location = New System.Drawing.Point(234, 4)
        Me.x_6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.x_6.Name = "x_6"
        Me.x_6.Size = New System.Drawing.Size(34, 19)
        Me.x_6.TabIndex = 46
        '
        'category6
        '
        Me.category6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.category6.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.category6.FormattingEnabled = True
        Me.category6.Location = New System.Drawing.Point(1, 32)
        Me.category6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.category6.Name = "category6"
        Me.category6.Size = New System.Drawing.Size(111, 23)
        Me.category6.TabIndex = 49
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.joken8)
        Me.Panel8.Controls.Add(Me.bb8)
        Me.Panel8.Controls.Add(Me.z_8)
        Me.Panel8.Controls.Add(Me.y_8)
        Me.Panel8.Controls.Add(Me.x_8)
        Me.Panel8.Controls.Add(Me.category8)
        Me.Panel8.Controls.Add(Me.Label16)
        Me.Panel8.Controls.Add(Me.Bullet8)
        Me.Panel8.Controls.Add(Me.connect8)
        Me.Panel8.Controls.Add(Me.damage8)
        Me.Panel8.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel8.Location = New System.Drawing.Point(12, 498)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(529, 72)
        Me.Panel8.TabIndex = 112
        '
        'x_8
        '
        Me.x_8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x_8.Location = New System.Drawing.Point(234, 4)
        Me.x_8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.x_8.Name = "x_8"
        Me.x_8.Size = New System.Drawing.Size(34, 19)
        Me.x_8.TabIndex = 44
        '
        'category8
        '
        Me.category8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.category8.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.category8.FormattingEnabled = True
        Me.category8.Location = New System.Drawing.Point(0, 33)
        Me.category8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.category8.Name = "category8"
        Me.category8.Size = New System.Drawing.Size(111, 23)
        Me.category8.TabIndex = 47
        '
        'damage8
        '
        Me.damage8.AutoSize = True
        Me.damage8.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.damage8.Location = New System.Drawing.Point(422, 0)
        Me.damage8.Name = "damage8"
        Me.damage8.Size = New System.Drawing.Size(62, 15)
        Me.damage8.TabIndex = 87
        Me.damage8.Text = "damage1"
        Me.damage8.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(358, 41)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "子接続："
        '
        'joken2
        '
        Me.joken2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.joken2.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.joken2.FormattingEnabled = True
        Me.joken2.Location = New System.Drawing.Point(91, 9)
        Me.joken2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.joken2.Name = "joken2"
        Me.joken2.Size = New System.Drawing.Size(136, 23)
        Me.joken2.TabIndex = 13
        '
        'bb2
        '
        Me.bb2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.bb2.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb2.FormattingEnabled = True
        Me.bb2.Location = New System.Drawing.Point(390, 9)
        Me.bb2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.bb2.Name = "bb2"
        Me.bb2.Size = New System.Drawing.Size(120, 23)
        Me.bb2.TabIndex = 19
        '
        'bb4
        '
        Me.bb4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.bb4.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb4.FormattingEnabled = True
        Me.bb4.Location = New System.Drawing.Point(391, 4)
        Me.bb4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.bb4.Name = "bb4"
        Me.bb4.Size = New System.Drawing.Size(120, 23)
        Me.bb4.TabIndex = 35
        '
        'z_2
        '
        Me.z_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.z_2.Location = New System.Drawing.Point(313, 9)
        Me.z_2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.z_2.Name = "z_2"
        Me.z_2.Size = New System.Drawing.Size(34, 19)
        Me.z_2.TabIndex = 16
        '
        'y_2
        '
        Me.y_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.y_2.Location = New System.Drawing.Point(272, 9)
        Me.y_2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.y_2.Name = "y_2"
        Me.y_2.Size = New System.Drawing.Size(34, 19)
        Me.y_2.TabIndex = 15
        '
        'x_2
        '
        Me.x_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x_2.Location = New System.Drawing.Point(233, 9)
        Me.x_2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.x_2.Name = "x_2"
        Me.x_2.Size = New System.Drawing.Size(34, 19)
        Me.x_2.TabIndex = 14
        '
        'category2
        '
        Me.category2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.category2.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.category2.FormattingEnabled = True
        Me.category2.Location = New System.Drawing.Point(0, 39)
        Me.category2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.category2.Name = "category2"
        Me.category2.Size = New System.Drawing.Size(111, 23)
        Me.category2.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(2, 3)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 15)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "２"
        '
        'Bullet2
        '
        Me.Bullet2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bullet2.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bullet2.FormattingEnabled = True
        Me.Bullet2.Location = New System.Drawing.Point(114, 38)
        Me.Bullet2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Bullet2.Name = "Bullet2"
        Me.Bullet2.Size = New System.Drawing.Size(239, 23)
        Me.Bullet2.TabIndex = 18
        '
        'connect2
        '
        Me.connect2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.connect2.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.connect2.FormattingEnabled = True
        Me.connect2.Location = New System.Drawing.Point(23, 9)
        Me.connect2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.connect2.Name = "connect2"
        Me.connect2.Size = New System.Drawing.Size(58, 23)
        Me.connect2.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(405, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 15)
        Me.Label8.TabIndex = 138
        Me.Label8.Text = "OP"
        '
        'damage1
        '
        Me.damage1.AutoSize = True
        Me.damage1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.damage1.Location = New System.Drawing.Point(557, 97)
        Me.damage1.Name = "damage1"
        Me.damage1.Size = New System.Drawing.Size(62, 15)
        Me.damage1.TabIndex = 113
        Me.damage1.Text = "damage1"
        Me.damage1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(358, 38)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "子接続："
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.joken3)
        Me.Panel3.Controls.Add(Me.bb3)
        Me.Panel3.Controls.Add(Me.z_3)
        Me.Panel3.Controls.Add(Me.y_3)
        Me.Panel3.Controls.Add(Me.x_3)
        Me.Panel3.Controls.Add(Me.category3)
        Me.Panel3.Controls.Add(Me.Bullet3)
        Me.Panel3.Controls.Add(Me.connect3)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(13, 187)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(528, 58)
        Me.Panel3.TabIndex = 107
        '
        'joken3
        '
        Me.joken3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.joken3.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.joken3.FormattingEnabled = True
        Me.joken3.Location = New System.Drawing.Point(90, 3)
        Me.joken3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.joken3.Name = "joken3"
        Me.joken3.Size = New System.Drawing.Size(136, 23)
        Me.joken3.TabIndex = 21
        '
        'bb3
        '
        Me.bb3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.bb3.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb3.FormattingEnabled = True
        Me.bb3.Location = New System.Drawing.Point(390, 3)
        Me.bb3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.bb3.Name = "bb3"
        Me.bb3.Size = New System.Drawing.Size(120, 23)
        Me.bb3.TabIndex = 27
        '
        'z_3
        '
        Me.z_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.z_3.Location = New System.Drawing.Point(314, 3)
        Me.z_3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.z_3.Name = "z_3"
        Me.z_3.Size = New System.Drawing.Size(34, 19)
        Me.z_3.TabIndex = 24
        '
        'y_3
        '
        Me.y_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.y_3.Location = New System.Drawing.Point(274, 3)
        Me.y_3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.y_3.Name = "y_3"
        Me.y_3.Size = New System.Drawing.Size(34, 19)
        Me.y_3.TabIndex = 23
        '
        'x_3
        '
        Me.x_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x_3.Location = New System.Drawing.Point(233, 3)
        Me.x_3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.x_3.Name = "x_3"
        Me.x_3.Size = New System.Drawing.Size(34, 19)
        Me.x_3.TabIndex = 22
        '
        'category3
        '
        Me.category3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.category3.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.category3.FormattingEnabled = True
        Me.category3.Location = New System.Drawing.Point(0, 35)
        Me.category3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.category3.Name = "category3"
        Me.category3.Size = New System.Drawing.Size(111, 23)
        Me.category3.TabIndex = 25
        '
        'Bullet3
        '
        Me.Bullet3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bullet3.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bullet3.FormattingEnabled = True
        Me.Bullet3.Location = New System.Drawing.Point(114, 35)
        Me.Bullet3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Bullet3.Name = "Bullet3"
        Me.Bullet3.Size = New System.Drawing.Size(242, 23)
        Me.Bullet3.TabIndex = 26
        '
        'connect3
        '
        Me.connect3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.connect3.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.connect3.FormattingEnabled = True
        Me.connect3.Location = New System.Drawing.Point(23, 3)
        Me.connect3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.connect3.Name = "connect3"
        Me.connect3.Size = New System.Drawing.Size(58, 23)
        Me.connect3.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(2, 3)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 15)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "３"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(359, 38)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 15)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "子接続："
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.joken4)
        Me.Panel4.Controls.Add(Me.bb4)
        Me.Panel4.Controls.Add(Me.z_4)
        Me.Panel4.Controls.Add(Me.y_4)
        Me.Panel4.Controls.Add(Me.x_4)
        Me.Panel4.Controls.Add(Me.category4)
        Me.Panel4.Controls.Add(Me.Bullet4)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.connect4)
        Me.Panel4.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.Location = New System.Drawing.Point(12, 247)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(541, 64)
        Me.Panel4.TabIndex = 108
        '
        'joken4
        '
        Me.joken4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.joken4.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.joken4.FormattingEnabled = True
        Me.joken4.Location = New System.Drawing.Point(91, 4)
        Me.joken4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.joken4.Name = "joken4"
        Me.joken4.Size = New System.Drawing.Size(136, 23)
        Me.joken4.TabIndex = 29
        '
        'z_4
        '
        Me.z_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.z_4.Location = New System.Drawing.Point(313, 4)
        Me.z_4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.z_4.Name = "z_4"
        Me.z_4.Size = New System.Drawing.Size(34, 19)
        Me.z_4.TabIndex = 32
        '
        'y_4
        '
        Me.y_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.y_4.Location = New System.Drawing.Point(272, 4)
        Me.y_4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.y_4.Name = "y_4"
        Me.y_4.Size = New System.Drawing.Size(34, 19)
        Me.y_4.TabIndex = 31
        '
        'x_4
        '
        Me.x_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x_4.Location = New System.Drawing.Point(233, 4)
        Me.x_4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.x_4.Name = "x_4"
        Me.x_4.Size = New System.Drawing.Size(34, 19)
        Me.x_4.TabIndex = 30
        '
        'category4
        '
        Me.category4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.category4.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.category4.FormattingEnabled = True
        Me.category4.Location = New System.Drawing.Point(1, 35)
        Me.category4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.category4.Name = "category4"
        Me.category4.Size = New System.Drawing.Size(111, 23)
        Me.category4.TabIndex = 33
        '
        'Bullet4
        '
        Me.Bullet4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bullet4.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bullet4.FormattingEnabled = True
        Me.Bullet4.Location = New System.Drawing.Point(115, 35)
        Me.Bullet4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Bullet4.Name = "Bullet4"
        Me.Bullet4.Size = New System.Drawing.Size(242, 23)
        Me.Bullet4.TabIndex = 34
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(2, 4)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 15)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "４"
        '
        'connect4
        '
        Me.connect4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.connect4.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.connect4.FormattingEnabled = True
        Me.connect4.Location = New System.Drawing.Point(24, 4)
        Me.connect4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.connect4.Name = "connect4"
        Me.connect4.Size = New System.Drawing.Size(58, 23)
        Me.connect4.TabIndex = 28
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.joken2)
        Me.Panel2.Controls.Add(Me.bb2)
        Me.Panel2.Controls.Add(Me.z_2)
        Me.Panel2.Controls.Add(Me.y_2)
        Me.Panel2.Controls.Add(Me.x_2)
        Me.Panel2.Controls.Add(Me.category2)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Bullet2)
        Me.Panel2.Controls.Add(Me.connect2)
        Me.Panel2.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(13, 120)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(540, 65)
        Me.Panel2.TabIndex = 106
        '
        'damage6
        '
        Me.damage6.AutoSize = True
        Me.damage6.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.damage6.Location = New System.Drawing.Point(545, 347)
        Me.damage6.Name = "damage6"
        Me.damage6.Size = New System.Drawing.Size(62, 15)
        Me.damage6.TabIndex = 125
        Me.damage6.Text = "damage1"
        Me.damage6.Visible = False
        '
        'damage5
        '
        Me.damage5.AutoSize = True
        Me.damage5.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.damage5.Location = New System.Drawing.Point(545, 290)
        Me.damage5.Name = "damage5"
        Me.damage5.Size = New System.Drawing.Size(62, 15)
        Me.damage5.TabIndex = 124
        Me.damage5.Text = "damage1"
        Me.damage5.Visible = False
        '
        'Result
        '
        Me.Result.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Result.Location = New System.Drawing.Point(535, 65)
        Me.Result.Name = "Result"
        Me.Result.ReadOnly = True
        Me.Result.Size = New System.Drawing.Size(345, 501)
        Me.Result.TabIndex = 118
        Me.Result.Text = ""
        Me.Result.WordWrap = False
        '
        'damage7
        '
        Me.damage7.AutoSize = True
        Me.damage7.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.damage7.Location = New System.Drawing.Point(545, 415)
        Me.damage7.Name = "damage7"
        Me.damage7.Size = New System.Drawing.Size(62, 15)
        Me.damage7.TabIndex = 126
        Me.damage7.Text = "damage1"
        Me.damage7.Visible = False
        '
        'Bullet_name
        '
        Me.Bullet_name.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bullet_name.Location = New System.Drawing.Point(535, 29)
        Me.Bullet_name.Name = "Bullet_name"
        Me.Bullet_name.Size = New System.Drawing.Size(242, 22)
        Me.Bullet_name.TabIndex = 100
        '
        'Bullet_category
        '
        Me.Bullet_category.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bullet_category.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bullet_category.FormattingEnabled = True
        Me.Bullet_category.Location = New System.Drawing.Point(222, 33)
        Me.Bullet_category.Name = "Bullet_category"
        Me.Bullet_category.Size = New System.Drawing.Size(99, 23)
        Me.Bullet_category.TabIndex = 102
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(783, 28)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(97, 23)
        Me.Button10.TabIndex = 104
        Me.Button10.Text = "バレット登録"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'damage4
        '
        Me.damage4.AutoSize = True
        Me.damage4.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.damage4.Location = New System.Drawing.Point(467, 250)
        Me.damage4.Name = "damage4"
        Me.damage4.Size = New System.Drawing.Size(62, 15)
        Me.damage4.TabIndex = 122
        Me.damage4.Text = "damage1"
        Me.damage4.Visible = False
        '
        'damage3
        '
        Me.damage3.AutoSize = True
        Me.damage3.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.damage3.Location = New System.Drawing.Point(467, 198)
        Me.damage3.Name = "damage3"
        Me.damage3.Size = New System.Drawing.Size(62, 15)
        Me.damage3.TabIndex = 121
        Me.damage3.Text = "damage1"
        Me.damage3.Visible = False
        '
        'damage2
        '
        Me.damage2.AutoSize = True
        Me.damage2.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.damage2.Location = New System.Drawing.Point(468, 147)
        Me.damage2.Name = "damage2"
        Me.damage2.Size = New System.Drawing.Size(62, 15)
        Me.damage2.TabIndex = 120
        Me.damage2.Text = "damage1"
        Me.damage2.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(12, 580)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 15)
        Me.Label17.TabIndex = 123
        Me.Label17.Text = "バレットセット"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(697, 431)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(175, 112)
        Me.PictureBox1.TabIndex = 54
        Me.PictureBox1.TabStop = False
        '
        'BulletEditorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 625)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Result)
        Me.Controls.Add(Me.Bullet_OP)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label)
        Me.Controls.Add(Me.gun_category)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.OperationLabel8)
        Me.Controls.Add(Me.OperationLabel7)
        Me.Controls.Add(Me.OperationLabel6)
        Me.Controls.Add(Me.OperationLabel5)
        Me.Controls.Add(Me.OperationLabel4)
        Me.Controls.Add(Me.OperationLabel3)
        Me.Controls.Add(Me.OperationLabel2)
        Me.Controls.Add(Me.OperationLabel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Bullet_list)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.damage1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.damage6)
        Me.Controls.Add(Me.damage5)
        Me.Controls.Add(Me.damage7)
        Me.Controls.Add(Me.Bullet_name)
        Me.Controls.Add(Me.Bullet_category)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.damage4)
        Me.Controls.Add(Me.damage3)
        Me.Controls.Add(Me.damage2)
        Me.Controls.Add(Me.Label17)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "BulletEditorForm"
        Me.Text = "GE2RB バレットエディタγ  Ver0.1"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
