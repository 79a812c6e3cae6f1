' Drives the candidate buttons 16 and 17 of an on-screen keyboard that types Sinhala, Tamil and
' Devanagari text into TextBoxWord. Pressing a button either replaces the character before the
' caret with the button's content or inserts a sign at the caret. Button15 then takes the new base
' letter, and Buttons 10–19 are refilled with that letter combined with further signs for the next
' press. The fields current, currentCount, otherPressed, piliPressed and languageselected are
' shared with the rest of the class and steer how text is replaced and where the caret lands.
Partial Public Class UserControlLM
    Inherits System.Windows.Controls.UserControl

    ''' <summary>
    ''' Handles a Button16 press while the keyboard shows Sinhala candidates; the if/elseif chain
    ''' below refreshes the buttons whether or not text was written.
    ''' </summary>
    Private Sub render16s()
        ' Empty content or the placeholder "6" means the button carries no candidate, so no text
        ' is written, but the refresh below still runs on whatever Button15 already holds.
        If Button16.Content <> "" And Button16.Content <> "6" Then
            ' These two sign characters are inserted at the caret rather than replacing the
            ' previous character, because they attach to the letter already typed.
            If Button16.Content <> "ා"c And Button16.Content <> "ෲ"c Then
                ' Selecting the single character left of the caret turns the following
                ' SelectedText assignment into a replacement; at position 0 nothing is selected
                ' and the content is simply inserted.
                If TextBoxWord.SelectionStart > 0 Then
                    TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)

                End If
                ' Button15 becomes the new base letter, and the chain below reads it to pick the
                ' next set of candidates.
                Button15.Content = Button16.Content
                TextBoxWord.SelectedText = Button15.Content
                Call clearButtons()
                ' After SelectedText is set, the selection covers the inserted text from its
                ' start, so stepping one place and zeroing the length puts the caret after a
                ' one-character insert; the conjunct branches below add another step.
                TextBoxWord.SelectionStart += 1
                TextBoxWord.SelectionLength = 0
            Else
                TextBoxWord.SelectedText = Button16.Content
                Call clearButtons()
                TextBoxWord.SelectionLength = 0

            End If
        End If
        ' Each branch offers the base letter with further signs and empties Button16, so the same
        ' candidate cannot be pressed twice; Button10 and Button14 are blanked or given a label.
        If Button15.Content = "ඹ"c Then
            Button10.Content = ""
            Button11.Content = "ඹ්‍ර"
            Button12.Content = "ඹු"
            Button13.Content = "ඹූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඹ්"
            Button18.Content = "ඹි"
            Button19.Content = "ඹී"



        ElseIf Button15.Content = "ඬ"c Then
            Button10.Content = ""
            Button11.Content = "ඬ්‍ර"
            Button12.Content = "ඬු"
            Button13.Content = "ඬූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඬ්"
            Button18.Content = "ඬි"
            Button19.Content = "ඬී"

        ElseIf Button15.Content = "ඟ"c Then
            Button10.Content = ""
            Button11.Content = "ඟ්‍ර"
            Button12.Content = "ඟු"
            Button13.Content = "ඟූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඟ්"
            Button18.Content = "ඟි"
            Button19.Content = "ඟී"

        ElseIf Button15.Content = "ඥ"c Then
            Button10.Content = ""
            Button11.Content = "ඥ්‍ර"
            Button12.Content = "ඥු"
            Button13.Content = "ඥූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඥ්"
            Button18.Content = "ඥි"
            Button19.Content = "ඥී"

        ElseIf Button15.Content = "ඦ"c Then
            Button10.Content = ""
            Button11.Content = "ඦ්‍ර"
            Button12.Content = "ඦු"
            Button13.Content = "ඦූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඦ්"
            Button18.Content = "ඦි"
            Button19.Content = "ඦී"

        ElseIf Button15.Content = "ඤ"c Then
            Button10.Content = ""
            Button11.Content = "ඤ්‍ර"
            Button12.Content = "ඤු"
            Button13.Content = "ඤූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඤ්"
            Button18.Content = "ඤි"
            Button19.Content = "ඤී"

        ElseIf Button15.Content = "ක්‍ෂ" Then
            Button10.Content = "වෙනත්"
            Button11.Content = "ක්‍ෂ්‍ර"
            Button12.Content = "ක්‍ෂු"
            Button13.Content = "ක්‍ෂූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ක්‍ෂ්"
            Button18.Content = "ක්‍ෂි"
            Button19.Content = "ක්‍ෂී"
            ' Multi-character conjunct, so the caret is moved one more place to follow the longer
            ' inserted text.
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)

        ElseIf Button15.Content = "න්‍ද" Then
            Button10.Content = "වෙනත්"
            Button11.Content = "න්‍ද්‍ර"
            Button12.Content = "න්‍දු"
            Button13.Content = "න්‍දූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "න්‍ද්"
            Button18.Content = "න්‍දි"
            Button19.Content = "න්‍දී"
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)

        ElseIf Button15.Content = "ඳ"c Then
            Button10.Content = ""
            Button11.Content = "ඳ්‍ර"
            Button12.Content = "ඳු"
            Button13.Content = "ඳූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඳ්"
            Button18.Content = "ඳි"
            Button19.Content = "ඳී"

        ElseIf Button15.Content = "ශ"c Then
            Button10.Content = "වෙනත්"
            Button11.Content = "ශ්‍ර"
            Button12.Content = "ශු"
            Button13.Content = "ශූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ශ්"
            Button18.Content = "ශි"
            Button19.Content = "ශී"

        ElseIf Button15.Content = "ත්‍ථ" Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "ත්‍ථු"
            Button13.Content = "ත්‍ථූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ත්‍ථ්"
            Button18.Content = "ත්‍ථි"
            Button19.Content = "ත්‍ථී"
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)


        ElseIf Button15.Content = "ත්‍ව" Then
            ' For this conjunct only the caret moves; the buttons keep whatever clearButtons left.
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)

        End If
        ' Focus goes back to the text box so physical typing can continue after a click.
        TextBoxWord.Focus()
    End Sub

    ''' <summary>
    ''' Tamil version of the Button16 handler, with the same replace-then-refresh flow; only one
    ''' sign is inserted at the caret, and no branch adjusts the caret further.
    ''' </summary>
    Private Sub render16t()
        If Button16.Content <> "" And Button16.Content <> "6" Then
            If Button16.Content <> "ா"c Then
                If TextBoxWord.SelectionStart > 0 Then
                    TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)

                End If
                Button15.Content = Button16.Content
                TextBoxWord.SelectedText = Button15.Content
                Call clearButtons()
                TextBoxWord.SelectionStart += 1
                TextBoxWord.SelectionLength = 0
            Else
                TextBoxWord.SelectedText = Button16.Content
                Call clearButtons()
                TextBoxWord.SelectionLength = 0

            End If
        End If
        ' All Tamil refresh branches leave Button10 and Button11 blank and offer only the vowel
        ' signs and the virama form.
        If Button15.Content = "ஞ"c Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "ஞு"
            Button13.Content = "ஞூ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ஞ்"
            Button18.Content = "ஞி"
            Button19.Content = "ஞீ"
        ElseIf Button15.Content = "க்ஷ" Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "க்ஷு"
            Button13.Content = "க்ஷூ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "க்ஷ்"
            Button18.Content = "க்ஷி"
            Button19.Content = "க்ஷீ"
        ElseIf Button15.Content = "ள"c Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "ளு"
            Button13.Content = "ளூ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ள்"
            Button18.Content = "ளி"
            Button19.Content = "ளீ"
        ElseIf Button15.Content = "ங"c Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "ஙு"
            Button13.Content = "ஙூ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ங்"
            Button18.Content = "ஙி"
            Button19.Content = "ஙீ"
        ElseIf Button15.Content = "ஸ"c Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "ஸு"
            Button13.Content = "ஸூ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ஸ்"
            Button18.Content = "ஸி"
            Button19.Content = "ஸீ"
        End If
        TextBoxWord.Focus()
    End Sub
    ''' <summary>
    ''' Devanagari version of the Button16 handler, which also uses the pending pair in current and
    ''' currentCount when replacing consonants.
    ''' </summary>
    Private Sub render16d()
        ' The pressed content is captured before the branches overwrite Button16, because the
        ' caret step at the end depends on what was pressed.
        Dim pressedContent As String = Button16.Content
        If Button16.Content <> "" And Button16.Content <> "6" Then

            ' The vowel sign is inserted at the caret. Afterward only the two nasal marks are
            ' offered, and Button15 is emptied so no base letter remains.
            If Button16.Content = "ा"c Then
                TextBoxWord.SelectedText = "ा"
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = ""
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = "ं"c
                Button18.Content = ""
                Button19.Content = "ँ"c
                Button15.Content = ""

                ' The caret moves one place back from the start of the inserted sign; the final
                ' step is skipped for this sign, so this is where the caret stays.
                If TextBoxWord.SelectionStart > 0 Then
                    TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 0)
                End If

            ElseIf Button16.Content = "आ"c Or Button16.Content = "ई"c Then
                If TextBoxWord.SelectionStart > 0 Then
                    TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                    TextBoxWord.SelectedText = Button16.Content
                    Button15.Content = Button16.Content
                End If

                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = ""
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = Button15.Content & "ं"c
                Button18.Content = ""
                Button19.Content = Button15.Content & "ँ"c

            ElseIf Button16.Content = "ऊ"c Or Button16.Content = "ऐ"c Then
                If TextBoxWord.SelectionStart > 0 Then
                    TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                    TextBoxWord.SelectedText = Button16.Content
                    Button15.Content = Button16.Content
                End If

                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = ""
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = Button15.Content & "ं"c
                Button18.Content = ""
                Button19.Content = Button15.Content & "ँ"c

            ElseIf Button16.Content = "औ"c Then
                If TextBoxWord.SelectionStart > 0 Then
                    TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                    TextBoxWord.SelectedText = Button16.Content
                    Button15.Content = Button16.Content
                End If

                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = ""
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = Button15.Content & "ं"c
                Button18.Content = ""
                Button19.Content = Button15.Content & "ँ"c

            ElseIf Button16.Content = "ॠ"c Then
                If TextBoxWord.SelectionStart > 0 Then
                    TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                    TextBoxWord.SelectedText = Button16.Content
                    Button15.Content = Button16.Content
                End If
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = ""
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = ""
                Button19.Content = ""

            ElseIf Button16.Content = "६"c Then
                Button15.Content = "५"c
                TextBoxWord.SelectedText = Button16.Content
            ElseIf TextBoxWord.SelectionStart > 0 Then
                Button15.Content = Button16.Content
                ' Unless exactly two characters are pending in current, the single character
                ' before the caret is replaced by the new letter.
                If current = "" Or currentCount <> 2 Then
                    If TextBoxWord.SelectionStart > 0 Then
                        TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                        TextBoxWord.SelectedText = Button15.Content
                    End If


                ElseIf currentCount = 2 Then
                    If TextBoxWord.SelectionStart > 1 Then
                        TextBoxWord.Select(TextBoxWord.SelectionStart - 2, 0)
                        TextBoxWord.SelectedText = current & Button15.Content
                        TextBoxWord.Select(TextBoxWord.SelectionStart + TextBoxWord.SelectionLength, 2)
                        TextBoxWord.SelectedText = ""
                        current = ""

                    End If

                End If
                ' This Button10 label marks the consonant set; render17 checks it to decide which
                ' mark Button17 inserts.
                Button10.Content = "अधिक"
                Button11.Content = Button15.Content & "्"c
                Button12.Content = Button15.Content & "ु"c
                Button13.Content = Button15.Content & "ू"c
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = Button15.Content & "ं"c
                Button18.Content = Button15.Content & "े"c
                Button19.Content = Button15.Content & "ै"c
            End If

            ' Every press except the vowel sign ends with a one-place caret advance from the
            ' current selection start.
            If pressedContent <> "ा" Then
                TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
            End If

        End If
        TextBoxWord.Focus()
    End Sub

    Private Sub Button17_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Button17.Click
        Call render17()

    End Sub
    ''' <summary>
    ''' Handles a Button17 press. The Devanagari path inserts marks at the caret, while the Sinhala
    ''' and Tamil path either replaces the base letter or inserts a sign.
    ''' </summary>
    Private Sub render17()
        ' Empty content or the placeholder "7" skips all writing; the caret is still collapsed and
        ' focused below.
        If Button17.Content <> "" And Button17.Content <> "7" Then
            ' Value 3 selects the Devanagari branch, which first clears the pending pair so the
            ' next render16d replaces a single character.
            If languageselected = 3 Then
                current = ""
                currentCount = 0
                ' This vowel sign is inserted at the caret, and only the two nasal marks are
                ' offered afterward.
                If Button17.Content = "ी"c Then
                    Button15.Content = ""
                    TextBoxWord.SelectedText = Button17.Content
                    Call clearButtons()
                    Button17.Content = "ं"c
                    Button19.Content = "ँ"c
                ElseIf Button17.Content = "ं"c Then
                    Button15.Content = ""
                    TextBoxWord.SelectedText = "ं"
                    Call clearButtons()
                    Button17.Content = ""
                    Button19.Content = ""
                ElseIf Button17.Content = "अं" Or Button17.Content = "ऎ"c Or Button17.Content = "ऒ"c Then
                    If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button17.Content
                        If TextBoxWord.SelectionStart > 0 Then
                            TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                            TextBoxWord.SelectedText = Button15.Content
                            Call clearButtons()
                            Button17.Content = ""
                            Button19.Content = ""
                            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
                        End If
                    End If
                ElseIf Button10.Content = "०"c Then
                    TextBoxWord.SelectedText = Button17.Content
                ElseIf Button10.Content = "अधिक" Then
                    If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button17.Content
                        TextBoxWord.SelectedText = "ं"
                        Call clearButtons()
                    End If
                ElseIf Button10.Content = "* अधिक *" Then
                    If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button17.Content
                        TextBoxWord.SelectedText = "ॆ"
                        Call clearButtons()
                    End If
                Else
                    If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button17.Content
                        TextBoxWord.SelectedText = "ं"
                        Call clearButtons()
                    End If
                End If
            ElseIf Button17.Content <> "ේ"c And Button17.Content <> "ං"c And Button17.Content <> "ඃ"c And Button17.Content <> "ே"c Then
                If TextBoxWord.SelectionStart > 0 Then
                    ' Multi-character conjuncts start their selection three places back (two for
                    ' the Tamil one) and need that much preceding text; three of them set
                    ' otherPressed so the caret gets one extra step at the end.
                    If Button15.Content = "ක්‍ෂ" Then
                        If TextBoxWord.SelectionStart > 2 Then
                            TextBoxWord.Select(TextBoxWord.SelectionStart - 3, 1)
                        End If
                    ElseIf Button15.Content = "க்ஷ" Then
                        otherPressed = True
                        If TextBoxWord.SelectionStart > 1 Then
                            TextBoxWord.Select(TextBoxWord.SelectionStart - 2, 1)
                        End If
                    ElseIf Button15.Content = "ත්‍ථ" Then
                        otherPressed = True
                        If TextBoxWord.SelectionStart > 2 Then
                            TextBoxWord.Select(TextBoxWord.SelectionStart - 3, 1)
                        End If
                    ElseIf Button15.Content = "න්‍ද" Then
                        otherPressed = True
                        If TextBoxWord.SelectionStart > 2 Then
                            TextBoxWord.Select(TextBoxWord.SelectionStart - 3, 1)
                        End If
                    Else
                        If TextBoxWord.SelectionStart > 0 Then
                            TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                        End If
                    End If


                    Button15.Content = Button17.Content
                    TextBoxWord.SelectedText = Button15.Content
                    Call clearButtons()


                End If

            Else
                TextBoxWord.SelectedText = Button17.Content
                Call clearButtons()

            End If
            ' The caret advances one place for Sinhala and Tamil unless piliPressed is set; the
            ' Devanagari branches position the caret themselves.
            If languageselected <> 3 And Not piliPressed Then
                TextBoxWord.SelectionStart += 1
            End If
        End If
        TextBoxWord.SelectionLength = 0
        TextBoxWord.Focus()

        ' otherPressed gives a single extra caret step and is reset here so it does not carry over
        ' to the next press.
        If otherPressed Then
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
            otherPressed = False
        End If

        ' Digit seven as content gets one extra caret step.
        If Button17.Content = "७"c Then
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
        End If
    End Sub

    Private Sub Button18_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Button18.Click
        Call render18()
    End Sub
End Class
