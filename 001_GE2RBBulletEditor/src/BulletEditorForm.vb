' A Windows Forms form whose class holds the control fields, its disposal and per-instance grid
' arrays; the constructor runs InitializeComponent before anything else uses those controls.
' Dispose releases the components container only during explicit disposal, then always hands off
' to the base form. Two string and object arrays are paired with count fields that equal their
' upper bounds.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BulletEditorForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally keeps MyBase.Dispose running even if disposing the container throws.
        Try
            ' Managed components are released only on explicit disposal; a finalizer call passes
            ' disposing False and skips them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls; the numbered groups (3, 4) repeat
    ''' one identical set of combo and text boxes.
    ''' </summary>
    Friend WithEvents damage1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents joken3 As System.Windows.Forms.ComboBox
    Friend WithEvents bb3 As System.Windows.Forms.ComboBox
    Friend WithEvents z_3 As System.Windows.Forms.TextBox
    Friend WithEvents y_3 As System.Windows.Forms.TextBox
    Friend WithEvents x_3 As System.Windows.Forms.TextBox
    Friend WithEvents category3 As System.Windows.Forms.ComboBox
    Friend WithEvents Bullet3 As System.Windows.Forms.ComboBox
    Friend WithEvents connect3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents joken4 As System.Windows.Forms.ComboBox
    Friend WithEvents z_4 As System.Windows.Forms.TextBox
    Friend WithEvents y_4 As System.Windows.Forms.TextBox
    Friend WithEvents x_4 As System.Windows.Forms.TextBox
    Friend WithEvents category4 As System.Windows.Forms.ComboBox
    Friend WithEvents Bullet4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents connect4 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents damage6 As System.Windows.Forms.Label
    Friend WithEvents damage5 As System.Windows.Forms.Label
    Friend WithEvents Result As System.Windows.Forms.RichTextBox
    Friend WithEvents damage7 As System.Windows.Forms.Label
    Friend WithEvents Bullet_name As System.Windows.Forms.TextBox
    Friend WithEvents Bullet_category As System.Windows.Forms.ComboBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents damage4 As System.Windows.Forms.Label
    Friend WithEvents damage3 As System.Windows.Forms.Label
    Friend WithEvents damage2 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Starts at zero for each new form instance.
    ''' </summary>
    Dim connect_flag As Integer = 0
    ''' <summary>
    ''' VB bounds are upper indices, so this is 1747 rows by 12 columns, rows 0 to 1746.
    ''' </summary>
    Dim data_set(1746, 11) As String
    ''' <summary>
    ''' Matches the upper row bound of data_set, not its row count of 1747.
    ''' </summary>
    Dim DATA_COUNT As Integer = 1746
    ''' <summary>
    ''' 45 rows by 7 columns of Object, rows 0 to 44, matching BB_COUNT.
    ''' </summary>
    Dim bb_set(44, 6) As Object
    Dim BB_COUNT As Integer = 44

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
