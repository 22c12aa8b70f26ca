<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class have_jinki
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.genre = New System.Windows.Forms.ComboBox()
        Me.category = New System.Windows.Forms.ComboBox()
        Me.rank = New System.Windows.Forms.ComboBox()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.SuspendLayout()
        '
        'genre
        '
        Me.genre.FormattingEnabled = True
        Me.genre.Location = New System.Drawing.Point(13, 13)
        Me.genre.Name = "genre"
        Me.genre.Size = New System.Drawing.Size(121, 20)
        Me.genre.TabIndex = 0
        '
        'category
        '
        Me.category.FormattingEnabled = True
        Me.category.Location = New System.Drawing.Point(13, 40)
        Me.category.Name = "category"
        Me.category.Size = New System.Drawing.Size(121, 20)
        Me.category.TabIndex = 1
        '
        'rank
        '
        Me.rank.FormattingEnabled = True
        Me.rank.Location = New System.Drawing.Point(141, 40)
        Me.rank.Name = "rank"
        Me.rank.Size = New System.Drawing.Size(59, 20)
        Me.rank.TabIndex = 2
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(13, 67)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(283, 270)
        Me.CheckedListBox1.TabIndex = 3
        '
        'have_jinki
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(308, 368)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Controls.Add(Me.rank)
        Me.Controls.Add(Me.category)
        Me.Controls.Add(Me.genre)
        Me.Name = "have_jinki"
        Me.Text = "have_jinki"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents genre As System.Windows.Forms.ComboBox
    Friend WithEvents category As System.Windows.Forms.ComboBox
    Friend WithEvents rank As System.Windows.Forms.ComboBox
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
End Class
