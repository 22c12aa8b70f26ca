' Partial form class that declares menu items, three checked list boxes, a check box and public
' string and integer fields, and releases its component container when disposed; other parts of
' Form1 share these fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are declared WithEvents, Handles clauses elsewhere in Form1 bind to whatever
    ''' control is currently assigned, so reassigning a field moves its handlers.
    ''' </summary>
    Friend WithEvents 神機データ呼出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents データ追加ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents スキル一覧ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 遺された神機登録ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 神機データ引継ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents sword_skill As System.Windows.Forms.CheckedListBox
    Friend WithEvents gun_skill As System.Windows.Forms.CheckedListBox
    Friend WithEvents shield_skill As System.Windows.Forms.CheckedListBox

    ''' <summary>
    ''' Public fields any holder of the form can read or overwrite; each stays Nothing until
    ''' assigned.
    ''' </summary>
    Public sword_pass As String
    Public gun_pass As String
    Public shield_pass As String
    Public skill_pass As String
    Public unit_pass As String
    Public ex_skill_pass As String
    Public parts_pass As String
    Public ba_pass As String
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Public max_skill_slot As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' Managed components are released only when disposing is True, never on the finalizer
            ' path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
