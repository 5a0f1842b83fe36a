Namespace My

    ' The start: the application framework runs Form1 as the main form.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Melnolix.Form1
        End Sub
    End Class
End Namespace
