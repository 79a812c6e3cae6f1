' Completion handlers for letter animations that show extra image elements and start a follow-up
' downward slide, with the Y translation going from 238 to 476 over half a second. Both handlers
' act only when the languageselected field matches their script, and they use the buttonName field
' to choose which images to show. enableButtons and disableButtons switch the 26 letter buttons, a
' to z, on or off together, so the buttons' state follows the animation sequence.
Imports System.Windows.Media.Animation

Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Markup
Imports System.Windows.Media
Imports System.Math

Partial Public Class MainWindow
    Inherits System.Windows.Window


#Region "Animation Events"
    ''' <summary>
    ''' Does nothing unless the language is sinhala; in that case it reveals img3R and slides it
    ''' down.
    ''' </summary>
    Private Sub DoubleAnimationDD_Completed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (languageselected = "sinhala") Then

            img3R.Visibility = Windows.Visibility.Visible
            Dim fromYR As Double = 238
            Dim toYR As Double = 476
            Dim durationYR As New Duration(TimeSpan.FromSeconds(0.5))
            Dim daRR As New DoubleAnimation(fromYR, toYR, durationYR)
            ' Because From is given explicitly, the slide always starts at 238 even if an earlier
            ' animation left Y elsewhere; SnapshotAndReplace stops any animation still running on
            ' Y before this one starts.
            TranslateDownRightDown.BeginAnimation(Media.TranslateTransform.YProperty, daRR, HandoffBehavior.SnapshotAndReplace)

            ' In this handler only the "k" letter turns the buttons back on; for any other letter
            ' they keep whatever state they had.
            If (buttonName = "k") Then
                enableButtons()
            End If
        End If
    End Sub

    ''' <summary>
    ''' For devanagari, buttonName decides whether the left image, the right image or both appear,
    ''' then both sides slide down together.
    ''' </summary>
    Private Sub DoubleAnimationS_Completed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (languageselected = "devanagari") Then
            If (buttonName = "q" Or buttonName = "w" Or buttonName = "t" Or buttonName = "b" Or buttonName = "p") Then
                img3LDev.Visibility = Windows.Visibility.Visible
            ElseIf (buttonName = "r" Or buttonName = "y") Then
                img3RDev.Visibility = Windows.Visibility.Visible
            ElseIf (buttonName = "s" Or buttonName = "c" Or buttonName = "d" Or buttonName = "g" Or buttonName = "j" Or buttonName = "k") Then
                img3LDev.Visibility = Windows.Visibility.Visible
                img3RDev.Visibility = Windows.Visibility.Visible
            ElseIf (buttonName = "l" Or buttonName = "n" Or buttonName = "d" Or buttonName = "g" Or buttonName = "j") Then
                img3LDev.Visibility = Windows.Visibility.Visible
                img3RDev.Visibility = Windows.Visibility.Visible
            End If

            Dim fromYL As Double = 238
            Dim toYL As Double = 476
            Dim durationYL As New Duration(TimeSpan.FromSeconds(0.5))
            Dim daLL As New DoubleAnimation(fromYL, toYL, durationYL)
            TranslateLeftDownDown.BeginAnimation(Media.TranslateTransform.YProperty, daLL, HandoffBehavior.SnapshotAndReplace)

            Dim fromYR As Double = 238
            Dim toYR As Double = 476
            Dim durationYR As New Duration(TimeSpan.FromSeconds(0.5))
            Dim daRR As New DoubleAnimation(fromYR, toYR, durationYR)
            TranslateRightDownDown.BeginAnimation(Media.TranslateTransform.YProperty, daRR, HandoffBehavior.SnapshotAndReplace)

            ' Runs after the two slides start, whichever image branch ran or if none matched, so
            ' every devanagari completion turns the buttons back on.
            enableButtons()
        End If
    End Sub

#End Region


    Private Sub enableButtons()
        Buttona.IsEnabled = True
        Buttonb.IsEnabled = True
        Buttonc.IsEnabled = True
        Buttond.IsEnabled = True
        Buttone.IsEnabled = True
        Buttonf.IsEnabled = True
        Buttong.IsEnabled = True
        Buttonh.IsEnabled = True
        Buttoni.IsEnabled = True
        Buttonj.IsEnabled = True
        Buttonk.IsEnabled = True
        Buttonl.IsEnabled = True
        Buttonm.IsEnabled = True
        Buttonn.IsEnabled = True
        Buttono.IsEnabled = True
        Buttonp.IsEnabled = True
        Buttonq.IsEnabled = True
        Buttonr.IsEnabled = True
        Buttons.IsEnabled = True
        Buttont.IsEnabled = True
        Buttonu.IsEnabled = True
        Buttonv.IsEnabled = True
        Buttonw.IsEnabled = True
        Buttonx.IsEnabled = True
        Buttony.IsEnabled = True
        Buttonz.IsEnabled = True
    End Sub
    ''' <summary>
    ''' Mirror of enableButtons; it turns off all 26 letter buttons so no new letter can start while
    ''' the buttons stay disabled.
    ''' </summary>
    Private Sub disableButtons()
        Buttona.IsEnabled = False
        Buttonb.IsEnabled = False
        Buttonc.IsEnabled = False
        Buttond.IsEnabled = False
        Buttone.IsEnabled = False
        Buttonf.IsEnabled = False
        Buttong.IsEnabled = False
        Buttonh.IsEnabled = False
        Buttoni.IsEnabled = False
        Buttonj.IsEnabled = False
        Buttonk.IsEnabled = False
        Buttonl.IsEnabled = False
        Buttonm.IsEnabled = False
        Buttonn.IsEnabled = False
        Buttono.IsEnabled = False
        Buttonp.IsEnabled = False
        Buttonq.IsEnabled = False
        Buttonr.IsEnabled = False
        Buttons.IsEnabled = False
        Buttont.IsEnabled = False
        Buttonu.IsEnabled = False
        Buttonv.IsEnabled = False
        Buttonw.IsEnabled = False
        Buttonx.IsEnabled = False
        Buttony.IsEnabled = False
        Buttonz.IsEnabled = False
    End Sub

End Class
