' Fills the shared row of suggestion buttons (Button10 to Button14 and Button16 to Button19) with
' text for the chosen key, using languageselected to pick Sinhala-script text (0), Tamil-script
' text (2) or Devanagari text (3); any other value leaves the buttons as they were. renderU
' through renderY clear piliPressed first. renderZ loads vowel signs instead and raises that flag
' for 0 and 2. In the Devanagari branches the letter routines step currentCount, while renderZ
' resets current and currentCount. Button10_Click sends the first button to a per-language routine
' and then returns focus to the word box.
Imports Microsoft.Office.Tools.Ribbon
Imports System.Windows.Interop
Imports System.Windows.Markup
Imports System.Windows.Controls

Partial Public Class UserControlLM
    Inherits System.Windows.Controls.UserControl

    ''' <summary>
    ''' For 0 and 2 only Button16 gets a letter, and every other button in the row is set to an
    ''' empty string, so nothing left over from the previously rendered key stays visible. Button15
    ''' is never touched by any routine here.
    ''' </summary>
    Private Sub renderU()
        ' Cleared before the language check, so the flag drops even when languageselected matches
        ' no branch.
        piliPressed = False

        If languageselected = 0 Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = ""

            Button16.Content = "ඌ"c

            Button17.Content = ""
            Button18.Content = ""
            Button19.Content = ""
        ElseIf languageselected = 2 Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = ""

            Button16.Content = "ஊ"c

            Button17.Content = ""
            Button18.Content = ""
            Button19.Content = ""
        ElseIf languageselected = 3 Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = ""

            Button16.Content = "ऊ"c

            Button17.Content = "उं"
            Button18.Content = "उॅ"
            Button19.Content = "उँ"

            ' Steps currentCount from 1 to 2 and from 2 to 0; any other value, such as 0, is left
            ' unchanged. For example, two Devanagari letter renders starting from 1 leave it at 2
            ' and then at 0.
            If (currentCount = 1) Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub


    Private Sub renderV()
        piliPressed = False

        If languageselected = 0 Then
            Button10.Content = "වෙනත්"
            ' ChrW(&H200D) is the Unicode zero-width joiner; placed between the virama form and
            ' ra, it asks the font to join them into the combined form rather than show a separate
            ' virama.
            Button11.Content = "ව්" & ChrW(&H200D) & "ර"
            Button12.Content = "වු"
            Button13.Content = "වූ"
            Button14.Content = ""

            Button16.Content = ""
            Button18.Content = "ඞ"c

            Button17.Content = "ව්"
            Button18.Content = "වි"
            Button19.Content = "වී"
        ElseIf languageselected = 2 Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "வு"
            Button13.Content = "வூ"
            Button14.Content = ""

            Button16.Content = ""

            Button17.Content = "வ்"
            Button18.Content = "வி"
            Button19.Content = "வீ"
        ElseIf languageselected = 3 Then
            Button10.Content = "अधिक"
            Button11.Content = "व्"
            Button12.Content = "वु"
            Button13.Content = "वू"
            Button14.Content = ""
            Button16.Content = ""
            Button18.Content = "ඞ"c

            Button17.Content = "वं"
            Button18.Content = "वे"
            Button19.Content = "वै"
            ' Same currentCount step as renderU, and it runs only in the Devanagari branch.
            If (currentCount = 1) Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If

    End Sub

    Private Sub renderW()
        piliPressed = False

        If languageselected = 0 Then
            Button10.Content = "වෙනත්"
            Button11.Content = "ත්" & ChrW(&H200D) & "ර"
            Button12.Content = "තු"
            Button13.Content = "තූ"
            ' The trailing c makes Content a Char rather than a String; the button still shows the
            ' single character.
            Button14.Content = "ථ"c

            ' The zero-width joiner again, this time joining the virama form of the letter to the
            ' following aspirate.
            Button16.Content = "ත්" & ChrW(&H200D) & "ථ"

            Button17.Content = "ත්"
            Button18.Content = "ති"
            Button19.Content = "තී"
        ElseIf languageselected = 2 Then
            ' The Tamil branch leaves Button10 and Button11 blank, with no extra-options label and
            ' no joined form.
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "து"
            Button13.Content = "தூ"
            Button14.Content = ""

            Button16.Content = ""

            Button17.Content = "த்"
            Button18.Content = "தி"
            Button19.Content = "தீ"
        ElseIf languageselected = 3 Then
            Button10.Content = "अधिक"
            Button11.Content = "त्"
            Button12.Content = "तु"
            Button13.Content = "तू"
            Button14.Content = "थ"c

            Button16.Content = ""

            Button17.Content = "तं"
            Button18.Content = "ते"
            Button19.Content = "तै"
            If (currentCount = 1) Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other letter routines, the 0 and 3 branches offer only independent vowel letters
    ''' on Button12, Button13 and Button16 and blank the rest. The 2 branch instead fills consonant
    ''' forms, as the other letters do.
    ''' </summary>
    Private Sub renderX()
        piliPressed = False

        If languageselected = 0 Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "ඏ"c

            Button13.Content = "ඐ"c
            Button14.Content = ""

            Button16.Content = "ඎ"c

            Button17.Content = ""
            Button18.Content = ""
            Button19.Content = ""
        ElseIf languageselected = 2 Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "று"
            Button13.Content = "றூ"
            Button14.Content = ""

            Button16.Content = ""

            Button17.Content = "ற்"
            Button18.Content = "றி"
            Button19.Content = "றீ"
        ElseIf languageselected = 3 Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "ऌ"c
            Button13.Content = "ॡ"c
            Button14.Content = ""

            Button16.Content = "ॠ"c

            Button17.Content = ""
            Button18.Content = ""
            Button19.Content = ""

            ' Same two-step currentCount cycle as in the other letter routines.
            If (currentCount = 1) Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If

    End Sub

    Private Sub renderY()
        piliPressed = False

        If languageselected = 0 Then
            Button10.Content = "වෙනත්"
            Button11.Content = ""
            Button12.Content = "යු"
            Button13.Content = "යූ"
            Button14.Content = ""

            Button16.Content = ""

            Button17.Content = "ය්"
            Button18.Content = "යි"
            Button19.Content = "යී"
        ElseIf languageselected = 2 Then
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "யு"
            Button13.Content = "யூ"
            Button14.Content = ""

            Button16.Content = ""

            Button17.Content = "ய்"
            Button18.Content = "யி"
            Button19.Content = "யீ"
        ElseIf languageselected = 3 Then
            Button10.Content = "अधिक"
            Button11.Content = "य्"
            Button12.Content = "यु"
            Button13.Content = "यू"
            Button14.Content = ""
            Button16.Content = ChrW(&H95F)

            Button17.Content = "यं"
            Button18.Content = "ये"
            Button19.Content = "यै"
            If (currentCount = 1) Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike renderU through renderY, this routine does not clear piliPressed at the start. In the
    ''' languageselected 3 branch the flag therefore keeps whatever value it already had.
    ''' </summary>
    Private Sub renderZ()

        If (languageselected = 0) Then
            Button10.Content = "වෙනත්"
            Button11.Content = "ෛ"c
            Button12.Content = "ැ"c
            Button13.Content = "ෑ"c
            Button14.Content = "ෙ"c
            Button16.Content = "ා"c
            Button17.Content = "ේ"c
            Button18.Content = "ො"c
            Button19.Content = "ෝ"c
            ' Raised only in the 0 and 2 branches, after the buttons hold dependent vowel signs
            ' rather than whole syllables.
            piliPressed = True
        ElseIf (languageselected = 2) Then
            Button10.Content = ""
            Button11.Content = "ை"c
            Button12.Content = "ௌ"c
            ' The Tamil branch leaves Button10 and Button13 empty, so only seven of the nine
            ' buttons carry a sign.
            Button13.Content = ""
            Button14.Content = "ெ"c
            Button16.Content = "ா"c
            Button17.Content = "ே"c
            Button18.Content = "ொ"c
            Button19.Content = "ோ"c
            piliPressed = True
        ElseIf (languageselected = 3) Then
            Button10.Content = "अधिक"
            Button11.Content = "।"c
            Button12.Content = "ः"c
            Button13.Content = "॥"c
            Button14.Content = "ि"c
            Button16.Content = "ा"c
            Button17.Content = "ी"c
            Button18.Content = "ो"c
            Button19.Content = "ौ"c
            ' Resets current to empty and currentCount to 0 outright, rather than stepping
            ' currentCount as the letter routines do, so the Devanagari state starts fresh after
            ' this key.
            current = ""
            currentCount = 0
        End If

    End Sub
    ''' <summary>
    ''' Uses the same 0, 2 and 3 codes as the render routines; any other value runs none of them and
    ''' only refocuses.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button10.Click
        If (languageselected = 0) Then
            render10s()
        ElseIf (languageselected = 2) Then
            render10t()
        ElseIf (languageselected = 3) Then
            render10d()
        End If

        ' Runs after every click, even when no branch matched, so keyboard input returns to
        ' TextBoxWord without the user clicking it.
        TextBoxWord.Focus()
    End Sub

End Class
