''' <summary>
''' Reverses a scrambled document and, if it checks out, shows it in the main form. The click
''' handler first runs the text through MessageTransposition in decode mode. It then splits off a
''' 36-character header that holds a length and a 40-character trailer that holds the passkey. The
''' remaining body must match that stored length, and the handler keeps prompting for the key until
''' it matches or the user cancels. MessageTransposition works on 12-character blocks laid out in a
''' 3-by-4 grid, with an optional XOR step controlled by ChkXOR.
''' </summary>
Public Class Decrypt

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim StrDataInTextBox1 As String = MessageTransposition(TextBox1.Text, False)
        Dim FK = ""
        Dim SK = ""
        Dim LN As Integer = StrDataInTextBox1.Length
        Dim i = 1
        Dim j = 1
        ' Text shorter than 75 characters is rejected here, before the fixed-position header and
        ' trailer reads below.
        If LN < 75 Then
            MsgBox("The Document is corrupted", MsgBoxStyle.Critical, "CipherPad")
            Exit Sub
        End If
        j = 0
        ' Characters 0 through 35 form the header that carries the stored body length.
        Do While j <= 35
            FK = FK & StrDataInTextBox1(j)
            j = j + 1
        Loop
        i = 1
        ' The last 40 characters are read back to front and each is prepended, so SK keeps its
        ' original order.
        Do While i <= 40
            SK = StrDataInTextBox1(LN - i) & SK
            i = i + 1
        Loop
        Dim LnOrgCHK As Integer
        Dim FK1, SK1 As String
        ' The unstripped copies are kept so that the whole header and trailer blocks can be
        ' removed from the body later.
        FK1 = FK
        SK1 = SK
        ' Strips the marker text and the "*" filler so that Val sees only the length digits.
        FK = FK.Replace("0000000000Length:", "")
        FK = FK.Replace("bbm0000000000", "")
        FK = FK.Replace("*", "")
        Try
            LnOrgCHK = Val(FK)
        Catch ex As Exception
            MsgBox("Its not a valid Encrypted file.", MsgBoxStyle.Critical, "CipherPad Beta 2009")
            Exit Sub
        End Try
        
        SK = SK.Replace("0000000000Password:", "")
        SK = SK.Replace("bbm0000000000", "")
        Dim LnNew, s As Integer
        ' Replace removes every occurrence of each block, not only the first.
        StrDataInTextBox1 = StrDataInTextBox1.Replace(FK1, "")
        StrDataInTextBox1 = StrDataInTextBox1.Replace(SK1, "")
        LnNew = StrDataInTextBox1.Length
        ' Only a body whose length equals the header value is accepted.
        If LnOrgCHK <> LnNew Then
            MsgBox("The Document is corrupted", MsgBoxStyle.Critical, "CipherPad")
            Exit Sub
        End If
        Do
            Dim key As String
            key = InputBox("Enter 8 digit passkey to save as Encrypted file :", "Private Key")
            ' On a match the body goes into Form1 and this form closes; on a mismatch OK repeats
            ' the prompt and Cancel leaves the loop with this form still open.
            If key = SK Then
                Form1.RichTextBox1.Text = StrDataInTextBox1
                Me.Close()
                Exit Sub
            Else
                s = MsgBox("Please enter the Correct key to open the document", MsgBoxStyle.OkCancel, "CipherPad")
                If s = MsgBoxResult.Ok Then

                Else
                    Exit Do
                End If
            End If
        Loop
    End Sub

    Private Function MessageTransposition(ByVal StrDataIn As String, ByVal ED As Boolean) As String
        Dim bk As Integer = &HA5
        Dim intK As Integer = 3 'Transposition key 1..9
        Dim intN As Integer = 4 'Transposition key 1..9
        Dim strMatrix(intK, intN) As String 'Transposition matrix 3x4
        Dim strOut As String = ""

        Dim strIn As String
        Dim T1 As Integer
        Dim T As Integer
        Dim K As Integer
        Dim N As Integer
        ' Each pass handles one block of intK*intN = 12 characters.
        For T1 = 1 To StrDataIn.Length Step intK * intN
            'Clear matrix
            For K = 0 To intK
                For N = 0 To intN
                    ' Chr(1) pads the unused cells of a short final block.
                    strMatrix(K, N) = Chr(1)
                Next N
            Next K

            If (T1 + intK * intN - 1) <= StrDataIn.Length Then
                T = T1 + intK * intN - 1
            Else
                T = StrDataIn.Length
            End If

            'Fill matrix
            K = 0
            N = 0
            For j = T1 To T
                If ChkXOR.Checked Then
                    strIn = Mid(StrDataIn, j, 1)
                    ' When ChkXOR is checked, each character is XORed with &HA5 as it is placed.
                    strMatrix(K, N) = Chr(Asc(strIn) Xor bk)
                Else
                    strMatrix(K, N) = Mid(StrDataIn, j, 1)
                End If
                N += 1
                If K > intK - 1 Then
                    K = 0
                    N = 0
                End If
                If N > intN - 1 Then
                    N = 0
                    K = K + 1
                End If
            Next j

            ' Encoding reads the grid column by column and emits all 12 cells, padding included,
            ' so the output length is a multiple of 12.
            If ED Then
                For N = 0 To intN - 1
                    For K = 0 To intK - 1
                        strOut = strOut & strMatrix(K, N)
                    Next K
                Next N
            Else
                'Build new string
                Dim strTemp As String
                strTemp = ""
                Dim d As Integer = 1 'разбивка строки
                Dim p As Integer = 1
                ' Decoding example: the encoded block AEIBFJCGKDHL is read row-wise back into
                ' strTemp, then taken with a stride of 3 at positions 1,4,7,10,2,5,8,11,3,6,9,12,
                ' which gives ABCDEFGHIJKL.
                For K = 0 To intK - 1
                    For N = 0 To intN - 1
                        strTemp = strTemp & strMatrix(K, N)
                    Next N
                Next K

                Do While d <= strTemp.Length
                    If ChkXOR.Checked Then
                        strOut += Replace(Mid(strTemp, p, 1), Chr(1 Xor bk), "")
                    Else
                        ' Padding characters are dropped as they are read.
                        strOut += Replace(Mid(strTemp, p, 1), Chr(1), "")
                    End If
                    d = d + 1
                    p = p + intK
                    ' When p passes the end it wraps to the next starting column, for example 13
                    ' becomes 2.
                    If p > strTemp.Length Then
                        p = p - strTemp.Length + 1
                    End If

                Loop
            End If
        Next T1

        Return (strOut)
    End Function
End Class
