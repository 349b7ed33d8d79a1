''' <summary>
''' Sends mail through the main window, using an account and a mail directory named by environment
''' variables, then reads the stored messages from that directory to see what was delivered. Send
''' puts the account into the default settings, places the fixed Recording as VMessage.wav, fills
''' the fields and returns the message box text. Stored returns the contents of every file in the
''' directory. The constructor deletes the directory, and xUnit builds a new instance for each test,
''' so every test starts with no stored mail.
''' </summary>
Public Class SendTests

    Shared ReadOnly Account As String = Environment.GetEnvironmentVariable("VMAIL_SMTP_ACCOUNT")
    Shared ReadOnly Pass As String = Environment.GetEnvironmentVariable("VMAIL_SMTP_PASS")
    Shared ReadOnly Mail As String = Environment.GetEnvironmentVariable("VMAIL_SMTP_MAIL")
    ''' <summary>
    ''' The 19 header characters followed by 3000 bytes cycling from 0 to 250 give 3019 bytes that
    ''' the attachment must return unchanged.
    ''' </summary>
    Shared ReadOnly Recording As Byte() = Text.Encoding.ASCII.GetBytes("RIFF recorded voice").Concat(Enumerable.Range(0, 3000).Select(Function(i) CByte(i Mod 251))).ToArray()

    Sub New()
        If Directory.Exists(Mail) Then Directory.Delete(Mail, True)
    End Sub

    ''' <summary>Saves the account, shows VMail, puts the recording in place, types the fields and presses Send.
    ''' Returns the message box's text.</summary>
    Shared Function Send(email As String, password As String, toAddress As String, body As String, Optional recorded As Boolean = True) As String
        Dim saved = VMail.My.MySettings.Default
        ' Assigned without Save, so they live only in the shared default settings instance.
        saved.Name = "Ann Lee" : saved.EMail = email : saved.Pass = password
        Using form = Shown()
            ' Written after Shown because the form deletes any existing VMessage.wav when it
            ' starts.
            If recorded Then File.WriteAllBytes("VMessage.wav", Recording)
            form.ToTxt.Text = toAddress
            form.BodyTxt.Text = body
            Return Click(form.SendBtn)
        End Using
    End Function

    Shared Function Stored() As String()
        ' A missing directory counts as no stored mail and yields an empty array.
        Return If(Directory.Exists(Mail), Directory.GetFiles(Mail).Select(Function(f) File.ReadAllText(f)).ToArray(), {})
    End Function

    <Fact>
    Sub SendMailsTheRecordingFromTheSavedAccount()
        Assert.Null(Send(Account, Pass, "bob@example.com", "Hello Bob"))
        Dim message = Assert.Single(Stored())
        Assert.Matches("(?m)^From: .*<" & Account & ">\r?$", message)
        Assert.Matches("(?m)^To: bob@example.com\r?$", message)
        Assert.Matches("(?m)^Subject: From: Ann Lee\r?$", message)
        Assert.Matches("\r?\n\r?\nHello Bob\r?\n", message)
        ' Captures the base64 text after the blank line that ends the attachment headers, line
        ' breaks included, which Convert.FromBase64String skips as white space.
        Dim attached = Regex.Match(message, "filename=VMessage.wav\r?\n\r?\n([A-Za-z0-9+/=\r\n]+)").Groups(1).Value
        Assert.Equal(Recording, Convert.FromBase64String(attached))
        File.WriteAllBytes("VMessage.wav", Recording) ' a new recording is saved over the one sent
    End Sub

    <Fact>
    Sub SendRefusesWhatItCannotMail()
        ' Each call breaks one input in turn: a To address without @, the untouched Message
        ' placeholder, no recording, and a sender that is not the test account.
        Assert.Equal("Verify parameters.", Send(Account, Pass, "bob.example.com", "Hello Bob"))
        Assert.Equal("Verify parameters.", Send(Account, Pass, "bob@example.com", "Message"))
        Assert.Equal("Verify parameters.", Send(Account, Pass, "bob@example.com", "Hello Bob", recorded:=False))
        Assert.Equal("Verify parameters.", Send("ann@example.com", Pass, "bob@example.com", "Hello Bob"))
        Assert.Empty(Stored())
    End Sub

    <Fact>
    Sub SendWithAWrongPasswordIsRefused()
        Assert.Equal("Verify parameters.", Send(Account, "wrong", "bob@example.com", "Hello Bob"))
        Assert.Empty(Stored())
        File.WriteAllBytes("VMessage.wav", Recording) ' a new recording is saved over the one not sent
    End Sub

End Class
