' Handles the last two candidate buttons (18 and 19) of an on-screen keyboard for Sinhala, Tamil
' and Devanagari, plus the language switches, button resets, clipboard copy and font zoom around
' them. render18 and render19 read the text shown on a candidate button and write it into
' TextBoxWord. They either insert it at the caret or overwrite the one or more code units just
' before it, depending on the script and on the cluster recorded in Button15. Shared state ties
' the calls together: languageselected (0, 2 or 3) picks the script branch, Button15 remembers the
' last composed unit, and otherPressed and piliPressed adjust the final caret step. current and
' currentCount are reset by the clear helpers. The language buttons must run initializeButtons
' through toSinhala, toTamil or toDevan, which puts the digit placeholders back that the render
' methods treat as inactive.
Imports System.Windows.Controls
Imports System.Windows
Imports System.Windows.Interop
Imports System.Windows.Forms
Imports System.Windows.Threading
Partial Public Class UserControlLM
    Inherits System.Windows.Controls.UserControl

    ''' <summary>
    ''' Commits Button18's offer into TextBoxWord, then blanks or refills the candidate buttons so
    ''' the next press sees a consistent button row.
    ''' </summary>
    Private Sub render18()
        ' The placeholder "8" from initializeButtons and an empty button both skip all insertion,
        ' but the caret clean-up after the outer If still runs.
        If (Button18.Content <> "" And Button18.Content <> "8") Then
            ' Devanagari is languageselected = 3. Every press here drops the partial input held in
            ' current and currentCount before branching on the offered text.
            If (languageselected = 3) Then
                current = ""
                currentCount = 0
                ' These vowel signs are inserted at the caret without replacing anything.
                ' clearButtons runs before the anusvara and chandrabindu are placed on Button17
                ' and Button19, so those two offers survive.
                If Button18.Content = "ो"c Then
                    Button15.Content = ""
                    Me.TextBoxWord.SelectedText = Button18.Content
                    Call clearButtons()
                    Button17.Content = "ं"c
                    Button19.Content = "ँ"c
                ElseIf Button18.Content = "ॉ"c Then
                    Button15.Content = ""
                    Me.TextBoxWord.SelectedText = Button18.Content
                    Call clearButtons()
                    Button17.Content = ""
                    Button19.Content = ""
                ElseIf Button18.Content = "अॅ" Then
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button18.Content
                        If Me.TextBoxWord.SelectionStart > 0 Then
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 1, 1)
                            Me.TextBoxWord.SelectedText = Button15.Content
                            Call clearButtons()
                            Button17.Content = ""
                            Button19.Content = ""
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart + 1, 0)
                        End If
                    End If
                ElseIf Button18.Content = "ऍ"c Then
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button18.Content
                        If Me.TextBoxWord.SelectionStart > 0 Then
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 1, 1)
                            Me.TextBoxWord.SelectedText = Button15.Content
                            Call clearButtons()
                            Button17.Content = ""
                            Button19.Content = ""
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart + 1, 0)
                        End If
                    End If
                ElseIf Button18.Content = "इॅ" Then
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button18.Content
                        If Me.TextBoxWord.SelectionStart > 0 Then
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 1, 1)
                            Me.TextBoxWord.SelectedText = Button15.Content
                            Call clearButtons()
                            Button17.Content = ""
                            Button19.Content = ""
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart + 1, 0)
                        End If
                    End If
                ElseIf Button18.Content = "उॅ" Then
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button18.Content
                        If Me.TextBoxWord.SelectionStart > 0 Then
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 1, 1)
                            Me.TextBoxWord.SelectedText = Button15.Content
                            Call clearButtons()
                            Button17.Content = ""
                            Button19.Content = ""
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart + 1, 0)
                        End If
                    End If
                ElseIf Button18.Content = "ऑ"c Then
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button18.Content
                        If Me.TextBoxWord.SelectionStart > 0 Then
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 1, 1)
                            Me.TextBoxWord.SelectedText = Button15.Content
                            Call clearButtons()
                            Button17.Content = ""
                            Button19.Content = ""
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart + 1, 0)
                        End If
                    End If
                ElseIf Button10.Content = "०"c Then
                    Me.TextBoxWord.SelectedText = Button18.Content
                ElseIf Button10.Content = "अधिक" Then
                    ' The follow-up offers are set before clearButtonsKeepFollowUps, which leaves
                    ' Button17 and Button19 alone, so they stay visible after the clear.
                    Button17.Content = Button18.Content & "ं"c
                    Button19.Content = Button18.Content & "ँ"c
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button18.Content
                        Me.TextBoxWord.SelectedText = "े"
                        Call clearButtonsKeepFollowUps()
                    End If
                ElseIf Button10.Content = "* अधिक *" Then
                    Button17.Content = ""
                    Button19.Content = ""
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button18.Content
                        Me.TextBoxWord.SelectedText = "ॅ"
                        Call clearButtonsKeepFollowUps()
                    End If
                Else
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button18.Content
                        Me.TextBoxWord.SelectedText = "ॅ"
                        Call clearButtons()
                    End If
                End If
            Else
                ' Sinhala or Tamil. Every offer except these four characters overwrites the end of
                ' the previous cluster, while these four are inserted at the caret.
                If Button18.Content <> "ො"c And Button18.Content <> "ෟ"c And Button18.Content <> "෴"c And Button18.Content <> "ொ"c Then
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        ' For this four-unit conjunct (consonant, virama, zero-width joiner
                        ' U+200D, consonant) the selection steps back three units. The guard needs
                        ' the caret at 3 or more, so caret 5 selects index 2.
                        If Button15.Content = "ක්" & ChrW(&H200D) & "ෂ" Then
                            If Me.TextBoxWord.SelectionStart > 2 Then
                                Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 3, 1)
                            End If
                        ElseIf Button15.Content = "க்ஷ" Then
                            otherPressed = True
                            If Me.TextBoxWord.SelectionStart > 1 Then
                                Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 2, 1)
                            End If
                        ElseIf Button15.Content = "ත්" & ChrW(&H200D) & "ථ" Then
                            ' Like the first conjunct, but otherPressed is also set, which adds a
                            ' further caret step at the end.
                            otherPressed = True
                            If Me.TextBoxWord.SelectionStart > 2 Then
                                Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 3, 1)
                            End If
                        ElseIf Button15.Content = "න්" & ChrW(&H200D) & "ද" Then
                            otherPressed = True
                            If Me.TextBoxWord.SelectionStart > 2 Then
                                Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 3, 1)
                            End If
                        Else
                            If Me.TextBoxWord.SelectionStart > 0 Then
                                Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 1, 1)
                            End If
                        End If
                        ' Button15 now records the offered form, so a later press of Button15 can
                        ' reinsert it.
                        Button15.Content = Button18.Content
                        Me.TextBoxWord.SelectedText = Button15.Content
                        Call clearButtons()
                    End If
                Else
                    ' These marks are inserted without overwriting. The one that stands alone also
                    ' moves the caret forward one unit here, before the general step below.
                    Me.TextBoxWord.SelectedText = Button18.Content
                    If Button18.Content = "෴"c Then
                        Me.TextBoxWord.SelectionStart += 1
                    End If
                    Call clearButtons()
                    ' piliPressed is only reset when the recorded unit is that stand-alone mark.
                    ' Button15 is not changed in this branch, so the reset depends on what an
                    ' earlier press stored.
                    If Button15.Content = "෴"c Then
                        piliPressed = False
                    End If
                End If
            End If
            ' Outside Devanagari, the caret advances one unit after the write unless piliPressed
            ' is set.
            If (Not languageselected = 3) And Not piliPressed Then
                Me.TextBoxWord.SelectionStart += 1
            End If
        End If
        ' Whatever branch ran, the selection collapses to a caret and focus returns to the text
        ' box so typing can continue.
        Me.TextBoxWord.SelectionLength = 0
        Me.TextBoxWord.Focus()
        ' The one-shot flag set by the conjunct branches is consumed here, so it never carries
        ' over into the next press.
        If otherPressed Then
            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart + 1, 0)
            otherPressed = False 'get around sad papal bula
        End If
        ' When Button18 shows a Devanagari digit, the caret takes one more step past it.
        If Button18.Content = "८"c Then
            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart + 1, 0)
        End If
    End Sub
    Private Sub Button19_Click(sender As Object, e As RoutedEventArgs) Handles Button19.Click
        render19()
    End Sub
    ''' <summary>
    ''' The counterpart of render18 for Button19, with its own Devanagari vowel set. It keeps the
    ''' same Sinhala/Tamil overwrite rules and the same final caret handling.
    ''' </summary>
    Private Sub render19()
        If (Button19.Content <> "" And Button19.Content <> "9") Then
            If (languageselected = 3) Then
                current = ""
                currentCount = 0
                ' These vowel signs are inserted at the caret. After the clear, Button17 and
                ' Button19 are refilled with the anusvara and chandrabindu as follow-ups.
                If Button19.Content = "ौ"c Then
                    Button15.Content = ""
                    Me.TextBoxWord.SelectedText = Button19.Content
                    Call clearButtons()
                    Button17.Content = "ं"c
                    Button19.Content = "ँ"c
                ElseIf Button19.Content = "ी"c Then
                    Button15.Content = ""
                    Me.TextBoxWord.SelectedText = Button19.Content
                    Call clearButtons()
                    Button17.Content = "ं"c
                    Button19.Content = "ँ"c
                ElseIf Button19.Content = "ॊ"c Then
                    Button15.Content = ""
                    Me.TextBoxWord.SelectedText = Button19.Content
                    Call clearButtons()
                    Button17.Content = "ं"c
                    Button19.Content = "ँ"c
                ElseIf Button19.Content = "ँ"c Then
                    Button15.Content = ""
                    Me.TextBoxWord.SelectedText = Button19.Content
                    Call clearButtons()
                    Button17.Content = ""
                    Button19.Content = ""
                ElseIf Button19.Content = "अँ" Then
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button19.Content
                        If Me.TextBoxWord.SelectionStart > 0 Then
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 1, 1)
                            Me.TextBoxWord.SelectedText = Button15.Content
                            Call clearButtons()
                            Button17.Content = ""
                            Button19.Content = ""
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart + 1, 0)
                        End If
                    End If
                ElseIf Button19.Content = "आँ" Then
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button19.Content
                        If Me.TextBoxWord.SelectionStart > 0 Then
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 1, 1)
                            Me.TextBoxWord.SelectedText = Button15.Content
                            Call clearButtons()
                            Button17.Content = ""
                            Button19.Content = ""
                            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart + 1, 0)
                        End If
                    End If
                ElseIf Button19.Content = "ऎ"c Then
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button19.Content
                        Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 1, 1)
                        Me.TextBoxWord.SelectedText = Button15.Content
                        Call clearButtons()
                        Button17.Content = "ं"c
                        Button19.Content = "ँ"c
                    End If
                ElseIf Button19.Content = "ऒ"c Then
                    Button15.Content = Button19.Content
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 1, 1)
                        Me.TextBoxWord.SelectedText = Button15.Content
                        Call clearButtons()
                        Button17.Content = ""
                        Button19.Content = ""
                        Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart + 1, 0)
                    End If
                    Button17.Content = "ऎं"
                    Button19.Content = "ऎँ"
                ElseIf Button10.Content = "०"c Then
                    Me.TextBoxWord.SelectedText = Button19.Content
                ElseIf Button10.Content = "अधिक" Then
                    ' The vowel sign is only inserted when the caret is past position 0, yet the
                    ' follow-ups below are built in either case.
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button19.Content
                        Me.TextBoxWord.SelectedText = "ै"
                        Call clearButtonsKeepFollowUps()
                    End If
                    ' clearButtonsKeepFollowUps does not clear Button19, so Button19.Content still
                    ' holds the offered letter when these follow-ups are built.
                    Button17.Content = Button19.Content & "ं"c
                    Button19.Content = Button19.Content & "ँ"c
                ElseIf Button10.Content = "* अधिक *" Then
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button19.Content
                        Me.TextBoxWord.SelectedText = "ँ"
                        Call clearButtons()
                    End If
                Else
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        Button15.Content = Button19.Content
                        Me.TextBoxWord.SelectedText = "ँ"
                        Call clearButtons()
                    End If
                End If
            Else
                ' Three Sinhala and Tamil two-part vowel signs are inserted at the caret. Every
                ' other offer overwrites the end of the previous cluster, following the same
                ' step-back rules as render18.
                If Button19.Content <> "ෝ"c And Button19.Content <> "ෞ"c And Button19.Content <> "ோ"c Then
                    If Me.TextBoxWord.SelectionStart > 0 Then
                        If Button15.Content = "ක්" & ChrW(&H200D) & "ෂ" Then
                            If Me.TextBoxWord.SelectionStart > 2 Then
                                Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 3, 1)
                            End If
                        ElseIf Button15.Content = "க்ஷ" Then
                            otherPressed = True
                            If Me.TextBoxWord.SelectionStart > 1 Then
                                Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 2, 1)
                            End If
                        ElseIf Button15.Content = "ත්" & ChrW(&H200D) & "ථ" Then
                            otherPressed = True
                            If Me.TextBoxWord.SelectionStart > 2 Then
                                Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 3, 1)
                            End If
                        ElseIf Button15.Content = "න්" & ChrW(&H200D) & "ද" Then
                            otherPressed = True
                            If Me.TextBoxWord.SelectionStart > 2 Then
                                Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 3, 1)
                            End If
                        Else
                            If Me.TextBoxWord.SelectionStart > 0 Then
                                Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart - 1, 1)
                            End If
                        End If
                        Button15.Content = Button19.Content
                        Me.TextBoxWord.SelectedText = Button15.Content
                        Call clearButtons()
                    End If
                Else
                    ' No overwrite and no Button15 update here; the sign is simply inserted at the
                    ' caret.
                    Me.TextBoxWord.SelectedText = Button19.Content
                    Call clearButtons()
                End If
            End If
            If (Not languageselected = 3) And Not piliPressed Then
                Me.TextBoxWord.SelectionStart += 1 'for sinhala bula
            End If
        End If

        Me.TextBoxWord.SelectionLength = 0
        Me.TextBoxWord.Focus()
        If otherPressed = True Then
            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart + 1, 0)
            otherPressed = False 'get around sad papal bula
        End If
        ' When Button19 shows a Devanagari digit, the caret takes one more step past it.
        If Button19.Content = "९"c Then
            Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart + 1, 0)
        End If
    End Sub
    ''' <summary>
    ''' Each to-language helper restores the digit placeholders and puts the script's first letter
    ''' on Button50. It also empties TextBox1 and the recorded unit in Button15, so no cluster
    ''' carries over between scripts.
    ''' </summary>
    Private Sub toSinhala()
        initializeButtons()
        Button50.Content = "අ"c
        TextBox1.Text = ""
        Button15.Content = ""
        TextBoxWord.Focus()
    End Sub
    Private Sub toTamil()
        initializeButtons()
        Button50.Content = "அ"c
        TextBox1.Text = ""
        Button15.Content = ""
        TextBoxWord.Focus()
    End Sub
    Private Sub toDevan()
        initializeButtons()
        Button50.Content = "अ"c
        TextBox1.Text = ""
        Button15.Content = ""
        TextBoxWord.Focus()
    End Sub
    Private Sub toEnglish()
        initializeButtons()
        Button50.Content = "A"
        TextBox1.Text = ""
        Button15.Content = ""
        TextBoxWord.Focus()
    End Sub

    ''' <summary>
    ''' Blanks every candidate button and drops the partial input. Button15 is never touched, so the
    ''' last composed unit remains available to Button15_Click.
    ''' </summary>
    Private Sub clearButtons()
        Button10.Content = ""
        Button11.Content = ""
        Button12.Content = ""
        Button13.Content = ""
        Button14.Content = ""
        Button16.Content = ""
        Button17.Content = ""
        Button18.Content = ""
        Button19.Content = ""
        current = ""
        currentCount = 0
    End Sub
    ''' <summary>
    ''' Leaves Button17 and Button19 untouched, along with current and currentCount, so offers set
    ''' before the call stay visible.
    ''' </summary>
    Private Sub clearButtonsKeepFollowUps()
        Button10.Content = ""
        Button11.Content = ""
        Button12.Content = ""
        Button13.Content = ""
        Button14.Content = ""
        Button16.Content = ""
        Button18.Content = ""
    End Sub
    ''' <summary>
    ''' Blanks the same buttons as clearButtons but keeps current and currentCount.
    ''' </summary>
    Private Sub clearButtonsKeepPending()
        Button10.Content = ""
        Button11.Content = ""
        Button12.Content = ""
        Button13.Content = ""
        Button14.Content = ""
        Button16.Content = ""
        Button17.Content = ""
        Button18.Content = ""
        Button19.Content = ""
    End Sub
    ''' <summary>
    ''' The digits are placeholders. render18 and render19 compare against "8" and "9" and do
    ''' nothing while these are shown.
    ''' </summary>
    Private Sub initializeButtons()
        Button10.Content = "0"
        Button11.Content = "1"
        Button12.Content = "2"
        Button13.Content = "3"
        Button14.Content = "4"
        Button16.Content = "6"
        Button17.Content = "7"
        Button18.Content = "8"
        Button19.Content = "9"
        current = ""
        currentCount = 0
    End Sub

    ''' <summary>
    ''' Reinserts the recorded unit at the caret, then collapses the selection one unit after its
    ''' start.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As RoutedEventArgs) Handles Button15.Click
        Me.TextBoxWord.SelectedText = Button15.Content
        Me.TextBoxWord.Select(Me.TextBoxWord.SelectionStart + 1, 0)
        Me.TextBoxWord.Focus()
    End Sub

    ''' <summary>
    ''' Focus is returned before the buttons are cleared; current and currentCount are reset as part
    ''' of clearButtons.
    ''' </summary>
    Private Sub clearThings()
        Me.TextBoxWord.Focus()
        clearButtons()
    End Sub

    ''' <summary>
    ''' Each language button pairs a languageselected value (0 Sinhala, 2 Tamil, 3 Devanagari) with
    ''' exactly one of the three ON flags set True.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs) Handles Button1.Click
        languageselected = 0
        toSinhala()
        sinhalaON = True
        tamilON = False
        devanON = False
        Me.TextBoxWord.Focus()
    End Sub
    Private Sub Button2_Click(sender As Object, e As RoutedEventArgs) Handles Button2.Click
        languageselected = 2
        toTamil()
        sinhalaON = False
        tamilON = True
        devanON = False
        Me.TextBoxWord.Focus()
    End Sub
    Private Sub Button3_Click(sender As Object, e As RoutedEventArgs) Handles Button3.Click
        languageselected = 3
        toDevan()
        sinhalaON = False
        tamilON = False
        devanON = True
        Me.TextBoxWord.Focus()
    End Sub
    ''' <summary>
    ''' Copies the selection, or the whole text when nothing is selected. Any exception from SetText
    ''' is caught and reported with one fixed message box.
    ''' </summary>
    Private Sub ButtonCopy_Click(sender As Object, e As RoutedEventArgs) Handles ButtonCopy.Click
        Try
            If (Me.TextBoxWord.SelectedText = "") Then
                System.Windows.Forms.Clipboard.SetText(Me.TextBoxWord.Text)
            Else
                System.Windows.Forms.Clipboard.SetText(Me.TextBoxWord.SelectedText)
            End If
        Catch
            System.Windows.Forms.MessageBox.Show("Clipboard access denied!")
        End Try
        Me.TextBoxWord.Focus()
    End Sub
    ''' <summary>
    ''' Each wheel event changes the font by one point no matter how large Delta is. The checks run
    ''' before the step, so a size of 36 stops growing and a size of 10 stops shrinking.
    ''' </summary>
    Private Sub TextBoxWord_MouseWheel(sender As Object, e As System.Windows.Input.MouseWheelEventArgs) Handles TextBoxWord.MouseWheel
        If e.Delta > 0 Then
            If Me.TextBoxWord.FontSize < 36 Then
                Me.TextBoxWord.FontSize += 1
            End If
        ElseIf e.Delta < 0 Then
            If Me.TextBoxWord.FontSize > 10 Then
                Me.TextBoxWord.FontSize -= 1
            End If
        End If
    End Sub
End Class
