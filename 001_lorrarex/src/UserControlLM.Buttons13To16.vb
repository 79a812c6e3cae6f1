' Handles presses of on-screen keys 13, 14 and 16 that write Sinhala, Tamil and Devanagari text
' into TextBoxWord, with languageselected values 0, 2 and 3 choosing the script, as the click
' handlers' comments show. A press either overwrites the character just before the caret with the
' key's content or inserts the content at the caret, and then moves the caret with Select so that
' typing continues after it. Button15 holds the last base character entered, and the key page is
' rebuilt from it, so later presses on keys 10 to 19 offer that character with signs added.
' Button10's content also works as a mode marker: render13 reads it to decide which sign key 13
' inserts. The class fields current, currentCount, otherPressed and piliPressed carry a pending
' prefix and extra caret steps from one press to the next.
Partial Public Class UserControlLM
    Inherits System.Windows.Controls.UserControl

    ''' <summary>
    ''' Runs for every language and branches on languageselected inside. A content of "" or "3"
    ''' skips all text editing, but the caret steps after the outer If still run. In Hindi the key
    ''' either writes a standalone mark or adds a vowel sign to the letter already typed, and
    ''' Button10's content picks which sign.
    ''' </summary>
    Private Sub render13()
        If (Button13.Content <> "") And (Button13.Content <> "3") Then
            If languageselected = 3 Then

                ' A key 13 press in Hindi ends any pending prefix, so a following render14d press
                ' sees currentCount 0 and takes the plain overwrite path instead of the
                ' two-character rewrite.
                current = ""
                currentCount = 0

                ' These two marks stand alone: they are inserted at the caret without overwriting
                ' the previous character, and the caret is then moved one position forward.
                If (Button13.Content = "॥") Or (Button13.Content = "ऽ") Then

                    Button15.Content = Button13.Content
                    TextBoxWord.SelectedText = Button13.Content
                    clearButtons()
                    TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)

                ElseIf Button13.Content = "ॡ" Then


                    ' This letter overwrites the character before the caret instead of being
                    ' added, so nothing is written when the caret is at position 0.
                    If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button13.Content
                        If TextBoxWord.SelectionStart > 0 Then
                            TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                            TextBoxWord.SelectedText = Button15.Content
                    clearButtons()
                            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
                        End If
                    End If

                ElseIf Button10.Content = "०" Then

                    ' With Button10 showing "०", key 13's content is inserted unchanged at the
                    ' caret, and Button15 keeps its earlier value.
                    TextBoxWord.SelectedText = Button13.Content


                ElseIf Button10.Content = "अधिक" Then

                        ' After render14d, Button10 reads "अधिक" and Button13 holds the base
                        ' letter plus "ू". The letter is already in the text, so only the sign is
                        ' inserted at the caret. Button17 and Button19 are filled even when the
                        ' caret is at 0; for example, a Button13 of X plus "ू" gives a Button17 of
                        ' X, "ू" and "ं".
                        Button17.Content = Button13.Content & "ं"
                        Button19.Content = Button13.Content & "ँ"
                If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button13.Content
                        TextBoxWord.SelectedText = "ू"
                        clearButtonsKeepFollowUps()
                    End If

                ElseIf Button10.Content = "* अधिक *" Then

                        ' Same steps as the "अधिक" case, but the starred label makes key 13 insert
                        ' "ॄ" instead.
                        Button17.Content = Button13.Content & "ं"
                        Button19.Content = Button13.Content & "ँ"
                If TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button13.Content
                        TextBoxWord.SelectedText = "ॄ"

                        clearButtonsKeepFollowUps()
                    End If

                Else
                        ' Any other Button10 label makes key 13 insert "ॣ", and the follow-up keys
                        ' are filled the same way.
                        Button17.Content = Button13.Content & "ं"
                        Button19.Content = Button13.Content & "ँ"
                if TextBoxWord.SelectionStart > 0 then
                        Button15.Content = Button13.Content
                        TextBoxWord.SelectedText = "ॣ"

                        clearButtonsKeepFollowUps()
                    End If

                End If

            Else

                ' Outside Hindi, key 13 normally overwrites the last written character with a new
                ' form of it. These two contents are instead added at the caret without replacing
                ' anything.
                If (Button13.Content <> "ෑ") And (Button13.Content <> "්‍යූ") Then

                    If TextBoxWord.SelectionStart > 0 Then

                        If Button15.Content = "ක්‍ෂ" Then
                            If TextBoxWord.SelectionStart > 2 Then
                                TextBoxWord.Select(TextBoxWord.SelectionStart - 3, 1)
                            End If
                        ElseIf Button15.Content = "க்ஷ" Then
                            ' otherPressed requests one extra caret step at the end of render13,
                            ' after the usual one-character step.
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


                        ' Button15 records the new form, and the next key 13 press chooses its
                        ' look-back distance from it.
                        Button15.Content = Button13.Content
                        TextBoxWord.SelectedText = Button15.Content
                        clearButtons()
                    End If

                Else
                    TextBoxWord.SelectedText = Button13.Content

                    ' This multi-character ending needs the extra caret step that otherPressed
                    ' requests.
                    If Button13.Content = "්‍යූ" Then
                        otherPressed = True
                    End If

                    clearButtons()
                End If

            End If

            ' In Sinhala and Tamil the caret steps one past the written text unless piliPressed is
            ' set; the Hindi branches handle the caret themselves.
            If languageselected <> 3 And piliPressed = False Then
                TextBoxWord.SelectionStart += 1
            End If

        End If

        ' The selection is collapsed here for every language, even when no text was written, so
        ' the following Select calls measure from SelectionStart alone.
        TextBoxWord.SelectionLength = 0
        TextBoxWord.Focus()


        ' otherPressed is consumed here: the caret moves one more position and the flag is
        ' cleared, so the next press starts without it.
        If otherPressed = True Then
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
            otherPressed = False
        End If

        ' This reads Button13's content as it stands after the steps above, not as it was when
        ' pressed. For example, with Button10 at "०", a "३" press inserts the digit and this step
        ' moves the caret past it.
        If Button13.Content = "३" Then
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
        End If


    End Sub

    ''' <summary>
    ''' Any other languageselected value falls through with no text change, and only focus is
    ''' restored.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button14.Click

        If languageselected = 0 Then    'sinhala
            render14s()
        ElseIf languageselected = 2 Then    'tamil
            render14t()
        ElseIf languageselected = 3 Then    'hindi
            render14d()
        End If
        TextBoxWord.Focus()
    End Sub

    ''' <summary>
    ''' In Sinhala, key 14 overwrites the character before the caret with its content, except "ෙ"
    ''' and "ෘ", which are inserted at the caret. The key page is then rebuilt from Button15.
    ''' </summary>
    Private Sub render14s()

        If (Button14.Content <> "") And (Button14.Content <> "4") Then
            If (Button14.Content <> "ෙ") And (Button14.Content <> "ෘ") Then
                ' At position 0 nothing is selected, so the content is written over the current
                ' selection instead of replacing a character.
                If TextBoxWord.SelectionStart > 0 Then
                    TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                End If

                Button15.Content = Button14.Content
                TextBoxWord.SelectedText = Button15.Content
                clearButtons()
                TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
            Else
                ' These two are added without touching the character before the caret, and
                ' Button15 keeps its earlier letter.
                TextBoxWord.SelectedText = Button14.Content
                clearButtons()

                TextBoxWord.SelectionLength() = 0
            End If
        End If


        TextBoxWord.Focus()


        ' Button15 may still hold an earlier letter when the branch above did not set it or when
        ' Button14 was blank or "4". For each of the thirteen listed letters, Button12, 13, 17, 18
        ' and 19 get the letter with a sign appended, and Button14 and Button16 are emptied. For
        ' example, "ධ" puts "ධු" on Button12 and "ධී" on Button19. Any other letter leaves the
        ' keys unchanged here.
        If Button15.Content = "භ" Then

            Button10.Content = "වෙනත්"
            Button11.Content = "භ්‍ර"
            Button12.Content = "භු"
            Button13.Content = "භූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "භ්"
            Button18.Content = "භි"
            Button19.Content = "භී"

        ElseIf Button15.Content = "ඡ" Then

            Button10.Content = "වෙනත්"
            Button11.Content = "ඡ්‍ර"
            Button12.Content = "ඡු"
            Button13.Content = "ඡූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඡ්"
            Button18.Content = "ඡි"
            Button19.Content = "ඡී"

        ElseIf Button15.Content = "ඪ" Then

            Button10.Content = "වෙනත්"
            Button11.Content = "ඪ්‍ර"
            Button12.Content = "ඪු"
            Button13.Content = "ඪූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඪ්"
            Button18.Content = "ඪි"
            Button19.Content = "ඪී"

        ElseIf Button15.Content = "ඝ" Then

            Button10.Content = "වෙනත්"
            Button11.Content = "ඝ්‍ර"
            Button12.Content = "ඝු"
            Button13.Content = "ඝූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඝ්"
            Button18.Content = "ඝි"
            Button19.Content = "ඝී"

        ElseIf Button15.Content = "ඣ" Then

            ' Unlike the other letters, this one gets an empty Button10.
            Button10.Content = ""
            Button11.Content = "ඣ්‍ර"
            Button12.Content = "ඣු"
            Button13.Content = "ඣූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඣ්"
            Button18.Content = "ඣි"
            Button19.Content = "ඣී"

        ElseIf Button15.Content = "ඛ" Then

            Button10.Content = "වෙනත්"
            Button11.Content = "ඛ්‍ර"
            Button12.Content = "ඛු"
            Button13.Content = "ඛූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඛ්"
            Button18.Content = "ඛි"
            Button19.Content = "ඛී"

        ElseIf Button15.Content = "ළ" Then

            Button10.Content = "වෙනත්"
            ' ළ and ණ have no Button11 form, so that key is left blank for them.
            Button11.Content = ""
            Button12.Content = "ළු"
            Button13.Content = "ළූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ළ්"
            Button18.Content = "ළි"
            Button19.Content = "ළී"

        ElseIf Button15.Content = "ණ" Then

            Button10.Content = "වෙනත්"
            Button11.Content = ""
            Button12.Content = "ණු"
            Button13.Content = "ණූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ණ්"
            Button18.Content = "ණි"
            Button19.Content = "ණී"

        ElseIf Button15.Content = "ඵ" Then

            Button10.Content = "වෙනත්"
            Button11.Content = "ඵ්‍ර"
            Button12.Content = "ඵු"
            Button13.Content = "ඵූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඵ්"
            Button18.Content = "ඵි"
            Button19.Content = "ඵී"

        ElseIf Button15.Content = "ධ" Then

            Button10.Content = "වෙනත්"
            Button11.Content = "ධ්‍ර"
            Button12.Content = "ධු"
            Button13.Content = "ධූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ධ්"
            Button18.Content = "ධි"
            Button19.Content = "ධී"

        ElseIf Button15.Content = "ෂ" Then

            Button10.Content = "වෙනත්"
            Button11.Content = "ෂ්‍ර"
            Button12.Content = "ෂු"
            Button13.Content = "ෂූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ෂ්"
            Button18.Content = "ෂි"
            Button19.Content = "ෂී"

        ElseIf Button15.Content = "ඨ" Then

            Button10.Content = "වෙනත්"
            Button11.Content = "ඨ්‍ර"
            Button12.Content = "ඨු"
            Button13.Content = "ඨූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ඨ්"
            Button18.Content = "ඨි"
            Button19.Content = "ඨී"

        ElseIf Button15.Content = "ථ" Then

            Button10.Content = "වෙනත්"
            Button11.Content = "ථ්‍ර"
            Button12.Content = "ථු"
            Button13.Content = "ථූ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ථ්"
            Button18.Content = "ථි"
            Button19.Content = "ථී"

        End If

        TextBoxWord.Focus()

    End Sub

    ''' <summary>
    ''' The Tamil counterpart of render14s: only "ෙ" is inserted at the caret, every other content
    ''' overwrites the character before it, and just three letters rebuild the key page.
    ''' </summary>
    Private Sub render14t()

        If (Button14.Content <> "") And (Button14.Content <> "4") Then
            If Button14.Content <> "ெ" Then
                If TextBoxWord.SelectionStart > 0 Then
                    TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                End If

                Button15.Content = Button14.Content
                TextBoxWord.SelectedText = Button15.Content
                clearButtons()
                TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
            Else
                TextBoxWord.SelectedText = Button14.Content
                clearButtons()
            End If
        End If


        TextBoxWord.Focus()

        ' Button10 and Button11 stay empty for these Tamil letters; for example, "ழ" puts "ழு" on
        ' Button12 and "ழ்" on Button17.
        If Button15.Content = "ழ" Then

            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "ழு"
            Button13.Content = "ழூ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ழ்"
            Button18.Content = "ழி"
            Button19.Content = "ழீ"

        ElseIf Button15.Content = "ண" Then

            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "ணு"
            Button13.Content = "ணூ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ண்"
            Button18.Content = "ணி"
            Button19.Content = "ணீ"

        ElseIf Button15.Content = "ஷ" Then

            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "ஷு"
            Button13.Content = "ஷூ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ஷ்"
            Button18.Content = "ஷி"
            Button19.Content = "ஷீ"

        End If

        TextBoxWord.Focus()

    End Sub

    ''' <summary>
    ''' A Hindi letter on key 14 overwrites the character before the caret, or is merged with a
    ''' pending two-character prefix, and fills the page with that letter's forms. "ऎ" and "ऒ" also
    ''' overwrite but offer only two follow-ups. "ि" is inserted as a sign, and "४" is typed as a
    ''' digit.
    ''' </summary>
    Private Sub render14d()

        If (Button14.Content <> "") And (Button14.Content <> "4") Then

            If (Button14.Content <> "ि") And (Button14.Content <> "४") And (Button14.Content <> "ऎ") And (Button14.Content <> "ऒ") Then
                ' When the caret is at 0, nothing is written and Button15 is left as it was, yet
                ' the page below is still rebuilt from that older Button15.
                If TextBoxWord.SelectionStart > 0 Then


                    Button15.Content = Button14.Content


                    ' A currentCount of 2 with a non-empty current means a two-character prefix
                    ' sits just before the caret and is rewritten together with the new letter.
                    ' Any other state uses the plain one-character overwrite.
                    If current = "" Or currentCount <> 2 Then
                        If TextBoxWord.SelectionStart > 0 Then
                            TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)


                            TextBoxWord.SelectedText = Button15.Content
                            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
                        End If

                    ElseIf currentCount = 2 Then
                        ' The guard needs at least two characters before the caret. Otherwise
                        ' nothing is written and current stays set for a later press.
                        If TextBoxWord.SelectionStart > 1 Then
                            ' The prefix and the key go in two positions back. Then the old
                            ' prefix, now just after them, is removed. current is cleared so this
                            ' happens only once.
                            TextBoxWord.Select(TextBoxWord.SelectionStart - 2, 0)
                            TextBoxWord.SelectedText = current & Button15.Content
                            TextBoxWord.Select(TextBoxWord.SelectionStart + TextBoxWord.SelectionLength, 2)
                            TextBoxWord.SelectedText = ""

                            current = ""
                        End If

                    End If


                End If

                ' "अधिक" marks this page for render13, so a later key 13 press appends "ू" to the
                ' letter already in the text. Each key gets Button15 with one sign appended; if
                ' Button15 holds a letter X, Button12 shows X followed by "ु".
                Button10.Content = "अधिक"
                Button11.Content = Button15.Content & "्"
                Button12.Content = Button15.Content & "ु"
                Button13.Content = Button15.Content & "ू"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = Button15.Content & "ं"
                Button18.Content = Button15.Content & "े"
                Button19.Content = Button15.Content & "ै"

            ElseIf (Button14.Content = "ऎ") Or (Button14.Content = "ऒ") Then


                ' These two vowels take only the "ं" and "ँ" follow-ups, and every other key is
                ' blanked.
                Button15.Content = Button14.Content

                If TextBoxWord.SelectionStart > 0 Then
                    TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                    TextBoxWord.SelectedText = Button15.Content
                    TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
                End If
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = ""
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = Button15.Content & "ं"
                Button18.Content = ""
                Button19.Content = Button15.Content & "ँ"

            ElseIf Button14.Content = "४" Then

                ' Button15 gets "५" while "४" itself is inserted at the caret. Button14 is left as
                ' "४", so the check after Focus moves the caret past it.
                Button15.Content = "५"
                TextBoxWord.SelectedText = Button14.Content

            ElseIf Button14.Content = "ि" Then

                ' The sign is inserted at the caret without overwriting, Button15 is not changed,
                ' and Button17 and Button19 then offer the bare "ं" and "ँ" signs.
                TextBoxWord.SelectedText = "ि"
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = ""
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = "ं"
                Button18.Content = ""
                Button19.Content = "ँ"
            End If
        End If
        TextBoxWord.Focus()

        ' Only the "४" branch leaves Button14 unchanged, so this caret step applies just to that
        ' digit press.
        If Button14.Content = "४" Then
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)

        End If
    End Sub

    ''' <summary>
    ''' Unlike Button14_Click, this handler also collapses the selection after dispatching, whatever
    ''' language is set.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button16.Click

        If languageselected = 0 Then
            render16s()
        ElseIf languageselected = 2 Then
            render16t()
        ElseIf languageselected = 3 Then
            render16d()
        End If

        TextBoxWord.SelectionLength = 0
        TextBoxWord.Focus()
    End Sub

End Class
