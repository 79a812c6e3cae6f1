' Fills a row of on-screen keyboard buttons with the character variants of one base letter in the
' active script, and switches that script. Button50_Click moves the shared languageselected field
' through its values and then calls toSinhala, toEnglish, toTamil or toDevan. Going by those calls
' and the branch comments, 0 is Sinhala, 1 English, 2 Tamil and 3 Devanagari. Each renderX routine
' reads languageselected and writes Button10 to Button19, skipping Button15. A render leaves the
' row unchanged while English is active. Each render also clears piliPressed, and the Devanagari
' branches step currentCount, so both fields are shared with the rest of the partial class.
Imports System.Windows.Forms
Imports System.Windows
Imports System.Windows.Controls
Imports Microsoft.Office.Interop.Word
Imports System.Windows.Interop

Partial Public Class UserControlLM
    Inherits System.Windows.Controls.UserControl

    'GLOBAL VARIABLES

    'FUNCTION TO CHANGE LANGUAGE UNDER BUTTON 50 CLICK
    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button50.Click
        ' The next value is found by incrementing and then correcting the result. Which native
        ' script is reached depends on the sinhalaON and devanON flags, and a step from any native
        ' script lands on English. For starting values 0 to 3 the button toggles between English
        ' and one native script; it never visits all four in turn.
        languageselected = languageselected + 1
        ' A result of 2 means the user came from English. Sinhala wins if sinhalaON is set, and
        ' Devanagari if only devanON is set; otherwise 2 stays and Tamil is chosen. Example: from
        ' 1 with sinhalaON False and devanON True, 1+1=2 becomes 3.
        If languageselected = 2 Then
            If sinhalaON = True Then
                languageselected = 0
            ElseIf devanON = True Then
                languageselected = 3
            End If
        ElseIf languageselected = 3 Then
            languageselected = 1
        ElseIf languageselected = 4 Then
            languageselected = 1
        End If
        ' The dispatch reads the corrected value. A result outside 0 to 3, such as 5 from a start
        ' of 4, calls no routine, although the field itself has still changed.
        If languageselected = 0 Then
            toSinhala()
        ElseIf languageselected = 1 Then
            toEnglish()
        ElseIf languageselected = 2 Then
            toTamil()
        ElseIf languageselected = 3 Then
            toDevan()
        End If
    End Sub

