''' <summary>
''' Keeps a list of page addresses for Form1.browser, loading it from two plain-text files when the
''' form opens and writing it back when it closes. On load, a count file and a "|"-separated entries
''' file fill the list. Buttons and menu items add the browser's current address, remove the
''' selected entry, clear the list, or open the selected entry in the browser. On close, the entries
''' file and the count file are both rewritten from the list, so the next load reads them back
''' together. Load and close run under On Error Resume Next, so a failing step is skipped silently.
''' </summary>
Public Class book
    Const savp As String = "C:\MelnoLix\bookmarks"
    Const cachePath As String = "C:\MelnoLix\cache"
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListBox1.SelectedItem IsNot Nothing Then
            Form1.browser.Navigate(ListBox1.SelectedItem)
        End If
    End Sub
    Private Sub book_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListBox1.Visible = False
        savet.Text = ""
        bookt.Text = ""
        On Error Resume Next

        ListBox1.Items.Clear()
        ' The count file is read before the entries. For saved text "a|" CrLf "b|", Split gives
        ' "a", CrLf & "b" and "", and a count of 2 lists "a" and "b".
        nofb.LoadFile("C:\MelnoLix\bookmarks\bookmarkscount.db", RichTextBoxStreamType.PlainText)
        bookt.LoadFile("C:\MelnoLix\bookmarks\bookmarksdb.db", RichTextBoxStreamType.PlainText)
        Dim bcount As Integer
        Dim entries() As String = Split(bookt.Text, "|")
        bcount = 0

        ' The count file decides how many entries are listed, and entries beyond that count are
        ' ignored. A count that is not a number reads as 0. Trim drops the line break before each entry.
        While bcount <> Val(nofb.Text)
            ListBox1.Items.Add(entries(bcount).Trim())
            bcount += 1
        End While

        ' The folder is created only after the reads. If it is missing, those reads fail and are
        ' skipped, and the list stays empty.
        If Dir(savp, FileAttribute.Directory) = "" Then
            MkDir(savp)
        End If
        ListBox1.Visible = True
        savet.Text = ""
        bookt.Text = ""

    End Sub

    Private Sub bookt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bookt.TextChanged

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ListBox1.Items.Remove(ListBox1.SelectedItem)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub book_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next

        savet.Text = ""
        bookt.Text = ""
        ' The loop visits items by moving the selection one step at a time, starting from index 0,
        ' rather than indexing Items directly.
        ListBox1.SelectedIndex = 0
        Dim bcount As Integer
        bcount = 0

        While bcount <> ListBox1.Items.Count
            ' Each entry is written as the item, then "|", then a line break, which matches the
            ' separator that load splits on.
            savet.Text = (savet.Text & ListBox1.SelectedItem & "|") & vbCrLf
            ListBox1.SelectedIndex = ListBox1.SelectedIndex + 1
            bcount += 1
        End While

        ' Mid drops the final character of the text. For items "a" and "b", the trailing line
        ' break after "b|" is shortened.
        savet.Text = Mid(savet.Text, 1, Len(savet.Text) - 1)
        savet.SaveFile("C:\MelnoLix\bookmarks\bookmarksdb.db", RichTextBoxStreamType.PlainText)
        ' The count is saved after the entries, and load uses it to decide how many split parts to
        ' list.
        nofb.Text = ListBox1.Items.Count
        nofb.SaveFile("C:\MelnoLix\bookmarks\bookmarkscount.db", RichTextBoxStreamType.PlainText)
        savet.Text = ""
        bookt.Text = ""

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next

        If Form1.browser.Url.ToString = "" Then
            Exit Sub
        End If

        ' No duplicate check is made, so the same address can be added twice.
        ListBox1.Items.Add(Form1.browser.Url.ToString)
    End Sub

    Private Sub ListBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseClick

    End Sub

    Private Sub ListBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDoubleClick
        ' Only a left-button double click with an item selected opens the entry.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso ListBox1.SelectedItem IsNot Nothing Then

            Form1.browser.Navigate(ListBox1.SelectedItem)

        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ListBox1.Items.Remove(ListBox1.SelectedItem)
    End Sub

    Private Sub GoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToolStripMenuItem.Click
        If ListBox1.SelectedItem IsNot Nothing Then
            Form1.browser.Navigate(ListBox1.SelectedItem)
        End If
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Any answer but No clears the list.
        If MsgBox("Do you want to clear your bookmarks. ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirm") = MsgBoxResult.No Then
            Exit Sub
        Else
            ListBox1.Items.Clear()

        End If

    End Sub
End Class
