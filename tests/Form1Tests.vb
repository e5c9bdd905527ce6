''' <summary>
''' Each job is run as a user runs it: on the program's own default instance of Form1, by clicking
''' its menu items and buttons, with the modal boxes answered by Ui.
''' </summary>
Public Class Form1Tests

    Private ReadOnly f As speech2.Form1 = speech2.My.MyProject.Forms.Form1

    <Fact>
    Sub ShortcutsListsEveryMenuShortcut()
        f.ShortcutsToolStripMenuItem.PerformClick()
        Dim window As speech2.Shortcuts = speech2.My.MyProject.Forms.Shortcuts
        Assert.True(window.Visible)
        For Each menu As ToolStripMenuItem In f.MenuStrip1.Items
            For Each item As ToolStripMenuItem In menu.DropDownItems
                If item.ShortcutKeys <> Keys.None Then
                    Assert.Contains(item.Text.Replace("&", "") & vbTab & "Ctrl+" & (item.ShortcutKeys And Keys.KeyCode).ToString, window.Label1.Text)
                End If
            Next
        Next
        window.Close()
    End Sub

End Class
