<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New ComponentModel.Container()
        Dim DataGridViewCellStyle5 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle6 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Me.StatusStrip1 = New StatusStrip()
        Me.Status1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New MenuStrip()
        Me.FileCmd = New ToolStripMenuItem()
        Me.ImportCmd = New ToolStripMenuItem()
        Me.EditCmd = New ToolStripMenuItem()
        Me.RecoverCmd = New ToolStripMenuItem()
        Me.ToolStripSeparator2 = New ToolStripSeparator()
        Me.RenameCmd = New ToolStripMenuItem()
        Me.DeleteCmd = New ToolStripMenuItem()
        Me.ToolStripSeparator1 = New ToolStripSeparator()
        Me.ExitCmd = New ToolStripMenuItem()
        Me.ShowCmd = New ToolStripMenuItem()
        Me.ReShowCmd = New ToolStripMenuItem()
        Me.SwitchCmd = New System.Windows.Forms.ToolStripMenuItem()
        Me.SwitchMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.SwitchLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigCmd = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenseCmd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolCmd = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvageCmd = New System.Windows.Forms.ToolStripMenuItem()
        Me.操作説明ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditCCmd = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecoverCCmd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.RenameCCmd = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteCCmd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.List = New System.Windows.Forms.DataGridView()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Log = New System.Windows.Forms.TextBox()
        Me.FileIcon = New System.Windows.Forms.DataGridViewImageColumn()
        Me.FileName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FileSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Status1, Me.Status2, Me.Status3, Me.Status4})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 233)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(539, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Status1
        '
        Me.Status1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Status1.Name = "Status1"
        Me.Status1.Size = New System.Drawing.Size(0, 17)
        '
        'Status2
        '
        Me.Status2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Status2.Name = "Status2"
        Me.Status2.Size = New System.Drawing.Size(0, 17)
        '
        'Status3
        '
        Me.Status3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Status3.Name = "Status3"
        Me.Status3.Size = New System.Drawing.Size(0, 17)
        '
        'Status4
        '
        Me.Status4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Status4.Name = "Status4"
        Me.Status4.Size = New System.Drawing.Size(524, 17)
        Me.Status4.Spring = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileCmd, Me.ShowCmd, Me.SwitchCmd, Me.ConfigCmd, Me.ToolCmd, Me.操作説明ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(539, 27)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileCmd
        '
        Me.FileCmd.BackColor = System.Drawing.SystemColors.ControlLight
        Me.FileCmd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportCmd, Me.EditCmd, Me.RecoverCmd, Me.ToolStripSeparator2, Me.RenameCmd, Me.DeleteCmd, Me.ToolStripSeparator1, Me.ExitCmd})
        Me.FileCmd.Margin = New System.Windows.Forms.Padding(2)
        Me.FileCmd.Name = "FileCmd"
        Me.FileCmd.Size = New System.Drawing.Size(53, 19)
        Me.FileCmd.Text = "ファイル"
        '
        'ImportCmd
        '
        Me.ImportCmd.Name = "ImportCmd"
        Me.ImportCmd.Size = New System.Drawing.Size(122, 22)
        Me.ImportCmd.Text = "新規登録"
        '
        'EditCmd
        '
        Me.EditCmd.Name = "EditCmd"
        Me.EditCmd.Size = New System.Drawing.Size(122, 22)
        Me.EditCmd.Text = "開く"
        '
        'RecoverCmd
        '
        Me.RecoverCmd.Name = "RecoverCmd"
        Me.RecoverCmd.Size = New System.Drawing.Size(122, 22)
        Me.RecoverCmd.Text = "世代"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(119, 6)
        '
        'RenameCmd
        '
        Me.RenameCmd.Name = "RenameCmd"
        Me.RenameCmd.Size = New System.Drawing.Size(122, 22)
        Me.RenameCmd.Text = "名称変更"
        Me.RenameCmd.Visible = False
        '
        'DeleteCmd
        '
        Me.DeleteCmd.Name = "DeleteCmd"
        Me.DeleteCmd.Size = New System.Drawing.Size(122, 22)
        Me.DeleteCmd.Text = "削除"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(119, 6)
        '
        'ExitCmd
        '
        Me.ExitCmd.Name = "ExitCmd"
        Me.ExitCmd.Size = New System.Drawing.Size(122, 22)
        Me.ExitCmd.Text = "終了"
        '
        'ShowCmd
        '
        Me.ShowCmd.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ShowCmd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReShowCmd})
        Me.ShowCmd.Margin = New System.Windows.Forms.Padding(2)
        Me.ShowCmd.Name = "ShowCmd"
        Me.ShowCmd.Size = New System.Drawing.Size(43, 19)
        Me.ShowCmd.Text = "表示"
        '
        'ReShowCmd
        '
        Me.ReShowCmd.Name = "ReShowCmd"
        Me.ReShowCmd.Size = New System.Drawing.Size(110, 22)
        Me.ReShowCmd.Text = "再表示"
        '
        'SwitchCmd
        '
        Me.SwitchCmd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.SwitchCmd.DoubleClickEnabled = True
        Me.SwitchCmd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SwitchMain, Me.SwitchLog})
        Me.SwitchCmd.Name = "SwitchCmd"
        Me.SwitchCmd.ShowShortcutKeys = False
        Me.SwitchCmd.Size = New System.Drawing.Size(31, 23)
        Me.SwitchCmd.Text = "★"
        Me.SwitchCmd.Visible = False
        '
        'SwitchMain
        '
        Me.SwitchMain.Name = "SwitchMain"
        Me.SwitchMain.Size = New System.Drawing.Size(101, 22)
        Me.SwitchMain.Text = "Main"
        '
        'SwitchLog
        '
        Me.SwitchLog.Name = "SwitchLog"
        Me.SwitchLog.Size = New System.Drawing.Size(101, 22)
        Me.SwitchLog.Text = "Log"
        '
        'ConfigCmd
        '
        Me.ConfigCmd.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ConfigCmd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LicenseCmd})
        Me.ConfigCmd.Margin = New System.Windows.Forms.Padding(2)
        Me.ConfigCmd.Name = "ConfigCmd"
        Me.ConfigCmd.Size = New System.Drawing.Size(43, 19)
        Me.ConfigCmd.Text = "設定"
        '
        'LicenseCmd
        '
        Me.LicenseCmd.Name = "LicenseCmd"
        Me.LicenseCmd.Size = New System.Drawing.Size(143, 22)
        Me.LicenseCmd.Text = "ライセンス登録"
        '
        'ToolCmd
        '
        Me.ToolCmd.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolCmd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalvageCmd})
        Me.ToolCmd.Margin = New System.Windows.Forms.Padding(2)
        Me.ToolCmd.Name = "ToolCmd"
        Me.ToolCmd.Size = New System.Drawing.Size(46, 19)
        Me.ToolCmd.Text = "ツール"
        '
        'SalvageCmd
        '
        Me.SalvageCmd.Name = "SalvageCmd"
        Me.SalvageCmd.Size = New System.Drawing.Size(144, 22)
        Me.SalvageCmd.Text = "削除済ファイル"
        '
        '操作説明ToolStripMenuItem
        '
        Me.操作説明ToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlLight
        Me.操作説明ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(2)
        Me.操作説明ToolStripMenuItem.Name = "操作説明ToolStripMenuItem"
        Me.操作説明ToolStripMenuItem.Size = New System.Drawing.Size(67, 19)
        Me.操作説明ToolStripMenuItem.Text = "操作説明"
        Me.操作説明ToolStripMenuItem.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditCCmd, Me.RecoverCCmd, Me.ToolStripSeparator3, Me.RenameCCmd, Me.DeleteCCmd})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(123, 98)
        '
        'EditCCmd
        '
        Me.EditCCmd.Name = "EditCCmd"
        Me.EditCCmd.Size = New System.Drawing.Size(122, 22)
        Me.EditCCmd.Text = "開く"
        '
        'RecoverCCmd
        '
        Me.RecoverCCmd.Name = "RecoverCCmd"
        Me.RecoverCCmd.Size = New System.Drawing.Size(122, 22)
        Me.RecoverCCmd.Text = "世代"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(119, 6)
        '
        'RenameCCmd
        '
        Me.RenameCCmd.Enabled = False
        Me.RenameCCmd.Name = "RenameCCmd"
        Me.RenameCCmd.Size = New System.Drawing.Size(122, 22)
        Me.RenameCCmd.Text = "名称変更"
        Me.RenameCCmd.Visible = False
        '
        'DeleteCCmd
        '
        Me.DeleteCCmd.Name = "DeleteCCmd"
        Me.DeleteCCmd.Size = New System.Drawing.Size(122, 22)
        Me.DeleteCCmd.Text = "削除"
        '
        'List
        '
        Me.List.AllowUserToAddRows = False
        Me.List.AllowUserToDeleteRows = False
        Me.List.AllowUserToOrderColumns = True
        Me.List.AllowUserToResizeRows = False
        Me.List.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.List.BackgroundColor = System.Drawing.SystemColors.Window
        Me.List.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.List.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.List.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Yu Gothic UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.List.ColumnHeadersHeight = 33
        Me.List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.List.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FileIcon, Me.FileName, Me.TStamp, Me.FileSize})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Yu Gothic UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.List.DefaultCellStyle = DataGridViewCellStyle1
        Me.List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.List.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.List.GridColor = System.Drawing.SystemColors.Window
        Me.List.Location = New System.Drawing.Point(0, 27)
        Me.List.MultiSelect = False
        Me.List.Name = "List"
        Me.List.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Yu Gothic UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.List.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.List.RowHeadersVisible = False
        Me.List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.List.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.List.RowTemplate.ContextMenuStrip = Me.ContextMenuStrip1
        ' Mono's DataGridView shows the grid's own menu, not a row's: hand the grid the same one.
        Me.List.ContextMenuStrip = Me.ContextMenuStrip1
        Me.List.RowTemplate.Height = 24
        Me.List.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.List.ShowCellToolTips = False
        Me.List.Size = New System.Drawing.Size(539, 206)
        Me.List.TabIndex = 2
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Log
        '
        Me.Log.Location = New System.Drawing.Point(219, 60)
        Me.Log.Multiline = True
        Me.Log.Name = "Log"
        Me.Log.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Log.Size = New System.Drawing.Size(232, 166)
        Me.Log.TabIndex = 3
        '
        'FileIcon
        '
        Me.FileIcon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = CType(resources.GetObject("DataGridViewCellStyle2.NullValue"), Object)
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(3)
        Me.FileIcon.DefaultCellStyle = DataGridViewCellStyle6
        Me.FileIcon.HeaderText = "　"
        Me.FileIcon.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.FileIcon.MinimumWidth = 28
        Me.FileIcon.Name = "FileIcon"
        Me.FileIcon.ReadOnly = True
        Me.FileIcon.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FileIcon.ToolTipText = "--"
        Me.FileIcon.Width = 28
        '
        'FileName
        '
        Me.FileName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FileName.DefaultCellStyle = DataGridViewCellStyle7
        Me.FileName.HeaderText = "名前"
        Me.FileName.Name = "FileName"
        Me.FileName.ReadOnly = True
        '
        'TStamp
        '
        Me.TStamp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TStamp.DefaultCellStyle = DataGridViewCellStyle8
        Me.TStamp.HeaderText = "更新日時"
        Me.TStamp.Name = "TStamp"
        Me.TStamp.ReadOnly = True
        Me.TStamp.Width = 80
        '
        'FileSize
        '
        Me.FileSize.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "#,#"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.FileSize.DefaultCellStyle = DataGridViewCellStyle4
        Me.FileSize.HeaderText = "サイズ"
        Me.FileSize.MinimumWidth = 30
        Me.FileSize.Name = "FileSize"
        Me.FileSize.ReadOnly = True
        Me.FileSize.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FileSize.Width = 41
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 255)
        Me.Controls.Add(Me.List)
        Me.Controls.Add(Me.Log)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "aGFolder"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents Status1 As ToolStripStatusLabel
    Friend WithEvents Status2 As ToolStripStatusLabel
    Friend WithEvents Status3 As ToolStripStatusLabel
    Friend WithEvents Status4 As ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileCmd As ToolStripMenuItem
    Friend WithEvents ImportCmd As ToolStripMenuItem
    Friend WithEvents EditCmd As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents SwitchCmd As ToolStripMenuItem
    Friend WithEvents SwitchMain As ToolStripMenuItem
    Friend WithEvents SwitchLog As ToolStripMenuItem
    Friend WithEvents DeleteCmd As ToolStripMenuItem
    Friend WithEvents ExitCmd As ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents RecoverCmd As ToolStripMenuItem
    Friend WithEvents ShowCmd As ToolStripMenuItem
    Friend WithEvents ReShowCmd As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents EditCCmd As ToolStripMenuItem
    Friend WithEvents DeleteCCmd As ToolStripMenuItem
    Friend WithEvents RecoverCCmd As ToolStripMenuItem
    Friend WithEvents ConfigCmd As ToolStripMenuItem
    Friend WithEvents LicenseCmd As ToolStripMenuItem
    Friend WithEvents List As DataGridView
    Friend WithEvents ToolCmd As ToolStripMenuItem
    Friend WithEvents 操作説明ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents SalvageCmd As ToolStripMenuItem
    Friend WithEvents RenameCmd As ToolStripMenuItem
    Friend WithEvents RenameCCmd As ToolStripMenuItem
    Friend WithEvents Log As TextBox
    Friend WithEvents FileIcon As DataGridViewImageColumn
    Friend WithEvents FileName As DataGridViewTextBoxColumn
    Friend WithEvents TStamp As DataGridViewTextBoxColumn
    Friend WithEvents FileSize As DataGridViewTextBoxColumn
End Class
