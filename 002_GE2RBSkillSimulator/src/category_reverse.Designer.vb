<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class category_reverse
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(category_reverse))
        Me.category1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.category_sub = New System.Windows.Forms.ComboBox
        Me.series = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.weaponList = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'category1
        '
        Me.category1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.category1.FormattingEnabled = True
        Me.category1.Location = New System.Drawing.Point(12, 50)
        Me.category1.Name = "category1"
        Me.category1.Size = New System.Drawing.Size(86, 20)
        Me.category1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "装備大カテゴリ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "装備ジャンル（素材など）"
        '
        'category_sub
        '
        Me.category_sub.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.category_sub.FormattingEnabled = True
        Me.category_sub.Location = New System.Drawing.Point(115, 50)
        Me.category_sub.Name = "category_sub"
        Me.category_sub.Size = New System.Drawing.Size(121, 20)
        Me.category_sub.TabIndex = 2
        '
        'series
        '
        Me.series.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.series.FormattingEnabled = True
        Me.series.Location = New System.Drawing.Point(14, 100)
        Me.series.Name = "series"
        Me.series.Size = New System.Drawing.Size(222, 20)
        Me.series.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(113, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "装備小カテゴリ"
        '
        'weaponList
        '
        Me.weaponList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.weaponList.FormattingEnabled = True
        Me.weaponList.Location = New System.Drawing.Point(14, 149)
        Me.weaponList.Name = "weaponList"
        Me.weaponList.Size = New System.Drawing.Size(222, 20)
        Me.weaponList.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "装備名"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(161, 228)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "反映する"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 206)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "ランク："
        '
        'category_reverse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(248, 263)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.weaponList)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.series)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.category_sub)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.category1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "category_reverse"
        Me.Text = "category_reverse"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents category1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents category_sub As System.Windows.Forms.ComboBox
    Friend WithEvents series As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents weaponList As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
