''' <summary>
''' Loads the saved name, e-mail address and password into the text boxes when the window opens, and
''' on Save writes them back, persists them and closes.
''' </summary>
Public Class Settings

    Private Sub Settings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        NameTxt.Text = My.Settings.Name
        EMailTxt.Text = My.Settings.EMail
        PassTxt.Text = My.Settings.Pass

    End Sub

    Private Sub SaveBtn_Click(sender As System.Object, e As System.EventArgs) Handles SaveBtn.Click

        My.Settings.Name = NameTxt.Text
        My.Settings.EMail = EMailTxt.Text
        My.Settings.Pass = PassTxt.Text
        ' Save writes the values to the settings store, so a later Reload or a new run sees them.
        My.Settings.Save()
        Me.Close()

    End Sub

End Class
