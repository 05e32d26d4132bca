<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Form3))
        MenuStrip1 = New MenuStrip()
        Message = New ToolStripTextBox()
        SalvageExec = New ToolStripMenuItem()
        CancelCmd = New ToolStripMenuItem()
        TrashAllClear = New ToolStripMenuItem()
        Genlist = New DataGridView()
        Gen = New DataGridViewTextBoxColumn()
        FileName = New DataGridViewTextBoxColumn()
        FileList = New DataGridView()
        DataGridViewTextBoxColumn1 = New DataGridViewTextBoxColumn()
        MenuStrip1.SuspendLayout()
        CType(Genlist, ComponentModel.ISupportInitialize).BeginInit()
        CType(FileList, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' MenuStrip1
        ' 
        MenuStrip1.GripMargin = New Padding(2)
        MenuStrip1.Items.AddRange(New ToolStripItem() {Message, SalvageExec, CancelCmd, TrashAllClear})
        MenuStrip1.Location = New Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Size = New Size(503, 27)
        MenuStrip1.TabIndex = 2
        MenuStrip1.Text = "MenuStrip1"
        ' 
        ' Message
        ' 
        Message.BorderStyle = BorderStyle.None
        Message.Enabled = False
        Message.Name = "Message"
        Message.ReadOnly = True
        Message.Size = New Size(250, 23)
        Message.Text = "復活させるにはファイルと世代を選択してください"
        ' 
        ' SalvageExec
        ' 
        SalvageExec.BackColor = SystemColors.ControlLight
        SalvageExec.Margin = New Padding(2)
        SalvageExec.Name = "SalvageExec"
        SalvageExec.Size = New Size(43, 19)
        SalvageExec.Text = "復活"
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
        ' TrashAllClear
        ' 
        TrashAllClear.BackColor = SystemColors.ControlLight
        TrashAllClear.Margin = New Padding(2)
        TrashAllClear.Name = "TrashAllClear"
        TrashAllClear.Size = New Size(123, 19)
        TrashAllClear.Text = "全ファイルの完全削除"
        ' 
        ' Genlist
        ' 
        Genlist.AllowUserToAddRows = False
        Genlist.AllowUserToDeleteRows = False
        Genlist.AllowUserToResizeColumns = False
        Genlist.AllowUserToResizeRows = False
        Genlist.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Genlist.Columns.AddRange(New DataGridViewColumn() {Gen, FileName})
        Genlist.Dock = DockStyle.Right
        Genlist.Location = New Point(290, 27)
        Genlist.Name = "Genlist"
        Genlist.RowHeadersVisible = False
        Genlist.RowTemplate.Height = 25
        Genlist.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Genlist.Size = New Size(213, 134)
        Genlist.TabIndex = 4
        ' 
        ' Gen
        ' 
        Gen.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Gen.HeaderText = "世代"
        Gen.Name = "Gen"
        Gen.ReadOnly = True
        ' 
        ' FileName
        ' 
        FileName.HeaderText = "FileName"
        FileName.Name = "FileName"
        FileName.ReadOnly = True
        FileName.Visible = False
        ' 
        ' FileList
        ' 
        FileList.AllowUserToAddRows = False
        FileList.AllowUserToDeleteRows = False
        FileList.AllowUserToResizeColumns = False
        FileList.AllowUserToResizeRows = False
        FileList.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        FileList.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn1})
        FileList.Dock = DockStyle.Fill
        FileList.Location = New Point(0, 27)
        FileList.Name = "FileList"
        FileList.RowHeadersVisible = False
        FileList.RowTemplate.Height = 25
        FileList.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        FileList.Size = New Size(290, 134)
        FileList.TabIndex = 5
        ' 
        ' DataGridViewTextBoxColumn1
        ' 
        DataGridViewTextBoxColumn1.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewTextBoxColumn1.HeaderText = "ファイル"
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        ' 
        ' Form3
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        ClientSize = New Size(503, 161)
        Controls.Add(FileList)
        Controls.Add(Genlist)
        Controls.Add(MenuStrip1)
        Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        MainMenuStrip = MenuStrip1
        Name = "Form3"
        Text = "削除済ファイル"
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        CType(Genlist, ComponentModel.ISupportInitialize).EndInit()
        CType(FileList, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents Message As ToolStripTextBox
    Friend WithEvents SalvageExec As ToolStripMenuItem
    Friend WithEvents CancelCmd As ToolStripMenuItem
    Friend WithEvents Genlist As DataGridView
    Friend WithEvents Gen As DataGridViewTextBoxColumn
    Friend WithEvents FileName As DataGridViewTextBoxColumn
    Friend WithEvents FileList As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents TrashAllClear As ToolStripMenuItem
End Class
