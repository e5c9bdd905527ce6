''' <summary>
''' Answers the modal boxes that a job opens, as a user would. Xvfb has no window manager, so the
''' box is the last of the open forms. Each answer is "text|button", or just "button": the text
''' goes into the box's first text field (in a colour dialog, the name of the colour picked), then
''' the button with that caption is clicked. Returns each box's caption and message (Mono's
''' message box keeps it in msgbox_text), in order.
''' </summary>
Module Ui

    Function Run(ByVal job As Action, ByVal ParamArray answers() As String) As List(Of String)
        Dim left As New Queue(Of String)(answers)
        Dim unexpected As String = Nothing
        Dim seen As New List(Of String)
        Dim answered As Form = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim box As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                If Not box.Modal OrElse box Is answered Then Return
                answered = box
                Dim message = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                seen.Add(box.Text & ": " & If(message Is Nothing, "", CStr(message.GetValue(box))))
                If left.Count = 0 Then
                    unexpected = box.Text
                    box.DialogResult = DialogResult.Cancel
                    Return
                End If
                Dim parts() As String = left.Dequeue().Split("|"c)
                If parts.Length > 1 Then
                    Dim swatch As Panel = Find(Of Panel)(box, Function(p) p.GetType() Is GetType(Panel) AndAlso p.Parent Is box)
                    If swatch IsNot Nothing Then
                        swatch.BackColor = Color.FromName(parts(0))
                    Else
                        Find(Of Control)(box, AddressOf IsField).Text = parts(0)
                    End If
                End If
                Find(Of Button)(box, Function(b) b.Text.Replace("&", "") = parts(parts.Length - 1)).PerformClick()
            End Sub
        timer.Start()
        Try
            job()
        Finally
            timer.Dispose()
        End Try
        Assert.Null(unexpected)
        Assert.Empty(left)
        Return seen
    End Function

    Private Function IsField(ByVal c As Control) As Boolean
        Return TypeOf c Is TextBoxBase OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)
    End Function

    Function Find(Of T As Control)(ByVal parent As Control, ByVal fits As Func(Of T, Boolean)) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso fits(CType(c, T)) Then Return CType(c, T)
            Dim inner As T = Find(c, fits)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

End Module
