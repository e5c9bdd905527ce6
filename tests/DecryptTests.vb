''' <summary>
''' The decrypt window as Form1's Convert to Decrypt menu opens it. Documents are built with the
''' window's own transposition, run the other way.
''' </summary>
Public Class DecryptTests

    ''' <summary>
    ''' The program's default Form1, the same instance whose Convert to Decrypt menu opens the
    ''' window and whose editor a successful decrypt fills.
    ''' </summary>
    Private ReadOnly f As speech2.Form1 = speech2.My.MyProject.Forms.Form1

    Private Function Window(ByVal text As String, ByVal key As String) As speech2.Decrypt
        f.ConvertToolStripMenuItem.PerformClick()
        Dim d As speech2.Decrypt = speech2.My.MyProject.Forms.Decrypt
        Assert.True(d.Visible)
        ' Layout before encoding: ten zeros, Length: with the text length padded to six digits,
        ' bbm, ten zeros, the text, ten zeros, Password:, the key, bbm, ten zeros; "the secret
        ' text" has 15 characters, giving 000015.
        Dim plain As String = "0000000000Length:" & text.Length.ToString("000000") & "bbm0000000000" & text & "0000000000Password:" & key & "bbm0000000000"
        Dim transpose = GetType(speech2.Decrypt).GetMethod("MessageTransposition", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' True makes the private transposition run opposite to decryption, so the box holds an
        ' encoded document.
        d.TextBox1.Text = CStr(transpose.Invoke(d, New Object() {plain, True}))
        Return d
    End Function

    <Fact>
    Sub RightKeyPutsTheTextIntoTheEditor()
        f.RichTextBox1.Text = ""
        Dim d As speech2.Decrypt = Window("the secret text", "12345678")
        Ui.Run(Sub() d.Button1.PerformClick(), "12345678|OK")
        Assert.Equal("the secret text", f.RichTextBox1.Text)
        Assert.False(d.Visible)
    End Sub

    <Fact>
    Sub WrongKeyAsksAgain()
        f.RichTextBox1.Text = ""
        Dim d As speech2.Decrypt = Window("the secret text", "12345678")
        ' The second box seen is the complaint after the wrong key, and the third answer gives the
        ' right key, so the window asks again instead of closing.
        Dim boxes As List(Of String) = Ui.Run(Sub() d.Button1.PerformClick(), "87654321|OK", "OK", "12345678|OK")
        Assert.Equal("CipherPad: Please enter the Correct key to open the document", boxes(1))
        Assert.Equal("the secret text", f.RichTextBox1.Text)
    End Sub

    <Fact>
    Sub ShortOrAlteredDocumentIsCorrupted()
        f.RichTextBox1.Text = "kept"
        Dim d As speech2.Decrypt = Window("the secret text", "12345678")
        d.TextBox1.Text = d.TextBox1.Text.Substring(0, 72)
        ' Only one box appears, so a damaged document is refused before any key is asked.
        Assert.Equal({"CipherPad: The Document is corrupted"}, Ui.Run(Sub() d.Button1.PerformClick(), "OK"))
        d.TextBox1.Text = Window("the secret text and more", "12345678").TextBox1.Text.Remove(40, 12)
        Assert.Equal({"CipherPad: The Document is corrupted"}, Ui.Run(Sub() d.Button1.PerformClick(), "OK"))
        Assert.Equal("kept", f.RichTextBox1.Text)
        d.Close()
    End Sub

End Class
