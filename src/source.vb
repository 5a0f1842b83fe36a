''' <summary>
''' View Source: the HTML of the page shown in Form1, read-only.
''' </summary>
Public Class source
    Private Sub source_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = Form1.browser.DocumentText
    End Sub
End Class
