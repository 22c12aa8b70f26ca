<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class weapon_tree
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.weaponList = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.series = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.category_sub = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.category1 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "装備名"
        '
        'weaponList
        '
        Me.weaponList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.weaponList.FormattingEnabled = True
        Me.weaponList.Location = New System.Drawing.Point(11, 128)
        Me.weaponList.Name = "weaponList"
        Me.weaponList.Size = New System.Drawing.Size(222, 20)
        Me.weaponList.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(110, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 12)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "装備小カテゴリ"
        '
        'series
        '
        Me.series.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.series.FormattingEnabled = True
        Me.series.Location = New System.Drawing.Point(11, 79)
        Me.series.Name = "series"
        Me.series.Size = New System.Drawing.Size(222, 20)
        Me.series.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 12)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "装備ジャンル（素材など）"
        '
        'category_sub
        '
        Me.category_sub.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.category_sub.FormattingEnabled = True
        Me.category_sub.Location = New System.Drawing.Point(112, 29)
        Me.category_sub.Name = "category_sub"
        Me.category_sub.Size = New System.Drawing.Size(121, 20)
        Me.category_sub.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "装備大カテゴリ"
        '
        'category1
        '
        Me.category1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.category1.FormattingEnabled = True
        Me.category1.Location = New System.Drawing.Point(9, 29)
        Me.category1.Name = "category1"
        Me.category1.Size = New System.Drawing.Size(86, 20)
        Me.category1.TabIndex = 8
        '
        'weapon_tree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 368)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.weaponList)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.series)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.category_sub)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.category1)
        Me.Name = "weapon_tree"
        Me.Text = "weapon_tree"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents weaponList As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents series As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents category_sub As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents category1 As System.Windows.Forms.ComboBox
End Class
