''' <summary>
''' The translator window as Form1's Translator menu opens it.
''' </summary>
Public Class Form2Tests

    Private ReadOnly f As speech2.Form1 = speech2.My.MyProject.Forms.Form1

    Private Function Translator() As speech2.Form2
        f.TranslatorToolStripMenuItem.PerformClick()
        Return speech2.My.MyProject.Forms.Form2
    End Function

    <Fact>
    Sub TypingTransliteratesSyllablesAndVowelPairs()
        Dim t As speech2.Form2 = Translator()
        Assert.True(t.Visible)
        t.TextBox1.Text = "kaa"
        Assert.Equal("கா", t.TextBox2.Text)
        t.TextBox1.Text = "ai"
        Assert.Equal("ஐ", t.TextBox2.Text)
        ' Capitals are letters of their own, and "zh" and "sh" are digraphs.
        t.TextBox1.Text = "Lam zhaa Pasha"
        Assert.Equal("ளம் ழா பஷ", t.TextBox2.Text)
        t.Button1.PerformClick()
        Assert.Equal("", t.TextBox1.Text & t.TextBox2.Text)
    End Sub

    <Fact>
    Sub FinishPutsTheResultIntoTheEditor()
        Dim t As speech2.Form2 = Translator()
        t.TextBox1.Text = "vanakkam"
        t.Button2.PerformClick()
        Assert.Equal("வனக்கம்", f.RichTextBox1.Text)
        Assert.False(t.Visible)
    End Sub

End Class
