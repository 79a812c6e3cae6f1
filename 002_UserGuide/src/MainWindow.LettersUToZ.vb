' Shows the step pictures for the letters u to z in whichever script languageselected names
' ("sinhala", "tamil" or "devanagari"), and reveals later pictures as animations finish. Each
' click handler hides the instructions, records its letter in buttonName, collapses the secondary
' images, shows CanvasRamify and loads pictures into img1, img2, img3 and their left and right
' companions. The four completion handlers read buttonName and languageselected to decide which
' loaded images to reveal and which translate animation to start next. For some letters they also
' call enableButtons, which pairs with the disableButtons call in that letter's click handler. So
' a click must come before the completion handlers, and buttonName must not change while its chain
' of animations runs.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows.Media.Animation

Partial Public Class MainWindow
    Inherits System.Windows.Window

    ''' <summary>
    ''' For "u", every language only swaps img1's picture, and no branch calls disableButtons.
    ''' Nothing beyond img1 and the canvas is shown by this click.
    ''' </summary>
    Private Sub Buttonu_Click(sender As Object, e As RoutedEventArgs) Handles Buttonu.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        ' The completion handlers read buttonName later to decide what to reveal and when to
        ' re-enable the buttons. It must therefore hold this letter until the last handler for
        ' this click has run.
        buttonName = "u"c

        ' Collapses every secondary image a previous letter may have left visible. img1 is left
        ' alone because each branch replaces its Source. Collapsed images keep their old Source
        ' until a branch overwrites it.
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

        ' The canvas is shown before the language test. If languageselected matches none of the
        ' three names, the canvas still appears, with whatever picture img1 last held.
        CanvasRamify.Visibility = Windows.Visibility.Visible
        If (languageselected = "sinhala") Then
            ' Picture names follow the pattern letter, then script initial (s, t or d), then step
            ' number, so "u" in Sinhala step 1 gives "us1.png".
            Dim uri1 As Uri = New Uri("Images/us1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)
            img1.Source = imgSource1
        ElseIf (languageselected = "tamil") Then
            Dim uri1 As Uri = New Uri("Images/ut1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)
            img1.Source = imgSource1
        ElseIf (languageselected = "devanagari") Then
            Dim uri1 As Uri = New Uri("Images/ud1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)
            img1.Source = imgSource1
        End If

    End Sub

    ''' <summary>
    ''' "v" has two Sinhala steps shown at once, one Tamil picture, and three Devanagari steps whose
    ''' third picture waits for an animation.
    ''' </summary>
    Private Sub Buttonv_Click(sender As Object, e As RoutedEventArgs) Handles Buttonv.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "v"c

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
        If (languageselected = "sinhala") Then
            Dim uri1 As Uri = New Uri("Images/vs1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)

            Dim uri2 As Uri = New Uri("Images/vs2.png", UriKind.RelativeOrAbsolute)
            Dim imgSource2 As New Imaging.BitmapImage(uri2)

            img1.Source = imgSource1
            img2.Source = imgSource2
            ' In Sinhala both steps are visible straight away, and buttons are not disabled for
            ' this branch.
            img2.Visibility = Windows.Visibility.Visible
        ElseIf (languageselected = "tamil") Then
            Dim uri1 As Uri = New Uri("Images/vt1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)
            img1.Source = imgSource1
        ElseIf (languageselected = "devanagari") Then
            ' Buttons stay disabled until DoubleAnimationD_Completed's Devanagari branch calls
            ' enableButtons for "v".
            disableButtons()
            Dim uri1 As Uri = New Uri("Images/vd1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)

            Dim uri2 As Uri = New Uri("Images/vd2.png", UriKind.RelativeOrAbsolute)
            Dim imgSource2 As New Imaging.BitmapImage(uri2)

            Dim uri3 As Uri = New Uri("Images/vd3.png", UriKind.RelativeOrAbsolute)
            Dim imgSource3 As New Imaging.BitmapImage(uri3)

            img1.Source = imgSource1
            img2.Source = imgSource2
            img3.Source = imgSource3

            ' img3 gets its picture now but stays collapsed. DoubleAnimationD_Completed's
            ' Devanagari branch makes it visible.
            img2.Visibility = Windows.Visibility.Visible
        End If
    End Sub

    ''' <summary>
    ''' "w" loads the most pictures: left and right step-1 images plus a left step-2 image in
    ''' Sinhala, and left images for all three steps in Devanagari.
    ''' </summary>
    Private Sub Buttonw_Click(sender As Object, e As RoutedEventArgs) Handles Buttonw.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "w"c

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
        If (languageselected = "sinhala") Then
            ' DoubleAnimationL_Completed lists "w" among the Sinhala letters it re-enables buttons
            ' for.
            disableButtons()
            Dim uri1 As Uri = New Uri("Images/ws1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)

            Dim uri1L As Uri = New Uri("Images/ws1L.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1L As New Imaging.BitmapImage(uri1L)

            Dim uri1R As Uri = New Uri("Images/ws1R.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1R As New Imaging.BitmapImage(uri1R)

            Dim uri2 As Uri = New Uri("Images/ws2.png", UriKind.RelativeOrAbsolute)
            Dim imgSource2 As New Imaging.BitmapImage(uri2)

            Dim uri2L As Uri = New Uri("Images/ws2L.png", UriKind.RelativeOrAbsolute)
            Dim imgSource2L As New Imaging.BitmapImage(uri2L)

            img1.Source = imgSource1
            img1L.Source = imgSource1L
            img1R.Source = imgSource1R
            img2.Source = imgSource2
            img2L.Source = imgSource2L

            ' img2L has its picture but stays collapsed until DoubleAnimationL_Completed shows it.
            ' img1R is shown here because DoubleAnimationR_Completed skips "w" in Sinhala.
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible
        ElseIf (languageselected = "tamil") Then
            Dim uri1 As Uri = New Uri("Images/wt1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)
            img1.Source = imgSource1
        ElseIf (languageselected = "devanagari") Then
            disableButtons()
            Dim uri1 As Uri = New Uri("Images/wd1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)

            Dim uri1L As Uri = New Uri("Images/wd1L.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1L As New Imaging.BitmapImage(uri1L)

            Dim uri2 As Uri = New Uri("Images/wd2.png", UriKind.RelativeOrAbsolute)
            Dim imgSource2 As New Imaging.BitmapImage(uri2)

            Dim uri2L As Uri = New Uri("Images/wd2L.png", UriKind.RelativeOrAbsolute)
            Dim imgSource2L As New Imaging.BitmapImage(uri2L)

            Dim uri3 As Uri = New Uri("Images/wd3.png", UriKind.RelativeOrAbsolute)
            Dim imgSource3 As New Imaging.BitmapImage(uri3)

            Dim uri3L As Uri = New Uri("Images/wd3L.png", UriKind.RelativeOrAbsolute)
            Dim imgSource3L As New Imaging.BitmapImage(uri3L)

            img1.Source = imgSource1
            img1L.Source = imgSource1L
            img2.Source = imgSource2
            img2L.Source = imgSource2L
            img3.Source = imgSource3
            ' The step-3 left picture goes into img3LDev, not img3L. img3L stays collapsed with
            ' whatever Source it already had.
            img3LDev.Source = imgSource3L

            ' No right-hand picture is loaded for Devanagari "w", so img1R stays collapsed from
            ' the reset above.
            img1L.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible
        End If
    End Sub

    ''' <summary>
    ''' "x" behaves like "u": one picture per language, no extra images and no disableButtons call.
    ''' </summary>
    Private Sub Buttonx_Click(sender As Object, e As RoutedEventArgs) Handles Buttonx.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "x"c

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
        If (languageselected = "sinhala") Then
            CanvasRamify.Visibility = Windows.Visibility.Visible
            Dim uri1 As Uri = New Uri("Images/xs1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)
            img1.Source = imgSource1
        ElseIf (languageselected = "tamil") Then
            Dim uri1 As Uri = New Uri("Images/xt1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)
            img1.Source = imgSource1
        ElseIf (languageselected = "devanagari") Then
            Dim uri1 As Uri = New Uri("Images/xd1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)
            img1.Source = imgSource1
        End If

    End Sub

    ''' <summary>
    ''' "y" has two Sinhala steps shown at once, one Tamil picture, and three Devanagari steps each
    ''' with a right-hand companion.
    ''' </summary>
    Private Sub Buttony_Click(sender As Object, e As RoutedEventArgs) Handles Buttony.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "y"c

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
        If (languageselected = "sinhala") Then
            Dim uri1 As Uri = New Uri("Images/ys1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)

            Dim uri2 As Uri = New Uri("Images/ys2.png", UriKind.RelativeOrAbsolute)
            Dim imgSource2 As New Imaging.BitmapImage(uri2)

            img1.Source = imgSource1
            img2.Source = imgSource2
            img2.Visibility = Windows.Visibility.Visible
        ElseIf (languageselected = "tamil") Then
            Dim uri1 As Uri = New Uri("Images/yt1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)
            img1.Source = imgSource1
        ElseIf (languageselected = "devanagari") Then
            ' Buttons stay disabled until DoubleAnimationD_Completed's Devanagari branch calls
            ' enableButtons for "y".
            disableButtons()
            Dim uri1 As Uri = New Uri("Images/yd1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)

            Dim uri1R As Uri = New Uri("Images/yd1R.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1R As New Imaging.BitmapImage(uri1R)

            Dim uri2 As Uri = New Uri("Images/yd2.png", UriKind.RelativeOrAbsolute)
            Dim imgSource2 As New Imaging.BitmapImage(uri2)

            Dim uri2R As Uri = New Uri("Images/yd2R.png", UriKind.RelativeOrAbsolute)
            Dim imgSource2R As New Imaging.BitmapImage(uri2R)

            Dim uri3 As Uri = New Uri("Images/yd3.png", UriKind.RelativeOrAbsolute)
            Dim imgSource3 As New Imaging.BitmapImage(uri3)

            Dim uri3R As Uri = New Uri("Images/yd3R.png", UriKind.RelativeOrAbsolute)
            Dim imgSource3R As New Imaging.BitmapImage(uri3R)

            img1.Source = imgSource1
            img1R.Source = imgSource1R
            img2.Source = imgSource2
            img2R.Source = imgSource2R
            img3.Source = imgSource3
            ' As with img3LDev for "w", the step-3 right picture goes into img3RDev rather than
            ' img3R.
            img3RDev.Source = imgSource3R

            ' img2R holds its picture but stays collapsed until DoubleAnimationR_Completed's
            ' Devanagari branch shows both right images. img3 waits for
            ' DoubleAnimationD_Completed.
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible
        End If
    End Sub

    ''' <summary>
    ''' "z" has three Sinhala steps, one Tamil picture and two Devanagari steps. Both multi-step
    ''' scripts finish in DoubleAnimationD2_Completed.
    ''' </summary>
    Private Sub Buttonz_Click(sender As Object, e As RoutedEventArgs) Handles Buttonz.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "z"c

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

        If (languageselected = "sinhala") Then
            ' DoubleAnimationD2_Completed's Sinhala branch reveals img3 and re-enables buttons for
            ' "z".
            disableButtons()
            Dim uri1 As Uri = New Uri("Images/zs1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)

            Dim uri2 As Uri = New Uri("Images/zs2.png", UriKind.RelativeOrAbsolute)
            Dim imgSource2 As New Imaging.BitmapImage(uri2)

            Dim uri3 As Uri = New Uri("Images/zs3.png", UriKind.RelativeOrAbsolute)
            Dim imgSource3 As New Imaging.BitmapImage(uri3)

            img1.Source = imgSource1
            img2.Source = imgSource2
            ' img3 is loaded but stays collapsed from the reset until DoubleAnimationD2_Completed
            ' shows it.
            img3.Source = imgSource3
            img2.Visibility = Windows.Visibility.Visible
        ElseIf (languageselected = "tamil") Then
            Dim uri1 As Uri = New Uri("Images/zt1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)
            img1.Source = imgSource1
        ElseIf (languageselected = "devanagari") Then
            ' DoubleAnimationD2_Completed's Devanagari branch does nothing except call
            ' enableButtons for "z", which undoes this call.
            disableButtons()
            Dim uri1 As Uri = New Uri("Images/zd1.png", UriKind.RelativeOrAbsolute)
            Dim imgSource1 As New Imaging.BitmapImage(uri1)

            Dim uri2 As Uri = New Uri("Images/zd2.png", UriKind.RelativeOrAbsolute)
            Dim imgSource2 As New Imaging.BitmapImage(uri2)

            img1.Source = imgSource1
            img2.Source = imgSource2

            img2.Visibility = Windows.Visibility.Visible
        End If
    End Sub
    ''' <summary>
    ''' Has the (Object, EventArgs) shape of a Completed handler and carries no Handles clause. In
    ''' Sinhala and Devanagari it reveals the left images and starts the left-down move; for any
    ''' other language it does nothing.
    ''' </summary>
    Private Sub DoubleAnimationL_Completed(sender As Object, e As EventArgs)
        If (languageselected = "sinhala") Then
            ' "j" is the one Sinhala letter whose left images are not revealed, though its move
            ' still runs and its buttons are re-enabled below.
            If (buttonName <> "j") Then
                img1L.Visibility = Windows.Visibility.Visible
                img2L.Visibility = Windows.Visibility.Visible
            End If
            ' Moves 238 units in 0.5 s, about 476 units per second. Because From is given, the
            ' move restarts at 0 each time, whatever offset the transform currently shows.
            Dim fromValue As Double = 0
            Dim toValue As Double = 238
            Dim duration As Duration = New Duration(TimeSpan.FromSeconds(0.5))
            Dim animation As DoubleAnimation = New DoubleAnimation(fromValue, toValue, duration)
            ' Compose adds this animation to any animation already running on the Y property
            ' rather than cutting it off.
            TranslateLeftDown.BeginAnimation(TranslateTransform.YProperty, animation, HandoffBehavior.Compose)


            ' For these Sinhala letters the left move is the last step, so buttons come back here.
            ' The other letters wait for a later handler.
            If (buttonName = "b" Or buttonName = "c" Or buttonName = "d" Or
            buttonName = "j" Or buttonName = "p" Or buttonName = "q" Or
            buttonName = "t" Or buttonName = "w") Then
                enableButtons()
            End If

        ElseIf (languageselected = "devanagari") Then
            ' This branch shows both left images for every Devanagari letter and never re-enables
            ' the buttons. For Devanagari, re-enabling happens in DoubleAnimationS_Completed (every
            ' letter whose click starts StepS, "w" among them), in DoubleAnimationD_Completed ("f",
            ' "h", "v", "m", "y") and in DoubleAnimationD2_Completed ("z").
            img1L.Visibility = Windows.Visibility.Visible
            img2L.Visibility = Windows.Visibility.Visible

            ' Uses the same 0 to 238 move over 0.5 s as the Sinhala branch, on the same transform.
            Dim fromValue As Double = 0
            Dim toValue As Double = 238
            Dim duration As Duration = New Duration(TimeSpan.FromSeconds(0.5))
            Dim animation As DoubleAnimation = New DoubleAnimation(fromValue, toValue, duration)
            TranslateLeftDown.BeginAnimation(TranslateTransform.YProperty, animation, HandoffBehavior.Compose)

        End If
    End Sub
    ''' <summary>
    ''' Reveals the right-hand images and starts the right-down move. "k" and "g" in Sinhala take
    ''' neither step, and Tamil does nothing.
    ''' </summary>
    Private Sub DoubleAnimationR_Completed(sender As Object, e As EventArgs)
        If (languageselected = "sinhala") Then
            ' Letters in this list have no right-hand step-2 picture, so img1R and img2R are left
            ' as their click set them rather than shown with a stale picture. Except for "k" and
            ' "g", they still run the move below. Every other Sinhala letter gets both images made
            ' visible with the Source its click gave them.
            If (buttonName <> "b" And
            buttonName <> "c" And
            buttonName <> "d" And
            buttonName <> "g" And
            buttonName <> "j" And
            buttonName <> "k" And buttonName <> "l" And buttonName <> "q" And buttonName <> "r" And
            buttonName <> "w" And buttonName <> "y") Then
                img1R.Visibility = Windows.Visibility.Visible
                img2R.Visibility = Windows.Visibility.Visible
            End If

            ' For "k" and "g" the handler ends here with no move and no enableButtons call.
            ' DoubleAnimationD_Completed later shows img2R2 for both and re-enables buttons for
            ' "g".
            If (buttonName <> "k" And
            buttonName <> "g") Then
                Dim fromValue As Double = 0
                Dim toValue As Double = 238
                Dim duration As Duration = New Duration(TimeSpan.FromSeconds(0.5))
                Dim animation As DoubleAnimation = New DoubleAnimation(fromValue, toValue, duration)
                TranslateRightDown.BeginAnimation(TranslateTransform.YProperty, animation, HandoffBehavior.Compose)


                ' Only "n" and "s" treat the right move as their last Sinhala step.
                If (buttonName = "n" Or buttonName = "s") Then
                    enableButtons()
                End If
            End If

        ElseIf (languageselected = "devanagari") Then
            ' In Devanagari both right images are shown for every letter. For "y" this reveals the
            ' img2R picture its click loaded.
            img1R.Visibility = Windows.Visibility.Visible
            img2R.Visibility = Windows.Visibility.Visible

            ' Same 238-unit, 0.5 s move as the left side, applied to TranslateRightDown.
            Dim fromValue As Double = 0
            Dim toValue As Double = 238
            Dim duration As Duration = New Duration(TimeSpan.FromSeconds(0.5))
            Dim animation As DoubleAnimation = New DoubleAnimation(fromValue, toValue, duration)
            TranslateRightDown.BeginAnimation(TranslateTransform.YProperty, animation, HandoffBehavior.Compose)
        End If
    End Sub
    ''' <summary>
    ''' Reveals the next step and starts the step-3 move: a sideways move in Sinhala, a further
    ''' downward move in Devanagari.
    ''' </summary>
    Private Sub DoubleAnimationD_Completed(sender As Object, e As EventArgs)
        If (languageselected = "sinhala") Then
            ' "r" is the only Sinhala letter that keeps img2 hidden at this point.
            If (buttonName <> "r") Then
                img2.Visibility = Windows.Visibility.Visible
            End If
            If (buttonName = "g" Or buttonName = "k") Then
                img2R2.Visibility = Windows.Visibility.Visible
            End If

            ' Moves from X 175 to 350, a 175-unit shift in 0.5 s. SnapshotAndReplace halts any
            ' animation already on X at its current value and replaces it, and then From forces
            ' the start to 175.
            Dim fromValue1 As Double = 175
            Dim toValue1 As Double = 350
            Dim duration1 As Duration = New Duration(TimeSpan.FromSeconds(0.5))
            Dim animation1 As DoubleAnimation = New DoubleAnimation(fromValue1, toValue1, duration1)
            TranslateDownRight.BeginAnimation(TranslateTransform.XProperty, animation1, HandoffBehavior.SnapshotAndReplace)


            If (buttonName = "g") Then
                enableButtons()
            End If
        ElseIf (languageselected = "devanagari") Then
            ' Shows the third picture loaded by the click, such as vd3 or yd3 for "v" or "y".
            img3.Visibility = Windows.Visibility.Visible

            ' 238 to 476 begins where a 0 to 238 move ends, carrying the picture down a further
            ' 238 units in 0.5 s.
            Dim fromValue1 As Double = 238
            Dim toValue1 As Double = 476
            Dim duration1 As Duration = New Duration(TimeSpan.FromSeconds(0.5))
            Dim animation1 As DoubleAnimation = New DoubleAnimation(fromValue1, toValue1, duration1)
            TranslateDownDown.BeginAnimation(TranslateTransform.YProperty, animation1, HandoffBehavior.SnapshotAndReplace)

            ' These Devanagari letters end at step 3. For "v" and "y" this call undoes the
            ' disableButtons from their click handlers.
            If (buttonName = "f" Or buttonName = "h" Or
            buttonName = "v" Or buttonName = "m" Or
            buttonName = "y") Then
                enableButtons()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Finishes the longest chains. In Sinhala it reveals step 3 and moves it down; in Devanagari
    ''' it only re-enables buttons for "z".
    ''' </summary>
    Private Sub DoubleAnimationD2_Completed(sender As Object, e As EventArgs)
        If (languageselected = "sinhala") Then
            img3.Visibility = Windows.Visibility.Visible

            ' Same 238 to 476 move on TranslateDownDown as the Devanagari branch of
            ' DoubleAnimationD_Completed, but replacing rather than composing with any running Y
            ' animation.
            Dim fromValue1 As Double = 238
            Dim toValue1 As Double = 476
            Dim duration1 As Duration = New Duration(TimeSpan.FromSeconds(0.5))
            Dim animation1 As DoubleAnimation = New DoubleAnimation(fromValue1, toValue1, duration1)
            TranslateDownDown.BeginAnimation(TranslateTransform.YProperty, animation1, HandoffBehavior.SnapshotAndReplace)

            ' For "z", this undoes the disableButtons call in its Sinhala click branch once its
            ' third picture is showing.
            If (buttonName = "z") Then
                enableButtons()
            End If
        ElseIf (languageselected = "devanagari") Then
            ' No picture is shown and no move started here. Devanagari "z" has only two steps, and
            ' both were handled by earlier handlers.
            If (buttonName = "z") Then
                enableButtons()
            End If
        End If
    End Sub
End Class
