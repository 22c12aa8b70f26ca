<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class full_set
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(full_set))
    Me.DataGridView1 = New System.Windows.Forms.DataGridView()
    Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.TextBox1 = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.TextBox2 = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.TextBox3 = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.TextBox4 = New System.Windows.Forms.TextBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.TextBox5 = New System.Windows.Forms.TextBox()
    Me.TextBox6 = New System.Windows.Forms.TextBox()
    Me.TextBox7 = New System.Windows.Forms.TextBox()
    Me.TextBox8 = New System.Windows.Forms.TextBox()
    Me.TextBox9 = New System.Windows.Forms.TextBox()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
    Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
    Me.ComboBox1 = New System.Windows.Forms.ComboBox()
    CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.StatusStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'DataGridView1
    '
    Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9})
    Me.DataGridView1.Location = New System.Drawing.Point(13, 13)
    Me.DataGridView1.Name = "DataGridView1"
    Me.DataGridView1.RowTemplate.Height = 21
    Me.DataGridView1.Size = New System.Drawing.Size(411, 150)
    Me.DataGridView1.TabIndex = 0
    '
    'Column1
    '
    Me.Column1.HeaderText = "SkillName"
    Me.Column1.Name = "Column1"
    '
    'Column2
    '
    Me.Column2.HeaderText = "Skill1"
    Me.Column2.Name = "Column2"
    '
    'Column3
    '
    Me.Column3.HeaderText = "lv変動値"
    Me.Column3.Name = "Column3"
    '
    'Column4
    '
    Me.Column4.HeaderText = "Skill2"
    Me.Column4.Name = "Column4"
    '
    'Column5
    '
    Me.Column5.HeaderText = "lv変動値"
    Me.Column5.Name = "Column5"
    '
    'Column6
    '
    Me.Column6.HeaderText = "skill3"
    Me.Column6.Name = "Column6"
    '
    'Column7
    '
    Me.Column7.HeaderText = "lv変動値"
    Me.Column7.Name = "Column7"
    '
    'Column8
    '
    Me.Column8.HeaderText = "skill4"
    Me.Column8.Name = "Column8"
    '
    'Column9
    '
    Me.Column9.HeaderText = "lv変動値"
    Me.Column9.Name = "Column9"
    '
    'TextBox1
    '
    Me.TextBox1.Location = New System.Drawing.Point(63, 170)
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.Size = New System.Drawing.Size(312, 19)
    Me.TextBox1.TabIndex = 1
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(11, 173)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(46, 12)
    Me.Label1.TabIndex = 2
    Me.Label1.Text = "スキル名"
    '
    'TextBox2
    '
    Me.TextBox2.Location = New System.Drawing.Point(63, 196)
    Me.TextBox2.Name = "TextBox2"
    Me.TextBox2.Size = New System.Drawing.Size(100, 19)
    Me.TextBox2.TabIndex = 3
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(15, 199)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(42, 12)
    Me.Label2.TabIndex = 4
    Me.Label2.Text = "スキル１"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(15, 224)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(42, 12)
    Me.Label3.TabIndex = 6
    Me.Label3.Text = "スキル２"
    '
    'TextBox3
    '
    Me.TextBox3.Location = New System.Drawing.Point(63, 221)
    Me.TextBox3.Name = "TextBox3"
    Me.TextBox3.Size = New System.Drawing.Size(100, 19)
    Me.TextBox3.TabIndex = 5
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(15, 249)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(42, 12)
    Me.Label4.TabIndex = 8
    Me.Label4.Text = "スキル３"
    '
    'TextBox4
    '
    Me.TextBox4.Location = New System.Drawing.Point(63, 246)
    Me.TextBox4.Name = "TextBox4"
    Me.TextBox4.Size = New System.Drawing.Size(100, 19)
    Me.TextBox4.TabIndex = 7
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(15, 274)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(42, 12)
    Me.Label5.TabIndex = 10
    Me.Label5.Text = "スキル４"
    '
    'TextBox5
    '
    Me.TextBox5.Location = New System.Drawing.Point(63, 271)
    Me.TextBox5.Name = "TextBox5"
    Me.TextBox5.Size = New System.Drawing.Size(100, 19)
    Me.TextBox5.TabIndex = 9
    '
    'TextBox6
    '
    Me.TextBox6.Location = New System.Drawing.Point(169, 196)
    Me.TextBox6.Name = "TextBox6"
    Me.TextBox6.Size = New System.Drawing.Size(54, 19)
    Me.TextBox6.TabIndex = 4
    Me.TextBox6.Text = "1"
    '
    'TextBox7
    '
    Me.TextBox7.Location = New System.Drawing.Point(169, 221)
    Me.TextBox7.Name = "TextBox7"
    Me.TextBox7.Size = New System.Drawing.Size(54, 19)
    Me.TextBox7.TabIndex = 6
    '
    'TextBox8
    '
    Me.TextBox8.Location = New System.Drawing.Point(169, 246)
    Me.TextBox8.Name = "TextBox8"
    Me.TextBox8.Size = New System.Drawing.Size(54, 19)
    Me.TextBox8.TabIndex = 8
    '
    'TextBox9
    '
    Me.TextBox9.Location = New System.Drawing.Point(169, 271)
    Me.TextBox9.Name = "TextBox9"
    Me.TextBox9.Size = New System.Drawing.Size(54, 19)
    Me.TextBox9.TabIndex = 10
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(349, 274)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(75, 23)
    Me.Button1.TabIndex = 15
    Me.Button1.Text = "登録"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'StatusStrip1
    '
    Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
    Me.StatusStrip1.Location = New System.Drawing.Point(0, 314)
    Me.StatusStrip1.Name = "StatusStrip1"
    Me.StatusStrip1.Size = New System.Drawing.Size(436, 22)
    Me.StatusStrip1.SizingGrip = False
    Me.StatusStrip1.TabIndex = 16
    Me.StatusStrip1.Text = "StatusStrip1"
    '
    'ToolStripStatusLabel1
    '
    Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
    Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
    '
    'ComboBox1
    '
    Me.ComboBox1.FormattingEnabled = True
    Me.ComboBox1.Location = New System.Drawing.Point(254, 196)
    Me.ComboBox1.Name = "ComboBox1"
    Me.ComboBox1.Size = New System.Drawing.Size(121, 20)
    Me.ComboBox1.TabIndex = 17
    '
    'full_set
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(436, 336)
    Me.Controls.Add(Me.ComboBox1)
    Me.Controls.Add(Me.StatusStrip1)
    Me.Controls.Add(Me.Button1)
    Me.Controls.Add(Me.TextBox9)
    Me.Controls.Add(Me.TextBox8)
    Me.Controls.Add(Me.TextBox7)
    Me.Controls.Add(Me.TextBox6)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.TextBox5)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.TextBox4)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.TextBox3)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.TextBox2)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.TextBox1)
    Me.Controls.Add(Me.DataGridView1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "full_set"
    Me.Text = "複合スキル登録画面(テスト版)"
    CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.StatusStrip1.ResumeLayout(False)
    Me.StatusStrip1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
  Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
  Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
  Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
  Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
  Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
  Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
End Class