#Region "Consonant Render Languages"
    ''' <summary>
    ''' Shows the A-family vowels. Sinhala gets two ae vowels, the long aa, and a nasal letter with
    ''' and without virama. Tamil gets only the long aa. Devanagari gets the long aa plus visarga,
    ''' anusvara, candra and candrabindu forms of a. This is a vowel key, so Button10 gets no word
    ''' label in any script.
    ''' </summary>
    Private Sub renderA()
        piliPressed = False
        ' No branch handles languageselected = 1. In English the buttons keep whatever the last
        ' non-English render left on them, and only piliPressed is reset.
        If (languageselected = 0) Then
            ' Every branch assigns all nine buttons, so variants from the previously rendered
            ' letter never stay in the row; slots with no variant are blanked.
            Button10.Content = ""
            Button11.Content = ""
            ' Entries that are a single code point use Char literals (the c suffix). Entries that
            ' combine a base letter with a sign or a virama must be Strings. Content is typed
            ' Object, so it takes either.
            Button12.Content = "ඇ"c 'SRI 1
            Button13.Content = "ඈ"c 'SRI 2
            Button14.Content = ""
            Button16.Content = "ආ"c 'SRI 4
            Button17.Content = "ඞ්" 'SRI 7
            Button18.Content = "ඞ"c 'SRI 8
            Button19.Content = ""
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = ""
            Button16.Content = "ஆ"c 'TAM 4
            Button17.Content = ""
            Button18.Content = ""
            Button19.Content = ""
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "अः"
            Button13.Content = ""
            Button14.Content = ""
            Button16.Content = "आ"c
            Button17.Content = "अं"
            Button18.Content = "अॅ"
            Button19.Content = "अँ"
            ' Each Devanagari render moves currentCount from 1 to 2, and from 2 to 0. Any other
            ' value, including 0, is left as it is. A count set to 1 elsewhere therefore reaches 0
            ' after two Devanagari renders, and renders in other scripts do not advance it.
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the B family. The Sinhala and Devanagari rows follow the slot layout most consonant
    ''' routines below share. Button10 holds a word label instead of a letter. Button11 holds the
    ''' ra-conjunct (Sinhala) or the half form with virama (Devanagari). Button12 and Button13 hold
    ''' the short and long u signs, and Button14 and Button16 hold related letters. Button17 holds
    ''' virama in Sinhala and Tamil, or anusvara in Devanagari. Button18 and Button19 hold i and ii
    ''' in Sinhala and Tamil, or e and ai in Devanagari.
    ''' </summary>
    Private Sub renderB()
        piliPressed = False
        If (languageselected = 0) Then
            Button10.Content = "වෙනත්"
            ' The conjunct literals hold several code points, some of them non-printing. Copy them
            ' rather than retype them, or they may no longer render as one cluster.
            Button11.Content = "බ්‍ර" 'SRI 3
            Button12.Content = "බු" 'SRI 5
            Button13.Content = "බූ" 'SRI 6
            Button14.Content = "භ"c
            Button16.Content = "ඹ"c
            Button17.Content = "බ්"
            Button18.Content = "බි"
            Button19.Content = "බී"
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            ' Tamil uses the same pa forms that renderP sets, with the same blank slots.
            Button12.Content = "பு" 'TAM 5
            Button13.Content = "பூ" 'TAM 6
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ப்" 'TAM 7
            Button18.Content = "பி" 'TAM 8
            Button19.Content = "பீ" 'TAM 9
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "ब्"
            Button12.Content = "बु"
            Button13.Content = "बू"
            Button14.Content = "भ"c
            Button16.Content = ""
            Button17.Content = "बं"
            Button18.Content = "बे"
            Button19.Content = "बै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the ca family. The Sinhala Button16 slot is blank, while the Devanagari row puts a
    ''' related letter there, built from a numeric code.
    ''' </summary>
    Private Sub renderC()
        piliPressed = False
        If (languageselected = 0) Then
            Button10.Content = "වෙනත්"
            ' This literal has the same virama-plus-ra makeup as renderB's Button11, so the same
            ' care applies when editing it.
            Button11.Content = "ච්‍ර" 'SRI 9
            Button12.Content = "චු" 'SRI 10
            Button13.Content = "චූ" 'SRI 11
            Button14.Content = "ඡ"c
            Button16.Content = "" 'SRI 12
            Button17.Content = "ච්"
            Button18.Content = "චි"
            Button19.Content = "චී"
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            ' These Tamil ca forms are identical to the ones renderS shows from Button12 to
            ' Button19.
            Button12.Content = "சு" 'TAM 10
            Button13.Content = "சூ" 'TAM 11
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ச்" 'TAM 12
            Button18.Content = "சி" 'TAM 13
            Button19.Content = "சீ" 'TAM 14
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "च्"
            Button12.Content = "चु"
            Button13.Content = "चू"
            Button14.Content = "छ"c
            ' ChrW builds this character from its numeric UTF-16 code. renderJ uses the same value
            ' in the same slot, so the C and J keys offer the same letter there.
            Button16.Content = ChrW(&H95B)
            Button17.Content = "चं"
            Button18.Content = "चे"
            Button19.Content = "चै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the retroflex da family. Sinhala gets the aspirated letter in Button14 and the
    ''' prenasalized letter in Button16. Devanagari puts the aspirated letter in Button14 and a
    ''' code-built letter in Button16.
    ''' </summary>
    Private Sub renderD()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = "වෙනත්"
            Button11.Content = "ඩ්‍ර" 'SRI 13
            Button12.Content = "ඩු" 'SRI 14
            Button13.Content = "ඩූ" 'SRI 15
            Button14.Content = "ඪ"c
            Button16.Content = "ඬ"c 'SRI 16
            Button17.Content = "ඩ්"
            Button18.Content = "ඩි"
            Button19.Content = "ඩී"
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            ' This Tamil row is identical to the one renderT shows, so changing one without the
            ' other makes the two keys differ.
            Button12.Content = "டு" 'TAM 15
            Button13.Content = "டூ" 'TAM 16
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ட்" 'TAM 17
            Button18.Content = "டி" 'TAM 18
            Button19.Content = "டீ" 'TAM 19
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "ड्"
            Button12.Content = "डु"
            Button13.Content = "डू"
            Button14.Content = "ढ"c
            ' This code value is the next one after renderC's and renderJ's Button16 code, and it
            ' is used nowhere else in these routines.
            Button16.Content = ChrW(&H95C)
            Button17.Content = "डं"
            Button18.Content = "डे"
            Button19.Content = "डै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the E-family vowels. Like the other vowel routines (renderA, renderI, renderO), the
    ''' Sinhala and Tamil rows use only Button14 and Button16. The Devanagari row also fills
    ''' Button17 to Button19 with anusvara, candra and candrabindu forms.
    ''' </summary>
    Private Sub renderE()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = "ඓ"c 'SRI 17
            Button16.Content = "ඒ"c 'SRI 18
            Button17.Content = ""
            Button18.Content = ""
            Button19.Content = ""
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = "ஐ"c 'TAM 20
            Button16.Content = "ஏ"c 'TAM 21
            Button17.Content = ""
            Button18.Content = ""
            Button19.Content = ""
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = "ऎ"c
            Button16.Content = "ऐ"c
            ' Strings rather than Chars are needed here because each entry joins the vowel to a
            ' separate sign.
            Button17.Content = "एं"
            Button18.Content = "ऍ"c
            Button19.Content = "एँ"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the fa family. Sinhala and Devanagari follow the usual consonant layout. The Tamil row
    ''' is entirely blank, so the F key offers nothing in Tamil.
    ''' </summary>
    Private Sub renderF()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = "වෙනත්"
            Button11.Content = "ෆ්‍ර" 'SRI 19
            Button12.Content = "ෆු" 'SRI 20
            Button13.Content = "ෆූ" 'SRI 21
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ෆ්"
            Button18.Content = "ෆි"
            Button19.Content = "ෆී"
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = ""
            Button18.Content = ""
            Button19.Content = ""
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            ' Each Devanagari entry here is built on a letter that carries a nukta, so even the
            ' bare base spans more than one code point. It must stay a String.
            Button11.Content = "फ़्"
            Button12.Content = "फ़ु"
            Button13.Content = "फ़ू"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "फ़ं"
            Button18.Content = "फ़े"
            Button19.Content = "फ़ै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the ga family. The Tamil row shows ka forms, identical to renderK's Tamil Button12 to
    ''' Button19, except that Button16 holds a different letter.
    ''' </summary>
    Private Sub renderG()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = "වෙනත්"
            Button11.Content = "ග්‍ර" 'SRI 22
            Button12.Content = "ගු" 'SRI 23
            Button13.Content = "ගූ" 'SRI 24
            Button14.Content = "ඝ"c 'SRI 25
            Button16.Content = "ඟ"c 'SRI 26
            Button17.Content = "ග්"
            Button18.Content = "ගි"
            Button19.Content = "ගී"
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            ' These two Tamil entries have no trailing number comment, unlike the other Tamil
            ' entries in this routine.
            Button12.Content = "கு"
            Button13.Content = "கூ"
            Button14.Content = ""
            Button16.Content = "ஞ"c 'TAM 24
            Button17.Content = "க்" 'TAM 22
            Button18.Content = "கி" 'TAM 23
            Button19.Content = "கீ" 'TAM 24
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "ग्"
            Button12.Content = "गु"
            Button13.Content = "गू"
            Button14.Content = "घ"c
            Button16.Content = "ङ"c
            Button17.Content = "गं"
            Button18.Content = "गे"
            Button19.Content = "गै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the ha family. Sinhala leaves Button11 and both related-letter slots blank, and the
    ''' Tamil row gives the same shape using its ha letter.
    ''' </summary>
    Private Sub renderH()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = "වෙනත්"
            Button11.Content = ""
            Button12.Content = "හු" 'SRI 29
            Button13.Content = "හූ" 'SRI 30
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "හ්" 'SRI 31
            Button18.Content = "හි" 'SRI 32
            Button19.Content = "හී" 'SRI 33
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "ஹு" 'TAM 29
            Button13.Content = "ஹூ" 'TAM 30
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ஹ்" 'TAM 31
            Button18.Content = "ஹி" 'TAM 32
            Button19.Content = "ஹீ" 'TAM 33
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            ' The Devanagari row keeps the word label and the virama form in Button10 and
            ' Button11, even though Button14 and Button16 are blank.
            Button11.Content = "ह्"
            Button12.Content = "हु"
            Button13.Content = "हू"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "हं"
            Button18.Content = "हे"
            Button19.Content = "है"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the I-family vowels. Each script shows only its long ii in Button16, and Devanagari
    ''' adds anusvara, candra and candrabindu forms of short i in Button17 to Button19.
    ''' </summary>
    Private Sub renderI()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = ""
            Button16.Content = "ඊ"c
            Button17.Content = ""
            Button18.Content = ""
            Button19.Content = ""
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = ""
            Button16.Content = "ஈ"c
            Button17.Content = ""
            Button18.Content = ""
            Button19.Content = ""
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = ""
            Button16.Content = "ई"c
            Button17.Content = "इं"
            Button18.Content = "इॅ"
            Button19.Content = "इँ"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the ja family. Sinhala fills both related-letter slots, and the Devanagari Button16
    ''' reuses renderC's numeric code.
    ''' </summary>
    Private Sub renderJ()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = "වෙනත්"
            Button11.Content = "ජ්‍ර" 'SRI 34
            Button12.Content = "ජු" 'SRI 35
            Button13.Content = "ජූ" 'SRI 36
            Button14.Content = "ඣ"c 'SRI 37
            Button16.Content = "ඦ"c 'SRI 38
            Button17.Content = "ජ්"
            Button18.Content = "ජි"
            Button19.Content = "ජී"
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "ஜு" 'TAM 34
            Button13.Content = "ஜூ" 'TAM 35
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ஜ்" 'TAM 36
            Button18.Content = "ஜி" 'TAM 37
            Button19.Content = "ஜீ" 'TAM 38
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "ज्"
            Button12.Content = "जु"
            Button13.Content = "जू"
            Button14.Content = "झ"c
            Button16.Content = ChrW(&H95B)
            Button17.Content = "जं"
            Button18.Content = "जे"
            Button19.Content = "जै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the ka family. In Tamil, Button16 holds a conjunct string rather than a single letter.
    ''' The Devanagari Button16 comes from a numeric code.
    ''' </summary>
    Private Sub renderK()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = "වෙනත්"
            Button11.Content = "ක්‍ර" 'SRI 39
            Button12.Content = "කු" 'SRI 40
            Button13.Content = "කූ" 'SRI 41
            Button14.Content = "ඛ"c
            Button16.Content = "ඤ"c
            Button17.Content = "ක්"
            Button18.Content = "කි"
            Button19.Content = "කී"
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "கு" 'TAM 41
            Button13.Content = "கூ" 'TAM 42
            Button14.Content = ""
            ' This conjunct is joined with a virama, so it must remain a String; it is the only
            ' multi-letter Button16 entry in the Tamil rows.
            Button16.Content = "க்ஷ" 'TAM 44 & 48 Consonants
            Button17.Content = "க்" 'TAM 43
            Button18.Content = "கி" 'TAM 44
            Button19.Content = "கீ" 'TAM 45
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "क्"
            Button12.Content = "कु"
            Button13.Content = "कू"
            Button14.Content = "ख"c
            ' ChrW turns this numeric code into a single Char.
            Button16.Content = ChrW(&H958)
            Button17.Content = "कं"
            Button18.Content = "के"
            Button19.Content = "कै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the la family. In Tamil, Button14 and Button16 hold two other letters of the la group,
    ''' which are used nowhere else.
    ''' </summary>
    Private Sub renderL()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = "වෙනත්"
            Button11.Content = ""
            Button12.Content = "ලු" 'SRI 42
            Button13.Content = "ලූ" 'SRI 43
            ' Several Sinhala la entries carry the same trailing number comment. Those tags are
            ' not unique, so don't use them as keys.
            Button14.Content = "ළ"c 'SRI 43
            Button16.Content = ""
            Button17.Content = "ල්" 'SRI 43
            Button18.Content = "ලි" 'SRI 43 
            Button19.Content = "ලී" 'SRI 43
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "லு" 'TAM 47
            Button13.Content = "லூ" 'TAM 48
            Button14.Content = "ழ"c 'TAM 49
            Button16.Content = "ள"c 'TAM 48
            Button17.Content = "ல்" 'TAM 50
            Button18.Content = "லி" 'TAM 51
            Button19.Content = "லீ" 'TAM 52
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "ल्"
            Button12.Content = "लु"
            Button13.Content = "लू"
            Button14.Content = "ळ"c
            ' Unlike Button14 above, this single-letter entry is a String literal with no c
            ' suffix. Both reach Content as Object, so it displays the same.
            Button16.Content = "ऴ"
            Button17.Content = "लं"
            Button18.Content = "ले"
            Button19.Content = "लै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the ma family. Button14 and Button16 are blank in all three scripts, and the rest
    ''' follows the shared consonant layout.
    ''' </summary>
    Private Sub renderM()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = "වෙනත්"
            Button11.Content = "ම්‍ර" 'SRI 45
            Button12.Content = "මු" 'SRI 46
            Button13.Content = "මූ" 'SRI 47
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ම්"
            Button18.Content = "මි"
            Button19.Content = "මී"
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "மு" 'TAM 53
            Button13.Content = "மூ" 'TAM 54
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ம்" 'TAM  55
            Button18.Content = "மி" 'TAM 56
            Button19.Content = "மீ" 'TAM 57
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "म्"
            Button12.Content = "मु"
            Button13.Content = "मू"
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "मं"
            Button18.Content = "मे"
            Button19.Content = "मै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the na family. This is the only routine whose Tamil row uses Button10 for a letter
    ''' instead of leaving it blank.
    ''' </summary>
    Private Sub renderN()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = "වෙනත්"
            Button11.Content = "" 'SRI 48
            Button12.Content = "නු" 'SRI 49
            Button13.Content = "නූ" 'SRI 50
            Button14.Content = "ණ"c 'SRI 51
            ' Button16 holds a virama-joined conjunct string rather than a single prenasalized
            ' letter, so it must stay a String.
            Button16.Content = "න්‍ද" 'SRI 52
            Button17.Content = "න්" 'SRI 53
            Button18.Content = "නි" 'SRI 54
            Button19.Content = "නී" 'SRI 55
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = "ந"c 'TAM 58
            Button11.Content = ""
            Button12.Content = "னு" 'TAM 59
            Button13.Content = "னூ" 'TAM 60
            Button14.Content = "ண"c 'TAM 61
            Button16.Content = "ங"c 'TAM 62
            Button17.Content = "ன்" 'TAM 75
            Button18.Content = "னி" 'TAM 76
            Button19.Content = "னீ" 'TAM 77
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "न्"
            Button12.Content = "नु"
            Button13.Content = "नू"
            Button14.Content = "ण"c
            ' ChrW supplies this Devanagari letter from its numeric code.
            Button16.Content = ChrW(&H929)
            Button17.Content = "नं"
            Button18.Content = "ने"
            Button19.Content = "नै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the O-family vowels, laid out like renderE: Button14 and Button16 hold the long
    ''' vowels, and Devanagari adds three marked forms of o in Button17 to Button19.
    ''' </summary>
    Private Sub renderO()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = "ඖ"c 'SRI 59
            Button16.Content = "ඕ"c 'SRI 60
            Button17.Content = ""
            Button18.Content = ""
            Button19.Content = ""
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = "ஔ"c 'TAM 22
            Button16.Content = "ஓ"c 'TAM 21
            Button17.Content = ""
            Button18.Content = ""
            Button19.Content = ""
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = ""
            Button13.Content = ""
            Button14.Content = "ऒ"c
            Button16.Content = "औ"c
            Button17.Content = "ओं"
            Button18.Content = "ऑ"c
            Button19.Content = "ओँ"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the pa family. The Tamil row repeats renderB's pa forms. Devanagari puts the aspirated
    ''' letter in Button14 and leaves Button16 blank.
    ''' </summary>
    Private Sub renderP()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = "වෙනත්"
            ' This Sinhala conjunct holds several code points, like the other Button11 entries, so
            ' copy it rather than retype it.
            Button11.Content = "ප්‍ර" 'SRI 61a
            Button12.Content = "පු" 'SRI 62
            Button13.Content = "පූ" 'SRI 63
            Button14.Content = "ඵ"c
            Button16.Content = ""
            Button17.Content = "ප්"
            Button18.Content = "පි"
            Button19.Content = "පී"
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "பு" 'TAM 64
            Button13.Content = "பூ" 'TAM 65
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ப்" 'TAM 66
            Button18.Content = "பி" 'TAM 67
            Button19.Content = "பீ" 'TAM 68
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "प्"
            Button12.Content = "पु"
            Button13.Content = "पू"
            Button14.Content = "फ"c
            Button16.Content = ""
            Button17.Content = "पं"
            Button18.Content = "पे"
            Button19.Content = "पै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the da family in all three scripts: Sinhala ද, Tamil த and Devanagari द. Sinhala fills
    ''' both related-letter slots, Tamil leaves them blank, and Devanagari fills only Button14.
    ''' </summary>
    Private Sub renderQ()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = "වෙනත්"
            Button11.Content = "ද්‍ර" 'SRI 64
            Button12.Content = "දු" 'SRI 65
            Button13.Content = "දූ" 'SRI 66
            Button14.Content = "ධ"c 'SRI 67
            Button16.Content = "ඳ"c 'SRI 68
            Button17.Content = "ද්" 'SRI 69
            Button18.Content = "දි" 'SRI 70
            Button19.Content = "දී" 'SRI 71
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "து" 'TAM 69
            Button13.Content = "தூ" 'TAM 70
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "த்" 'TAM 71
            Button18.Content = "தி" 'TAM 72
            Button19.Content = "தீ" 'TAM 73
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "द्"
            Button12.Content = "दु"
            Button13.Content = "दू"
            Button14.Content = "ध"c
            Button16.Content = ""
            Button17.Content = "दं"
            Button18.Content = "दे"
            Button19.Content = "दै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the ra family. This is the only consonant routine whose Sinhala row leaves Button10
    ''' and Button11 blank, while the Devanagari row keeps both.
    ''' </summary>
    Private Sub renderR()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "රු" 'SRI 72
            Button13.Content = "රූ" 'SRI  73
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ර්" 'SRI 74
            Button18.Content = "රි" 'SRI 75
            Button19.Content = "රී" 'SRI 76
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "ரு" 'TAM 74
            Button13.Content = "ரூ" 'TAM 75
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ர்" 'TAM 76
            Button18.Content = "ரி" 'TAM 78
            Button19.Content = "ரீ" 'TAM 79
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "र्"
            Button12.Content = "रु"
            Button13.Content = "रू"
            Button14.Content = ""
            ' ChrW gives a related ra letter from its numeric code, filling a Button16 slot that
            ' is blank in the other two scripts.
            Button16.Content = ChrW(&H931)
            Button17.Content = "रं"
            Button18.Content = "रे"
            Button19.Content = "रै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the sa family. In Tamil, Button11 holds a multi-letter string and Button14/Button16
    ''' hold two sibilant letters. Button12 to Button19 use ca forms identical to renderC's Tamil
    ''' row.
    ''' </summary>
    Private Sub renderS()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = "වෙනත්"
            Button11.Content = "ස්‍ර" 'SRI 77
            Button12.Content = "සු" 'SRI 78
            Button13.Content = "සූ" 'SRI 79
            Button14.Content = "ෂ"c 'SRI 80
            Button16.Content = "ශ"c 'SRI 81
            Button17.Content = "ස්"
            Button18.Content = "සි"
            Button19.Content = "සී"
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            ' This Tamil string is several letters joined by a virama, so it must stay a String.
            Button11.Content = "ஸ்ரீ" 'TAM Vowel Sri
            Button12.Content = "சு"
            Button13.Content = "சூ" 'TAM 81
            Button14.Content = "ஷ"c 'TAM 83
            Button16.Content = "ஸ"c 'TAM 82
            Button17.Content = "ச்" 'TAM 84
            Button18.Content = "சி"
            Button19.Content = "சீ"
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "स्"
            Button12.Content = "सु"
            Button13.Content = "सू"
            Button14.Content = "ष"c
            Button16.Content = "श"c
            Button17.Content = "सं"
            Button18.Content = "से"
            Button19.Content = "सै"
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the retroflex ta family, the last of the consonant routines. The Tamil row is
    ''' identical to renderD's, and the Sinhala Button16 slot is blank.
    ''' </summary>
    Private Sub renderT()
        piliPressed = False
        If (languageselected = 0) Then
            'SINHALA
            Button10.Content = "වෙනත්"
            Button11.Content = "ට්‍ර" 'SRI 82
            Button12.Content = "ටු" 'SRI 83
            Button13.Content = "ටූ" 'SRI 84
            Button14.Content = "ඨ"c 'SRI 85
            Button16.Content = "" 'SRI 86
            Button17.Content = "ට්" 'SRI 87
            Button18.Content = "ටි"
            Button19.Content = "ටී"
        ElseIf (languageselected = 2) Then
            'TAMIL
            Button10.Content = ""
            Button11.Content = ""
            Button12.Content = "டு"
            Button13.Content = "டூ" 'TAM 86
            Button14.Content = ""
            Button16.Content = ""
            Button17.Content = "ட்" 'TAM 87
            Button18.Content = "டி" 'TAM 88
            Button19.Content = "டீ" 'TAM 89
        ElseIf (languageselected = 3) Then
            'DEVANAGARI
            Button10.Content = "अधिक"
            Button11.Content = "ट्"
            Button12.Content = "टु"
            Button13.Content = "टू"
            Button14.Content = "ठ"c
            Button16.Content = ""
            Button17.Content = "टं"
            Button18.Content = "टे"
            Button19.Content = "टै"
            ' As in every Devanagari branch, this step means each T render in Devanagari moves
            ' currentCount from 1 to 2, and from 2 to 0.
            If currentCount = 1 Then
                currentCount = 2
            ElseIf currentCount = 2 Then
                currentCount = 0
            End If
        End If
    End Sub
#End Region
End Class
