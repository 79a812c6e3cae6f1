Partial Public Class UserControlLM
    Inherits System.Windows.Controls.UserControl

    ''' <summary>
    ''' Cycles the Devanagari key panel through its extra pages. Each press picks a page from
    ''' Button14's letter or Button10's label, then rebuilds the keys from the base letter on
    ''' Button15. For example, with Button15 showing क and Button10 showing अधिक, Button12 becomes
    ''' कृ, Button11 becomes क् plus a non-joiner, and Button10 becomes * अधिक *. The next press
    ''' shows क़ on Button11 and blanks Button10, and after that a press only returns focus.
    ''' </summary>
    Private Sub render10d()

        ' The Button14 letter checks come before the Button10 label checks. These branches also
        ' set Button10 to "* अधिक *", and each one blanks Button14. The next call therefore skips
        ' them and follows Button10's label instead.
        If (Button14.Content = "ि"c) Then
            ' The ि page shows symbols and signs that are not joined to Button15. It blanks both
            ' Button10 and Button14, so a further press matches no branch.
            Button10.Content = ""
            Button11.Content = "ॐ"c
            Button12.Content = "॰"c
            Button13.Content = "ऽ"c
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ं"c
            Button18.Content = "ॉ"c
            Button19.Content = "ॊ"c
        ElseIf (Button14.Content = "घ"c) Then
            Button10.Content = "* अधिक *"
            ' Virama followed by zero-width non-joiner keeps the halant visible instead of letting
            ' the font form a conjunct.
            Button11.Content = Button15.Content & "्"c & ChrW(&H200C)
            Button12.Content = Button15.Content & "ृ"c
            Button13.Content = Button15.Content & "ॄ"c
            Button14.Content = ""
            ' Button16 gets a fixed character that depends on the letter, not a combination with
            ' Button15.
            Button16.Content = ChrW(&H95A)
            Button17.Content = Button15.Content & "ॆ"c
            Button18.Content = Button15.Content & "ॅ"c
            Button19.Content = Button15.Content & "ँ"c
        ElseIf (Button14.Content = "ढ"c) Then
            Button10.Content = "* अधिक *"
            Button11.Content = Button15.Content & "्"c & ChrW(&H200C)
            Button12.Content = Button15.Content & "ृ"c
            Button13.Content = Button15.Content & "ॄ"c
            Button14.Content = ""
            Button16.Content = ChrW(&H95D)
            Button17.Content = Button15.Content & "ॆ"c
            Button18.Content = Button15.Content & "ॅ"c
            Button19.Content = Button15.Content & "ँ"c

        ElseIf (Button14.Content = "झ"c) Then
            Button10.Content = "* अधिक *"
            Button11.Content = Button15.Content & "्"c & ChrW(&H200C)
            Button12.Content = Button15.Content & "ृ"c
            Button13.Content = Button15.Content & "ॄ"c
            Button14.Content = ""
            Button16.Content = "ञ"c
            Button17.Content = Button15.Content & "ॆ"c
            Button18.Content = Button15.Content & "ॅ"c
            Button19.Content = Button15.Content & "ँ"c

        ElseIf (Button14.Content = "ख"c) Then
            Button10.Content = "* अधिक *"
            Button11.Content = Button15.Content & "्"c & ChrW(&H200C)
            Button12.Content = Button15.Content & "ृ"c
            Button13.Content = Button15.Content & "ॄ"c
            Button14.Content = ""
            Button16.Content = ChrW(&H959)
            Button17.Content = Button15.Content & "ॆ"c
            Button18.Content = Button15.Content & "ॅ"c
            Button19.Content = Button15.Content & "ँ"c
        ElseIf (Button10.Content = "अधिक") Then
            Button10.Content = "* अधिक *"
            Button11.Content = Button15.Content & "्"c & ChrW(&H200C)
            Button12.Content = Button15.Content & "ृ"c
            Button13.Content = Button15.Content & "ॄ"c
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = Button15.Content & "ॆ"c
            Button18.Content = Button15.Content & "ॅ"c
            Button19.Content = Button15.Content & "ँ"c
        ElseIf (Button10.Content = "* अधिक *") Then
            ' Second extra page: Button15 is joined with three more signs and Button10 is blanked,
            ' so the cycle stops and later presses only return focus.
            Button10.Content = ""
            Button11.Content = Button15.Content & "़"c
            Button12.Content = Button15.Content & "ॢ"c
            Button13.Content = Button15.Content & "ॣ"c
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = ""
            Button18.Content = ""
            Button19.Content = ""
        ElseIf (Button10.Content = "०"c) Then
            ' The digit key types zero at the caret. The next Select moves the caret past it with
            ' nothing selected, because the inserted text is left selected.
            TextBoxWord.SelectedText = "०"
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
        End If

        TextBoxWord.Focus()
    End Sub

    ''' <summary>
    ''' Forwards to render11; the Button12 and Button13 handlers follow the same pattern.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button11.Click
        render11()
    End Sub

    ''' <summary>
    ''' Types the label on Button11 into TextBoxWord. In language 3 the branch depends on Button10's
    ''' label. Standalone symbols and digits go in at the caret, अधिक inserts a virama, * अधिक *
    ''' replaces the previous character, and any other label inserts a nukta. In the other languages
    ''' the label usually replaces the letter or cluster before the caret and becomes the new base
    ''' on Button15. The caret steps and otherPressed at the end then place the caret after the new
    ''' text.
    ''' </summary>
    Private Sub render11()
        ' Empty content and "1" skip all text changes; only the caret and focus steps after End If
        ' run.
        If Button11.Content <> "" And Button11.Content <> "1" Then
            ' Language 3 is the Devanagari layout, whose pages render10d sets up.
            If languageselected = 3 Then
                ' Each press in language 3 resets the pending cluster; only the "अधिक" branch sets
                ' it again.
                current = ""
                currentCount = 0
                ' । and ॐ stand alone, so they go in at the caret, become the base letter and move
                ' the caret past themselves.
                If Button11.Content = "।"c Or Button11.Content = "ॐ"c Then
                    Button15.Content = Button11.Content
                    TextBoxWord.SelectedText = Button11.Content
                    TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
                    clearButtons()
                ElseIf Button10.Content = "०"c Then
                    ' A digit needs no preceding letter, so it goes in at the start of the text too.
                    TextBoxWord.SelectedText = Button11.Content
                ElseIf Button10.Content = "अधिक" Then
                    ' Stores the letter and inserts a virama at the caret, leaving a half-form of
                    ' one character that the next press can build on.
                    If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button11.Content
                        TextBoxWord.SelectedText = "्"
                        current = Button11.Content
                        currentCount = 1
                        clearButtonsKeepPending()
                    End If
                ElseIf Button10.Content = "* अधिक *" Then
                    ' Asks for the extra caret step at the end of render11, after the replacement
                    ' below.
                    otherPressed = True
                    If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button11.Content
                        If TextBoxWord.SelectionStart > 0 Then
                            ' Selects the one character before the caret and overwrites it with
                            ' the label, so the earlier letter is replaced by this variant.
                            TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                            TextBoxWord.SelectedText = Button15.Content
                            clearButtons()
                        End If
                    End If
                Else
                    ' The anusvara and candrabindu forms of the label go onto Button17 and
                    ' Button19 even when the caret is at the start and nothing is typed.
                    Button17.Content = Button11.Content & "ं"c
                    Button19.Content = Button11.Content & "ँ"c
                    If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button11.Content
                        ' Only the nukta sign is typed here, not the label itself. Button15 still
                        ' records the label.
                        TextBoxWord.SelectedText = "़"
                        clearButtonsKeepFollowUps()
                    End If
                End If
            Else
                ' These three signs are inserted at the caret; every other label replaces the
                ' letter before the caret, which Button15 remembers as the last inserted letter or
                ' cluster.
                If Button11.Content <> "ෛ"c And Button11.Content <> "්" & ChrW(&H200D) & "ය" And Button11.Content <> "ை"c Then
                    If TextBoxWord.SelectionStart > 0 Then
                        ' Sinhala conjuncts here are four characters (consonant, virama,
                        ' zero-width joiner, consonant), so the selection starts three characters
                        ' back. With the caret at 7 it selects index 4. The guard keeps the start
                        ' from going negative.
                        If (Button15.Content = "ක්" & ChrW(&H200D) & "ෂ") Then
                            If TextBoxWord.SelectionStart > 2 Then
                                TextBoxWord.Select(TextBoxWord.SelectionStart - 3, 1)
                            End If
                        ElseIf (Button15.Content = "ත්" & ChrW(&H200D) & "ථ") Then
                            otherPressed = True
                            If TextBoxWord.SelectionStart > 2 Then
                                TextBoxWord.Select(TextBoxWord.SelectionStart - 3, 1)
                            End If
                        ElseIf (Button15.Content = "න්" & ChrW(&H200D) & "ද") Then
                            otherPressed = True
                            If TextBoxWord.SelectionStart > 2 Then
                                TextBoxWord.Select(TextBoxWord.SelectionStart - 3, 1)
                            End If
                        Else
                            ' Any other base letter is a single character, so only the character
                            ' before the caret is selected. This case also sets otherPressed.
                            otherPressed = True
                            If TextBoxWord.SelectionStart > 0 Then
                                TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                            End If
                        End If
                        ' Button15 is updated before the insert, so the next press treats this
                        ' label as the letter to replace.
                        Button15.Content = Button11.Content
                        TextBoxWord.SelectedText = Button15.Content
                        clearButtons()
                    End If
                Else
                    TextBoxWord.SelectedText = Button11.Content
                    If Button11.Content = "්" & ChrW(&H200D) & "ය" Then
                        otherPressed = True
                    End If
                    clearButtons()
                End If
            End If
            ' Outside language 3 the caret steps past the replacement, unless piliPressed is set.
            If (languageselected <> 3 And piliPressed = False) Then
                ' For example, after the letter at index 2 is replaced, the inserted text starts
                ' at 2 and this moves the caret to 3. With otherPressed set, the caret ends at 4.
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
            End If

        End If
        ' Collapses any selection left by the Select calls, so the next press inserts at the caret
        ' instead of overwriting.
        TextBoxWord.SelectionLength = 0
        TextBoxWord.Focus()
        ' One-shot flag set by the branches above. It moves the caret one extra place after focus
        ' returns, then is cleared so the next press starts without it.
        If otherPressed Then
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
            otherPressed = False
        End If
        ' The "१" digit needs one more caret step after the common handling above.
        If (Button11.Content = "१"c) Then
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
        End If
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button12.Click
        render12()
    End Sub
    ''' <summary>
    ''' Types Button12's label the same way render11 does. In language 3, the visarga, ॰, अः and ऌ
    ''' are handled as special labels. For any other label, Button10's page decides which sign goes
    ''' in at the caret. The label is kept on Button15, and its anusvara and candrabindu forms go
    ''' onto Button17 and Button19.
    ''' </summary>
    Private Sub render12()
        If Button12.Content <> "" And Button12.Content <> "2" Then
            If languageselected = 3 Then
                current = ""
                currentCount = 0
                ' Button15 is cleared so no later press selects back over the visarga.
                If Button12.Content = "ः"c Then
                    Button15.Content = ""
                    TextBoxWord.SelectedText = Button12.Content
                    clearButtons()
                ElseIf Button12.Content = "॰"c Then
                    Button15.Content = Button12.Content
                    TextBoxWord.SelectedText = Button12.Content
                    TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                    clearButtons()
                ElseIf Button12.Content = "अः" Or Button12.Content = "ऌ"c Then
                    If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button12.Content
                        If TextBoxWord.SelectionStart > 0 Then
                            TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                            TextBoxWord.SelectedText = Button15.Content
                            current = ""
                            clearButtons()
                            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
                        End If
                    End If
                ElseIf Button10.Content = "०"c Then
                    TextBoxWord.SelectedText = Button12.Content
                ElseIf Button10.Content = "अधिक" Then
                    Button17.Content = Button12.Content & "ं"c
                    Button19.Content = Button12.Content & "ँ"c
                    If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button12.Content
                        ' The sign typed depends only on Button10's page: ु here, ृ under * अधिक
                        ' *, and ॢ otherwise. The label itself is not typed.
                        TextBoxWord.SelectedText = "ु"
                        clearButtonsKeepFollowUps()
                    End If
                ElseIf Button10.Content = "* अधिक *" Then
                    Button17.Content = Button12.Content & "ं"c
                    Button19.Content = Button12.Content & "ँ"c
                    If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button12.Content
                        TextBoxWord.SelectedText = "ृ"
                        clearButtonsKeepFollowUps()
                    End If
                Else
                    Button17.Content = Button12.Content & "ं"c
                    Button19.Content = Button12.Content & "ँ"c
                    If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button12.Content
                        TextBoxWord.SelectedText = "ॢ"
                        clearButtonsKeepFollowUps()
                    End If
                End If
            Else
                ' Same rule as render11: the listed labels are inserted at the caret, and the rest
                ' replace the previous letter or cluster.
                If Button12.Content <> "ැ"c And Button12.Content <> "්" & ChrW(&H200D) & "යු" And Button12.Content <> "෴"c And Button12.Content <> "ௌ"c Then
                    If TextBoxWord.SelectionStart > 0 Then
                        If (Button15.Content = "ක්" & ChrW(&H200D) & "ෂ") Then
                            If TextBoxWord.SelectionStart > 2 Then
                                TextBoxWord.Select(TextBoxWord.SelectionStart - 3, 1)
                            End If
                        ElseIf (Button15.Content = "க்ஷ") Then
                            otherPressed = True
                            If TextBoxWord.SelectionStart > 1 Then
                                TextBoxWord.Select(TextBoxWord.SelectionStart - 2, 1)
                            End If
                        ElseIf (Button15.Content = "ත්" & ChrW(&H200D) & "ථ") Then
                            otherPressed = True
                            If TextBoxWord.SelectionStart > 2 Then
                                TextBoxWord.Select(TextBoxWord.SelectionStart - 3, 1)
                            End If
                        ElseIf (Button15.Content = "න්" & ChrW(&H200D) & "ද") Then
                            otherPressed = True
                            If TextBoxWord.SelectionStart > 2 Then
                                TextBoxWord.Select(TextBoxWord.SelectionStart - 3, 1)
                            End If
                        Else
                            If TextBoxWord.SelectionStart > 0 Then
                                TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                            End If
                        End If
                        Button15.Content = Button12.Content
                        TextBoxWord.SelectedText = Button15.Content
                        clearButtons()
                    End If
                Else
                    TextBoxWord.SelectedText = Button12.Content
                    If Button12.Content = "්" & ChrW(&H200D) & "යු" Then
                        otherPressed = True
                    End If
                    clearButtons()
                End If
            End If
            If (languageselected <> 3 And piliPressed = False) Then
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
            End If

        End If
        TextBoxWord.SelectionLength = 0
        TextBoxWord.Focus()
        If otherPressed Then
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
            otherPressed = False
        End If
        ' As in render11, the २ digit key gets one more caret step.
        If (Button12.Content = "२"c) Then
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
        End If
    End Sub

    ''' <summary>
    ''' Forwards to render13, like the Button11 and Button12 handlers.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button13.Click
        render13()
    End Sub
End Class
