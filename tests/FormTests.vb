''' <summary>
''' Checks the main window's buttons through the Ui helpers: each test opens the form with Shown,
''' presses buttons with Click, and inspects controls, files on disk or the persisted settings. The
''' Settings window is found with OpenSettings after its button is pressed.
''' </summary>
Public Class FormTests

    <Fact>
    Sub StartDeletesAnOldMessage()
        File.WriteAllText("VMessage.wav", "old")
        Using form = Shown()
            Assert.False(File.Exists("VMessage.wav"))
        End Using
    End Sub

    <Fact>
    Sub ClearResetsBothFields()
        Using form = Shown()
            form.ToTxt.Text = "someone@example.com"
            form.BodyTxt.Text = "Hello"
            ' Click returns Nothing when no message box appeared, so Clear must reset the fields
            ' without showing one.
            Assert.Null(Click(form.ClearBtn))
            Assert.Equal("To Address", form.ToTxt.Text)
            Assert.Equal("Message", form.BodyTxt.Text)
        End Using
    End Sub

    <Fact>
    Sub AboutShowsTheVersion()
        Using form = Shown()
            Assert.StartsWith("VMail 2.0.1.", Click(form.AboutBtn))
        End Using
    End Sub

    <Fact>
    Sub CloseClosesTheWindowAndTheSettings()
        ' Not in a Using block, because pressing Exit is itself expected to dispose the form.
        Dim form = Shown()
        Click(form.SettingsBtn)
        ' OpenSettings gives Nothing unless exactly one Settings window is open.
        Dim settings = OpenSettings()
        Assert.NotNull(settings)
        Click(form.ExitBtn)
        Assert.True(form.IsDisposed)
        Assert.True(settings.IsDisposed)
    End Sub

    <Fact>
    Sub SavedSettingsAreWhatSendReadsAndStay()
        Dim saved = VMail.My.MySettings.Default
        Using form = Shown()
            Click(form.SettingsBtn)
            Dim settings = OpenSettings()
            settings.NameTxt.Text = "Ann"
            settings.EMailTxt.Text = "ann@gmail.com"
            settings.PassTxt.Text = "secret"
            Click(settings.SaveBtn)
            Assert.True(settings.IsDisposed)
            ' Reload rereads the persisted store, so the assertion checks what Save wrote rather
            ' than values left in memory.
            saved.Reload()
            Assert.Equal({"Ann", "ann@gmail.com", "secret"}, {saved.Name, saved.EMail, saved.Pass})
            Click(form.SettingsBtn)
            settings = OpenSettings()
            Assert.Equal({"Ann", "ann@gmail.com", "secret"}, {settings.NameTxt.Text, settings.EMailTxt.Text, settings.PassTxt.Text})
            settings.Close()
        End Using
    End Sub

End Class
