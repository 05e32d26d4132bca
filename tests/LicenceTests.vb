''' <summary>
''' Checks the licence dialog against the config file. Values are loaded from the config into the
''' dialog, a check marks the fields, and OK writes the config back while Cancel leaves it
''' unchanged.
''' </summary>
Public Class LicenceTests
    Inherits ProgramTest

    ''' <summary>
    ''' There are four keys, one per line joined by LF, so the asserts can check that untouched keys
    ''' and their order survive a save.
    ''' </summary>
    Private Const Config As String = "GenRowCountLimit=5" & vbLf & "MailAddress=me@example.com" & vbLf & "LicenseCode=1234-5678-0000-0000" & vbLf & "LogTrace=ON"

    <Fact>
    Public Sub RegisterKeepsWhatWasEnteredAndTheOtherKeys()
        Dim f = Start(Config)
        Dim loaded As String = Nothing
        OnDialog(Sub(dlg)
                     Dim r = DirectCast(dlg, aGFolder.FormRegist)
                     ' Both fields come filled from the config when the dialog opens.
                     loaded = r.MailAddress.Text & " " & r.LicenseCode.Text
                     r.MailAddress.Text = ""
                     r.LicenseCode.Text = ""
                     ' Check runs on the emptied fields before OK saves them.
                     r.CheckBtn.PerformClick()
                     r.OkBtn.PerformClick()
                 End Sub)
        f.LicenseCmd.PerformClick()

        Assert.Equal("me@example.com 1234-5678-0000-0000", loaded)
        ' The two licence keys are written back empty, while the other keys keep their values and
        ' places.
        Assert.Equal({"GenRowCountLimit=5", "MailAddress=", "LicenseCode=", "LogTrace=ON"}, File.ReadAllLines("aGFolder.config"))
    End Sub

    <Fact>
    Public Sub AWrongCodeIsMarkedAndCannotBeRegistered()
        Dim f = Start(Config)
        Dim colours As Color() = Nothing, ok As Boolean = True
        OnDialog(Sub(dlg)
                     Dim r = DirectCast(dlg, aGFolder.FormRegist)
                     r.CheckBtn.PerformClick()
                     ' A check on the preset values marks both fields pink and leaves OK disabled.
                     colours = {r.MailAddress.BackColor, r.LicenseCode.BackColor}
                     ok = r.OkBtn.Enabled
                     r.CancelBtn.PerformClick()
                 End Sub)
        f.LicenseCmd.PerformClick()

        Assert.Equal({Color.LightPink, Color.LightPink}, colours)
        Assert.False(ok)
        ' Cancel leaves the config exactly as written.
        Assert.Equal(Config.Split(vbLf), File.ReadAllLines("aGFolder.config"))
    End Sub
End Class
