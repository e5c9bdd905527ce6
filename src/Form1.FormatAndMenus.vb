' Handles the editor's formatting toolbar and menu commands for a single rich text box. Font style
' commands rebuild RichTextBox1.Font from the current font's name and size plus a chosen
' FontStyle, so every style change applies to the whole box. The toolbar path reads three toggle
' buttons, while the menu path reads the box's current style and flips one flag. Two colour
' buttons share one ColorDialog, preloading it with the current colour before showing it. Several
' menu items speak a word through a SAPI voice, some then open another window, and two items show
' assembly information in a message box.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by the text colour and background colour handlers; each preloads its Color before
    ''' showing it, so the dialog opens on the colour being edited.
    ''' </summary>
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    ''' <summary>
    ''' Declared WithEvents so Handles clauses can bind to its events; every format command here
    ''' reads or writes this box.
    ''' </summary>
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox

    ''' <summary>
    ''' Runs only on ToolStripButton10's click, yet reads buttons 8, 9 and 10 as the Bold, Italic
    ''' and Underline flags; the eight branches cover each mix of Checked and Unchecked, so a button
    ''' left Indeterminate matches no branch and the font is not changed.
    ''' </summary>
    Sub ApplyFontStyle() Handles ToolStripButton10.Click
        If ToolStripButton8.CheckState = CheckState.Checked And ToolStripButton9.CheckState = CheckState.Unchecked And ToolStripButton10.CheckState = CheckState.Unchecked Then
            ' Name and size come from the selection's font, or from the box's font when the
            ' selection spans more than one font and SelectionFont is Nothing. The style is
            ' applied to the whole box through Font, not SelectionFont.
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Bold)
        ElseIf ToolStripButton8.CheckState = CheckState.Unchecked And ToolStripButton9.CheckState = CheckState.Checked And ToolStripButton10.CheckState = CheckState.Unchecked Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Italic)
        ElseIf ToolStripButton8.CheckState = CheckState.Unchecked And ToolStripButton9.CheckState = CheckState.Unchecked And ToolStripButton10.CheckState = CheckState.Checked Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Underline)
        ElseIf ToolStripButton8.CheckState = CheckState.Unchecked And ToolStripButton9.CheckState = CheckState.Unchecked And ToolStripButton10.CheckState = CheckState.Unchecked Then
            ' All three unchecked resets to Regular, which also drops any Strikeout, because the
            ' new style value replaces the old one instead of being combined with it.
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Regular)
        ElseIf ToolStripButton8.CheckState = CheckState.Checked And ToolStripButton9.CheckState = CheckState.Checked And ToolStripButton10.CheckState = CheckState.Unchecked Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Bold Or FontStyle.Italic)
        ElseIf ToolStripButton8.CheckState = CheckState.Checked And ToolStripButton9.CheckState = CheckState.Unchecked And ToolStripButton10.CheckState = CheckState.Checked Then
            ' Buttons 8 and 10 checked with 9 unchecked: Bold (1) Or Underline (4) gives style 5.
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Bold Or FontStyle.Underline)
        ElseIf ToolStripButton8.CheckState = CheckState.Unchecked And ToolStripButton9.CheckState = CheckState.Checked And ToolStripButton10.CheckState = CheckState.Checked Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Italic Or FontStyle.Underline)
        ElseIf ToolStripButton8.CheckState = CheckState.Checked And ToolStripButton9.CheckState = CheckState.Checked And ToolStripButton10.CheckState = CheckState.Checked Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
        End If
    End Sub
    Private Sub ToolStripButton15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        ' On Error Resume Next sends any failing statement on to the next one, so this handler
        ' raises no error to its caller.
        On Error Resume Next
        ' The dialog result is not checked, so the assignment below runs on OK and Cancel alike;
        ' preloading the selection colour here means a Cancel writes the same colour back.
        ColorDialog1.Color = RichTextBox1.SelectionColor
        ColorDialog1.ShowDialog()
        RichTextBox1.SelectionColor = ColorDialog1.Color
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        On Error Resume Next
        ' Same pattern for the whole control's BackColor instead of the selection, so a Cancel
        ' writes the old background back.
        ColorDialog1.Color = RichTextBox1.BackColor
        ColorDialog1.ShowDialog()
        RichTextBox1.BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' Toggles Bold while keeping Italic and Underline. Style is matched by exact value, so any
    ''' style with Strikeout falls through and leaves the font unchanged.
    ''' </summary>
    Private Sub BoldToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoldToolStripMenuItem.Click
        ' Each branch tests the whole box's Font.Style, not the selection's, and builds the new
        ' style with Bold flipped; for example Italic Or Underline (6) gains Bold and becomes 7.
        If Me.RichTextBox1.Font.Style = FontStyle.Regular Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Bold)


        ElseIf Me.RichTextBox1.Font.Style = FontStyle.Bold Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Regular)
        ElseIf Me.RichTextBox1.Font.Style = FontStyle.Italic Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Bold Or FontStyle.Italic)

        ElseIf Me.RichTextBox1.Font.Style = FontStyle.Underline Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Bold Or FontStyle.Underline)
        ElseIf Me.RichTextBox1.Font.Style = (FontStyle.Bold Or FontStyle.Italic) Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Italic)
        ElseIf Me.RichTextBox1.Font.Style = (FontStyle.Italic Or FontStyle.Underline) Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)

        ElseIf Me.RichTextBox1.Font.Style = (FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline) Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Italic Or FontStyle.Underline)
        ElseIf Me.RichTextBox1.Font.Style = (FontStyle.Bold Or FontStyle.Underline) Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Underline)
        End If

    End Sub

    Private Sub ShortcutsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortcutsToolStripMenuItem.Click
        ' Show opens the window without blocking, so the handler returns at once.
        Shortcuts.Show()
    End Sub

    Private Sub ItalicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItalicToolStripMenuItem.Click
        ' Only the four single-flag styles are handled; a combined style such as Bold Or Italic
        ' (3) matches no branch, so Italic cannot be removed from it here and the font stays as it
        ' is.
        If Me.RichTextBox1.Font.Style = FontStyle.Regular Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Italic)
        ElseIf Me.RichTextBox1.Font.Style = FontStyle.Bold Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Bold Or FontStyle.Italic)
        ElseIf Me.RichTextBox1.Font.Style = FontStyle.Italic Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Regular)
        ElseIf Me.RichTextBox1.Font.Style = FontStyle.Underline Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Italic Or FontStyle.Underline)
        End If
    End Sub

    Private Sub UnderlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnderlineToolStripMenuItem.Click
        ' Follows the Italic handler's pattern for the Underline flag with the same four
        ' exact-match cases: Bold (1) becomes Bold Or Underline (5), while Bold Or Italic (3) is
        ' left unchanged.
        If Me.RichTextBox1.Font.Style = FontStyle.Regular Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Underline)
        ElseIf Me.RichTextBox1.Font.Style = FontStyle.Bold Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Bold Or FontStyle.Underline)
        ElseIf Me.RichTextBox1.Font.Style = FontStyle.Italic Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Italic Or FontStyle.Underline)
        ElseIf Me.RichTextBox1.Font.Style = FontStyle.Underline Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Regular)
        End If
    End Sub

    Private Sub RegularToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegularToolStripMenuItem.Click
        ' Every matched branch produces Regular, so the effect is to clear a single style flag; a
        ' combined style fails all four tests and keeps its flags.
        If Me.RichTextBox1.Font.Style = FontStyle.Regular Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Regular)
        ElseIf Me.RichTextBox1.Font.Style = FontStyle.Bold Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Regular)
        ElseIf Me.RichTextBox1.Font.Style = FontStyle.Italic Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Regular)
        ElseIf Me.RichTextBox1.Font.Style = FontStyle.Underline Then
            RichTextBox1.Font = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font).Name, If(RichTextBox1.SelectionFont, RichTextBox1.Font).Size, FontStyle.Regular)
        End If
    End Sub

    Private Sub TranslatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TranslatorToolStripMenuItem.Click
        ' A new voice object is created on each click; Speak with SVSFDefault speaks
        ' synchronously, so Form2 appears only after the word has been spoken.
        Dim OBJSpeech As New SpeechLib.SpVoice
        OBJSpeech.Speak("Translator", SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault)
        Form2.Show()
    End Sub

    Private Sub InsertToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertToolStripMenuItem.Click
        ' Only speaks a word; nothing else follows.
        Dim OBJSpeech As New SpeechLib.SpVoice
        OBJSpeech.Speak("Insert", SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault)

    End Sub

    Private Sub MailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailToolStripMenuItem.Click
        Dim OBJSpeech As New SpeechLib.SpVoice
        OBJSpeech.Speak("Mail", SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault)
    End Sub

    Private Sub ConvertToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertToolStripMenuItem.Click
        Dim OBJSpeech As New SpeechLib.SpVoice
        ' Decrypt.Show runs only after the speech ends, because the default flag makes Speak wait
        ' for the audio to finish.
        OBJSpeech.Speak("Convert to Decrypt", SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault)
        Decrypt.Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim OBJSpeech As New SpeechLib.SpVoice
        OBJSpeech.Speak("About", SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault)
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Dim OBJSpeech As New SpeechLib.SpVoice
        OBJSpeech.Speak("Help", SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault)
    End Sub

    Private Sub AuthorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuthorToolStripMenuItem.Click
        MsgBox(My.Application.Info.CompanyName & vbCrLf & My.Application.Info.Copyright, MsgBoxStyle.Information, My.Application.Info.Title)
    End Sub

    Private Sub AboutCipherPadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutCipherPadToolStripMenuItem.Click
        ' Version.ToString gives the version's numbers joined by dots, appended to the product
        ' name after one space.
        MsgBox(My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
    End Sub

    ''' <summary>
    ''' Buttons 11, 12 and 13 align the selected paragraphs left, centre and right.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' SelectionAlignment applies to each paragraph the selection touches, or to the caret's
        ' paragraph when nothing is selected.
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Right
    End Sub


End Class
