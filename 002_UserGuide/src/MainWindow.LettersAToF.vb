' Turns a window into an on-screen letter keyboard that shows staged images for each letter, for
' several scripts. The button that sets up the Devanagari layout writes a script tag into the
' shared field languageselected. Each letter handler reads that tag to choose which image files to
' load. Every letter handler follows the same order: hide the instructions, record the key in
' buttonName, collapse the secondary image slots, show the canvas, then load the script-specific
' images. The link handlers pass a hyperlink's URI to the operating system and report failure in a
' message box.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Animation
Imports System.Windows.Media.Imaging
Imports System.Windows.Navigation
Imports System.Media

Partial Public Class MainWindow
    Inherits System.Windows.Window


    ''' <summary>
    ''' Switches the keyboard to Devanagari: reveals the keyboard and canvas, shows one intro image
    ''' in img1, clears the other image slots, sets the script tag, and relabels the letter keys.
    ''' </summary>
    Private Sub ButtonThree_Click(sender As Object, e As RoutedEventArgs) Handles ButtonThree.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        StackPanelKeyboard.Visibility = Windows.Visibility.Visible
        CanvasRamify.Visibility = Windows.Visibility.Visible

        ' The relative URI resolves against the application's base, so Images/engd.png must be
        ' available at that path or the image stays blank.
        Dim imageDevanagari = New BitmapImage(New Uri("Images/engd.png", UriKind.RelativeOrAbsolute))
        img1.Source = imageDevanagari
        ' img1 is the only image slot left showing; each of the other eleven is collapsed so
        ' images from an earlier letter do not stay on screen.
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

        ' The letter handlers compare against this exact string, so a different spelling or case
        ' would make them load no image at all.
        languageselected = "devanagari"

        ' Only the visible labels change. Each key's Click handler and the Latin character it
        ' stores in buttonName stay the same, so the Buttonq key still records "q" whatever label
        ' it now shows.
        Buttona.Content = "अ"
        Buttonb.Content = "ब"
        Buttonc.Content = "च"
        Buttond.Content = "ड"
        Buttone.Content = "ए"
        Buttonf.Content = "फ़"
        Buttong.Content = "ग"
        Buttonh.Content = "ह"
        Buttoni.Content = "इ"
        Buttonj.Content = "ज"
        Buttonk.Content = "क"
        Buttonl.Content = "ल"
        Buttonm.Content = "म"

        Buttonn.Content = "न"
        Buttono.Content = "ओ"
        Buttonp.Content = "प"
        Buttonq.Content = "द"
        Buttonr.Content = "र"
        Buttons.Content = "स"
        Buttont.Content = "ट"
        Buttonu.Content = "उ"
        Buttonv.Content = "व"
        Buttonw.Content = "त"
        Buttonx.Content = "ऋ"
        Buttony.Content = "य"
        Buttonz.Content = "ा"

    End Sub

    ''' <summary>
    ''' Opens the hyperlink's target through Process.Start with its absolute URI. If starting the
    ''' process throws, the user sees a message box and e.Handled is left unset.
    ''' </summary>
    Private Sub Company_RequestNavigate(sender As Object, e As RequestNavigateEventArgs) Handles Company.RequestNavigate
        Try
            ' AbsoluteUri throws for a relative URI, and that exception is caught by the same
            ' Catch as a failed launch.
            Process.Start(New ProcessStartInfo(e.Uri.AbsoluteUri))
            e.Handled = True
        Catch
            MessageBox.Show("Could not open the default Web browser!")
        End Try
    End Sub
    ''' <summary>
    ''' Same launch pattern as the Company link, applied to the Ralvalix hyperlink.
    ''' </summary>
    Private Sub Ralvalix_RequestNavigate(sender As Object, e As RequestNavigateEventArgs) Handles Ralvalix.RequestNavigate
        Try
            Process.Start(New ProcessStartInfo(e.Uri.AbsoluteUri))
            e.Handled = True
        Catch
            MessageBox.Show("Could not open the default Web browser!")
        End Try
    End Sub
    ''' <summary>
    ''' Same launch pattern, wired to the Siyabas1 element even though the method name drops the 1.
    ''' </summary>
    Private Sub Siyabas_RequestNavigate(sender As Object, e As RequestNavigateEventArgs) Handles Siyabas1.RequestNavigate
        Try
            Process.Start(New ProcessStartInfo(e.Uri.AbsoluteUri))
            e.Handled = True
        Catch
            MessageBox.Show("Could not open the default Web browser!")
        End Try
    End Sub
    ''' <summary>
    ''' Same launch pattern for the Emailer2 link, so the URI can hold any scheme the shell can
    ''' open. The error text is the only difference.
    ''' </summary>
    Private Sub Emailer_RequestNavigate(sender As Object, e As RequestNavigateEventArgs) Handles Emailer2.RequestNavigate
        Try
            Process.Start(New ProcessStartInfo(e.Uri.AbsoluteUri))
            e.Handled = True
        Catch
            MessageBox.Show("Could not open the default E-mail client!")
        End Try
    End Sub

    ''' <summary>
    ''' Sets all 26 letter keys back to a font size of 16, one assignment per key. A key added later
    ''' needs its own line here.
    ''' </summary>
    Private Sub ButtonFontSizeBack()
        Buttona.FontSize = 16
        Buttonb.FontSize = 16
        Buttonc.FontSize = 16
        Buttond.FontSize = 16
        Buttone.FontSize = 16
        Buttonf.FontSize = 16
        Buttong.FontSize = 16
        Buttonh.FontSize = 16
        Buttoni.FontSize = 16
        Buttonj.FontSize = 16
        Buttonk.FontSize = 16
        Buttonl.FontSize = 16
        Buttonm.FontSize = 16
        Buttonn.FontSize = 16
        Buttono.FontSize = 16
        Buttonp.FontSize = 16
        Buttonq.FontSize = 16
        Buttonr.FontSize = 16
        Buttons.FontSize = 16
        Buttont.FontSize = 16
        Buttonu.FontSize = 16
        Buttonv.FontSize = 16
        Buttonw.FontSize = 16
        Buttonx.FontSize = 16
        Buttony.FontSize = 16
        Buttonz.FontSize = 16
    End Sub

    ''' <summary>
    ''' The letter handlers in this file share one template. For the "a" key, each script loads a
    ''' single image into img1 and nothing else is made visible.
    ''' </summary>
    Private Sub Buttona_Click(sender As Object, e As RoutedEventArgs) Handles Buttona.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        ' Stores the pressed key as a Latin Char whatever label the key currently shows, so other
        ' code can tell which letter was chosen.
        buttonName = "a"c

        ' img1 is never collapsed here. Every branch below only replaces its Source, so if
        ' languageselected matches none of the three tags, img1 keeps the previous letter's image.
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
        ' The canvas is shown again on every letter press, so it appears even if no script-setup
        ' button was pressed first.
        CanvasRamify.Visibility = Windows.Visibility.Visible

        ' File names follow letter + script initial (s, t or d) + stage digit. For example, "a"
        ' with "tamil" gives Images/at1.png.
        If languageselected = "sinhala" Then
            Dim img1s = New BitmapImage(New Uri("Images/as1.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1s
        ElseIf languageselected = "tamil" Then
            Dim img1t = New BitmapImage(New Uri("Images/at1.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1t
        ElseIf languageselected = "devanagari" Then
            Dim img1d = New BitmapImage(New Uri("Images/ad1.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1d
        End If


    End Sub

    ''' <summary>
    ''' For "b", the Sinhala and Devanagari branches load several stages and call disableButtons
    ''' first. Tamil loads only the first stage.
    ''' </summary>
    Private Sub Buttonb_Click(sender As Object, e As RoutedEventArgs) Handles Buttonb.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "b"c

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
        CanvasRamify.Visibility = Windows.Visibility.Visible

        If languageselected = "sinhala" Then
            ' disableButtons runs before the images are assigned, in every branch that loads more
            ' than one stage.
            disableButtons()
            Dim img1sb = New BitmapImage(New Uri("Images/bs1.png", UriKind.RelativeOrAbsolute))
            ' The L and R suffixes mark side images for a stage. Sinhala "b" has a first-stage
            ' pair, but its second stage has only a left image and no right one.
            Dim img1sbL = New BitmapImage(New Uri("Images/bs1L.png", UriKind.RelativeOrAbsolute))
            Dim img1sbR = New BitmapImage(New Uri("Images/bs1R.png", UriKind.RelativeOrAbsolute))
            Dim img2sb = New BitmapImage(New Uri("Images/bs2.png", UriKind.RelativeOrAbsolute))
            Dim img2sbL = New BitmapImage(New Uri("Images/bs2L.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1sb
            img1L.Source = img1sbL
            img1R.Source = img1sbR
            img2.Source = img2sb
            img2L.Source = img2sbL

            ' Only img1L, img1R and img2 are shown at once. img2L gets a source but stays
            ' collapsed after this handler returns.
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible
        ElseIf languageselected = "tamil" Then
            Dim img1tb = New BitmapImage(New Uri("Images/bt1.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1tb
        ElseIf languageselected = "devanagari" Then
            disableButtons()
            Dim img1db = New BitmapImage(New Uri("Images/bd1.png", UriKind.RelativeOrAbsolute))
            Dim img1dbL = New BitmapImage(New Uri("Images/bd1L.png", UriKind.RelativeOrAbsolute))
            Dim img2db = New BitmapImage(New Uri("Images/bd2.png", UriKind.RelativeOrAbsolute))
            Dim img2dbL = New BitmapImage(New Uri("Images/bd2L.png", UriKind.RelativeOrAbsolute))
            Dim img3db = New BitmapImage(New Uri("Images/bd3.png", UriKind.RelativeOrAbsolute))
            Dim img3dbL = New BitmapImage(New Uri("Images/bd3L.png", UriKind.RelativeOrAbsolute))

            img1.Source = img1db
            img1L.Source = img1dbL
            img2.Source = img2db
            img2L.Source = img2dbL
            img3.Source = img3db
            img3LDev.Source = img3dbL
            ' img3 and img3LDev are loaded but stay collapsed here, so the click immediately shows
            ' only img1, img1L and img2.
            img1L.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible


        End If
    End Sub

    ''' <summary>
    ''' Devanagari "c" fills all nine slots. Sinhala "c" fills only the first two stages' main and
    ''' left slots.
    ''' </summary>
    Private Sub Buttonc_Click(sender As Object, e As RoutedEventArgs) Handles Buttonc.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "c"c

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
        CanvasRamify.Visibility = Windows.Visibility.Visible

        ' Sinhala "c" has no right-side images, so img1R stays collapsed from the reset above.
        If languageselected = "sinhala" Then
            disableButtons()
            Dim img1sc = New BitmapImage(New Uri("Images/cs1.png", UriKind.RelativeOrAbsolute))
            Dim img1scL = New BitmapImage(New Uri("Images/cs1L.png", UriKind.RelativeOrAbsolute))
            Dim img2sc = New BitmapImage(New Uri("Images/cs2.png", UriKind.RelativeOrAbsolute))
            Dim img2scL = New BitmapImage(New Uri("Images/cs2L.png", UriKind.RelativeOrAbsolute))

            img1.Source = img1sc
            img1L.Source = img1scL
            img2.Source = img2sc
            img2L.Source = img2scL
            img1L.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible
        ElseIf languageselected = "tamil" Then
            Dim img1tc = New BitmapImage(New Uri("Images/ct1.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1tc
        ElseIf languageselected = "devanagari" Then
            disableButtons()
            Dim img1dc = New BitmapImage(New Uri("Images/cd1.png", UriKind.RelativeOrAbsolute))
            Dim img1dcL = New BitmapImage(New Uri("Images/cd1L.png", UriKind.RelativeOrAbsolute))
            Dim img1dcR = New BitmapImage(New Uri("Images/cd1R.png", UriKind.RelativeOrAbsolute))
            Dim img2dc = New BitmapImage(New Uri("Images/cd2.png", UriKind.RelativeOrAbsolute))
            Dim img2dcL = New BitmapImage(New Uri("Images/cd2L.png", UriKind.RelativeOrAbsolute))
            Dim img2dcR = New BitmapImage(New Uri("Images/cd2R.png", UriKind.RelativeOrAbsolute))
            Dim img3dc = New BitmapImage(New Uri("Images/cd3.png", UriKind.RelativeOrAbsolute))
            Dim img3dcL = New BitmapImage(New Uri("Images/cd3L.png", UriKind.RelativeOrAbsolute))
            Dim img3dcR = New BitmapImage(New Uri("Images/cd3R.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1dc
            img1L.Source = img1dcL
            img1R.Source = img1dcR
            img2.Source = img2dc
            img2L.Source = img2dcL
            img2R.Source = img2dcR
            img3.Source = img3dc
            ' The Devanagari third-stage sides use img3LDev and img3RDev. img3L, img3R and img2R2
            ' are collapsed above but never given a source in this file.
            img3LDev.Source = img3dcL
            img3RDev.Source = img3dcR
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible


        End If
    End Sub

    ''' <summary>
    ''' Same layout as "c" for Devanagari (nine images). Sinhala "d" matches Sinhala "b", with a
    ''' first-stage left/right pair.
    ''' </summary>
    Private Sub Buttond_Click(sender As Object, e As RoutedEventArgs) Handles Buttond.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "d"c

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
        CanvasRamify.Visibility = Windows.Visibility.Visible

        ' Five Sinhala images are loaded: ds1, ds1L, ds1R, ds2 and ds2L. Of these, only ds2L's
        ' slot stays hidden.
        If languageselected = "sinhala" Then
            disableButtons()
            Dim img1sd = New BitmapImage(New Uri("Images/ds1.png", UriKind.RelativeOrAbsolute))
            Dim img1sdL = New BitmapImage(New Uri("Images/ds1L.png", UriKind.RelativeOrAbsolute))
            Dim img1sdR = New BitmapImage(New Uri("Images/ds1R.png", UriKind.RelativeOrAbsolute))
            Dim img2sd = New BitmapImage(New Uri("Images/ds2.png", UriKind.RelativeOrAbsolute))
            Dim img2sdL = New BitmapImage(New Uri("Images/ds2L.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1sd
            img1L.Source = img1sdL
            img1R.Source = img1sdR
            img2.Source = img2sd
            img2L.Source = img2sdL
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible
        ElseIf languageselected = "tamil" Then
            Dim img1td = New BitmapImage(New Uri("Images/dt1.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1td
        ElseIf languageselected = "devanagari" Then
            ' Same slot mapping as Devanagari "c": third-stage side images go into the
            ' Dev-suffixed controls.
            disableButtons()
            Dim img1dd = New BitmapImage(New Uri("Images/dd1.png", UriKind.RelativeOrAbsolute))
            Dim img1ddL = New BitmapImage(New Uri("Images/dd1L.png", UriKind.RelativeOrAbsolute))
            Dim img1ddR = New BitmapImage(New Uri("Images/dd1R.png", UriKind.RelativeOrAbsolute))
            Dim img2dd = New BitmapImage(New Uri("Images/dd2.png", UriKind.RelativeOrAbsolute))
            Dim img2ddL = New BitmapImage(New Uri("Images/dd2L.png", UriKind.RelativeOrAbsolute))
            Dim img2ddR = New BitmapImage(New Uri("Images/dd2R.png", UriKind.RelativeOrAbsolute))
            Dim img3dd = New BitmapImage(New Uri("Images/dd3.png", UriKind.RelativeOrAbsolute))
            Dim img3ddL = New BitmapImage(New Uri("Images/dd3L.png", UriKind.RelativeOrAbsolute))
            Dim img3ddR = New BitmapImage(New Uri("Images/dd3R.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1dd
            img1L.Source = img1ddL
            img1R.Source = img1ddR
            img2.Source = img2dd
            img2L.Source = img2ddL
            img2R.Source = img2ddR
            img3.Source = img3dd
            img3LDev.Source = img3ddL
            img3RDev.Source = img3ddR
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible


        End If
    End Sub

    ''' <summary>
    ''' Like "a", every script shows a single image for "e". No stage images are loaded and
    ''' disableButtons is not called.
    ''' </summary>
    Private Sub Buttone_Click(sender As Object, e As RoutedEventArgs) Handles Buttone.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "e"c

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
        CanvasRamify.Visibility = Windows.Visibility.Visible

        If languageselected = "sinhala" Then
            Dim img1se = New BitmapImage(New Uri("Images/es1.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1se
        ElseIf languageselected = "tamil" Then
            Dim img1te = New BitmapImage(New Uri("Images/et1.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1te
        ElseIf languageselected = "devanagari" Then
            Dim img1de = New BitmapImage(New Uri("Images/ed1.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1de
        End If
    End Sub

    ''' <summary>
    ''' For "f", Sinhala shows two stages at once without calling disableButtons. Devanagari calls
    ''' it, loads three main images and shows only the second.
    ''' </summary>
    Private Sub Buttonf_Click(sender As Object, e As RoutedEventArgs) Handles Buttonf.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "f"c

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
        CanvasRamify.Visibility = Windows.Visibility.Visible

        If languageselected = "sinhala" Then
            Dim img1sf = New BitmapImage(New Uri("Images/fs1.png", UriKind.RelativeOrAbsolute))
            Dim img2sf = New BitmapImage(New Uri("Images/fs2.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1sf
            img2.Source = img2sf
            ' This is the only letter handler here that sets img1 Visible. The others rely on img1
            ' already being visible from earlier.
            img1.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible

        ElseIf languageselected = "tamil" Then
            Dim img1tf = New BitmapImage(New Uri("Images/ft1.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1tf

        ElseIf languageselected = "devanagari" Then
            ' Devanagari "f" has no side images. Only main slots img1, img2 and img3 receive
            ' sources.
            disableButtons()
            Dim img1df = New BitmapImage(New Uri("Images/fd1.png", UriKind.RelativeOrAbsolute))
            Dim img2df = New BitmapImage(New Uri("Images/fd2.png", UriKind.RelativeOrAbsolute))
            Dim img3df = New BitmapImage(New Uri("Images/fd3.png", UriKind.RelativeOrAbsolute))
            img1.Source = img1df
            img2.Source = img2df
            img3.Source = img3df
            ' img3 gets fd3 but stays collapsed, so only img1 and img2 show after this click.
            img2.Visibility = Windows.Visibility.Visible

        End If
    End Sub


End Class
