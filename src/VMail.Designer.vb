<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VMail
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VMail))
        Me.RecordTimer = New System.Windows.Forms.Timer(Me.components)
        Me.CountdownTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLbl = New System.Windows.Forms.Label()
        Me.SendBtn = New System.Windows.Forms.Button()
        Me.RecBtn = New System.Windows.Forms.Button()
        Me.PlayBtn = New System.Windows.Forms.Button()
        Me.ClearBtn = New System.Windows.Forms.Button()
        Me.SettingsBtn = New System.Windows.Forms.Button()
        Me.AboutBtn = New System.Windows.Forms.Button()
        Me.ExitBtn = New System.Windows.Forms.Button()
        Me.BodyTxt = New System.Windows.Forms.TextBox()
        Me.ToTxt = New System.Windows.Forms.TextBox()
        Me.TimerCaptionLbl = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'RecordTimer
        '
        Me.RecordTimer.Interval = 9000
        '
        'CountdownTimer
        '
        Me.CountdownTimer.Interval = 1000
        '
        'TimerLbl
        '
        Me.TimerLbl.AutoSize = True
        Me.TimerLbl.BackColor = System.Drawing.Color.Transparent
        Me.TimerLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLbl.ForeColor = System.Drawing.Color.White
        Me.TimerLbl.Location = New System.Drawing.Point(720, 415)
        Me.TimerLbl.Name = "TimerLbl"
        Me.TimerLbl.Size = New System.Drawing.Size(24, 25)
        Me.TimerLbl.TabIndex = 10
        Me.TimerLbl.Text = "9"
        '
        'SendBtn
        '
        Me.SendBtn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SendBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SendBtn.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.SendBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.SendBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.SendBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SendBtn.Font = New System.Drawing.Font("Calibri", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendBtn.ForeColor = System.Drawing.Color.Black
        Me.SendBtn.Location = New System.Drawing.Point(447, 35)
        Me.SendBtn.Name = "SendBtn"
        Me.SendBtn.Size = New System.Drawing.Size(160, 60)
        Me.SendBtn.TabIndex = 2
        Me.SendBtn.Text = "Send"
        Me.SendBtn.UseVisualStyleBackColor = False
        '
        'RecBtn
        '
        Me.RecBtn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.RecBtn.BackColor = System.Drawing.Color.Transparent
        Me.RecBtn.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.RecBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.RecBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.RecBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RecBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecBtn.ForeColor = System.Drawing.Color.White
        Me.RecBtn.Location = New System.Drawing.Point(680, 35)
        Me.RecBtn.Name = "RecBtn"
        Me.RecBtn.Size = New System.Drawing.Size(100, 50)
        Me.RecBtn.TabIndex = 3
        Me.RecBtn.Text = "record"
        Me.RecBtn.UseVisualStyleBackColor = False
        '
        'PlayBtn
        '
        Me.PlayBtn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PlayBtn.BackColor = System.Drawing.Color.Transparent
        Me.PlayBtn.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.PlayBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.PlayBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PlayBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PlayBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayBtn.ForeColor = System.Drawing.Color.White
        Me.PlayBtn.Location = New System.Drawing.Point(680, 91)
        Me.PlayBtn.Name = "PlayBtn"
        Me.PlayBtn.Size = New System.Drawing.Size(100, 50)
        Me.PlayBtn.TabIndex = 4
        Me.PlayBtn.Text = "play"
        Me.PlayBtn.UseVisualStyleBackColor = False
        '
        'ClearBtn
        '
        Me.ClearBtn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ClearBtn.BackColor = System.Drawing.Color.Transparent
        Me.ClearBtn.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ClearBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.ClearBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ClearBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClearBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearBtn.ForeColor = System.Drawing.Color.White
        Me.ClearBtn.Location = New System.Drawing.Point(680, 147)
        Me.ClearBtn.Name = "ClearBtn"
        Me.ClearBtn.Size = New System.Drawing.Size(100, 50)
        Me.ClearBtn.TabIndex = 5
        Me.ClearBtn.Text = "clear"
        Me.ClearBtn.UseVisualStyleBackColor = False
        '
        'SettingsBtn
        '
        Me.SettingsBtn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SettingsBtn.BackColor = System.Drawing.Color.Transparent
        Me.SettingsBtn.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.SettingsBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.SettingsBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.SettingsBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SettingsBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettingsBtn.ForeColor = System.Drawing.Color.White
        Me.SettingsBtn.Location = New System.Drawing.Point(680, 203)
        Me.SettingsBtn.Name = "SettingsBtn"
        Me.SettingsBtn.Size = New System.Drawing.Size(100, 50)
        Me.SettingsBtn.TabIndex = 6
        Me.SettingsBtn.Text = "settings"
        Me.SettingsBtn.UseVisualStyleBackColor = False
        '
        'AboutBtn
        '
        Me.AboutBtn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.AboutBtn.BackColor = System.Drawing.Color.Transparent
        Me.AboutBtn.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.AboutBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.AboutBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.AboutBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AboutBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AboutBtn.ForeColor = System.Drawing.Color.White
        Me.AboutBtn.Location = New System.Drawing.Point(680, 259)
        Me.AboutBtn.Name = "AboutBtn"
        Me.AboutBtn.Size = New System.Drawing.Size(100, 50)
        Me.AboutBtn.TabIndex = 7
        Me.AboutBtn.Text = "about"
        Me.AboutBtn.UseVisualStyleBackColor = False
        '
        'ExitBtn
        '
        Me.ExitBtn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ExitBtn.BackColor = System.Drawing.Color.Transparent
        Me.ExitBtn.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ExitBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.ExitBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ExitBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExitBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitBtn.ForeColor = System.Drawing.Color.White
        Me.ExitBtn.Location = New System.Drawing.Point(680, 500)
        Me.ExitBtn.Name = "ExitBtn"
        Me.ExitBtn.Size = New System.Drawing.Size(100, 50)
        Me.ExitBtn.TabIndex = 8
        Me.ExitBtn.Text = "close"
        Me.ExitBtn.UseVisualStyleBackColor = False
        '
        'BodyTxt
        '
        Me.BodyTxt.BackColor = System.Drawing.Color.White
        Me.BodyTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BodyTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BodyTxt.Location = New System.Drawing.Point(241, 35)
        Me.BodyTxt.MaxLength = 100
        Me.BodyTxt.Name = "BodyTxt"
        Me.BodyTxt.Size = New System.Drawing.Size(200, 31)
        Me.BodyTxt.TabIndex = 1
        Me.BodyTxt.Text = "message"
        '
        'ToTxt
        '
        Me.ToTxt.BackColor = System.Drawing.Color.White
        Me.ToTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToTxt.Location = New System.Drawing.Point(35, 35)
        Me.ToTxt.MaxLength = 100
        Me.ToTxt.Name = "ToTxt"
        Me.ToTxt.Size = New System.Drawing.Size(200, 31)
        Me.ToTxt.TabIndex = 0
        Me.ToTxt.Text = "send to address"
        '
        'TimerCaptionLbl
        '
        Me.TimerCaptionLbl.AutoSize = True
        Me.TimerCaptionLbl.BackColor = System.Drawing.Color.Transparent
        Me.TimerCaptionLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerCaptionLbl.ForeColor = System.Drawing.Color.White
        Me.TimerCaptionLbl.Location = New System.Drawing.Point(703, 375)
        Me.TimerCaptionLbl.Name = "TimerCaptionLbl"
        Me.TimerCaptionLbl.Size = New System.Drawing.Size(59, 25)
        Me.TimerCaptionLbl.TabIndex = 9
        Me.TimerCaptionLbl.Text = "timer"
        '
        'VMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(800, 581)
        Me.ControlBox = False
        Me.Controls.Add(Me.TimerCaptionLbl)
        Me.Controls.Add(Me.BodyTxt)
        Me.Controls.Add(Me.ToTxt)
        Me.Controls.Add(Me.ExitBtn)
        Me.Controls.Add(Me.AboutBtn)
        Me.Controls.Add(Me.SettingsBtn)
        Me.Controls.Add(Me.ClearBtn)
        Me.Controls.Add(Me.PlayBtn)
        Me.Controls.Add(Me.RecBtn)
        Me.Controls.Add(Me.SendBtn)
        Me.Controls.Add(Me.TimerLbl)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "VMail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VMail"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RecordTimer As System.Windows.Forms.Timer
    Friend WithEvents CountdownTimer As System.Windows.Forms.Timer
    Friend WithEvents TimerLbl As System.Windows.Forms.Label
    Friend WithEvents SendBtn As System.Windows.Forms.Button
    Friend WithEvents RecBtn As System.Windows.Forms.Button
    Friend WithEvents PlayBtn As System.Windows.Forms.Button
    Friend WithEvents ClearBtn As System.Windows.Forms.Button
    Friend WithEvents SettingsBtn As System.Windows.Forms.Button
    Friend WithEvents AboutBtn As System.Windows.Forms.Button
    Friend WithEvents ExitBtn As System.Windows.Forms.Button
    Friend WithEvents BodyTxt As System.Windows.Forms.TextBox
    Friend WithEvents ToTxt As System.Windows.Forms.TextBox
    Friend WithEvents TimerCaptionLbl As System.Windows.Forms.Label

End Class
