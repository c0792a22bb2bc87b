<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.新しいスケジュールToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.昨日の日程ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.今日の日程ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.明日の日程ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.日付指定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.予定の削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.システムToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.常に手前に表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.予定の再読み込みToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Size = New System.Drawing.Size(284, 262)
        Me.ListBox1.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新しいスケジュールToolStripMenuItem, Me.ToolStripSeparator1, Me.昨日の日程ToolStripMenuItem, Me.今日の日程ToolStripMenuItem, Me.明日の日程ToolStripMenuItem, Me.日付指定ToolStripMenuItem, Me.ToolStripSeparator2, Me.予定の削除ToolStripMenuItem, Me.ToolStripSeparator3, Me.システムToolStripMenuItem, Me.終了ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(185, 220)
        '
        '新しいスケジュールToolStripMenuItem
        '
        Me.新しいスケジュールToolStripMenuItem.Name = "新しいスケジュールToolStripMenuItem"
        Me.新しいスケジュールToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.新しいスケジュールToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.新しいスケジュールToolStripMenuItem.Text = "新しい予定"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(181, 6)
        '
        '昨日の日程ToolStripMenuItem
        '
        Me.昨日の日程ToolStripMenuItem.Name = "昨日の日程ToolStripMenuItem"
        Me.昨日の日程ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.昨日の日程ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.昨日の日程ToolStripMenuItem.Text = "昨日の予定"
        '
        '今日の日程ToolStripMenuItem
        '
        Me.今日の日程ToolStripMenuItem.Name = "今日の日程ToolStripMenuItem"
        Me.今日の日程ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.今日の日程ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.今日の日程ToolStripMenuItem.Text = "今日の予定"
        '
        '明日の日程ToolStripMenuItem
        '
        Me.明日の日程ToolStripMenuItem.Name = "明日の日程ToolStripMenuItem"
        Me.明日の日程ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.明日の日程ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.明日の日程ToolStripMenuItem.Text = "明日の予定"
        '
        '日付指定ToolStripMenuItem
        '
        Me.日付指定ToolStripMenuItem.Name = "日付指定ToolStripMenuItem"
        Me.日付指定ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.日付指定ToolStripMenuItem.Text = "日付指定"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(181, 6)
        '
        '予定の削除ToolStripMenuItem
        '
        Me.予定の削除ToolStripMenuItem.Name = "予定の削除ToolStripMenuItem"
        Me.予定の削除ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.予定の削除ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.予定の削除ToolStripMenuItem.Text = "予定の削除"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(181, 6)
        '
        'システムToolStripMenuItem
        '
        Me.システムToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.常に手前に表示ToolStripMenuItem, Me.バージョン情報ToolStripMenuItem, Me.予定の再読み込みToolStripMenuItem})
        Me.システムToolStripMenuItem.Name = "システムToolStripMenuItem"
        Me.システムToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.システムToolStripMenuItem.Text = "システム"
        '
        '常に手前に表示ToolStripMenuItem
        '
        Me.常に手前に表示ToolStripMenuItem.Checked = True
        Me.常に手前に表示ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.常に手前に表示ToolStripMenuItem.Name = "常に手前に表示ToolStripMenuItem"
        Me.常に手前に表示ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.常に手前に表示ToolStripMenuItem.Text = "常に手前に表示"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報"
        '
        '予定の再読み込みToolStripMenuItem
        '
        Me.予定の再読み込みToolStripMenuItem.Name = "予定の再読み込みToolStripMenuItem"
        Me.予定の再読み込みToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.予定の再読み込みToolStripMenuItem.Text = "予定の再読み込み"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.終了ToolStripMenuItem.Text = "終了"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 19)
        Me.TextBox1.TabIndex = 1
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "mfスケジュール Ver.1.0"
        Me.NotifyIcon1.Visible = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = My.MySettings.Default.formsize
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("ClientSize", My.MySettings.Default, "formsize", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "formloc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.formloc
        Me.Name = "Form1"
        Me.ShowInTaskbar = False
        Me.Text = "mf_schedule"
        Me.TopMost = True
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 新しいスケジュールToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 昨日の日程ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 今日の日程ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 明日の日程ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 日付指定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 予定の削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents システムToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 常に手前に表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 予定の再読み込みToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
