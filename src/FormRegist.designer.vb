<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormRegist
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRegist))
        Label1 = New Label()
        Label2 = New Label()
        MailAddress = New TextBox()
        LicenseCode = New TextBox()
        Label3 = New Label()
        CheckBtn = New Button()
        OkBtn = New Button()
        CancelBtn = New Button()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(12, 17)
        Label1.Name = "Label1"
        Label1.Size = New Size(68, 15)
        Label1.TabIndex = 0
        Label1.Text = "メールアドレス"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(12, 46)
        Label2.Name = "Label2"
        Label2.Size = New Size(69, 15)
        Label2.TabIndex = 1
        Label2.Text = "ライセンスキー"
        ' 
        ' MailAddress
        ' 
        MailAddress.Location = New Point(113, 12)
        MailAddress.Name = "MailAddress"
        MailAddress.Size = New Size(218, 23)
        MailAddress.TabIndex = 2
        ' 
        ' LicenseCode
        ' 
        LicenseCode.Location = New Point(113, 41)
        LicenseCode.Name = "LicenseCode"
        LicenseCode.Size = New Size(137, 23)
        LicenseCode.TabIndex = 3
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(12, 81)
        Label3.Name = "Label3"
        Label3.Size = New Size(326, 30)
        Label3.TabIndex = 4
        Label3.Text = "ライセンスを取得したときのメールアドレスとライセンスキーを入力、" & vbCrLf & "【確認】の後、【登録】してください。入力ミスがあると登録できません。"
        ' 
        ' CheckBtn
        ' 
        CheckBtn.Location = New Point(256, 42)
        CheckBtn.Name = "CheckBtn"
        CheckBtn.Size = New Size(75, 23)
        CheckBtn.TabIndex = 5
        CheckBtn.Text = "確認"
        CheckBtn.UseVisualStyleBackColor = True
        ' 
        ' OkBtn
        ' 
        OkBtn.Enabled = False
        OkBtn.Location = New Point(256, 114)
        OkBtn.Name = "OkBtn"
        OkBtn.Size = New Size(75, 23)
        OkBtn.TabIndex = 6
        OkBtn.Text = "登録"
        OkBtn.UseVisualStyleBackColor = True
        ' 
        ' CancelBtn
        ' 
        CancelBtn.Location = New Point(175, 114)
        CancelBtn.Name = "CancelBtn"
        CancelBtn.Size = New Size(75, 24)
        CancelBtn.TabIndex = 7
        CancelBtn.Text = "CANCEL"
        CancelBtn.UseVisualStyleBackColor = True
        ' 
        ' FormRegist
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.LemonChiffon
        ClientSize = New Size(345, 156)
        Controls.Add(CancelBtn)
        Controls.Add(OkBtn)
        Controls.Add(CheckBtn)
        Controls.Add(Label3)
        Controls.Add(LicenseCode)
        Controls.Add(MailAddress)
        Controls.Add(Label2)
        Controls.Add(Label1)
        FormBorderStyle = FormBorderStyle.FixedDialog
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MinimizeBox = False
        Name = "FormRegist"
        Text = "ライセンスの確認と登録"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents MailAddress As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents CheckBtn As Button
    Friend WithEvents OkBtn As Button
    Friend WithEvents LicenseCode As TextBox
    Friend WithEvents CancelBtn As Button
End Class
