' Lets the user edit text in RichTextBox1 through menu items and toolbar buttons, and most
' handlers announce their action aloud through a new SpVoice. The Open and Save menu items forward
' to the toolbar Open and Save handlers. Every load and save passes the file name through
' StreamTypeOf, so the extension decides between rich and plain text. Closing the form, starting a
' new document and opening a file each offer to save the current text first. The bold and italic
' buttons read the selection's font, flip one style bit and record the result in flg and flg1.
Imports SpeechLib
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls are declared WithEvents so the handlers below can bind to their events with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuthorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutCipherPadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StyleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BoldToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnderlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortcutsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim a As String
        ' FormClosing runs before the form closes: Cancel, or cancelling the save dialog, keeps
        ' the window open with its text.
        Dim answer As MsgBoxResult = MsgBox("Do you want to save ", MsgBoxStyle.YesNoCancel, "CipherPad 2009")
        If answer = MsgBoxResult.Yes Then
            ' The filter offers .rtf before .txt, and the extension of the chosen name decides the
            ' format: "notes.txt" is saved through StreamTypeOf as plain text, which drops all
            ' fonts and styles.
            SaveFileDialog1.Filter = "word files|*.rtf|text files|*.txt"
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                a = SaveFileDialog1.FileName
                RichTextBox1.SaveFile(a, StreamTypeOf(a))
            Else
                e.Cancel = True
            End If
        ElseIf answer = MsgBoxResult.Cancel Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Speak with SVSFDefault waits until the speech is finished, so the form is shown only after
    ''' the greeting has been spoken.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim voice As New SpVoice
        voice.Speak("WELCOME TO CIPHERPAD 2009", SpeechVoiceSpeakFlags.SVSFDefault)
    End Sub

    Private Sub NewToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem1.Click
        ' The word is spoken before the save prompt appears, because the call waits for the speech
        ' to end.
        Dim voice As New SpVoice
        voice.Speak("NEW", SpeechVoiceSpeakFlags.SVSFDefault)

        Dim a As String
        ' Yes clears the text once it is saved, No clears it at once, and Cancel keeps it.
        Dim answer As MsgBoxResult = MsgBox("Do you want to save", MsgBoxStyle.YesNoCancel, "CipherPad 2009")
        If answer = MsgBoxResult.Yes Then
            SaveFileDialog1.Filter = "word files|*.rtf|text files|*.txt"

            ' If the save dialog is cancelled after Yes, nothing is cleared and the text stays.
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                a = SaveFileDialog1.FileName
                RichTextBox1.SaveFile(a, StreamTypeOf(a))

                ' The background is reset as well, so a new document starts white whatever colour
                ' it had before.
                RichTextBox1.BackColor = Color.White
                RichTextBox1.Clear()
            End If
        ElseIf answer = MsgBoxResult.No Then

            RichTextBox1.BackColor = Color.White
            RichTextBox1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Undo and Redo are the only editing commands here that say nothing.
    ''' </summary>
    Private Sub UndoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem1.Click
        RichTextBox1.Undo()

    End Sub

    Private Sub RedoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem1.Click
        RichTextBox1.Redo()
    End Sub

    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        ' With no selection Cut removes nothing, but "CUT" is still spoken.
        RichTextBox1.Cut()
        Dim voice As New SpVoice
        voice.Speak("CUT", SpeechVoiceSpeakFlags.SVSFDefault)

    End Sub

    Private Sub CopyToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem2.Click
        RichTextBox1.Copy()
        Dim voice As New SpVoice
        voice.Speak("COPY", SpeechVoiceSpeakFlags.SVSFDefault)
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        RichTextBox1.Paste()
        Dim voice As New SpVoice
        voice.Speak("PASTE", SpeechVoiceSpeakFlags.SVSFDefault)
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        ' The selection appears only after the speech ends, because Speak waits for it.
        Dim voice As New SpVoice
        voice.Speak("SELECT ALL", SpeechVoiceSpeakFlags.SVSFDefault)
        RichTextBox1.SelectAll()
    End Sub

    Private Sub FindToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindToolStripMenuItem.Click
        Dim voice As New SpVoice
        voice.Speak("FIND", SpeechVoiceSpeakFlags.SVSFDefault)
        Dim a As String
        ' Find searches the whole text from the start and selects the first match. Its returned
        ' index, which is -1 on a miss, is ignored, so a failed search gives no message. Repeated
        ' clicks find the same first match.
        a = InputBox("Enter String To Find")
        RichTextBox1.Find(a)
    End Sub

    Private Sub SpeakAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeakAllToolStripMenuItem.Click
        Dim voice As New SpVoice
        ' A long text keeps the window unresponsive until all of it has been spoken, because the
        ' call waits for the speech to end.
        voice.Speak(RichTextBox1.Text, SpeechVoiceSpeakFlags.SVSFDefault)
    End Sub

    Private Sub SpeakSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeakSelectedToolStripMenuItem.Click
        Dim voice As New SpVoice
        ' With an empty selection, nothing is spoken.
        voice.Speak(RichTextBox1.SelectedText, SpeechVoiceSpeakFlags.SVSFDefault)
    End Sub

    Private Sub CustomizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomizeToolStripMenuItem.Click
        Dim voice As New SpVoice
        voice.Speak("CHANGE FONT", SpeechVoiceSpeakFlags.SVSFDefault)
        ' The chosen font applies only to the selection or to the text typed at the caret, not to
        ' the whole box.
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            RichTextBox1.SelectionFont = FontDialog1.Font
        End If

    End Sub

    Private Sub OpenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem1.Click
        ' Forwarding keeps the menu and toolbar Open and Save behaviour identical.
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub SaveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem1.Click
        ToolStripButton2_Click(sender, e)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Dim voice As New SpVoice
        voice.Speak("OPEN", SpeechVoiceSpeakFlags.SVSFDefault)
        Dim b As String
        OpenFileDialog1.Filter = "word files|*.rtf|text files|*.txt|allfiles|*.*"
        ' The file to open is chosen first, and only then does the user decide what to do with the
        ' current text.
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            If MsgBox("Do you want to save previous file ", MsgBoxStyle.YesNo, "CipherPad 2009") = MsgBoxResult.Yes Then
                SaveFileDialog1.Filter = "word files|*.rtf|text files|*.txt"
                ' Cancelling this save dialog also skips loading, so the current text stays and
                ' the chosen file is not opened.
                If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                    Dim a As String
                    a = SaveFileDialog1.FileName
                    RichTextBox1.SaveFile(a, StreamTypeOf(a))
                    b = OpenFileDialog1.FileName
                    RichTextBox1.LoadFile(b, StreamTypeOf(b))

                End If
            Else
                ' No discards the current text unsaved and loads the file.
                b = OpenFileDialog1.FileName
                ' The filter allows any file, but only a .rtf extension is read as rich text: an
                ' RTF file with another extension shows its raw markup.
                RichTextBox1.LoadFile(b, StreamTypeOf(b))
            End If
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        ' Save asks for a file name on every click, because no path is kept from an earlier open
        ' or save.
        Dim voice As New SpVoice
        voice.Speak("SAVE", SpeechVoiceSpeakFlags.SVSFDefault)
        Dim x As String
        SaveFileDialog1.Filter = "word files|*.rtf|text files|*.txt"
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            x = SaveFileDialog1.FileName
            RichTextBox1.SaveFile(x, StreamTypeOf(x))

        End If
    End Sub

    ''' <summary>
    ''' A .rtf file is read and written as rich text, any other file as plain text.
    ''' </summary>
    Private Function StreamTypeOf(ByVal file As String) As RichTextBoxStreamType
        ' ToLower lets upper-case extensions match: "report.RTF" gives ".rtf" and rich text, while
        ' a name with no extension gives "" and plain text.
        If IO.Path.GetExtension(file).ToLower = ".rtf" Then Return RichTextBoxStreamType.RichText
        Return RichTextBoxStreamType.PlainText
    End Function

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Toolbar twins of the menu's Cut, Copy and Paste handlers, with the same speech.
        RichTextBox1.Cut()
        Dim voice As New SpVoice
        voice.Speak("CUT", SpeechVoiceSpeakFlags.SVSFDefault)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        RichTextBox1.Copy()
        Dim voice As New SpVoice
        voice.Speak("COPY", SpeechVoiceSpeakFlags.SVSFDefault)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        RichTextBox1.Paste()
        Dim voice As New SpVoice
        voice.Speak("PASTE", SpeechVoiceSpeakFlags.SVSFDefault)

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Same as the menu's Undo and Redo, with no speech.
        RichTextBox1.Undo()

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        RichTextBox1.Redo()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' flg follows the selected text, so bold is turned on or off and the other styles stay.
        ' SelectionFont is Nothing when the selection spans more than one font: the box's font
        ' stands in for it then. flg1 does the same for italic.
        Dim current As Font = If(RichTextBox1.SelectionFont, RichTextBox1.Font)
        flg = If(current.Bold, 1, 0)
        If flg = 0 Then

            Dim voice As New SpVoice
            voice.Speak("BOLD", SpeechVoiceSpeakFlags.SVSFDefault)
            ' New Font(current, style) keeps the family and size and changes only the style. Or
            ' adds bold to the styles already there: Italic (2) Or Bold (1) gives 3, so the text
            ' stays italic.
            RichTextBox1.SelectionFont = New Font(current, current.Style Or FontStyle.Bold)
            flg = 1

        Else
            Dim voice As New SpVoice
            voice.Speak("REGULAR", SpeechVoiceSpeakFlags.SVSFDefault)
            ' And Not clears only the bold bit: Bold and Italic (3) And Not Bold (1) leaves Italic
            ' (2).
            RichTextBox1.SelectionFont = New Font(current, current.Style And Not FontStyle.Bold)
            flg = 0

        End If
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim current As Font = If(RichTextBox1.SelectionFont, RichTextBox1.Font)
        ' flg1 is reset from the selection on each click, so its earlier value never decides which
        ' branch runs.
        flg1 = If(current.Italic, 1, 0)
        If flg1 = 0 Then

            Dim voice As New SpVoice
            voice.Speak("ITALIC", SpeechVoiceSpeakFlags.SVSFDefault)
            ' Adding italic keeps any bold or underline already set: Bold (1) Or Italic (2) gives
            ' 3.
            RichTextBox1.SelectionFont = New Font(current, current.Style Or FontStyle.Italic)
            flg1 = 1

        Else
            Dim voice As New SpVoice
            voice.Speak("REGULAR", SpeechVoiceSpeakFlags.SVSFDefault)
            ' Clearing italic keeps bold: 3 And Not Italic (2) leaves Bold (1).
            RichTextBox1.SelectionFont = New Font(current, current.Style And Not FontStyle.Italic)
            flg1 = 0

        End If
    End Sub

End Class
