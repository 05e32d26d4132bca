Option Explicit On

Partial Public Class FormRegist
    ''' <summary>
    ''' Loads the saved mail address and license code from Form1.myConfig, so the dialog opens with
    ''' the current registration.
    ''' </summary>
    Private Sub FormRegist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MailAddress.Text = Form1.myConfig.Item("MailAddress")
        LicenseCode.Text = Form1.myConfig.Item("LicenseCode")
    End Sub

    Private Sub CheckBtn_Click(sender As Object, e As EventArgs) Handles CheckBtn.Click
        ' OkBtn is enabled only when the code passes DigitCheck or both fields are empty, so
        ' nothing can be saved until a check succeeds.
        If DigitCheck(MailAddress.Text, LicenseCode.Text) = True Or (MailAddress.Text = "" And LicenseCode.Text = "") Then
            OkBtn.Enabled = True
            MailAddress.BackColor = Color.White
            LicenseCode.BackColor = Color.White
        Else
            OkBtn.Enabled = False
            MailAddress.BackColor = Color.LightPink
            LicenseCode.BackColor = Color.LightPink
        End If

    End Sub

    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles OkBtn.Click
        Form1.myConfig.Item("MailAddress") = MailAddress.Text
        Form1.myConfig.Item("LicenseCode") = LicenseCode.Text
        ' Saves the config after both values are written, then closes.
        Form1.myConfig.Save()
        Me.Close()
    End Sub

    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Expects four hyphen-separated groups: group three must equal MakeDigit of the mail address
    ''' (or group one twice) plus groups one and two, and group four must equal MakeDigit of groups
    ''' one to three.
    ''' </summary>
    Public Function DigitCheck(MailAddress, LicenseCode) As Boolean
        Dim ret As Boolean = False
        Try
            Dim code() As String = LicenseCode.split("-")
            If code(1).Substring(0, 1) = "9" Then   'メールアドレスなしの場合
                If MakeDigit(code(0) & code(0) & code(1)) = code(2) Then
                    If MakeDigit(code(0) & code(1) & code(2)) = code(3) Then
                        ret = True
                    End If
                End If
            Else
                If MakeDigit(MailAddress + code(0) + code(1)) = code(2) Then
                    If MakeDigit(code(0) & code(1) & code(2)) = code(3) Then
                        ret = True
                    End If
                End If
            End If

        Catch ex As Exception
            ' A code with fewer than four groups, or an empty second group, throws and counts as a
            ' failed check.
            Return False
        End Try

        Return ret
    End Function

    Private Function MakeDigit(ByVal str As String) As String
        Dim d As Integer = 0
        For i As Integer = 1 To str.Length
            Dim t As String = str.Substring(i - 1, 1)
            ' Sums each character's alphabet index (-1 if absent) times its 1-based position, so
            ' "ab" gives 4*1+5*2=14.
            Dim p As Integer = "@._-abcdefghijklmnopqrstuvwxyz0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ".IndexOf(t)
            d += p * i
        Next
        ' Keeps the last four digits, zero-padded, so 14 becomes "0014".
        d = d Mod 10000
        Return d.ToString("0000")
    End Function
End Class
