' Drives a WPF on-screen keyboard window that switches its key captions, base keyboard picture and
' panel visibility between an English guide view and Sinhala or Tamil layouts. On load the window
' takes Sinhala as the starting language, and the public trouble flag decides whether the keyboard
' panel is shown. Each of the three click handlers collapses the same set of overlay images, loads
' a keyboard picture into img1 and rewrites the caption of all twenty-six letter buttons. The two
' language handlers also store a language name in languageselected, while the guide handler leaves
' it as it was. Buttons are named by their Latin letter, so Buttonq keeps its name while its
' caption changes per layout.
Imports System
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows.Media.Effects
Imports System.Windows.Media.Animation
Imports System.Windows.Media.Imaging
Imports System.Threading.Thread
Imports System.Windows.Threading
Imports System.Windows.Documents

Partial Public Class MainWindow
    Inherits System.Windows.Window

    ''' <summary>
    ''' Read once in MainWindow_Loaded. As a Boolean it starts False, so the keyboard panel is shown
    ''' at startup unless a caller sets this to True before the Loaded event fires.
    ''' </summary>
    Public trouble As Boolean

    ''' <summary>
    ''' Declaring these controls WithEvents is what lets the Handles clauses below, such as Handles
    ''' ButtonGuide.Click, attach the handlers to them.
    ''' </summary>
    Friend WithEvents ScrollViewer1 As System.Windows.Controls.ScrollViewer
    Friend WithEvents Image1 As System.Windows.Controls.Image
    Friend WithEvents ButtonOne As System.Windows.Controls.Button
    Friend WithEvents ButtonTwo As System.Windows.Controls.Button
    Friend WithEvents ButtonThree As System.Windows.Controls.Button
    Friend WithEvents ButtonGuide As System.Windows.Controls.Button
    Friend WithEvents Ralvalix As System.Windows.Documents.Hyperlink
    Friend WithEvents Grid1 As System.Windows.Controls.Grid
    Friend WithEvents Text1 As System.Windows.Controls.TextBlock
    Friend WithEvents Grid2 As System.Windows.Controls.Grid
    Friend WithEvents Text2 As System.Windows.Controls.TextBlock
    Friend WithEvents Grid3 As System.Windows.Controls.Grid
    Friend WithEvents Text3 As System.Windows.Controls.TextBlock
    Friend WithEvents MainStack As System.Windows.Controls.StackPanel
    Friend WithEvents StackPanelKeyboard As System.Windows.Controls.StackPanel
    Friend WithEvents TextBox1 As System.Windows.Controls.TextBlock
    Friend WithEvents Buttonq As System.Windows.Controls.Button
    Friend WithEvents TranslateQL As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslateQR As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslateQD As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslateQS As System.Windows.Media.Animation.Storyboard
    Friend WithEvents Buttonw As System.Windows.Controls.Button
    Friend WithEvents TranslateWL As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslateWR As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslateWD As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslateWS As System.Windows.Media.Animation.Storyboard
    Friend WithEvents Buttone As System.Windows.Controls.Button
    Friend WithEvents Buttonr As System.Windows.Controls.Button
    Friend WithEvents TranslateRR As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslateRD As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslateRS As System.Windows.Media.Animation.Storyboard
    Friend WithEvents Buttont As System.Windows.Controls.Button
    Friend WithEvents TranslateTL As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslateTD As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslateTS As System.Windows.Media.Animation.Storyboard
    Friend WithEvents Buttony As System.Windows.Controls.Button
    Friend WithEvents TranslateYR As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslateYD As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslateYS As System.Windows.Media.Animation.Storyboard
    Friend WithEvents Buttonu As System.Windows.Controls.Button
    Friend WithEvents Buttoni As System.Windows.Controls.Button
    Friend WithEvents Buttono As System.Windows.Controls.Button
    Friend WithEvents Buttonp As System.Windows.Controls.Button
    Friend WithEvents TranslatePL As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslatePD As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslatePS As System.Windows.Media.Animation.Storyboard
    Friend WithEvents Buttona As System.Windows.Controls.Button
    Friend WithEvents Buttons As System.Windows.Controls.Button
    Friend WithEvents TranslateSL As System.Windows.Media.Animation.Storyboard
    Friend WithEvents TranslateRightDown As System.Windows.Media.TranslateTransform
    Friend WithEvents TranslateLeft As System.Windows.Media.TranslateTransform
    Friend WithEvents TranslateRight As System.Windows.Media.TranslateTransform
    Friend WithEvents TranslateDown As System.Windows.Media.TranslateTransform
    Friend WithEvents imgDummy As System.Windows.Controls.Image
    Friend WithEvents TranslateSlow As System.Windows.Media.TranslateTransform
    Friend WithEvents Siyabas1 As System.Windows.Documents.Hyperlink
    Friend WithEvents Emailer2 As System.Windows.Documents.Hyperlink
    Friend WithEvents Company As System.Windows.Documents.Hyperlink

