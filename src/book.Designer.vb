<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class book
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(book))
        Me.bookt = New System.Windows.Forms.RichTextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.rmenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.savet = New System.Windows.Forms.RichTextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.nofb = New System.Windows.Forms.RichTextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.rmenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'bookt
        '
        Me.bookt.Location = New System.Drawing.Point(176, 264)
        Me.bookt.Name = "bookt"
        Me.bookt.Size = New System.Drawing.Size(81, 37)
        Me.bookt.TabIndex = 1
        Me.bookt.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(441, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(101, 27)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "&Add Current"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(441, 81)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(101, 26)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "&Go Selected"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ListBox1.ContextMenuStrip = Me.rmenu
        Me.ListBox1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.Navy
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Size = New System.Drawing.Size(423, 180)
        Me.ListBox1.TabIndex = 5
        '
        'rmenu
        '
        Me.rmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GoToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.rmenu.Name = "rmenu"
        Me.rmenu.Size = New System.Drawing.Size(106, 48)
        '
        'GoToolStripMenuItem
        '
        Me.GoToolStripMenuItem.Image = CType(resources.GetObject("GoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GoToolStripMenuItem.Name = "GoToolStripMenuItem"
        Me.GoToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.GoToolStripMenuItem.Text = "Go"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'savet
        '
        Me.savet.Location = New System.Drawing.Point(12, 264)
        Me.savet.Name = "savet"
        Me.savet.Size = New System.Drawing.Size(79, 37)
        Me.savet.TabIndex = 6
        Me.savet.Text = ""
        Me.savet.WordWrap = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(441, 48)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(101, 27)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "&Delete"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(441, 171)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(101, 27)
        Me.Button4.TabIndex = 8
        Me.Button4.Text = "&Close"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'nofb
        '
        Me.nofb.Location = New System.Drawing.Point(97, 264)
        Me.nofb.Name = "nofb"
        Me.nofb.Size = New System.Drawing.Size(73, 37)
        Me.nofb.TabIndex = 9
        Me.nofb.Text = ""
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(441, 114)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(101, 26)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "&Clear All"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'book
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(554, 211)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.nofb)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.savet)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bookt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "book"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MelnoLix Bookmark Manager"
        Me.rmenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bookt As System.Windows.Forms.RichTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents savet As System.Windows.Forms.RichTextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents nofb As System.Windows.Forms.RichTextBox
    Friend WithEvents rmenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
