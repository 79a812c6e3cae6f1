' Swaps the labels on the control's letter buttons when Button10 is used, and can write into
' TextBoxWord. render10s acts only while Button10 shows වෙනත්. It reads the base letter held in
' Button15, or failing that the vowel sign held in Button14, and fills the other buttons from
' Button10 to Button19 with joined forms of that letter; it never writes Button15 and it raises or
' clears the shared otherPressed flag. render10t acts only while Button10 shows ந: it writes ந
' over the char before the caret, stores ந in Button15 and offers its vowel-sign forms. Both
' methods end by giving TextBoxWord the focus, whatever branch ran.
Imports System.Windows.Forms.Integration
Partial Public Class UserControlLM
    Inherits Global.System.Windows.Controls.UserControl

#Region "events"


    Private Sub render10s()

        ' Content is an Object, so these tests compare by late binding against a String or a Char
        ' literal. When Button10 shows anything else, including the blank that most branches below
        ' leave on it, only the focus step at the end runs.
        If Button10.Content = "වෙනත්" Then

            ' Set before the letter is known. It stays True after any consonant branch and when no
            ' branch matches; only the two Button14 branches set it back to False.
            otherPressed = True
            If Button15.Content = "බ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍බ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "බ්‍රි"
                Button19.Content = "බ්‍රී"

            ElseIf Button15.Content = "භ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍භ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "භ්‍රි"
                Button19.Content = "භ්‍රී"

            ElseIf Button15.Content = "ච"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ච"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ච්‍රි"
                Button19.Content = "ච්‍රී"

            ElseIf Button15.Content = "ඡ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ඡ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ඡ්‍රි"
                Button19.Content = "ඡ්‍රී"

            ElseIf Button15.Content = "ඩ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ඩ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ඩ්‍රි"
                Button19.Content = "ඩ්‍රී"

            ElseIf Button15.Content = "ඪ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ඪ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ඪ්‍රි"
                Button19.Content = "ඪ්‍රී"

            ElseIf Button15.Content = "ෆ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ෆ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ෆ්‍රි"
                Button19.Content = "ෆ්‍රී"

            ElseIf Button15.Content = "ග"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ග"
                Button14.Content = ""
                Button16.Content = "ඥ"c
                Button17.Content = ""
                Button18.Content = "ග්‍රි"
                Button19.Content = "ග්‍රී"

            ElseIf Button15.Content = "ඝ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ඝ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ඝ්‍රි"
                Button19.Content = "ඝ්‍රී"

            ElseIf Button15.Content = "හ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍හ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                ' For හ, and likewise for ල, ළ, න, ණ and ය, only the ර-first form on Button13 is
                ' offered; Buttons 18 and 19 are left blank.
                Button18.Content = ""
                Button19.Content = ""

            ElseIf Button15.Content = "ජ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ජ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ජ්‍රි"
                Button19.Content = "ජ්‍රී"

            ElseIf Button15.Content = "ක"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ක"
                Button14.Content = ""
                Button16.Content = "ක්‍ෂ"
                Button17.Content = ""
                Button18.Content = "ක්‍රි"
                Button19.Content = "ක්‍රී"

            ElseIf Button15.Content = "ඛ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ඛ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ඛ්‍රි"
                Button19.Content = "ඛ්‍රී"

            ElseIf Button15.Content = "ක්‍ෂ" Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = ""
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ක්‍ෂ්‍රි"
                Button19.Content = "ක්‍ෂ්‍රී"

            ElseIf Button15.Content = "ල"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ල"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = ""
                Button19.Content = ""

            ElseIf Button15.Content = "ළ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ළ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = ""
                Button19.Content = ""
            ElseIf Button15.Content = "ම"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ම"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ම්‍රි"
                Button19.Content = "ම්‍රී"
            ElseIf Button15.Content = "න"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍න"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = ""
                Button19.Content = ""
            ElseIf Button15.Content = "ණ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ණ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = ""
                Button19.Content = ""

                'Nda
            ElseIf Button15.Content = "න්‍ද" Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = ""
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "න්‍ද්‍රි"
                Button19.Content = "න්‍ද්‍රී"

            ElseIf Button15.Content = "ප"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ප"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ප්‍රි"
                Button19.Content = "ප්‍රී"

            ElseIf Button15.Content = "ඵ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ඵ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ඵ්‍රි"
                Button19.Content = "ඵ්‍රී"
            ElseIf Button15.Content = "ද"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ද"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ද්‍රි"
                Button19.Content = "ද්‍රී"

            ElseIf Button15.Content = "ධ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ධ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ධ්‍රි"
                Button19.Content = "ධ්‍රී"

            ElseIf Button15.Content = "ස"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ස"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ස්‍රි"
                Button19.Content = "ස්‍රී"
            ElseIf Button15.Content = "ෂ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ෂ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ෂ්‍රි"
                Button19.Content = "ෂ්‍රී"
            ElseIf Button15.Content = "ශ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ශ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ශ්‍රි"
                Button19.Content = "ශ්‍රී"
            ElseIf Button15.Content = "ට"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ට"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ට්‍රි"
                Button19.Content = "ට්‍රී"
            ElseIf Button15.Content = "ඨ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ඨ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ඨ්‍රි"
                Button19.Content = "ඨ්‍රී"
            ElseIf Button15.Content = "ව"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ව"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ව්‍රි"
                Button19.Content = "ව්‍රී"
            ElseIf Button15.Content = "ත"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ත"
                Button14.Content = ""
                Button16.Content = "ත්‍ව"
                Button17.Content = ""
                Button18.Content = "ත්‍රි"
                Button19.Content = "ත්‍රී"

            ElseIf Button15.Content = "ථ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ථ"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = "ථ්‍රි"
                Button19.Content = "ථ්‍රී"
            ElseIf Button15.Content = "ය"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = "ර්‍ය"
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = ""
                Button18.Content = ""
                Button19.Content = ""
            ElseIf Button14.Content = "ෙ"c Then
                Button10.Content = "වෙනත්"
                Button11.Content = "්‍ය"
                Button12.Content = "්‍යු"
                Button13.Content = "්‍යූ"
                Button14.Content = "ෘ"c
                Button16.Content = "ෲ"c
                Button17.Content = "ං"c
                Button18.Content = "ෟ"c
                Button19.Content = "ෞ"c
                ' Cleared here even though it was set True at the top, so after this layout the
                ' flag reads False.
                otherPressed = False

            ElseIf Button14.Content = "ෘ"c Then
                Button10.Content = ""
                Button11.Content = ""
                Button12.Content = ""
                Button13.Content = ""
                Button14.Content = ""
                Button16.Content = ""
                Button17.Content = "ඃ"c
                Button18.Content = "෴"c
                Button19.Content = ""
                otherPressed = False
            End If

        End If

        ' Runs on every call, matched or not, so focus goes back to TextBoxWord after each button
        ' press.
        TextBoxWord.Focus()
    End Sub

    ''' <summary>
    ''' Keys on Button10 showing the letter ந rather than a label. Unlike render10s, it also edits
    ''' TextBoxWord and writes Button15.
    ''' </summary>
    Private Sub render10t()
        If Button10.Content = "ந"c Then
            ' Button15 holds the base letter; render10s reads this same button to pick its layout.
            Button15.Content = "ந"c

            ' Selects the one char before the caret and drops any wider selection. At the start of
            ' the box no char is selected, so ந goes in at the caret, in place of any selection
            ' there. Only one UTF-16 char is taken, so of a letter written with a vowel sign only
            ' its last char is replaced.
            If (TextBoxWord.SelectionStart > 0) Then
                TextBoxWord.Select(TextBoxWord.SelectionStart - 1, 1)
            End If
            TextBoxWord.SelectedText = "ந"

            ' Offers ந with its signs: ு and ූ on Buttons 12 and 13, ் on Button17, and ி and ீ on
            ' Buttons 18 and 19. Button10 is blanked, so a second call finds no ந and only
            ' refocuses.
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "நு"
            Button13.Content = "நூ"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ந்"
            Button18.Content = "நி"
            Button19.Content = "நீ"

            ' Leaves no text selected and puts the caret one char past SelectionStart, which is
            ' the width of the single ந written above.
            TextBoxWord.Select(TextBoxWord.SelectionStart + 1, 0)

        End If
        ' Runs whether or not Button10 showed ந.
        TextBoxWord.Focus()

    End Sub

#End Region
End Class
