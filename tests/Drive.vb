Imports System.Reflection

' The tests share one thread, since a window answers only on the thread that made it.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own forms, as My.Forms holds them, in the test's working folder.
''' </summary>
Friend Module Drive

    ''' <summary>The program's default form instances.</summary>
    Function Forms() As Global.Melnolix.My.MyProject.MyForms
        Return Global.Melnolix.My.MyProject.Forms
    End Function

    ''' <summary>The main form as the program creates it, shown, once its start page has settled.</summary>
    Function Started() As Form1
        Forms.Form1 = Nothing
        Dim form As Form1 = Forms.Form1
        form.Show()
        WaitFor(Function() form.Text.EndsWith(" - MelnoLix Browser"))
        Return form
    End Function

    ''' <summary>Pumps the window's messages, its timer's included, until the condition holds.</summary>
    Sub WaitFor(condition As Func(Of Boolean))
        Dim limit As Date = Now.AddSeconds(15)
        While Not condition() AndAlso Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.True(condition())
    End Sub

    ''' <summary>Types an address into the address bar and presses Enter.</summary>
    Sub Type(form As Form1, address As String)
        form.urlt.Text = address
        Raise(form.urlt, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
    End Sub

    Sub Raise(control As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    ''' <summary>Types the address of a page written in the working folder and waits for its title.</summary>
    Function Open(form As Form1, title As String, Optional body As String = "") As String
        Dim page As String = Path.GetFullPath(title.Replace(" ", "") & ".html")
        File.WriteAllText(page, "<html><head><title>" & title & "</title></head><body>" & body & "</body></html>")
        Type(form, page)
        WaitFor(Function() form.Text = title & " - MelnoLix Browser")
        Return page
    End Function

    ''' <summary>Clicks an item that opens a dialog; the action runs while the dialog is open and closes it.</summary>
    Sub WhileOpen(item As ToolStripItem, action As Action)
        Forms.Form1.BeginInvoke(action)
        item.PerformClick()
    End Sub
End Module
