<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sett
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.settings_r1 = New System.Windows.Forms.RadioButton()
        Me.settings_r2 = New System.Windows.Forms.RadioButton()
        Me.settings_r3 = New System.Windows.Forms.RadioButton()
        Me.settings_r4 = New System.Windows.Forms.RadioButton()
        Me.Settings_home = New System.Windows.Forms.TextBox()
        Me.Settings_home_text = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'settings_r1
        '
        Me.settings_r1.Location = New System.Drawing.Point(12, 12)
        Me.settings_r1.Name = "settings_r1"
        Me.settings_r1.Size = New System.Drawing.Size(140, 20)
        Me.settings_r1.TabIndex = 0
        Me.settings_r1.Text = "Fixed homepage"
        '
        'settings_r2
        '
        Me.settings_r2.Location = New System.Drawing.Point(12, 38)
        Me.settings_r2.Name = "settings_r2"
        Me.settings_r2.Size = New System.Drawing.Size(140, 20)
        Me.settings_r2.TabIndex = 1
        Me.settings_r2.Text = "No page"
        '
        'settings_r3
        '
        Me.settings_r3.Location = New System.Drawing.Point(12, 64)
        Me.settings_r3.Name = "settings_r3"
        Me.settings_r3.Size = New System.Drawing.Size(140, 20)
        Me.settings_r3.TabIndex = 2
        Me.settings_r3.Text = "Home page:"
        '
        'settings_r4
        '
        Me.settings_r4.Location = New System.Drawing.Point(12, 90)
        Me.settings_r4.Name = "settings_r4"
        Me.settings_r4.Size = New System.Drawing.Size(140, 20)
        Me.settings_r4.TabIndex = 4
        Me.settings_r4.Text = "Search page:"
        '
        'Settings_home
        '
        Me.Settings_home.Location = New System.Drawing.Point(158, 64)
        Me.Settings_home.Name = "Settings_home"
        Me.Settings_home.Size = New System.Drawing.Size(260, 20)
        Me.Settings_home.TabIndex = 3
        '
        'Settings_home_text
        '
        Me.Settings_home_text.Location = New System.Drawing.Point(158, 90)
        Me.Settings_home_text.Name = "Settings_home_text"
        Me.Settings_home_text.Size = New System.Drawing.Size(260, 20)
        Me.Settings_home_text.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(236, 124)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 27)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "&OK"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(330, 124)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 27)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "&Cancel"
        '
        'sett
        '
        Me.AcceptButton = Me.Button1
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(430, 163)
        Me.Controls.Add(Me.settings_r1)
        Me.Controls.Add(Me.settings_r2)
        Me.Controls.Add(Me.settings_r3)
        Me.Controls.Add(Me.Settings_home)
        Me.Controls.Add(Me.settings_r4)
        Me.Controls.Add(Me.Settings_home_text)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "sett"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MelnoLix Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents settings_r1 As System.Windows.Forms.RadioButton
    Friend WithEvents settings_r2 As System.Windows.Forms.RadioButton
    Friend WithEvents settings_r3 As System.Windows.Forms.RadioButton
    Friend WithEvents settings_r4 As System.Windows.Forms.RadioButton
    Friend WithEvents Settings_home As System.Windows.Forms.TextBox
    Friend WithEvents Settings_home_text As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
