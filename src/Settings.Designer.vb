<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NameLbl = New System.Windows.Forms.Label()
        Me.EMailLbl = New System.Windows.Forms.Label()
        Me.PassLbl = New System.Windows.Forms.Label()
        Me.NameTxt = New System.Windows.Forms.TextBox()
        Me.EMailTxt = New System.Windows.Forms.TextBox()
        Me.PassTxt = New System.Windows.Forms.TextBox()
        Me.SaveBtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'NameLbl
        '
        Me.NameLbl.AutoSize = True
        Me.NameLbl.Location = New System.Drawing.Point(12, 15)
        Me.NameLbl.Name = "NameLbl"
        Me.NameLbl.Text = "name"
        '
        'EMailLbl
        '
        Me.EMailLbl.AutoSize = True
        Me.EMailLbl.Location = New System.Drawing.Point(12, 45)
        Me.EMailLbl.Name = "EMailLbl"
        Me.EMailLbl.Text = "gmail address"
        '
        'PassLbl
        '
        Me.PassLbl.AutoSize = True
        Me.PassLbl.Location = New System.Drawing.Point(12, 75)
        Me.PassLbl.Name = "PassLbl"
        Me.PassLbl.Text = "password"
        '
        'NameTxt
        '
        Me.NameTxt.Location = New System.Drawing.Point(110, 12)
        Me.NameTxt.Name = "NameTxt"
        Me.NameTxt.Size = New System.Drawing.Size(200, 20)
        Me.NameTxt.TabIndex = 0
        '
        'EMailTxt
        '
        Me.EMailTxt.Location = New System.Drawing.Point(110, 42)
        Me.EMailTxt.Name = "EMailTxt"
        Me.EMailTxt.Size = New System.Drawing.Size(200, 20)
        Me.EMailTxt.TabIndex = 1
        '
        'PassTxt
        '
        Me.PassTxt.Location = New System.Drawing.Point(110, 72)
        Me.PassTxt.Name = "PassTxt"
        Me.PassTxt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PassTxt.Size = New System.Drawing.Size(200, 20)
        Me.PassTxt.TabIndex = 2
        '
        'SaveBtn
        '
        Me.SaveBtn.Location = New System.Drawing.Point(210, 105)
        Me.SaveBtn.Name = "SaveBtn"
        Me.SaveBtn.Size = New System.Drawing.Size(100, 30)
        Me.SaveBtn.TabIndex = 3
        Me.SaveBtn.Text = "save"
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 147)
        Me.Controls.Add(Me.NameLbl)
        Me.Controls.Add(Me.EMailLbl)
        Me.Controls.Add(Me.PassLbl)
        Me.Controls.Add(Me.NameTxt)
        Me.Controls.Add(Me.EMailTxt)
        Me.Controls.Add(Me.PassTxt)
        Me.Controls.Add(Me.SaveBtn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NameLbl As System.Windows.Forms.Label
    Friend WithEvents EMailLbl As System.Windows.Forms.Label
    Friend WithEvents PassLbl As System.Windows.Forms.Label
    Friend WithEvents NameTxt As System.Windows.Forms.TextBox
    Friend WithEvents EMailTxt As System.Windows.Forms.TextBox
    Friend WithEvents PassTxt As System.Windows.Forms.TextBox
    Friend WithEvents SaveBtn As System.Windows.Forms.Button

End Class
