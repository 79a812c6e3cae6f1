' Shows the guide images for the letter buttons g through m in whichever script is chosen in
' languageselected. Every handler runs the same steps: it hides the Instructions panel, stores its
' letter in buttonName, hides the eleven secondary image slots and shows CanvasRamify. It then
' loads that letter's PNG files for the chosen script and makes only some of the slots visible
' again. Hiding before showing matters because the slots are shared, so images from the last
' letter shown would otherwise stay on screen. Some branches also call disableButtons before they
' load their images.
Imports System.Windows
Imports System.Windows.Media.Imaging

Partial Public Class MainWindow
    Inherits System.Windows.Window


    ''' <summary>
    ''' Letter g. Sinhala and Devanagari fill and show three slots, while Tamil fills only img1 and
    ''' img1R. Sinhala and Devanagari both call disableButtons, and Tamil does not.
    ''' </summary>
    Private Sub Buttong_Click(sender As Object, e As RoutedEventArgs) Handles Buttong.Click

        ' The Instructions panel is hidden as soon as any letter is chosen, whether or not a
        ' language branch runs afterward.
        Instructions.Visibility = Windows.Visibility.Hidden

        ' buttonName is set before the language test, so it changes to "g" even when
        ' languageselected matches none of the three scripts.
        buttonName = "g"

        ' Resets every secondary slot to Hidden so that only what this letter turns on stays
        ' visible. For example, if the user pressed g in Sinhala (img1L, img1R and img2 shown) and
        ' then i, these lines hide all three and i shows nothing extra. img1 is not in this list,
        ' so it stays visible and only its Source is swapped.
        img1L.Visibility = Windows.Visibility.Hidden
        img1R.Visibility = Windows.Visibility.Hidden
        img2.Visibility = Windows.Visibility.Hidden
        img2L.Visibility = Windows.Visibility.Hidden
        img2R.Visibility = Windows.Visibility.Hidden
        img2R2.Visibility = Windows.Visibility.Hidden
        img3.Visibility = Windows.Visibility.Hidden
        img3L.Visibility = Windows.Visibility.Hidden
        img3R.Visibility = Windows.Visibility.Hidden
        img3LDev.Visibility = Windows.Visibility.Hidden
        img3RDev.Visibility = Windows.Visibility.Hidden

        ' The canvas is made visible before the branch, so it appears even if no image is loaded
        ' below.
        CanvasRamify.Visibility = Windows.Visibility.Visible

        ' If languageselected is none of "sinhala", "tamil" or "devanagari", no branch runs. The
        ' slots stay hidden and img1 keeps the source from the previous letter.
        If (languageselected = "sinhala") Then

            ' Sinhala g calls disableButtons before loading its images. The Tamil branch of this
            ' same handler does not.
            disableButtons()

            ' Each file name is the letter, then the script initial (s, t or d), then the slot
            ' number and an optional L/R suffix, so "gs1L" goes into img1L.
            Dim gs1 = New BitmapImage(New Uri("Images/gs1.png", UriKind.RelativeOrAbsolute))

            Dim gs1L = New BitmapImage(New Uri("Images/gs1L.png", UriKind.RelativeOrAbsolute))
            Dim gs1R = New BitmapImage(New Uri("Images/gs1R.png", UriKind.RelativeOrAbsolute))
            Dim gs2 = New BitmapImage(New Uri("Images/gs2.png", UriKind.RelativeOrAbsolute))
            Dim gs2L = New BitmapImage(New Uri("Images/gs2L.png", UriKind.RelativeOrAbsolute))
            ' The gs2R2 file goes only into img2R2. img2R gets no new source in the Sinhala
            ' branch, but it was already hidden above.
            Dim gs2R2 = New BitmapImage(New Uri("Images/gs2R2.png", UriKind.RelativeOrAbsolute))

            img1.Source = gs1
            img1L.Source = gs1L
            img1R.Source = gs1R
            img2.Source = gs2
            img2L.Source = gs2L
            ' img2L and img2R2 get sources here but stay hidden, because only img1L, img1R and
            ' img2 are turned back on below.
            img2R2.Source = gs2R2

            '===== only for 1/g =====
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible
            '=========================

        ElseIf (languageselected = "tamil") Then

            ' Tamil g uses just two images, the main image and its right-hand part, so only img1R
            ' is shown again.
            Dim gt1 = New BitmapImage(New Uri("Images/gt1.png", UriKind.RelativeOrAbsolute))
            Dim gt1R = New BitmapImage(New Uri("Images/gt1R.png", UriKind.RelativeOrAbsolute))

            img1.Source = gt1
            img1R.Source = gt1R

            '===== only for 1/g =====
            img1R.Visibility = Windows.Visibility.Visible
            '=========================

        ElseIf (languageselected = "devanagari") Then

            ' Devanagari g also calls disableButtons before it loads its nine images.
            disableButtons()

            ' Devanagari fills three rows of slots, each with a main image and left and right
            ' parts.
            Dim gd1 = New BitmapImage(New Uri("Images/gd1.png", UriKind.RelativeOrAbsolute))
            Dim gd1L = New BitmapImage(New Uri("Images/gd1L.png", UriKind.RelativeOrAbsolute))
            Dim gd1R = New BitmapImage(New Uri("Images/gd1R.png", UriKind.RelativeOrAbsolute))

            Dim gd2 = New BitmapImage(New Uri("Images/gd2.png", UriKind.RelativeOrAbsolute))
            Dim gd2L = New BitmapImage(New Uri("Images/gd2L.png", UriKind.RelativeOrAbsolute))
            Dim gd2R = New BitmapImage(New Uri("Images/gd2R.png", UriKind.RelativeOrAbsolute))

            Dim gd3 = New BitmapImage(New Uri("Images/gd3.png", UriKind.RelativeOrAbsolute))
            Dim gd3L = New BitmapImage(New Uri("Images/gd3L.png", UriKind.RelativeOrAbsolute))
            Dim gd3R = New BitmapImage(New Uri("Images/gd3R.png", UriKind.RelativeOrAbsolute))

            img1.Source = gd1
            img1L.Source = gd1L
            img1R.Source = gd1R

            img2.Source = gd2
            img2L.Source = gd2L
            img2R.Source = gd2R

            img3.Source = gd3
            ' The third-row side images go into img3LDev and img3RDev rather than img3L and img3R,
            ' so Devanagari keeps its own third-row side slots.
            img3LDev.Source = gd3L
            img3RDev.Source = gd3R

            '===== only for 1/g =====
            img1L.Visibility = Windows.Visibility.Visible
            ' Only the first row and img2 are shown. img2L, img2R, img3, img3LDev and img3RDev get
            ' their sources but stay hidden at the end of this handler.
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible
            '=========================

        End If

    End Sub
    ''' <summary>
    ''' Letter h has no side images. Sinhala and Devanagari show img2, and Tamil swaps only img1.
    ''' </summary>
    Private Sub Buttonh_Click(sender As Object, e As RoutedEventArgs) Handles Buttonh.Click

        Instructions.Visibility = Windows.Visibility.Hidden

        buttonName = "h"

        img1L.Visibility = Windows.Visibility.Hidden
        img1R.Visibility = Windows.Visibility.Hidden
        img2.Visibility = Windows.Visibility.Hidden
        img2L.Visibility = Windows.Visibility.Hidden
        img2R.Visibility = Windows.Visibility.Hidden
        img2R2.Visibility = Windows.Visibility.Hidden
        img3.Visibility = Windows.Visibility.Hidden
        img3L.Visibility = Windows.Visibility.Hidden
        img3R.Visibility = Windows.Visibility.Hidden
        img3LDev.Visibility = Windows.Visibility.Hidden
        img3RDev.Visibility = Windows.Visibility.Hidden

        CanvasRamify.Visibility = Windows.Visibility.Visible

        ' Sinhala h loads two images without calling disableButtons, unlike Sinhala g.
        If (languageselected = "sinhala") Then

            Dim hs1 = New BitmapImage(New Uri("Images/hs1.png", UriKind.RelativeOrAbsolute))
            Dim hs2 = New BitmapImage(New Uri("Images/hs2.png", UriKind.RelativeOrAbsolute))

            img1.Source = hs1
            img2.Source = hs2

            '===== only for 2/h =====
            img2.Visibility = Windows.Visibility.Visible
            '========================

        ElseIf (languageselected = "tamil") Then

            ' Tamil h replaces only the img1 source. Because img1 is never hidden, the result is
            ' one image with every secondary slot hidden.
            Dim ht1 = New BitmapImage(New Uri("Images/ht1.png", UriKind.RelativeOrAbsolute))

            img1.Source = ht1

        ElseIf (languageselected = "devanagari") Then

            ' In this handler only the Devanagari branch calls disableButtons.
            disableButtons()

            Dim hd1 = New BitmapImage(New Uri("Images/hd1.png", UriKind.RelativeOrAbsolute))
            Dim hd2 = New BitmapImage(New Uri("Images/hd2.png", UriKind.RelativeOrAbsolute))
            Dim hd3 = New BitmapImage(New Uri("Images/hd3.png", UriKind.RelativeOrAbsolute))

            img1.Source = hd1
            img2.Source = hd2
            ' hd3 is assigned to img3, but img3 stays hidden because only img2 is shown again
            ' below.
            img3.Source = hd3

            '===== only for 2/h =====
            img2.Visibility = Windows.Visibility.Visible
            '========================

        End If

    End Sub

    ''' <summary>
    ''' Letter i is the simplest case. Every script loads a single image into img1 and calls nothing
    ''' else. After the hide block, only img1 and CanvasRamify can be visible.
    ''' </summary>
    Private Sub Buttoni_Click(sender As Object, e As RoutedEventArgs) Handles Buttoni.Click

        Instructions.Visibility = Windows.Visibility.Hidden

        buttonName = "i"

        img1L.Visibility = Windows.Visibility.Hidden
        img1R.Visibility = Windows.Visibility.Hidden
        img2.Visibility = Windows.Visibility.Hidden
        img2L.Visibility = Windows.Visibility.Hidden
        img2R.Visibility = Windows.Visibility.Hidden
        img2R2.Visibility = Windows.Visibility.Hidden
        img3.Visibility = Windows.Visibility.Hidden
        img3L.Visibility = Windows.Visibility.Hidden
        img3R.Visibility = Windows.Visibility.Hidden
        img3LDev.Visibility = Windows.Visibility.Hidden
        img3RDev.Visibility = Windows.Visibility.Hidden

        CanvasRamify.Visibility = Windows.Visibility.Visible

        ' None of the three branches calls disableButtons or makes any secondary slot visible.
        If (languageselected = "sinhala") Then

            Dim is1 = New BitmapImage(New Uri("Images/is1.png", UriKind.RelativeOrAbsolute))

            img1.Source = is1

        ElseIf (languageselected = "tamil") Then

            Dim it1 = New BitmapImage(New Uri("Images/it1.png", UriKind.RelativeOrAbsolute))

            img1.Source = it1

        ElseIf (languageselected = "devanagari") Then

            Dim id1 = New BitmapImage(New Uri("Images/id1.png", UriKind.RelativeOrAbsolute))

            img1.Source = id1

        End If

    End Sub
    ''' <summary>
    ''' Letter j follows the same layout as g for Sinhala and Devanagari, with side images on the
    ''' first row and img2 shown. Tamil loads only img1.
    ''' </summary>
    Private Sub Buttonj_Click(sender As Object, e As RoutedEventArgs) Handles Buttonj.Click

        Instructions.Visibility = Windows.Visibility.Hidden

        buttonName = "j"

        img1L.Visibility = Windows.Visibility.Hidden
        img1R.Visibility = Windows.Visibility.Hidden
        img2.Visibility = Windows.Visibility.Hidden
        img2L.Visibility = Windows.Visibility.Hidden
        img2R.Visibility = Windows.Visibility.Hidden
        img2R2.Visibility = Windows.Visibility.Hidden
        img3.Visibility = Windows.Visibility.Hidden
        img3L.Visibility = Windows.Visibility.Hidden
        img3R.Visibility = Windows.Visibility.Hidden
        img3LDev.Visibility = Windows.Visibility.Hidden
        img3RDev.Visibility = Windows.Visibility.Hidden

        CanvasRamify.Visibility = Windows.Visibility.Visible

        If (languageselected = "sinhala") Then

            ' Sinhala j loads four images: the main image, its left and right parts, and a
            ' second-row image. disableButtons is not called here.
            Dim js1 = New BitmapImage(New Uri("Images/js1.png", UriKind.RelativeOrAbsolute))

            Dim js1L = New BitmapImage(New Uri("Images/js1L.png", UriKind.RelativeOrAbsolute))
            Dim js1R = New BitmapImage(New Uri("Images/js1R.png", UriKind.RelativeOrAbsolute))

            Dim js2 = New BitmapImage(New Uri("Images/js2.png", UriKind.RelativeOrAbsolute))

            img1.Source = js1
            img1L.Source = js1L
            img1R.Source = js1R

            ' js2 is the only second-row image. img2L and img2R keep older sources but stay
            ' hidden.
            img2.Source = js2

            '===== only for 1/j =====
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible
            '=========================

        ElseIf (languageselected = "tamil") Then
            ' Tamil j shows img1 only, with no side images.
            Dim jt1 = New BitmapImage(New Uri("Images/jt1.png", UriKind.RelativeOrAbsolute))

            img1.Source = jt1

        ElseIf (languageselected = "devanagari") Then

            ' Devanagari j calls disableButtons and then loads the full three-row set of nine
            ' images.
            disableButtons()

            Dim jd1 = New BitmapImage(New Uri("Images/jd1.png", UriKind.RelativeOrAbsolute))
            Dim jd1L = New BitmapImage(New Uri("Images/jd1L.png", UriKind.RelativeOrAbsolute))
            Dim jd1R = New BitmapImage(New Uri("Images/jd1R.png", UriKind.RelativeOrAbsolute))

            Dim jd2 = New BitmapImage(New Uri("Images/jd2.png", UriKind.RelativeOrAbsolute))
            Dim jd2L = New BitmapImage(New Uri("Images/jd2L.png", UriKind.RelativeOrAbsolute))
            Dim jd2R = New BitmapImage(New Uri("Images/jd2R.png", UriKind.RelativeOrAbsolute))

            Dim jd3 = New BitmapImage(New Uri("Images/jd3.png", UriKind.RelativeOrAbsolute))
            Dim jd3L = New BitmapImage(New Uri("Images/jd3L.png", UriKind.RelativeOrAbsolute))
            Dim jd3R = New BitmapImage(New Uri("Images/jd3R.png", UriKind.RelativeOrAbsolute))

            img1.Source = jd1
            img1L.Source = jd1L
            img1R.Source = jd1R

            img2.Source = jd2
            img2L.Source = jd2L
            img2R.Source = jd2R

            img3.Source = jd3
            img3LDev.Source = jd3L
            ' As with g, the third-row side images use the Dev slots, and the whole third row
            ' stays hidden after this handler.
            img3RDev.Source = jd3R

            '===== only for 1/j =====
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible
            '=========================

        End If

    End Sub

    ''' <summary>
    ''' Letter k is the only handler in this block where the Sinhala branch reaches a third-row
    ''' slot. Sinhala and Devanagari both call disableButtons.
    ''' </summary>
    Private Sub Buttonk_Click(sender As Object, e As RoutedEventArgs) Handles Buttonk.Click

        Instructions.Visibility = Windows.Visibility.Hidden

        buttonName = "k"

        img1L.Visibility = Windows.Visibility.Hidden
        img1R.Visibility = Windows.Visibility.Hidden
        img2.Visibility = Windows.Visibility.Hidden
        img2L.Visibility = Windows.Visibility.Hidden
        img2R.Visibility = Windows.Visibility.Hidden
        img2R2.Visibility = Windows.Visibility.Hidden
        img3.Visibility = Windows.Visibility.Hidden
        img3L.Visibility = Windows.Visibility.Hidden
        img3R.Visibility = Windows.Visibility.Hidden
        img3LDev.Visibility = Windows.Visibility.Hidden
        img3RDev.Visibility = Windows.Visibility.Hidden

        CanvasRamify.Visibility = Windows.Visibility.Visible

        If (languageselected = "sinhala") Then

            ' Sinhala k calls disableButtons, as Sinhala g does.
            disableButtons()

            Dim ks1 = New BitmapImage(New Uri("Images/ks1.png", UriKind.RelativeOrAbsolute))
            Dim ks1L = New BitmapImage(New Uri("Images/ks1L.png", UriKind.RelativeOrAbsolute))
            Dim ks1R = New BitmapImage(New Uri("Images/ks1R.png", UriKind.RelativeOrAbsolute))
            Dim ks2 = New BitmapImage(New Uri("Images/ks2.png", UriKind.RelativeOrAbsolute))
            Dim ks2L = New BitmapImage(New Uri("Images/ks2L.png", UriKind.RelativeOrAbsolute))
            Dim ks2R = New BitmapImage(New Uri("Images/ks2R.png", UriKind.RelativeOrAbsolute))
            ' ks3R is the only third-row image for Sinhala k, so there is no ks3 or ks3L.
            Dim ks3R = New BitmapImage(New Uri("Images/ks3R.png", UriKind.RelativeOrAbsolute))

            img1.Source = ks1
            img1L.Source = ks1L
            img1R.Source = ks1R
            img2.Source = ks2
            img2L.Source = ks2L
            ' The ks2R file is placed in img2R2, not img2R, as Sinhala g does with its second-row
            ' right image.
            img2R2.Source = ks2R

            ' ks3R goes into img3R, not img3RDev. img3R stays hidden because only img1L, img1R and
            ' img2 are shown again.
            img3R.Source = ks3R

            '===== only for 1/k =====
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible
            '========================

        ElseIf (languageselected = "tamil") Then
            ' Tamil k matches Tamil g: a main image and a right-hand part, with only img1R shown
            ' again and no disableButtons call.
            Dim kt1 = New BitmapImage(New Uri("Images/kt1.png", UriKind.RelativeOrAbsolute))
            Dim kt1R = New BitmapImage(New Uri("Images/kt1R.png", UriKind.RelativeOrAbsolute))

            img1.Source = kt1
            img1R.Source = kt1R

            '===== only for 1/k =====
            img1R.Visibility = Windows.Visibility.Visible
            '========================

        ElseIf (languageselected = "devanagari") Then

            ' Devanagari k has the same nine-image, three-row layout and the same visibility as
            ' Devanagari g and j.
            disableButtons()

            Dim kd1 = New BitmapImage(New Uri("Images/kd1.png", UriKind.RelativeOrAbsolute))
            Dim kd1L = New BitmapImage(New Uri("Images/kd1L.png", UriKind.RelativeOrAbsolute))
            Dim kd1R = New BitmapImage(New Uri("Images/kd1R.png", UriKind.RelativeOrAbsolute))

            Dim kd2 = New BitmapImage(New Uri("Images/kd2.png", UriKind.RelativeOrAbsolute))
            Dim kd2L = New BitmapImage(New Uri("Images/kd2L.png", UriKind.RelativeOrAbsolute))
            Dim kd2R = New BitmapImage(New Uri("Images/kd2R.png", UriKind.RelativeOrAbsolute))

            Dim kd3 = New BitmapImage(New Uri("Images/kd3.png", UriKind.RelativeOrAbsolute))
            Dim kd3L = New BitmapImage(New Uri("Images/kd3L.png", UriKind.RelativeOrAbsolute))
            Dim kd3R = New BitmapImage(New Uri("Images/kd3R.png", UriKind.RelativeOrAbsolute))

            img1.Source = kd1
            img1L.Source = kd1L
            img1R.Source = kd1R

            img2.Source = kd2
            img2L.Source = kd2L
            img2R.Source = kd2R

            img3.Source = kd3
            img3LDev.Source = kd3L
            img3RDev.Source = kd3R

            '===== only for 1/k =====
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible
            '=========================

        End If

    End Sub

    ''' <summary>
    ''' Letter l is the one handler where Tamil gets both side images. Sinhala gets only left-hand
    ''' parts, and Devanagari has the full three-row set.
    ''' </summary>
    Private Sub Buttonl_Click(sender As Object, e As RoutedEventArgs) Handles Buttonl.Click

        Instructions.Visibility = Windows.Visibility.Hidden

        buttonName = "l"

        img1L.Visibility = Windows.Visibility.Hidden
        img1R.Visibility = Windows.Visibility.Hidden
        img2.Visibility = Windows.Visibility.Hidden
        img2L.Visibility = Windows.Visibility.Hidden
        img2R.Visibility = Windows.Visibility.Hidden
        img2R2.Visibility = Windows.Visibility.Hidden
        img3.Visibility = Windows.Visibility.Hidden
        img3L.Visibility = Windows.Visibility.Hidden
        img3R.Visibility = Windows.Visibility.Hidden
        img3LDev.Visibility = Windows.Visibility.Hidden
        img3RDev.Visibility = Windows.Visibility.Hidden

        CanvasRamify.Visibility = Windows.Visibility.Visible

        ' Sinhala l loads only left-hand parts (ls1L and ls2L), so img1R and img2R get no new
        ' sources and stay hidden.
        If (languageselected = "sinhala") Then

            Dim ls1 = New BitmapImage(New Uri("Images/ls1.png", UriKind.RelativeOrAbsolute))
            Dim ls1L = New BitmapImage(New Uri("Images/ls1L.png", UriKind.RelativeOrAbsolute))
            Dim ls2 = New BitmapImage(New Uri("Images/ls2.png", UriKind.RelativeOrAbsolute))
            Dim ls2L = New BitmapImage(New Uri("Images/ls2L.png", UriKind.RelativeOrAbsolute))

            img1.Source = ls1
            img1L.Source = ls1L
            img2.Source = ls2
            img2L.Source = ls2L

            '===== only for 1/l =====
            img1L.Visibility = Windows.Visibility.Visible
            ' img1L and img2 are shown again, while img2L gets its source but stays hidden. No
            ' disableButtons call happens in this branch.
            img2.Visibility = Windows.Visibility.Visible
            '=========================

        ElseIf (languageselected = "tamil") Then

            ' Tamil l loads three images into the first row and shows both img1L and img1R, making
            ' it the fullest Tamil layout in these handlers.
            Dim lt1 = New BitmapImage(New Uri("Images/lt1.png", UriKind.RelativeOrAbsolute))
            Dim lt1L = New BitmapImage(New Uri("Images/lt1L.png", UriKind.RelativeOrAbsolute))
            Dim lt1R = New BitmapImage(New Uri("Images/lt1R.png", UriKind.RelativeOrAbsolute))

            img1.Source = lt1
            img1L.Source = lt1L
            img1R.Source = lt1R

            '===== only for 1/l =====
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            '=========================

        ElseIf (languageselected = "devanagari") Then

            ' Only the Devanagari branch of l calls disableButtons.
            disableButtons()

            Dim ld1 = New BitmapImage(New Uri("Images/ld1.png", UriKind.RelativeOrAbsolute))
            Dim ld1L = New BitmapImage(New Uri("Images/ld1L.png", UriKind.RelativeOrAbsolute))
            Dim ld1R = New BitmapImage(New Uri("Images/ld1R.png", UriKind.RelativeOrAbsolute))

            Dim ld2 = New BitmapImage(New Uri("Images/ld2.png", UriKind.RelativeOrAbsolute))
            Dim ld2L = New BitmapImage(New Uri("Images/ld2L.png", UriKind.RelativeOrAbsolute))
            Dim ld2R = New BitmapImage(New Uri("Images/ld2R.png", UriKind.RelativeOrAbsolute))

            Dim ld3 = New BitmapImage(New Uri("Images/ld3.png", UriKind.RelativeOrAbsolute))
            Dim ld3L = New BitmapImage(New Uri("Images/ld3L.png", UriKind.RelativeOrAbsolute))
            Dim ld3R = New BitmapImage(New Uri("Images/ld3R.png", UriKind.RelativeOrAbsolute))

            img1.Source = ld1
            img1L.Source = ld1L
            img1R.Source = ld1R

            img2.Source = ld2
            img2L.Source = ld2L
            img2R.Source = ld2R

            img3.Source = ld3
            img3LDev.Source = ld3L
            img3RDev.Source = ld3R

            '===== only for 1/l =====
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            ' Shows the same set as the other Devanagari letters with side images: img1L, img1R
            ' and img2, with the third row left hidden.
            img2.Visibility = Windows.Visibility.Visible
            '==========================

        End If

    End Sub
    ''' <summary>
    ''' Letter m mirrors h exactly in its structure, differing only in the m-prefixed files it
    ''' loads.
    ''' </summary>
    Private Sub Buttonm_Click(sender As Object, e As RoutedEventArgs) Handles Buttonm.Click

        Instructions.Visibility = Windows.Visibility.Hidden

        buttonName = "m"

        img1L.Visibility = Windows.Visibility.Hidden
        img1R.Visibility = Windows.Visibility.Hidden
        img2.Visibility = Windows.Visibility.Hidden
        img2L.Visibility = Windows.Visibility.Hidden
        img2R.Visibility = Windows.Visibility.Hidden
        img2R2.Visibility = Windows.Visibility.Hidden
        img3.Visibility = Windows.Visibility.Hidden
        img3L.Visibility = Windows.Visibility.Hidden
        img3R.Visibility = Windows.Visibility.Hidden
        img3LDev.Visibility = Windows.Visibility.Hidden
        img3RDev.Visibility = Windows.Visibility.Hidden

        CanvasRamify.Visibility = Windows.Visibility.Visible


        ' Sinhala m shows img2 with ms2 and does not call disableButtons.
        If (languageselected = "sinhala") Then

            Dim ms1 = New BitmapImage(New Uri("Images/ms1.png", UriKind.RelativeOrAbsolute))
            Dim ms2 = New BitmapImage(New Uri("Images/ms2.png", UriKind.RelativeOrAbsolute))

            img1.Source = ms1
            img2.Source = ms2

            '===== only for 2/m =====
            img2.Visibility = Windows.Visibility.Visible
            '========================

        ElseIf (languageselected = "tamil") Then

            ' Tamil m changes only img1, so after the hide block no secondary slot is visible.
            Dim mt1 = New BitmapImage(New Uri("Images/mt1.png", UriKind.RelativeOrAbsolute))

            img1.Source = mt1

        ElseIf (languageselected = "devanagari") Then

            ' Devanagari m calls disableButtons and loads three images. md3 goes to img3, which
            ' stays hidden because only img2 is shown again below.
            disableButtons()

            Dim md1 = New BitmapImage(New Uri("Images/md1.png", UriKind.RelativeOrAbsolute))
            Dim md2 = New BitmapImage(New Uri("Images/md2.png", UriKind.RelativeOrAbsolute))
            Dim md3 = New BitmapImage(New Uri("Images/md3.png", UriKind.RelativeOrAbsolute))

            img1.Source = md1
            img2.Source = md2
            img3.Source = md3

            '===== only for 2/m =====
            img2.Visibility = Windows.Visibility.Visible
            '========================

        End If

    End Sub
End Class
