''' <summary>
''' Settings: the start page and the home and search addresses, under the names Form1 reads.
''' </summary>
Public Class sett
    ''' <summary>
    ''' Each default applies only when the key was never saved: the first option starts checked and
    ''' the other three clear. Stored values come back as strings ("True" or "False") and are
    ''' converted when assigned to Checked.
    ''' </summary>
    Private Sub sett_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        settings_r1.Checked = GetSetting(Application.ProductName, "options", "settings_r1", True)
        settings_r2.Checked = GetSetting(Application.ProductName, "options", "settings_r2", False)
        settings_r3.Checked = GetSetting(Application.ProductName, "options", "settings_r3", False)
        settings_r4.Checked = GetSetting(Application.ProductName, "options", "settings_r4", False)
        Settings_home.Text = GetSetting(Application.ProductName, "options", "Settings_home", "http://www.homepage.example")
        Settings_home_text.Text = GetSetting(Application.ProductName, "options", "Settings_home_text", "http://www.google.com")
    End Sub

    ''' <summary>
    ''' Writes all six values under the same section and key names that Load reads. A key renamed
    ''' here must be renamed there too, or the dialog falls back to its defaults.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveSetting(Application.ProductName, "options", "settings_r1", settings_r1.Checked)
        SaveSetting(Application.ProductName, "options", "settings_r2", settings_r2.Checked)
        SaveSetting(Application.ProductName, "options", "settings_r3", settings_r3.Checked)
        SaveSetting(Application.ProductName, "options", "settings_r4", settings_r4.Checked)
        SaveSetting(Application.ProductName, "options", "Settings_home", Settings_home.Text)
        SaveSetting(Application.ProductName, "options", "Settings_home_text", Settings_home_text.Text)
    End Sub
End Class
