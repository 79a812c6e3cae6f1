' Translates each key released in TextBox1 into an edit of TextBoxWord, using Button15's Content
' as the staging slot for the text about to be inserted. The shared field languageselected picks
' the mode. In mode 1, TextBox1's own text is passed through, and font size and window closing are
' handled. In modes 0, 2 and 3, letter keys map to a fixed letter of the script that toSinhala,
' toTamil or toDevan switches to. The controlON flag gates the select-all, clipboard and font
' shortcuts; this handler only reads it, or clears it when a Ctrl key comes up. The Decimal key
' moves between English and a script, and every path ends with TextBoxWord holding focus.
Imports System.Windows.Input
Imports System.Windows.Threading

Partial Public Class UserControlLM
    Inherits System.Windows.Controls.UserControl

    ''' <summary>
    ''' Both modes are one If/ElseIf chain in which the first matching key wins, so a key listed
    ''' twice acts only in its first branch. Keys given empty branches are kept out of the catch-all
    ''' Else, which would otherwise insert TextBox1's text.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles TextBox1.KeyUp

        ' Mode 1: characters come from TextBox1 unchanged. Only Ctrl shortcuts, Shift, Ctrl
        ' release, the plus and minus keys, Escape and Decimal get special handling.
        If languageselected = 1 Then
            ' The inner check repeats the outer condition, so these four branches act only while
            ' controlON is True. With it False, a plain A, C, V or X drops through to the final
            ' Else and is inserted like any other key.
            If e.Key = Key.A AndAlso controlON = True Then ''Select All
                If controlON = True Then
                    TextBoxWord.SelectAll()
                    TextBoxWord.Focus()
                End If
            ElseIf e.Key = Key.C AndAlso controlON = True Then ''Copy
                If controlON = True Then

                    Try
                        ' The Windows Forms clipboard is used from this WPF control. Any exception
                        ' lands in the Catch and shows the same message while the text is left
                        ' unchanged; this includes the ArgumentNullException that SetText raises
                        ' when nothing is selected and the string is empty.
                        System.Windows.Forms.Clipboard.SetText(TextBoxWord.SelectedText)
                        TextBoxWord.Focus()
                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show("Clipboard access denied!")
                    End Try

                End If
            ElseIf e.Key = Key.V AndAlso controlON = True Then ''Paste
                If controlON = True Then

                    Try
                        TextBoxWord.SelectedText = System.Windows.Forms.Clipboard.GetText()
                        ' Setting SelectedText replaces the selection with the clipboard text and
                        ' leaves the new text selected, so this line collapses the selection to
                        ' its end. Example: caret at 5 with nothing selected; pasting "abc"
                        ' selects 5..8, then the caret moves to 8.
                        TextBoxWord.Select(TextBoxWord.SelectionStart + TextBoxWord.SelectionLength, 0)
                        TextBoxWord.Focus()
                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show("Clipboard access denied!")
                    End Try

                End If
            ElseIf e.Key = Key.X AndAlso controlON = True Then ''Cut  
                If controlON = True Then

                    Try
                        ' The clipboard is written before the selection is cleared, so if SetText
                        ' throws, the Catch runs and the selected text is not deleted.
                        System.Windows.Forms.Clipboard.SetText(TextBoxWord.SelectedText)
                        TextBoxWord.SelectedText = ""
                        TextBoxWord.Focus()
                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show("Clipboard access denied!")
                    End Try

                End If
            ElseIf e.Key = Key.LeftShift Then
                TextBoxWord.Focus()
            ElseIf e.Key = Key.RightShift Then
                TextBoxWord.Focus()
            ElseIf e.Key = Key.LeftCtrl Then
                ' Releasing either Ctrl key is the only place in this handler that resets
                ' controlON. Nothing here sets it True, so the shortcut branches rely on it
                ' already being True when the key-up arrives.
                controlON = False
            ElseIf e.Key = Key.RightCtrl Then
                controlON = False
            ElseIf e.Key = Key.OemPlus Then ''Increase Size
                If controlON = True Then
                    ' Ctrl with the plus key grows the font by one unit per release, up to 36. A
                    ' size of 35 becomes 36; at 36 the check fails and nothing changes. Without
                    ' Ctrl, the key is inserted like an ordinary character.
                    If TextBoxWord.FontSize < 36 Then
                        TextBoxWord.FontSize = TextBoxWord.FontSize + 1
                    End If
                Else
                    Button15.Content = TextBox1.Text
                    TextBoxWord.SelectedText = Button15.Content
                    TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                    TextBoxWord.SelectionLength = 0
                    TextBoxWord.Focus()
                End If
            ElseIf e.Key = Key.OemMinus Then ''Decrease Size
                If controlON = True Then
                    ' The lower bound is 10: a size of 11 becomes 10, and at 10 further presses do
                    ' nothing.
                    If TextBoxWord.FontSize > 10 Then
                        TextBoxWord.FontSize = TextBoxWord.FontSize - 1
                    End If
                Else
                    Button15.Content = TextBox1.Text
                    TextBoxWord.SelectedText = Button15.Content
                    TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                    TextBoxWord.SelectionLength = 0
                    TextBoxWord.Focus()
                End If
            ElseIf e.Key = Key.Escape Then ''Close Window
                ' Escape closes whichever Windows Forms form is active at that moment.
                System.Windows.Forms.Form.ActiveForm.Close()
            ElseIf e.Key = Key.Decimal Then
                ' From English, Decimal switches to one script, taking the first enabled flag in
                ' the order Sinhala, Tamil, Devanagari. If no flag is set, languageselected stays
                ' 1 and the key does nothing further.
                If sinhalaON = True Then
                    languageselected = 0
                    toSinhala()
                ElseIf tamilON = True Then
                    languageselected = 2
                    toTamil()
                ElseIf devanON = True Then
                    languageselected = 3
                    toDevan()
                End If
            Else
                ' Any other key: Button15 takes TextBox1's current text, that text replaces
                ' TextBoxWord's selection, and the caret moves one position past the insertion
                ' start. Example: caret at 3 and TextBox1 holding "k" puts "k" at index 3 and
                ' leaves the caret at 4.
                Button15.Content = TextBox1.Text
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            End If
            TextBoxWord.Focus()
        Else
            ' Script modes (languageselected 0, 2 or 3): letter keys insert a fixed letter chosen
            ' by languageselected and ignore TextBox1's text. Navigation and editing keys are
            ' replayed onto TextBoxWord by hand.
            If e.Key = Key.A Then
                If controlON = True Then
                    TextBoxWord.SelectAll()
                    TextBoxWord.Focus()
                Else
                    ' Each letter branch picks the Sinhala, Tamil or Devanagari letter for its key
                    ' according to languageselected 0, 2 or 3. For any other value,
                    ' Button15.Content keeps what it already held, and that content is inserted
                    ' again.
                    If languageselected = 0 Then
                        Button15.Content = "අ"c
                    ElseIf (languageselected = 2) Then
                        Button15.Content = "அ"c
                    ElseIf (languageselected = 3) Then
                        Button15.Content = "अ"c
                    End If
                    ' Insert, then step: the letter replaces any selection and the caret lands
                    ' just after it. Example: caret at 2 puts the letter at index 2 and the caret
                    ' at 3, so the next letter key appends in typing order.
                    TextBoxWord.SelectedText = Button15.Content
                    TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                    TextBoxWord.SelectionLength = 0
                End If
            ElseIf e.Key = Key.B Then
                If languageselected = 0 Then
                    Button15.Content = "බ"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ப"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "ब"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.C Then
                ' C, V and X act as clipboard shortcuts here only when controlON is True;
                ' otherwise they type a letter like the other letter keys. Other letters ignore
                ' controlON and always type.
                If controlON = True Then

                    Try
                        System.Windows.Forms.Clipboard.SetText(TextBoxWord.SelectedText)
                        TextBoxWord.Focus()
                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show("Clipboard access denied!")
                    End Try

                Else
                    If languageselected = 0 Then
                        Button15.Content = "ච"c
                    ElseIf (languageselected = 2) Then
                        Button15.Content = "ச"c
                    ElseIf (languageselected = 3) Then
                        Button15.Content = "च"c
                    End If
                    TextBoxWord.SelectedText = Button15.Content
                    TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                    TextBoxWord.SelectionLength = 0
                End If
            ElseIf e.Key = Key.D Then
                If languageselected = 0 Then
                    Button15.Content = "ඩ"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ட"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "ड"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.E Then
                If languageselected = 0 Then
                    Button15.Content = "එ"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "எ"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "ए"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.F Then
                If languageselected = 0 Then
                    Button15.Content = "ෆ"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ஃ"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "फ़"
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.G Then
                If languageselected = 0 Then
                    Button15.Content = "ග"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "க"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "ग"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.H Then
                If languageselected = 0 Then
                    Button15.Content = "හ"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ஹ"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "ह"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.I Then
                If languageselected = 0 Then
                    Button15.Content = "ඉ"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "இ"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "इ"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.J Then
                If languageselected = 0 Then
                    Button15.Content = "ජ"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ஜ"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "ज"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.K Then
                If languageselected = 0 Then
                    Button15.Content = "ක"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "க"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "क"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.L Then
                If languageselected = 0 Then
                    Button15.Content = "ල"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ல"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "ल"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.M Then
                If languageselected = 0 Then
                    Button15.Content = "ම"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ம"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "म"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.N Then
                If languageselected = 0 Then
                    Button15.Content = "න"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ன"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "न"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.O Then
                If languageselected = 0 Then
                    Button15.Content = "ඔ"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ஒ"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "ओ"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.P Then
                If languageselected = 0 Then
                    Button15.Content = "ප"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ப"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "प"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.Q Then
                If languageselected = 0 Then
                    Button15.Content = "ද"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "த"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "द"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.R Then
                If languageselected = 0 Then
                    Button15.Content = "ර"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ர"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "र"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.S Then
                If languageselected = 0 Then
                    Button15.Content = "ස"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ச"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "स"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.T Then
                If languageselected = 0 Then
                    Button15.Content = "ට"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ட"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "ट"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.U Then
                If languageselected = 0 Then
                    Button15.Content = "උ"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "உ"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "उ"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.V Then
                ' Paste in script mode follows the same steps as in mode 1: the clipboard text
                ' replaces the selection, then the caret moves to the end of the inserted text.
                If controlON = True Then
                    Try
                        TextBoxWord.SelectedText = System.Windows.Forms.Clipboard.GetText()
                        TextBoxWord.Select(TextBoxWord.SelectionStart + TextBoxWord.SelectionLength, 0)
                        TextBoxWord.Focus()
                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show("Clipboard access denied!")
                    End Try
                Else
                    If languageselected = 0 Then
                        Button15.Content = "ව"c
                    ElseIf (languageselected = 2) Then
                        Button15.Content = "வ"c
                    ElseIf (languageselected = 3) Then
                        Button15.Content = "व"c
                    End If
                    TextBoxWord.SelectedText = Button15.Content
                    TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                    TextBoxWord.SelectionLength = 0
                End If
            ElseIf e.Key = Key.W Then
                If languageselected = 0 Then
                    Button15.Content = "ත"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "த"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "त"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.X Then
                If controlON = True Then

                    Try
                        System.Windows.Forms.Clipboard.SetText(TextBoxWord.SelectedText)
                        TextBoxWord.SelectedText = ""
                        TextBoxWord.Focus()
                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show("Clipboard access denied!")
                    End Try

                Else
                    If languageselected = 0 Then
                        Button15.Content = "ඍ"c
                    ElseIf (languageselected = 2) Then
                        Button15.Content = "ற"c
                    ElseIf (languageselected = 3) Then
                        Button15.Content = "ऋ"c
                    End If
                    TextBoxWord.SelectedText = Button15.Content
                    TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                    TextBoxWord.SelectionLength = 0
                End If
            ElseIf e.Key = Key.Y Then
                If languageselected = 0 Then
                    Button15.Content = "ය"c
                ElseIf (languageselected = 2) Then
                    Button15.Content = "ய"c
                ElseIf (languageselected = 3) Then
                    Button15.Content = "य"c
                End If
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.Z Then
                If languageselected = 0 Then
                    Button15.Content = ""
                ElseIf (languageselected = 2) Then
                    Button15.Content = ""
                ElseIf (languageselected = 3) Then
                    Button15.Content = ""
                End If
                TextBoxWord.SelectedText = Button15.Content
            ElseIf e.Key = Key.NumPad0 Then
                ' NumPad0, NumPad4 and NumPad6 call a render routine specific to the active
                ' script. NumPad1 to 3 and NumPad7 to 9 each call one routine regardless of
                ' script.
                If languageselected = 0 Then
                    render10s()
                ElseIf (languageselected = 2) Then
                    render10t()
                ElseIf (languageselected = 3) Then
                    render10d()
                End If
            ElseIf e.Key = Key.NumPad1 Then
                render11()
            ElseIf e.Key = Key.NumPad2 Then
                render12()
            ElseIf e.Key = Key.NumPad3 Then
                render13()
            ElseIf e.Key = Key.NumPad4 Then
                If languageselected = 0 Then
                    render14s()
                ElseIf (languageselected = 2) Then
                    render14t()
                ElseIf (languageselected = 3) Then
                    render14d()
                End If
                ' Collapses TextBoxWord's selection after the render call, so a later insertion
                ' goes in at the caret instead of replacing selected text.
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.NumPad5 Then
                ' NumPad5 re-inserts whatever Button15 currently holds, which is the last content
                ' any branch stored in it. It then steps the caret one position past the insertion
                ' start.
                TextBoxWord.SelectedText = Button15.Content
                ' Focus moves to TextBox1 here; the Focus call at the end of the handler hands it
                ' back to TextBoxWord.
                TextBox1.Focus()
                TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
            ElseIf e.Key = Key.NumPad6 Then
                If languageselected = 0 Then
                    render16s()
                ElseIf (languageselected = 2) Then
                    render16t()
                ElseIf (languageselected = 3) Then
                    render16d()
                End If
                TextBoxWord.SelectionLength = 0
            ElseIf e.Key = Key.NumPad7 Then
                render17()
            ElseIf e.Key = Key.NumPad8 Then
                render18()
            ElseIf e.Key = Key.NumPad9 Then
                render19()
            ElseIf e.Key = Key.Decimal Then '' Change Language
                ' Script to English: 0 becomes 1 directly, 2 becomes 3 and 3 becomes 4, and both
                ' are mapped back to 1. So a Decimal press in any script mode lands on English,
                ' which the switch calls below then apply.
                languageselected = languageselected + 1
                If languageselected = 2 Then
                    If sinhalaON = True Then
                        languageselected = 0
                    ElseIf devanON = True Then
                        languageselected = 3
                    End If
                ElseIf (languageselected = 3) Then
                    languageselected = 1
                ElseIf (languageselected = 4) Then
                    languageselected = 1
                End If

                ' Applies the mode just computed by calling the switch routine that matches the
                ' new languageselected value.
                If languageselected = 0 Then
                    toSinhala()
                ElseIf (languageselected = 1) Then
                    toEnglish()
                ElseIf (languageselected = 2) Then
                    toTamil()
                ElseIf languageselected = 3 Then
                    toDevan()
                End If
            ElseIf e.Key = Key.Back Then
                ' Backspace is replayed by hand: select the one character before the caret and
                ' replace it with nothing. The guard skips position 0, where SelectionStart - 1
                ' would be -1.
                If (TextBoxWord.SelectionStart > 0) Then
                    TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
                    TextBoxWord.SelectedText = ""
                End If
            ElseIf (e.Key = Key.Delete) Then
                ' Delete removes the character after the caret the same way, by selecting one
                ' character from the caret and clearing it.
                TextBoxWord.Select(TextBoxWord.SelectionStart, 1)
                TextBoxWord.SelectedText = ""
            ElseIf e.Key = Key.Home Then
                ' Selecting an empty range and assigning an empty string changes no text; the pair
                ' only moves the caret, here to the start. End below does the same at the end.
                TextBoxWord.Select(0, 0)
                TextBoxWord.SelectedText = ""
            ElseIf e.Key = Key.End Then
                TextBoxWord.Select(TextBoxWord.Text.Length, 0)
                TextBoxWord.SelectedText = ""
            ElseIf e.Key = Key.Left Then
                ' Left moves the caret back one position, guarded at 0 like Backspace. Right below
                ' moves it forward one position.
                If (TextBoxWord.SelectionStart > 0) Then
                    TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 0)
                    TextBoxWord.SelectedText = ""
                End If
            ElseIf (e.Key = Key.Right) Then
                TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)
                TextBoxWord.SelectedText = ""
            ElseIf e.Key = Key.Return Then
                ' Return adds no line break; like End, it only moves the caret to the end of the
                ' text.
                TextBoxWord.Select(TextBoxWord.Text.Length, 0)
                TextBoxWord.SelectedText = ""
            ElseIf e.Key = Key.Tab Then
                ' Tab inserts two spaces and Space below inserts one. Each moves the caret to the
                ' end of the inserted text and empties TextBox1; these are the only branches in
                ' the handler that clear TextBox1.
                TextBoxWord.SelectedText = "  "
                TextBoxWord.Select(TextBoxWord.SelectionStart + TextBoxWord.SelectionLength, 0)
                TextBox1.Text = ""
            ElseIf e.Key = Key.LeftShift Then
                ' In script modes, releasing Shift also assigns an empty string to the selection,
                ' which deletes any text that was selected.
                TextBoxWord.Focus()
                TextBoxWord.SelectedText = ""
            ElseIf e.Key = Key.RightShift Then
                TextBoxWord.Focus()
                TextBoxWord.SelectedText = ""
            ElseIf e.Key = Key.Space Then
                TextBoxWord.SelectedText = " "
                TextBoxWord.Select(TextBoxWord.SelectionStart + TextBoxWord.SelectionLength, 0)
                TextBox1.Text = ""
            ElseIf e.Key = Key.LeftAlt Then
            ElseIf e.Key = Key.RightAlt Then
            ElseIf e.Key = Key.LeftCtrl Then
                controlON = False
            ElseIf e.Key = Key.RightCtrl Then
                controlON = False
            ElseIf e.Key = Key.Capital Then
            ElseIf e.Key = Key.Tab Then
            ElseIf e.Key = Key.Multiply Then
            ElseIf e.Key = Key.NumLock Then
            ElseIf e.Key = Key.OemPlus Then
                ' Without Ctrl, plus and minus type TextBox1's text just as the catch-all Else
                ' does. With Ctrl they do nothing here, because font resizing exists only in mode
                ' 1.
                If controlON = False Then
                    Button15.Content = TextBox1.Text
                    TextBoxWord.SelectedText = Button15.Content
                    TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                    TextBoxWord.SelectionLength = 0
                    TextBoxWord.Focus()
                End If
            ElseIf e.Key = Key.OemMinus Then
                If controlON = False Then
                    Button15.Content = TextBox1.Text
                    TextBoxWord.SelectedText = Button15.Content
                    TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                    TextBoxWord.SelectionLength = 0
                    TextBoxWord.Focus()
                End If
            Else
                ' Catch-all for keys not tested above, such as digit-row and punctuation keys:
                ' inserts TextBox1's text and steps the caret exactly as mode 1 does.
                Button15.Content = TextBox1.Text
                TextBoxWord.SelectedText = Button15.Content
                TextBoxWord.SelectionStart = TextBoxWord.SelectionStart + 1
                TextBoxWord.SelectionLength = 0
                TextBoxWord.Focus()
            End If
        End If
        ' Runs after either mode, so focus returns to TextBoxWord even after branches that never
        ' focus it, or that move focus to TextBox1 as NumPad5 does.
        TextBoxWord.Focus()
    End Sub

End Class
