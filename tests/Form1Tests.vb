''' <summary>
''' Each job is run as a user runs it: on the program's own default instance of Form1, by clicking
''' its menu items and buttons, with the modal boxes answered by Ui.
''' </summary>
Public Class Form1Tests

    Private ReadOnly f As speech2.Form1 = speech2.My.MyProject.Forms.Form1
    ''' <summary>
    ''' A fresh temporary folder per test class object; xUnit builds a new object for every test, so
    ''' files from different tests never collide.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Sub New()
        Directory.CreateDirectory(folder)
        f.Show()
    End Sub

    ''' <summary>
    ''' Captures what the speech stub prints: each Speak writes its phrase as one line to
    ''' Console.Out, which is swapped for a StringWriter while job runs and restored in Finally even
    ''' if job throws.
    ''' </summary>
    Private Function Spoken(ByVal job As Action) As String
        Dim said As New StringWriter
        Dim out As TextWriter = Console.Out
        Console.SetOut(said)
        Try
            job()
        Finally
            Console.SetOut(out)
        End Try
        Return said.ToString()
    End Function

    <Fact>
    Sub NewSavesOnYesThenClears()
        f.RichTextBox1.Text = "draft"
        ' Cancel on the save question leaves the text, and Yes followed by Cancel in the save
        ' dialog leaves it too; neither clears the editor.
        Ui.Run(Sub() f.NewToolStripMenuItem1.PerformClick(), "Cancel")
        Ui.Run(Sub() f.NewToolStripMenuItem1.PerformClick(), "Yes", "Cancel")
        Assert.Equal("draft", f.RichTextBox1.Text)
        Dim file As String = Path.Combine(folder, "new.txt")
        ' A completed save to a .txt name writes plain text, and only then is the editor cleared.
        Ui.Run(Sub() f.NewToolStripMenuItem1.PerformClick(), "Yes", file & "|Save")
        Assert.Equal("draft", IO.File.ReadAllText(file).TrimEnd())
        Assert.Equal("", f.RichTextBox1.Text)
    End Sub

    <Fact>
    Sub OpenLoadsTheFileAndSaveWritesRichText()
        Dim file As String = Path.Combine(folder, "open.txt")
        IO.File.WriteAllText(file, "opened text")
        ' The open dialog comes first, then a question answered No, after which the picked file is
        ' loaded.
        Ui.Run(Sub() f.OpenToolStripMenuItem1.PerformClick(), file & "|Open", "No")
        Assert.Equal("opened text", f.RichTextBox1.Text)

        Dim saved As String = Path.Combine(folder, "saved.rtf")
        Ui.Run(Sub() f.SaveToolStripMenuItem1.PerformClick(), saved & "|Save")
        Assert.StartsWith("{\rtf", IO.File.ReadAllText(saved))
        Assert.Contains("opened text", IO.File.ReadAllText(saved))

        ' A .rtf file is read and written as rich text, a .txt file as plain text.
        Dim previous As String = Path.Combine(folder, "previous.rtf")
        ' ToolStripButton1 opens like the menu; answering Yes to its question saves the current
        ' text to previous.rtf before saved.rtf is loaded.
        Ui.Run(Sub() f.ToolStripButton1.PerformClick(), saved & "|Open", "Yes", previous & "|Save")
        Assert.StartsWith("{\rtf", IO.File.ReadAllText(previous))
        ' Loading the rich text can leave trailing line feeds, which TrimEnd drops before
        ' comparing.
        Assert.Equal("opened text", f.RichTextBox1.Text.TrimEnd(ControlChars.Lf))
        Dim plain As String = Path.Combine(folder, "plain.txt")
        Ui.Run(Sub() f.SaveToolStripMenuItem1.PerformClick(), plain & "|Save")
        Assert.Equal("opened text", IO.File.ReadAllText(plain).TrimEnd())
    End Sub

    <Fact>
    Sub CutCopyPasteUndoRedoAndSelectAll()
        f.RichTextBox1.Text = "hello world"
        f.RichTextBox1.Select(0, 6)
        ' Select(0, 6) covers "hello " with its space, so cutting leaves "world".
        f.CutToolStripMenuItem1.PerformClick()
        Assert.Equal("world", f.RichTextBox1.Text)
        ' Buttons 6 and 7 undo and redo the cut, as the asserted texts show.
        f.ToolStripButton6.PerformClick()
        Assert.Equal("hello world", f.RichTextBox1.Text)
        f.ToolStripButton7.PerformClick()
        Assert.Equal("world", f.RichTextBox1.Text)
        f.RichTextBox1.Select(0, 3)
        ' Copies "wor", the first three characters of "world"; pasting at position 0 gives
        ' "worworld".
        f.ToolStripButton4.PerformClick()
        f.RichTextBox1.Select(0, 0)
        f.PasteToolStripMenuItem.PerformClick()
        ' Mono's paste of rich text leaves a line break at the end.
        Assert.Equal("worworld", f.RichTextBox1.Text.TrimEnd(ControlChars.Lf))
        f.SelectAllToolStripMenuItem.PerformClick()
        Assert.Equal(f.RichTextBox1.Text, f.RichTextBox1.SelectedText)
    End Sub

    <Fact>
    Sub FindAsksWhatToFind()
        ' Mono's RichTextBox.Find returns the match but does not select it, as .NET does: only the
        ' question can be seen here.
        f.RichTextBox1.Text = "one two three"
        ' Ui.Run fails unless exactly one modal box appears and accepts "two" with OK, so the
        ' prompt itself is what is checked.
        Ui.Run(Sub() f.FindToolStripMenuItem.PerformClick(), "two|OK")
    End Sub

    <Fact>
    Sub FontAppliesTheDialogsFont()
        f.RichTextBox1.Text = "text"
        f.RichTextBox1.SelectAll()
        ' The dialog is preset to 20 point serif and accepted with OK, so the selection's size
        ' must become 20.
        f.FontDialog1.Font = New Font(FontFamily.GenericSerif, 20)
        Ui.Run(Sub() f.CustomizeToolStripMenuItem.PerformClick(), "OK")
        Assert.Equal(20, f.RichTextBox1.SelectionFont.Size)
    End Sub

    <Fact>
    Sub SpeakAllAndSpeakSelectedPassTheirText()
        f.RichTextBox1.Text = "read me"
        ' Select(5, 2) of "read me" is "me": Speak All passes the whole text and Speak Selected
        ' only the selection, each printed as one line, hence the empty entry at the end of the
        ' join.
        f.RichTextBox1.Select(5, 2)
        Dim said As String = Spoken(Sub()
                                        f.SpeakAllToolStripMenuItem.PerformClick()
                                        f.SpeakSelectedToolStripMenuItem.PerformClick()
                                    End Sub)
        Assert.Equal(String.Join(Environment.NewLine, "read me", "me", ""), said)
    End Sub

    <Fact>
    Sub TopLevelMenusSpeakTheirNames()
        Dim said As String = Spoken(Sub()
                                        f.InsertToolStripMenuItem.PerformClick()
                                        f.MailToolStripMenuItem.PerformClick()
                                        f.HelpToolStripMenuItem.PerformClick()
                                        f.AboutToolStripMenuItem.PerformClick()
                                    End Sub)
        ' Each top-level item speaks its own name once, in click order.
        Assert.Equal(String.Join(Environment.NewLine, "Insert", "Mail", "Help", "About", ""), said)
    End Sub

    <Fact>
    Sub BoldAndItalicButtonsToggleTheSelection()
        f.RichTextBox1.Text = "styled"
        ' Starting from Regular makes the first toggle results predictable.
        f.RichTextBox1.Font = New Font(f.RichTextBox1.Font, FontStyle.Regular)
        f.RichTextBox1.SelectAll()
        f.ToolStripButton8.PerformClick()
        Assert.Equal(FontStyle.Bold, f.RichTextBox1.SelectionFont.Style)
        f.ToolStripButton9.PerformClick()
        Assert.Equal(FontStyle.Bold Or FontStyle.Italic, f.RichTextBox1.SelectionFont.Style)
        f.ToolStripButton8.PerformClick()
        Assert.Equal(FontStyle.Italic, f.RichTextBox1.SelectionFont.Style)
        ' Each button follows the style of the text selected now, not its own last click.
        f.RichTextBox1.SelectionFont = New Font(f.RichTextBox1.Font, FontStyle.Regular)
        f.ToolStripButton9.PerformClick()
        Assert.Equal(FontStyle.Italic, f.RichTextBox1.SelectionFont.Style)
    End Sub

    <Fact>
    Sub UnderlineButtonRebuildsTheFontFromTheThreeToggles()
        f.RichTextBox1.Text = "styled"
        ' All three toggles start unchecked, and the asserted styles show each click flips its
        ' button's check before ApplyFontStyle reads the three: 10 alone gives Underline; 9 on
        ' with 10 off gives Italic; 8, 9 and 10 on give all three.
        f.ToolStripButton8.Checked = False
        f.ToolStripButton9.Checked = False
        f.ToolStripButton10.Checked = False
        f.ToolStripButton10.PerformClick()
        Assert.Equal(FontStyle.Underline, f.RichTextBox1.Font.Style)
        f.ToolStripButton9.PerformClick()
        f.ToolStripButton10.PerformClick()
        Assert.Equal(FontStyle.Italic, f.RichTextBox1.Font.Style)
        f.ToolStripButton8.PerformClick()
        f.ToolStripButton10.PerformClick()
        Assert.Equal(FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline, f.RichTextBox1.Font.Style)
    End Sub

    <Fact>
    Sub AlignmentButtonsAlignTheSelectedParagraph()
        f.RichTextBox1.Text = "line"
        ' The caret sits in the only paragraph, so alignment applies to it without a selection.
        f.ToolStripButton12.PerformClick()
        Assert.Equal(HorizontalAlignment.Center, f.RichTextBox1.SelectionAlignment)
        f.ToolStripButton13.PerformClick()
        Assert.Equal(HorizontalAlignment.Right, f.RichTextBox1.SelectionAlignment)
        f.ToolStripButton11.PerformClick()
        Assert.Equal(HorizontalAlignment.Left, f.RichTextBox1.SelectionAlignment)
    End Sub

    <Fact>
    Sub ColourButtonsColourTheSelectionAndTheBackground()
        f.RichTextBox1.Text = "colour"
        f.RichTextBox1.SelectAll()
        ' Ui sets the dialog's swatch by colour name; text colour goes to the selection,
        ' background colour to the whole box.
        Ui.Run(Sub() f.ToolStripButton15.PerformClick(), "Red|OK")
        Assert.Equal(Color.Red.ToArgb(), f.RichTextBox1.SelectionColor.ToArgb())
        Ui.Run(Sub() f.ToolStripButton14.PerformClick(), "Yellow|OK")
        Assert.Equal(Color.Yellow.ToArgb(), f.RichTextBox1.BackColor.ToArgb())
    End Sub

    <Fact>
    Sub StyleMenuTogglesOneStyleAndLeavesTheOthers()
        f.RichTextBox1.Text = "styled"
        f.RichTextBox1.Font = New Font(f.RichTextBox1.Font, FontStyle.Regular)
        ' Trace: Regular, Bold, Bold Or Italic, Italic, Italic Or Underline, then all three, since
        ' the Bold item adds or removes Bold in any combination without Strikeout.
        f.BoldToolStripMenuItem.PerformClick()
        Assert.Equal(FontStyle.Bold, f.RichTextBox1.Font.Style)
        f.ItalicToolStripMenuItem.PerformClick()
        Assert.Equal(FontStyle.Bold Or FontStyle.Italic, f.RichTextBox1.Font.Style)
        f.BoldToolStripMenuItem.PerformClick()
        Assert.Equal(FontStyle.Italic, f.RichTextBox1.Font.Style)
        f.UnderlineToolStripMenuItem.PerformClick()
        Assert.Equal(FontStyle.Italic Or FontStyle.Underline, f.RichTextBox1.Font.Style)
        f.BoldToolStripMenuItem.PerformClick()
        Assert.Equal(FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline, f.RichTextBox1.Font.Style)
        ' Italic, Underline and Regular handle the single styles only.
        f.RegularToolStripMenuItem.PerformClick()
        Assert.Equal(FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline, f.RichTextBox1.Font.Style)
        f.BoldToolStripMenuItem.PerformClick()
        ' The Bold item still handles the combination and removes only Bold.
        Assert.Equal(FontStyle.Italic Or FontStyle.Underline, f.RichTextBox1.Font.Style)
    End Sub

    <Fact>
    Sub AboutAndAuthorShowTheAssemblyInformation()
        Assert.Equal({"CipherPad 2009: CipherPad 1.0.0.0"}, Ui.Run(Sub() f.AboutCipherPadToolStripMenuItem.PerformClick(), "OK"))
        Assert.Equal({"CipherPad 2009: CipherPad" & vbCrLf & "Copyright © 2009 CipherPad"}, Ui.Run(Sub() f.AuthorToolStripMenuItem.PerformClick(), "OK"))
    End Sub

    <Fact>
    Sub CloseAsksToSaveAndTheNextStartWelcomes()
        f.RichTextBox1.Text = "last words"
        ' Cancel on the save question keeps the form open; Yes then Cancel in the save dialog
        ' keeps it open too.
        Ui.Run(Sub() f.Close(), "Cancel")
        Ui.Run(Sub() f.Close(), "Yes", "Cancel")
        Assert.True(f.Visible)
        Assert.Equal("last words", f.RichTextBox1.Text)
        Dim file As String = Path.Combine(folder, "closed.rtf")
        ' Yes with a file name saves rich text and lets the close go ahead.
        Ui.Run(Sub() f.Close(), "Yes", file & "|Save")
        Assert.StartsWith("{\rtf", IO.File.ReadAllText(file))
        Assert.Contains("last words", IO.File.ReadAllText(file))
        ' After the close, the default-instance property builds a new Form1, and showing it speaks
        ' the welcome line once.
        Assert.Equal("WELCOME TO CIPHERPAD 2009" & Environment.NewLine, Spoken(Sub() speech2.My.MyProject.Forms.Form1.Show()))
    End Sub

End Class
