<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Form2))
        Generations = New DataGridView()
        Gen = New DataGridViewTextBoxColumn()
        Filename = New DataGridViewTextBoxColumn()
        GenFileSize = New DataGridViewTextBoxColumn()
        ContextMenuStrip1 = New ContextMenuStrip(components)
        DeleteCmd = New ToolStripMenuItem()
        StatusStrip1 = New StatusStrip()
        Status1 = New ToolStripStatusLabel()
        Status2 = New ToolStripStatusLabel()
        Status3 = New ToolStripStatusLabel()
        Status4 = New ToolStripStatusLabel()
        MenuStrip1 = New MenuStrip()
        RecoverCmd = New ToolStripMenuItem()
        EraseCmd = New ToolStripMenuItem()
        CancelCmd = New ToolStripMenuItem()
        CType(Generations, ComponentModel.ISupportInitialize).BeginInit()
        ContextMenuStrip1.SuspendLayout()
        StatusStrip1.SuspendLayout()
        MenuStrip1.SuspendLayout()
        SuspendLayout()
        ' 
        ' Generations
        ' 
        Generations.AllowUserToAddRows = False
        Generations.AllowUserToDeleteRows = False
        Generations.AllowUserToResizeRows = False
        Generations.BorderStyle = BorderStyle.Fixed3D
        Generations.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Generations.Columns.AddRange(New DataGridViewColumn() {Gen, Filename, GenFileSize})
        Generations.ContextMenuStrip = ContextMenuStrip1
        Generations.Dock = DockStyle.Fill
        Generations.EditMode = DataGridViewEditMode.EditProgrammatically
        Generations.Location = New Point(0, 27)
        Generations.MultiSelect = False
        Generations.Name = "Generations"
        Generations.RowHeadersVisible = False
        Generations.RowTemplate.Height = 25
        Generations.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Generations.Size = New Size(292, 142)
        Generations.TabIndex = 1
        ' 
        ' Gen
        ' 
        Gen.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Gen.HeaderText = "世代"
        Gen.Name = "Gen"
        Gen.ReadOnly = True
        ' 
        ' Filename
        ' 
        Filename.HeaderText = "Filename"
        Filename.Name = "Filename"
        Filename.Visible = False
        ' 
        ' GenFileSize
        ' 
        GenFileSize.HeaderText = "サイズ"
        GenFileSize.Name = "GenFileSize"
        GenFileSize.ReadOnly = True
        ' 
        ' ContextMenuStrip1
        ' 
        ContextMenuStrip1.Items.AddRange(New ToolStripItem() {DeleteCmd})
        ContextMenuStrip1.Name = "ContextMenuStrip1"
        ContextMenuStrip1.Size = New Size(123, 26)
        ' 
        ' DeleteCmd
        ' 
        DeleteCmd.Name = "DeleteCmd"
        DeleteCmd.Size = New Size(122, 22)
        DeleteCmd.Text = "世代削除"
        ' 
        ' StatusStrip1
        ' 
        StatusStrip1.Items.AddRange(New ToolStripItem() {Status1, Status2, Status3, Status4})
        StatusStrip1.Location = New Point(0, 169)
        StatusStrip1.Name = "StatusStrip1"
        StatusStrip1.Size = New Size(292, 22)
        StatusStrip1.TabIndex = 6
        StatusStrip1.Text = "StatusStrip1"
        ' 
        ' Status1
        ' 
        Status1.DisplayStyle = ToolStripItemDisplayStyle.Text
        Status1.Name = "Status1"
        Status1.Size = New Size(0, 17)
        ' 
        ' Status2
        ' 
        Status2.DisplayStyle = ToolStripItemDisplayStyle.Text
        Status2.Name = "Status2"
        Status2.Size = New Size(0, 17)
        ' 
        ' Status3
        ' 
        Status3.DisplayStyle = ToolStripItemDisplayStyle.Text
        Status3.Name = "Status3"
        Status3.Size = New Size(0, 17)
        ' 
        ' Status4
        ' 
        Status4.DisplayStyle = ToolStripItemDisplayStyle.Text
        Status4.Name = "Status4"
        Status4.Size = New Size(277, 17)
        Status4.Spring = True
        ' 
        ' MenuStrip1
        ' 
        MenuStrip1.Items.AddRange(New ToolStripItem() {RecoverCmd, EraseCmd, CancelCmd})
        MenuStrip1.Location = New Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Size = New Size(292, 27)
        MenuStrip1.TabIndex = 7
        MenuStrip1.Text = "MenuStrip1"
        ' 
        ' RecoverCmd
        ' 
        RecoverCmd.BackColor = SystemColors.ControlLight
        RecoverCmd.Margin = New Padding(2)
        RecoverCmd.Name = "RecoverCmd"
        RecoverCmd.Size = New Size(100, 19)
        RecoverCmd.Text = "選択世代を復活"
        ' 
        ' EraseCmd
        ' 
        EraseCmd.BackColor = SystemColors.ControlLight
        EraseCmd.Margin = New Padding(2)
        EraseCmd.Name = "EraseCmd"
        EraseCmd.Size = New Size(100, 19)
        EraseCmd.Text = "選択世代を削除"
        ' 
        ' CancelCmd
        ' 
        CancelCmd.Alignment = ToolStripItemAlignment.Right
        CancelCmd.BackColor = SystemColors.ControlLight
        CancelCmd.Margin = New Padding(2)
        CancelCmd.Name = "CancelCmd"
        CancelCmd.Size = New Size(62, 19)
        CancelCmd.Text = "CANCEL"
        ' 
        ' Form2
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        ClientSize = New Size(292, 191)
        ControlBox = False
        Controls.Add(Generations)
        Controls.Add(StatusStrip1)
        Controls.Add(MenuStrip1)
        FormBorderStyle = FormBorderStyle.SizableToolWindow
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MainMenuStrip = MenuStrip1
        MaximizeBox = False
        MinimizeBox = False
        Name = "Form2"
        ShowIcon = False
        Text = "ファイル名"
        CType(Generations, ComponentModel.ISupportInitialize).EndInit()
        ContextMenuStrip1.ResumeLayout(False)
        StatusStrip1.ResumeLayout(False)
        StatusStrip1.PerformLayout()
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Generations As DataGridView
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents DeleteCmd As ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Status1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status2 As ToolStripStatusLabel
    Friend WithEvents Status3 As ToolStripStatusLabel
    Friend WithEvents Status4 As ToolStripStatusLabel
    Friend WithEvents Gen As DataGridViewTextBoxColumn
    Friend WithEvents Filename As DataGridViewTextBoxColumn
    Friend WithEvents GenFileSize As DataGridViewTextBoxColumn
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents RecoverCmd As ToolStripMenuItem
    Friend WithEvents EraseCmd As ToolStripMenuItem
    Friend WithEvents CancelCmd As ToolStripMenuItem
End Class
