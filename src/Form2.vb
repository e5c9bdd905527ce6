''' <summary>
''' Transliterates Latin-letter typing into Tamil script while CheckBox1 is ticked, rebuilding
''' TextBox2 from the whole of TextBox1 on every edit. The text goes through convert three times and
''' then through JoinSyllables once. convert turns Latin letters into standalone Tamil vowels and
''' into consonants carrying the pulli (்), and from its second call it merges adjacent vowel pairs
''' into long vowels and diphthongs. JoinSyllables then fuses each pulli consonant with the vowel
''' right after it. Button1 clears both boxes, and Button2 passes TextBox2's text to RichTextBox1 on
''' Form1 and closes this form.
''' </summary>
Public Class Form2

    ''' <summary>
    ''' Runs on every edit, so the output is recomputed from the full input each time rather than
    ''' patched. Typing "k" and then "a" shows "க்" and then "க". When CheckBox1 is clear, TextBox2
    ''' keeps whatever it last held.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged


        If CheckBox1.Checked = True Then

            ' Inside convert the vowel-pair merges run before the Latin letters are replaced, so
            ' on Latin input they only take effect on the second call, as in "ai" -> "அஇ" -> "ஐ".
            ' No ASCII letter survives the first call, so later calls only repeat the merges.
            TextBox2.Text = convert(TextBox1.Text)
            TextBox2.Text = convert(TextBox2.Text)
            TextBox2.Text = convert(TextBox2.Text)
            ' JoinSyllables must run after the pairs are merged. "kaa" reaches it as "க்ஆ" and
            ' becomes "கா", while an unmerged "க்அஅ" would give "கஅ".
            TextBox2.Text = JoinSyllables(TextBox2.Text)

        End If

    End Sub



    ''' <summary>
    ''' Rewrites the string through a fixed sequence of ordinal, case-sensitive String.Replace
    ''' calls, each applied to the previous result, so the order of the lines decides the output.
    ''' Digraphs work by converting the first letter while the Latin second letter is still in
    ''' place, then matching that mixed pair. For example, "th" -&gt; "ட்h" -&gt; "த்".
    ''' </summary>
    Public Function convert(ByVal gaby As String) As String


        ' Any exception, such as the NullReferenceException a Nothing argument raises, is
        ' swallowed, and gaby is returned as far as it had been rewritten.
        Try

            ' Only these pairs merge; "ii" and "uu" stay as two vowels.
            gaby = gaby.Replace("அஅ", "ஆ") 'ஆ is the substitute made to avoid conversion
            gaby = gaby.Replace("எஎ", "ஈ")
            gaby = gaby.Replace("ஒஒ", "ஊ")
            gaby = gaby.Replace("அஎ", "ஏ")
            gaby = gaby.Replace("அஇ", "ஐ")
            gaby = gaby.Replace("அஉ", "ஔ")
            gaby = gaby.Replace("ஆஹ்h", "ஃ")
            ' Runs after the "அஎ" rule, so "oae" -> "ஒஅஎ" becomes "ஒஏ" and not "ஓஎ".
            gaby = gaby.Replace("ஒஅ", "ஓ")


            ' Lower-case vowels give short vowels and capitals give long ones, so "A" and "aa"
            ' both end as "ஆ".
            gaby = gaby.Replace("a", "அ")
            gaby = gaby.Replace("A", "ஆ")
            gaby = gaby.Replace("i", "இ")
            gaby = gaby.Replace("I", "ஈ")
            gaby = gaby.Replace("u", "உ")
            gaby = gaby.Replace("U", "ஊ")
            gaby = gaby.Replace("e", "எ")
            gaby = gaby.Replace("E", "ஏ")
            gaby = gaby.Replace("o", "ஒ")
            gaby = gaby.Replace("O", "ஓ")
            gaby = gaby.Replace("H", "ஃ")
            gaby = gaby.Replace("க்h", "க்")
            
            'changes for thanks conversion
            gaby = gaby.Replace("ன்G", "ங்")
            gaby = gaby.Replace("ன்Y", "ஞ்")
            gaby = gaby.Replace("ன்N", "ண்")

            gaby = gaby.Replace("ட்h", "த்")

            ' q, k, g and c, in either case, share the single output க்.
            gaby = gaby.Replace("q", "க்")
            gaby = gaby.Replace("Q", "க்")
            gaby = gaby.Replace("k", "க்")
            gaby = gaby.Replace("K", "க்")
            gaby = gaby.Replace("g", "க்")
            gaby = gaby.Replace("G", "க்")
            gaby = gaby.Replace("c", "க்")
            gaby = gaby.Replace("C", "க்")
            ' Runs after every q, k, g and c has become க் but while h is still Latin, so "ch",
            ' "kh", "gh" and "qh" all give "ச்". If it were placed below the h rule, they would
            ' stay "க்ஹ்".
            gaby = gaby.Replace("க்h", "ச்")
            gaby = gaby.Replace("j", "ஜ்")
            gaby = gaby.Replace("J", "ஜ்")
            ' Lower-case z gives ழ், while capital Z gives ஜ் like j.
            gaby = gaby.Replace("z", "ழ்")
            gaby = gaby.Replace("z", "ஜ்")
            gaby = gaby.Replace("Z", "ஜ்")
            ' d and t in either case give ட். The h rule right after them turns "th" and "dh" into
            ' த்.
            gaby = gaby.Replace("d", "ட்")
            gaby = gaby.Replace("D", "ட்")
            gaby = gaby.Replace("t", "ட்")
            gaby = gaby.Replace("T", "ட்")
            gaby = gaby.Replace("ட்h", "த்")
            ' Case selects the letter here, with N giving ந் and n giving ன். R/r and L/l below
            ' work the same way, choosing ற்/ர் and ள்/ல்.
            gaby = gaby.Replace("N", "ந்")
            gaby = gaby.Replace("n", "ன்")
            gaby = gaby.Replace("b", "ப்")
            gaby = gaby.Replace("B", "ப்")
            gaby = gaby.Replace("p", "ப்")
            gaby = gaby.Replace("P", "ப்")
            gaby = gaby.Replace("m", "ம்")
            gaby = gaby.Replace("M", "ம்")
            gaby = gaby.Replace("y", "ய்")
            gaby = gaby.Replace("Y", "ய்")
            gaby = gaby.Replace("r", "ர்")
            gaby = gaby.Replace("R", "ற்")
            gaby = gaby.Replace("l", "ல்")
            gaby = gaby.Replace("L", "ள்")
            gaby = gaby.Replace("v", "வ்")
            gaby = gaby.Replace("V", "வ்")
            gaby = gaby.Replace("w", "வ்")
            gaby = gaby.Replace("W", "வ்")
            ' x expands to a sequence that begins with the vowel எ, so a vowel written before it
            ' can merge on the next call: "ex" -> "எஎக்ஸ்" -> "ஈக்ஸ்".
            gaby = gaby.Replace("x", "எக்ஸ்")
            gaby = gaby.Replace("X", "எக்ஸ்")
            gaby = gaby.Replace("s", "ஸ்")
            gaby = gaby.Replace("S", "ஸ்")
            ' Each of these follows the rules for its first letter, so "ph", "zh" and "sh" give
            ' "ப்", "ழ்" and "ஷ்".
            gaby = gaby.Replace("ப்h", "ப்")
            gaby = gaby.Replace("ழ்h", "ழ்")
            gaby = gaby.Replace("ஸ்h", "ஷ்")
            ' Every h not consumed by a digraph rule above becomes ஹ். Each digraph rule must
            ' therefore stay above this line, because afterwards no Latin h remains for it to
            ' match.
            gaby = gaby.Replace("h", "ஹ்")
            ' JoinSyllables joins a "ஃ" that follows a consonant, e.g. "kf" -> "க்ஃப்" -> "கஃப்".
            gaby = gaby.Replace("f", "ஃப்")
            gaby = gaby.Replace("F", "ஃப்")
        Catch
        End Try

        Return gaby

    End Function

    ''' <summary>
    ''' Setting TextBox1 to empty raises TextChanged, which recomputes TextBox2 as empty when
    ''' CheckBox1 is ticked. The next line clears TextBox2 in either case.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        TextBox1.Text = ""
        TextBox2.Text = ""
    End Sub

    ''' <summary>
    ''' Overwrites RichTextBox1's whole text on Form1 with the converted text, replacing rather than
    ''' appending, and then closes this form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Form1.RichTextBox1.Text = TextBox2.Text
        Me.Close()


    End Sub


    ''' <summary>
    ''' Fuses each pulli consonant that is directly followed by a standalone vowel into one letter.
    ''' Before அ the pulli is simply dropped, before any other vowel the consonant takes that
    ''' vowel's sign, and before ஃ the pulli is dropped and ஃ kept. Each of the twenty-two
    ''' consonants has thirteen rules. A consonant followed by another consonant, or by nothing,
    ''' keeps its pulli, so "kka" -&gt; "க்க்அ" -&gt; "க்க". One pass is enough, because no
    ''' replacement creates a new consonant-pulli-vowel sequence. For example, "thiru" arrives as
    ''' "த்இர்உ" and leaves as "திரு".
    ''' </summary>
    Function JoinSyllables(ByVal gaby As String) As String

        gaby = gaby.Replace("க்அ", "க")
        gaby = gaby.Replace("க்ஆ", "கா")
        gaby = gaby.Replace("க்இ", "கி")
        gaby = gaby.Replace("க்ஈ", "கீ")
        gaby = gaby.Replace("க்உ", "கு")
        gaby = gaby.Replace("க்ஊ", "கூ")
        gaby = gaby.Replace("க்எ", "கெ")
        gaby = gaby.Replace("க்ஏ", "கே")
        gaby = gaby.Replace("க்ஐ", "கை")
        gaby = gaby.Replace("க்ஔ", "கௌ")
        gaby = gaby.Replace("க்ஒ", "கொ")
        gaby = gaby.Replace("க்ஓ", "கோ")
        gaby = gaby.Replace("க்ஃ", "கஃ")

        gaby = gaby.Replace("ங்அ", "ங")
        gaby = gaby.Replace("ங்ஆ", "ஙா")
        gaby = gaby.Replace("ங்இ", "ஙி")
        gaby = gaby.Replace("ங்ஈ", "ஙீ")
        gaby = gaby.Replace("ங்உ", "ஙு")
        gaby = gaby.Replace("ங்ஊ", "ஙூ")
        gaby = gaby.Replace("ங்எ", "ஙெ")
        gaby = gaby.Replace("ங்ஏ", "ஙே")
        gaby = gaby.Replace("ங்ஐ", "ஙை")
        gaby = gaby.Replace("ங்ஔ", "ஙௌ")
        gaby = gaby.Replace("ங்ஒ", "ஙொ")
        gaby = gaby.Replace("ங்ஓ", "ஙோ")
        gaby = gaby.Replace("ங்ஃ", "ஙஃ")

        gaby = gaby.Replace("ச்அ", "ச")
        gaby = gaby.Replace("ச்ஆ", "சா")
        gaby = gaby.Replace("ச்இ", "சி")
        gaby = gaby.Replace("ச்ஈ", "சீ")
        gaby = gaby.Replace("ச்உ", "சு")
        gaby = gaby.Replace("ச்ஊ", "சூ")
        gaby = gaby.Replace("ச்எ", "செ")
        gaby = gaby.Replace("ச்ஏ", "சே")
        gaby = gaby.Replace("ச்ஐ", "சை")
        gaby = gaby.Replace("ச்ஔ", "சௌ")
        gaby = gaby.Replace("ச்ஒ", "சொ")
        gaby = gaby.Replace("ச்ஓ", "சோ")
        gaby = gaby.Replace("ச்ஃ", "சஃ")

        gaby = gaby.Replace("ஜ்அ", "ஜ")
        gaby = gaby.Replace("ஜ்ஆ", "ஜா")
        gaby = gaby.Replace("ஜ்இ", "ஜி")
        gaby = gaby.Replace("ஜ்ஈ", "ஜீ")
        gaby = gaby.Replace("ஜ்உ", "ஜு")
        gaby = gaby.Replace("ஜ்ஊ", "ஜூ")
        gaby = gaby.Replace("ஜ்எ", "ஜெ")
        gaby = gaby.Replace("ஜ்ஏ", "ஜே")
        gaby = gaby.Replace("ஜ்ஐ", "ஜை")
        gaby = gaby.Replace("ஜ்ஔ", "ஜௌ")
        gaby = gaby.Replace("ஜ்ஒ", "ஜொ")
        gaby = gaby.Replace("ஜ்ஓ", "ஜோ")
        gaby = gaby.Replace("ஜ்ஃ", "ஜஃ")

        gaby = gaby.Replace("ஞ்அ", "ஞ")
        gaby = gaby.Replace("ஞ்ஆ", "ஞா")
        gaby = gaby.Replace("ஞ்இ", "ஞி")
        gaby = gaby.Replace("ஞ்ஈ", "ஞீ")
        gaby = gaby.Replace("ஞ்உ", "ஞு")
        gaby = gaby.Replace("ஞ்ஊ", "ஞூ")
        gaby = gaby.Replace("ஞ்எ", "ஞெ")
        gaby = gaby.Replace("ஞ்ஏ", "ஞே")
        gaby = gaby.Replace("ஞ்ஐ", "ஞை")
        gaby = gaby.Replace("ஞ்ஔ", "ஞௌ")
        gaby = gaby.Replace("ஞ்ஒ", "ஞொ")
        gaby = gaby.Replace("ஞ்ஓ", "ஞோ")
        gaby = gaby.Replace("ஞ்ஃ", "ஞஃ")

        gaby = gaby.Replace("ட்அ", "ட")
        gaby = gaby.Replace("ட்ஆ", "டா")
        gaby = gaby.Replace("ட்இ", "டி")
        gaby = gaby.Replace("ட்ஈ", "டீ")
        gaby = gaby.Replace("ட்உ", "டு")
        gaby = gaby.Replace("ட்ஊ", "டூ")
        gaby = gaby.Replace("ட்எ", "டெ")
        gaby = gaby.Replace("ட்ஏ", "டே")
        gaby = gaby.Replace("ட்ஐ", "டை")
        gaby = gaby.Replace("ட்ஔ", "டௌ")
        gaby = gaby.Replace("ட்ஒ", "டொ")
        gaby = gaby.Replace("ட்ஓ", "டோ")
        gaby = gaby.Replace("ட்ஃ", "டஃ")

        gaby = gaby.Replace("ண்அ", "ண")
        gaby = gaby.Replace("ண்ஆ", "ணா")
        gaby = gaby.Replace("ண்இ", "ணி")
        gaby = gaby.Replace("ண்ஈ", "ணீ")
        gaby = gaby.Replace("ண்உ", "ணு")
        gaby = gaby.Replace("ண்ஊ", "ணூ")
        gaby = gaby.Replace("ண்எ", "ணெ")
        gaby = gaby.Replace("ண்ஏ", "ணே")
        gaby = gaby.Replace("ண்ஐ", "ணை")
        gaby = gaby.Replace("ண்ஔ", "ணௌ")
        gaby = gaby.Replace("ண்ஒ", "ணொ")
        gaby = gaby.Replace("ண்ஓ", "ணோ")
        gaby = gaby.Replace("ண்ஃ", "ணஃ")

        gaby = gaby.Replace("த்அ", "த")
        gaby = gaby.Replace("த்ஆ", "தா")
        gaby = gaby.Replace("த்இ", "தி")
        gaby = gaby.Replace("த்ஈ", "தீ")
        gaby = gaby.Replace("த்உ", "து")
        gaby = gaby.Replace("த்ஊ", "தூ")
        gaby = gaby.Replace("த்எ", "தெ")
        gaby = gaby.Replace("த்ஏ", "தே")
        gaby = gaby.Replace("த்ஐ", "தை")
        gaby = gaby.Replace("த்ஔ", "தௌ")
        gaby = gaby.Replace("த்ஒ", "தொ")
        gaby = gaby.Replace("த்ஓ", "தோ")
        gaby = gaby.Replace("த்ஃ", "தஃ")

        gaby = gaby.Replace("ந்அ", "ந")
        gaby = gaby.Replace("ந்ஆ", "நா")
        gaby = gaby.Replace("ந்இ", "நி")
        gaby = gaby.Replace("ந்ஈ", "நீ")
        gaby = gaby.Replace("ந்உ", "நு")
        gaby = gaby.Replace("ந்ஊ", "நூ")
        gaby = gaby.Replace("ந்எ", "நெ")
        gaby = gaby.Replace("ந்ஏ", "நே")
        gaby = gaby.Replace("ந்ஐ", "நை")
        gaby = gaby.Replace("ந்ஔ", "நௌ")
        gaby = gaby.Replace("ந்ஒ", "நொ")
        gaby = gaby.Replace("ந்ஓ", "நோ")
        gaby = gaby.Replace("ந்ஃ", "நஃ")

        ' n becomes ன் in convert, so "na" arrives here as "ன்அ" and leaves as "ன".
        gaby = gaby.Replace("ன்அ", "ன")
        gaby = gaby.Replace("ன்ஆ", "னா")
        gaby = gaby.Replace("ன்இ", "னி")
        gaby = gaby.Replace("ன்ஈ", "னீ")
        gaby = gaby.Replace("ன்உ", "னு")
        gaby = gaby.Replace("ன்ஊ", "னூ")
        gaby = gaby.Replace("ன்எ", "னெ")
        gaby = gaby.Replace("ன்ஏ", "னே")
        gaby = gaby.Replace("ன்ஐ", "னை")
        gaby = gaby.Replace("ன்ஔ", "னௌ")
        gaby = gaby.Replace("ன்ஒ", "னொ")
        gaby = gaby.Replace("ன்ஓ", "னோ")
        gaby = gaby.Replace("ன்ஃ", "னஃ")

        gaby = gaby.Replace("ப்அ", "ப")
        gaby = gaby.Replace("ப்ஆ", "பா")
        gaby = gaby.Replace("ப்இ", "பி")
        gaby = gaby.Replace("ப்ஈ", "பீ")
        gaby = gaby.Replace("ப்உ", "பு")
        gaby = gaby.Replace("ப்ஊ", "பூ")
        gaby = gaby.Replace("ப்எ", "பெ")
        gaby = gaby.Replace("ப்ஏ", "பே")
        gaby = gaby.Replace("ப்ஐ", "பை")
        gaby = gaby.Replace("ப்ஔ", "பௌ")
        gaby = gaby.Replace("ப்ஒ", "பொ")
        gaby = gaby.Replace("ப்ஓ", "போ")
        gaby = gaby.Replace("ப்ஃ", "பஃ")

        gaby = gaby.Replace("ம்அ", "ம")
        gaby = gaby.Replace("ம்ஆ", "மா")
        gaby = gaby.Replace("ம்இ", "மி")
        gaby = gaby.Replace("ம்ஈ", "மீ")
        gaby = gaby.Replace("ம்உ", "மு")
        gaby = gaby.Replace("ம்ஊ", "மூ")
        gaby = gaby.Replace("ம்எ", "மெ")
        gaby = gaby.Replace("ம்ஏ", "மே")
        gaby = gaby.Replace("ம்ஐ", "மை")
        gaby = gaby.Replace("ம்ஔ", "மௌ")
        gaby = gaby.Replace("ம்ஒ", "மொ")
        gaby = gaby.Replace("ம்ஓ", "மோ")
        gaby = gaby.Replace("ம்ஃ", "மஃ")

        gaby = gaby.Replace("ய்அ", "ய")
        gaby = gaby.Replace("ய்ஆ", "யா")
        gaby = gaby.Replace("ய்இ", "யி")
        gaby = gaby.Replace("ய்ஈ", "யீ")
        gaby = gaby.Replace("ய்உ", "யு")
        gaby = gaby.Replace("ய்ஊ", "யூ")
        gaby = gaby.Replace("ய்எ", "யெ")
        gaby = gaby.Replace("ய்ஏ", "யே")
        gaby = gaby.Replace("ய்ஐ", "யை")
        gaby = gaby.Replace("ய்ஔ", "யௌ")
        gaby = gaby.Replace("ய்ஒ", "யொ")
        gaby = gaby.Replace("ய்ஓ", "யோ")
        gaby = gaby.Replace("ய்ஃ", "யஃ")

        ' r and R give two different letters, so "ru" ends as "ரு" and "Ru" as "று".
        gaby = gaby.Replace("ர்அ", "ர")
        gaby = gaby.Replace("ர்ஆ", "ரா")
        gaby = gaby.Replace("ர்இ", "ரி")
        gaby = gaby.Replace("ர்ஈ", "ரீ")
        gaby = gaby.Replace("ர்உ", "ரு")
        gaby = gaby.Replace("ர்ஊ", "ரூ")
        gaby = gaby.Replace("ர்எ", "ரெ")
        gaby = gaby.Replace("ர்ஏ", "ரே")
        gaby = gaby.Replace("ர்ஐ", "ரை")
        gaby = gaby.Replace("ர்ஔ", "ரௌ")
        gaby = gaby.Replace("ர்ஒ", "ரொ")
        gaby = gaby.Replace("ர்ஓ", "ரோ")
        gaby = gaby.Replace("ர்ஃ", "ரஃ")

        gaby = gaby.Replace("ற்அ", "ற")
        gaby = gaby.Replace("ற்ஆ", "றா")
        gaby = gaby.Replace("ற்இ", "றி")
        gaby = gaby.Replace("ற்ஈ", "றீ")
        gaby = gaby.Replace("ற்உ", "று")
        gaby = gaby.Replace("ற்ஊ", "றூ")
        gaby = gaby.Replace("ற்எ", "றெ")
        gaby = gaby.Replace("ற்ஏ", "றே")
        gaby = gaby.Replace("ற்ஐ", "றை")
        gaby = gaby.Replace("ற்ஔ", "றௌ")
        gaby = gaby.Replace("ற்ஒ", "றொ")
        gaby = gaby.Replace("ற்ஓ", "றோ")
        gaby = gaby.Replace("ற்ஃ", "றஃ")

        gaby = gaby.Replace("ல்அ", "ல")
        gaby = gaby.Replace("ல்ஆ", "லா")
        gaby = gaby.Replace("ல்இ", "லி")
        gaby = gaby.Replace("ல்ஈ", "லீ")
        gaby = gaby.Replace("ல்உ", "லு")
        gaby = gaby.Replace("ல்ஊ", "லூ")
        gaby = gaby.Replace("ல்எ", "லெ")
        gaby = gaby.Replace("ல்ஏ", "லே")
        gaby = gaby.Replace("ல்ஐ", "லை")
        gaby = gaby.Replace("ல்ஔ", "லௌ")
        gaby = gaby.Replace("ல்ஒ", "லொ")
        gaby = gaby.Replace("ல்ஓ", "லோ")
        gaby = gaby.Replace("ல்ஃ", "லஃ")

        gaby = gaby.Replace("ள்அ", "ள")
        gaby = gaby.Replace("ள்ஆ", "ளா")
        gaby = gaby.Replace("ள்இ", "ளி")
        gaby = gaby.Replace("ள்ஈ", "ளீ")
        gaby = gaby.Replace("ள்உ", "ளு")
        gaby = gaby.Replace("ள்ஊ", "ளூ")
        gaby = gaby.Replace("ள்எ", "ளெ")
        gaby = gaby.Replace("ள்ஏ", "ளே")
        gaby = gaby.Replace("ள்ஐ", "ளை")
        gaby = gaby.Replace("ள்ஔ", "ளௌ")
        gaby = gaby.Replace("ள்ஒ", "ளொ")
        gaby = gaby.Replace("ள்ஓ", "ளோ")
        gaby = gaby.Replace("ள்ஃ", "ளஃ")

        ' "zha" arrives here as "ழ்அ", since convert first turns z into ழ் and then drops the h
        ' that follows it, and it leaves as "ழ".
        gaby = gaby.Replace("ழ்அ", "ழ")
        gaby = gaby.Replace("ழ்ஆ", "ழா")
        gaby = gaby.Replace("ழ்இ", "ழி")
        gaby = gaby.Replace("ழ்ஈ", "ழீ")
        gaby = gaby.Replace("ழ்உ", "ழு")
        gaby = gaby.Replace("ழ்ஊ", "ழூ")
        gaby = gaby.Replace("ழ்எ", "ழெ")
        gaby = gaby.Replace("ழ்ஏ", "ழே")
        gaby = gaby.Replace("ழ்ஐ", "ழை")
        gaby = gaby.Replace("ழ்ஔ", "ழௌ")
        gaby = gaby.Replace("ழ்ஒ", "ழொ")
        gaby = gaby.Replace("ழ்ஓ", "ழோ")
        gaby = gaby.Replace("ழ்ஃ", "ழஃ")

        gaby = gaby.Replace("வ்அ", "வ")
        gaby = gaby.Replace("வ்ஆ", "வா")
        gaby = gaby.Replace("வ்இ", "வி")
        gaby = gaby.Replace("வ்ஈ", "வீ")
        gaby = gaby.Replace("வ்உ", "வு")
        gaby = gaby.Replace("வ்ஊ", "வூ")
        gaby = gaby.Replace("வ்எ", "வெ")
        gaby = gaby.Replace("வ்ஏ", "வே")
        gaby = gaby.Replace("வ்ஐ", "வை")
        gaby = gaby.Replace("வ்ஔ", "வௌ")
        gaby = gaby.Replace("வ்ஒ", "வொ")
        gaby = gaby.Replace("வ்ஓ", "வோ")
        gaby = gaby.Replace("வ்ஃ", "வஃ")

        ' convert produces ஷ் from "sh" or "Sh", so "sha" -> "ஷ்அ" -> "ஷ".
        gaby = gaby.Replace("ஷ்அ", "ஷ")
        gaby = gaby.Replace("ஷ்ஆ", "ஷா")
        gaby = gaby.Replace("ஷ்இ", "ஷி")
        gaby = gaby.Replace("ஷ்ஈ", "ஷீ")
        gaby = gaby.Replace("ஷ்உ", "ஷு")
        gaby = gaby.Replace("ஷ்ஊ", "ஷூ")
        gaby = gaby.Replace("ஷ்எ", "ஷெ")
        gaby = gaby.Replace("ஷ்ஏ", "ஷே")
        gaby = gaby.Replace("ஷ்ஐ", "ஷை")
        gaby = gaby.Replace("ஷ்ஔ", "ஷௌ")
        gaby = gaby.Replace("ஷ்ஒ", "ஷொ")
        gaby = gaby.Replace("ஷ்ஓ", "ஷோ")
        gaby = gaby.Replace("ஷ்ஃ", "ஷஃ")


        gaby = gaby.Replace("ஸ்அ", "ஸ")
        gaby = gaby.Replace("ஸ்ஆ", "ஸா")
        gaby = gaby.Replace("ஸ்இ", "ஸி")
        gaby = gaby.Replace("ஸ்ஈ", "ஸீ")
        gaby = gaby.Replace("ஸ்உ", "ஸு")
        gaby = gaby.Replace("ஸ்ஊ", "ஸூ")
        gaby = gaby.Replace("ஸ்எ", "ஸெ")
        gaby = gaby.Replace("ஸ்ஏ", "ஸே")
        gaby = gaby.Replace("ஸ்ஐ", "ஸை")
        gaby = gaby.Replace("ஸ்ஔ", "ஸௌ")
        gaby = gaby.Replace("ஸ்ஒ", "ஸொ")
        gaby = gaby.Replace("ஸ்ஓ", "ஸோ")
        gaby = gaby.Replace("ஸ்ஃ", "ஸஃ")

        ' ஹ் comes from any h left over after the digraph rules, so "aha" -> "அஹ்அ" -> "அஹ".
        gaby = gaby.Replace("ஹ்அ", "ஹ")
        gaby = gaby.Replace("ஹ்ஆ", "ஹா")
        gaby = gaby.Replace("ஹ்இ", "ஹி")
        gaby = gaby.Replace("ஹ்ஈ", "ஹீ")
        gaby = gaby.Replace("ஹ்உ", "ஹு")
        gaby = gaby.Replace("ஹ்ஊ", "ஹூ")
        gaby = gaby.Replace("ஹ்எ", "ஹெ")
        gaby = gaby.Replace("ஹ்ஏ", "ஹே")
        gaby = gaby.Replace("ஹ்ஐ", "ஹை")
        gaby = gaby.Replace("ஹ்ஔ", "ஹௌ")
        gaby = gaby.Replace("ஹ்ஒ", "ஹொ")
        gaby = gaby.Replace("ஹ்ஓ", "ஹோ")
        gaby = gaby.Replace("ஹ்ஃ", "ஹஃ")

        Return gaby

    End Function

End Class