#Region "Form Initialization"
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Runs after the window's elements are loaded, so the named panels already exist when their
    ''' Visibility is set here.
    ''' </summary>
    Private Sub MainWindow_Loaded(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles Me.Loaded
        ' Makes the guide button the window's default button, so pressing Enter raises
        ' ButtonGuide_Click.
        ButtonGuide.IsDefault = True
        ' Sinhala is the starting language, the same value ButtonOne_Click assigns, even before
        ' any language button has been pressed.
        languageselected = "sinhala"
        ' CanvasRamify is collapsed on both branches, so the trouble flag decides only whether the
        ' keyboard panel itself is visible.
        If trouble = False Then
            StackPanelKeyboard.Visibility = Windows.Visibility.Visible
            CanvasRamify.Visibility = Windows.Visibility.Collapsed
        Else
            StackPanelKeyboard.Visibility = Windows.Visibility.Collapsed
            CanvasRamify.Visibility = Windows.Visibility.Collapsed
        End If
    End Sub
#End Region

#Region "Settings at first stage"
    ''' <summary>
    ''' Shows the instruction panel with plain Latin captions on the keys. Because this handler
    ''' never assigns languageselected, the last language chosen with ButtonOne or ButtonTwo stays
    ''' stored.
    ''' </summary>
    Private Sub ButtonGuide_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles ButtonGuide.Click
        Instructions.Visibility = Windows.Visibility.Visible
        StackPanelKeyboard.Visibility = Windows.Visibility.Collapsed
        CanvasRamify.Visibility = Windows.Visibility.Collapsed

        ' These assignments override the two just above, so when the handler finishes the keyboard
        ' panel is visible and CanvasRamify is collapsed.
        StackPanelKeyboard.Visibility = Windows.Visibility.Visible
        CanvasRamify.Visibility = Windows.Visibility.Collapsed

        ' The guide view uses the same eng.png picture as the Sinhala layout, while
        ' ButtonTwo_Click loads engt.png instead.
        Dim keyboardImage = New BitmapImage(New Uri("Images/eng.png", UriKind.RelativeOrAbsolute))
        img1.Source = keyboardImage
        ' Collapsing every overlay image around img1 leaves just the base keyboard picture
        ' showing, whatever a previous view had displayed.
        img1L.Visibility = Windows.Visibility.Collapsed
        img1R.Visibility = Windows.Visibility.Collapsed

        img2.Visibility = Windows.Visibility.Collapsed
        img2L.Visibility = Windows.Visibility.Collapsed
        img2R.Visibility = Windows.Visibility.Collapsed
        img2R2.Visibility = Windows.Visibility.Collapsed

        img3.Visibility = Windows.Visibility.Collapsed
        img3L.Visibility = Windows.Visibility.Collapsed
        img3R.Visibility = Windows.Visibility.Collapsed
        img3LDev.Visibility = Windows.Visibility.Collapsed
        img3RDev.Visibility = Windows.Visibility.Collapsed

        ' Of the three click handlers, this is the only one that calls it, and the call happens
        ' before the Latin captions are written.
        ButtonFontSizeBack()

        ' Each button shows its own Latin capital, from Buttona reading A through Buttonz reading
        ' Z.
        Buttona.Content = "A"
        Buttonb.Content = "B"
        Buttonc.Content = "C"
        Buttond.Content = "D"
        Buttone.Content = "E"
        Buttonf.Content = "F"
        Buttong.Content = "G"
        Buttonh.Content = "H"
        Buttoni.Content = "I"
        Buttonj.Content = "J"
        Buttonk.Content = "K"
        Buttonl.Content = "L"
        Buttonm.Content = "M"
        Buttonn.Content = "N"
        Buttono.Content = "O"
        Buttonp.Content = "P"
        Buttonq.Content = "Q"
        Buttonr.Content = "R"
        Buttons.Content = "S"
        Buttont.Content = "T"
        Buttonu.Content = "U"
        Buttonv.Content = "V"
        Buttonw.Content = "W"
        Buttonx.Content = "X"
        Buttony.Content = "Y"
        Buttonz.Content = "Z"
    End Sub

    ''' <summary>
    ''' Switches to the Sinhala layout by hiding the instructions, showing both the keyboard panel
    ''' and CanvasRamify, and relabelling every letter key.
    ''' </summary>
    Private Sub ButtonOne_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles ButtonOne.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        StackPanelKeyboard.Visibility = Windows.Visibility.Visible
        CanvasRamify.Visibility = Windows.Visibility.Visible

        ' This is the same picture the guide view loads, so moving between the guide and Sinhala
        ' views changes the key captions but not the base image.
        Dim keyboardImage = New BitmapImage(New Uri("Images/eng.png", UriKind.RelativeOrAbsolute))
        img1.Source = keyboardImage
        img1L.Visibility = Windows.Visibility.Collapsed
        img1R.Visibility = Windows.Visibility.Collapsed

        img2.Visibility = Windows.Visibility.Collapsed
        img2L.Visibility = Windows.Visibility.Collapsed
        img2R.Visibility = Windows.Visibility.Collapsed
        img2R2.Visibility = Windows.Visibility.Collapsed

        img3.Visibility = Windows.Visibility.Collapsed
        img3L.Visibility = Windows.Visibility.Collapsed
        img3R.Visibility = Windows.Visibility.Collapsed
        img3LDev.Visibility = Windows.Visibility.Collapsed
        img3RDev.Visibility = Windows.Visibility.Collapsed

        ' Repeats the value MainWindow_Loaded assigns, so switching back here after choosing Tamil
        ' restores the Sinhala setting.
        languageselected = "sinhala"

        ' Each caption sits on the button for the matching Latin key. For example, Buttonq shows
        ' the Sinhala letter placed on the Q key, and Buttonz shows a vowel sign rather than a
        ' consonant.
        Buttona.Content = "අ"
        Buttonb.Content = "බ"
        Buttonc.Content = "ච"
        Buttond.Content = "ඩ"
        Buttone.Content = "එ"
        Buttonf.Content = "ෆ"
        Buttong.Content = "ග"
        Buttonh.Content = "හ"
        Buttoni.Content = "ඉ"
        Buttonj.Content = "ජ"
        Buttonk.Content = "ක"
        Buttonl.Content = "ල"
        Buttonm.Content = "ම"
        Buttonn.Content = "න"
        Buttono.Content = "ඔ"
        Buttonp.Content = "ප"
        Buttonq.Content = "ද"
        Buttonr.Content = "ර"
        Buttons.Content = "ස"
        Buttont.Content = "ට"
        Buttonu.Content = "උ"
        Buttonv.Content = "ව"
        Buttonw.Content = "ත"
        Buttonx.Content = "ඍ"
        Buttony.Content = "ය"
        Buttonz.Content = "ා"
    End Sub

    ''' <summary>
    ''' Tamil counterpart of ButtonOne_Click. It uses the same visibility settings but a different
    ''' keyboard picture, language name and caption set.
    ''' </summary>
    Private Sub ButtonTwo_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles ButtonTwo.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        StackPanelKeyboard.Visibility = Windows.Visibility.Visible
        CanvasRamify.Visibility = Windows.Visibility.Visible

        ' engt.png replaces eng.png as the base image for the Tamil layout.
        Dim keyboardImage = New BitmapImage(New Uri("Images/engt.png", UriKind.RelativeOrAbsolute))
        img1.Source = keyboardImage
        img1L.Visibility = Windows.Visibility.Collapsed
        img1R.Visibility = Windows.Visibility.Collapsed

        img2.Visibility = Windows.Visibility.Collapsed
        img2L.Visibility = Windows.Visibility.Collapsed
        img2R.Visibility = Windows.Visibility.Collapsed
        img2R2.Visibility = Windows.Visibility.Collapsed

        img3.Visibility = Windows.Visibility.Collapsed
        img3L.Visibility = Windows.Visibility.Collapsed
        img3R.Visibility = Windows.Visibility.Collapsed
        img3LDev.Visibility = Windows.Visibility.Collapsed
        img3RDev.Visibility = Windows.Visibility.Collapsed

        ' Overwrites the Sinhala value set at load. A later press of the guide button keeps this
        ' Tamil setting, because that handler does not assign languageselected.
        languageselected = "tamil"

        ' Several keys share a caption. Buttonb and Buttonp, Buttonc and Buttons, Buttond and
        ' Buttont, Buttong and Buttonk, and Buttonq and Buttonw each show the same letter, so the
        ' caption alone does not tell which button was pressed.
        Buttona.Content = "அ"
        Buttonb.Content = "ப"
        Buttonc.Content = "ச"
        Buttond.Content = "ட"
        Buttone.Content = "எ"
        Buttonf.Content = "ஃ"
        Buttong.Content = "க"
        Buttonh.Content = "ஹ"
        Buttoni.Content = "இ"
        Buttonj.Content = "ஜ"
        Buttonk.Content = "க"
        Buttonl.Content = "ல"
        Buttonm.Content = "ம"
        Buttonn.Content = "ன"
        Buttono.Content = "ஒ"
        Buttonp.Content = "ப"
        Buttonq.Content = "த"
        Buttonr.Content = "ர"
        Buttons.Content = "ச"
        Buttont.Content = "ட"
        Buttonu.Content = "உ"
        Buttonv.Content = "வ"
        Buttonw.Content = "த"
        Buttonx.Content = "ற"
        Buttony.Content = "ய"
        Buttonz.Content = "ா"
    End Sub
#End Region

End Class
