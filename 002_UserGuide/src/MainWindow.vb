' Handles clicks on seven letter buttons (n through t) by showing a per-script sequence of
' instruction images on a canvas. Every handler follows the same order: hide the Instructions
' panel, record the letter in buttonName, collapse every secondary image, reveal CanvasRamify,
' then pick a branch by the languageselected field. A matched branch builds BitmapImage objects
' from PNG files under Images/ whose names combine the letter, the script initial (s, t or d) and
' a frame number with an optional L or R suffix. It assigns them to the image controls and makes
' only some of them visible. State shared across handlers is languageselected, which chooses the
' image set, and the image controls themselves, whose sources persist from one click to the next.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Imaging

Partial Public Class MainWindow
    Inherits Window

    ''' <summary>
    ''' Chooses which image set every click handler loads. Only the exact values "sinhala", "tamil"
    ''' and "devanagari" select a branch; any other value, including Nothing, leaves just the reset
    ''' and the shown canvas.
    ''' </summary>
    Dim languageselected As String
    ''' <summary>
    ''' Holds the letter of the most recently clicked button, "n" to "t". It is set before the
    ''' language check, so it updates even when no image set matches, and it is Public so code
    ''' outside this class can read it.
    ''' </summary>
    Public buttonName As Char
    ''' <summary>
    ''' Container for the image controls; each handler sets it Visible after collapsing the images,
    ''' whatever language is selected.
    ''' </summary>
    Friend WithEvents CanvasRamify As Canvas
    ''' <summary>
    ''' Secondary image controls: each handler collapses all of them before loading a new letter, so
    ''' none left visible by an earlier letter survives. The LDev and RDev pair only ever receive
    ''' third-frame side images, and only in Devanagari branches.
    ''' </summary>
    Friend WithEvents img3L As Image
    Friend WithEvents img3LDev As Image
    Friend WithEvents img3R As Image
    Friend WithEvents img3RDev As Image
    Friend WithEvents img3 As Image
    Friend WithEvents img2L As Image
    Friend WithEvents img2R2 As Image
    Friend WithEvents img2R As Image
    Friend WithEvents img1L As Image
    Friend WithEvents img1R As Image
    Friend WithEvents img2 As Image
    ''' <summary>
    ''' Main frame: no handler collapses it, so only its Source changes. When languageselected
    ''' matches no branch, it keeps the previous letter's picture.
    ''' </summary>
    Friend WithEvents img1 As Image
    ''' <summary>
    ''' Panel hidden as the first step of every click and not shown again by any of these handlers.
    ''' </summary>
    Friend WithEvents Instructions As StackPanel

    ''' <summary>
    ''' Letter n uses the fullest layouts. Sinhala and Devanagari each fill two rows with centre,
    ''' left and right frames, and Devanagari adds a third row; Tamil loads the first row plus a
    ''' centre second frame.
    ''' </summary>
    Private Sub Buttonn_Click(sender As Object, e As RoutedEventArgs) Handles Buttonn.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "n"c
        ' Collapse all secondary images up front, because a letter that shows fewer parts than the
        ' previous one relies on this. For example, s in Devanagari leaves img1R visible; p in
        ' Devanagari then sets only img1L and img2 visible, so img1R disappears only because of
        ' this reset.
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
        ' Shown regardless of language, so an unmatched language still displays the canvas with
        ' img1 unchanged.
        CanvasRamify.Visibility = Windows.Visibility.Visible
        ' Branches are tested in order and are mutually exclusive. Each one loads its own file
        ' set, so supporting another script means adding a branch to every handler.
        If (languageselected = "sinhala") Then
            ' disableButtons runs before any bitmap is created, in this branch and the Devanagari
            ' one but not in the Tamil one.
            disableButtons()
            ' With no scheme in the path, RelativeOrAbsolute yields a relative Uri. The side
            ' suffix matches the target control: ns1L feeds img1L and ns2R feeds img2R.
            Dim ns1 = New BitmapImage(New Uri("Images/ns1.png", UriKind.RelativeOrAbsolute))
            Dim ns1L = New BitmapImage(New Uri("Images/ns1L.png", UriKind.RelativeOrAbsolute))
            Dim ns1R = New BitmapImage(New Uri("Images/ns1R.png", UriKind.RelativeOrAbsolute))
            Dim ns2 = New BitmapImage(New Uri("Images/ns2.png", UriKind.RelativeOrAbsolute))
            Dim ns2L = New BitmapImage(New Uri("Images/ns2L.png", UriKind.RelativeOrAbsolute))
            Dim ns2R = New BitmapImage(New Uri("Images/ns2R.png", UriKind.RelativeOrAbsolute))

            ' Six sources are replaced but only four controls end up visible: img1, which is never
            ' collapsed, plus the three set below. img2L and img2R keep their new sources while
            ' staying collapsed.
            img1.Source = ns1
            img1L.Source = ns1L
            img1R.Source = ns1R
            img2.Source = ns2
            img2L.Source = ns2L
            img2R.Source = ns2R

            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible

        ElseIf (languageselected = "tamil") Then
            ' Tamil n loads four frames and does not assign the second-row side images. img2L and
            ' img2R therefore still hold whatever sources an earlier click gave them, though they
            ' stay collapsed from the reset.
            Dim nt1 = New BitmapImage(New Uri("Images/nt1.png", UriKind.RelativeOrAbsolute))
            Dim nt1L = New BitmapImage(New Uri("Images/nt1L.png", UriKind.RelativeOrAbsolute))
            Dim nt1R = New BitmapImage(New Uri("Images/nt1R.png", UriKind.RelativeOrAbsolute))
            Dim nt2 = New BitmapImage(New Uri("Images/nt2.png", UriKind.RelativeOrAbsolute))
            img1.Source = nt1
            img1L.Source = nt1L
            img1R.Source = nt1R
            img2.Source = nt2

            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible

        ElseIf (languageselected = "devanagari") Then
            ' Devanagari loads nine bitmaps. The third row goes to img3, img3LDev and img3RDev,
            ' matched by the L and R suffixes.
            disableButtons()
            Dim nd1 = New BitmapImage(New Uri("Images/nd1.png", UriKind.RelativeOrAbsolute))
            Dim nd1L = New BitmapImage(New Uri("Images/nd1L.png", UriKind.RelativeOrAbsolute))
            Dim nd1R = New BitmapImage(New Uri("Images/nd1R.png", UriKind.RelativeOrAbsolute))
            Dim nd2 = New BitmapImage(New Uri("Images/nd2.png", UriKind.RelativeOrAbsolute))
            Dim nd2L = New BitmapImage(New Uri("Images/nd2L.png", UriKind.RelativeOrAbsolute))
            Dim nd2R = New BitmapImage(New Uri("Images/nd2R.png", UriKind.RelativeOrAbsolute))
            Dim nd3 = New BitmapImage(New Uri("Images/nd3.png", UriKind.RelativeOrAbsolute))
            Dim nd3L = New BitmapImage(New Uri("Images/nd3L.png", UriKind.RelativeOrAbsolute))
            Dim nd3R = New BitmapImage(New Uri("Images/nd3R.png", UriKind.RelativeOrAbsolute))
            img1.Source = nd1
            img1L.Source = nd1L
            img1R.Source = nd1R
            img2.Source = nd2
            img2L.Source = nd2L
            img2R.Source = nd2R
            img3.Source = nd3
            img3LDev.Source = nd3L
            img3RDev.Source = nd3R

            ' Same visible set as Sinhala n: img1, img1L, img1R and img2. The second-row side
            ' frames and the whole third row are assigned but left collapsed here.
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible

        End If
    End Sub


    ''' <summary>
    ''' Letter o loads a single frame into img1 for every script and calls disableButtons in none of
    ''' them, so after the reset only img1 and the canvas remain visible.
    ''' </summary>
    Private Sub Buttono_Click(sender As Object, e As RoutedEventArgs) Handles Buttono.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "o"c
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
        ' Each branch only swaps img1's source. For a language outside these three, img1 keeps
        ' showing the previous letter's frame.
        If (languageselected = "sinhala") Then
            Dim os1 = New BitmapImage(New Uri("Images/os1.png", UriKind.RelativeOrAbsolute))
            img1.Source = os1
        ElseIf (languageselected = "tamil") Then
            Dim ot1 = New BitmapImage(New Uri("Images/ot1.png", UriKind.RelativeOrAbsolute))
            img1.Source = ot1
        ElseIf (languageselected = "devanagari") Then
            Dim od1 = New BitmapImage(New Uri("Images/od1.png", UriKind.RelativeOrAbsolute))
            img1.Source = od1
        End If
    End Sub


    ''' <summary>
    ''' Letter p uses left-side frames only: Sinhala loads two rows of centre plus left, Devanagari
    ''' adds a third row, and Tamil loads just one frame.
    ''' </summary>
    Private Sub Buttonp_Click(sender As Object, e As RoutedEventArgs) Handles Buttonp.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "p"c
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
            disableButtons()
            Dim ps1 = New BitmapImage(New Uri("Images/ps1.png", UriKind.RelativeOrAbsolute))
            Dim ps1L = New BitmapImage(New Uri("Images/ps1L.png", UriKind.RelativeOrAbsolute))
            Dim ps2 = New BitmapImage(New Uri("Images/ps2.png", UriKind.RelativeOrAbsolute))
            Dim ps2L = New BitmapImage(New Uri("Images/ps2L.png", UriKind.RelativeOrAbsolute))
            img1.Source = ps1
            img1L.Source = ps1L
            img2.Source = ps2
            img2L.Source = ps2L

            ' Only left-hand images are revealed, and img1R is not touched; the reset at the top
            ' is what stops an earlier right-hand frame from showing.
            img1L.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible

        ElseIf (languageselected = "tamil") Then
            CanvasRamify.Visibility = Windows.Visibility.Visible
            ' Tamil p replaces only img1's source, so every secondary image stays collapsed from
            ' the reset.
            Dim pt1 = New BitmapImage(New Uri("Images/pt1.png", UriKind.RelativeOrAbsolute))
            img1.Source = pt1

        ElseIf (languageselected = "devanagari") Then
            ' Devanagari p follows Sinhala p and adds a third row whose left frame goes to
            ' img3LDev. img3 and img3LDev are assigned but not revealed.
            disableButtons()
            Dim pd1 = New BitmapImage(New Uri("Images/pd1.png", UriKind.RelativeOrAbsolute))
            Dim pd1L = New BitmapImage(New Uri("Images/pd1L.png", UriKind.RelativeOrAbsolute))
            Dim pd2 = New BitmapImage(New Uri("Images/pd2.png", UriKind.RelativeOrAbsolute))
            Dim pd2L = New BitmapImage(New Uri("Images/pd2L.png", UriKind.RelativeOrAbsolute))
            Dim pd3 = New BitmapImage(New Uri("Images/pd3.png", UriKind.RelativeOrAbsolute))
            Dim pd3L = New BitmapImage(New Uri("Images/pd3L.png", UriKind.RelativeOrAbsolute))
            img1.Source = pd1
            img1L.Source = pd1L
            img2.Source = pd2
            img2L.Source = pd2L
            img3.Source = pd3
            img3LDev.Source = pd3L

            img1L.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible

        End If
    End Sub


    ''' <summary>
    ''' Letter q: Sinhala loads centre, left and right for frame one but only centre and left for
    ''' frame two. Devanagari loads three rows of centre plus left, and Tamil loads one frame.
    ''' </summary>
    Private Sub Buttonq_Click(sender As Object, e As RoutedEventArgs) Handles Buttonq.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "q"c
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
            disableButtons()
            Dim qs1 = New BitmapImage(New Uri("Images/qs1.png", UriKind.RelativeOrAbsolute))
            Dim qs1L = New BitmapImage(New Uri("Images/qs1L.png", UriKind.RelativeOrAbsolute))
            Dim qs1R = New BitmapImage(New Uri("Images/qs1R.png", UriKind.RelativeOrAbsolute))
            Dim qs2 = New BitmapImage(New Uri("Images/qs2.png", UriKind.RelativeOrAbsolute))
            Dim qs2L = New BitmapImage(New Uri("Images/qs2L.png", UriKind.RelativeOrAbsolute))

            img1.Source = qs1
            img1L.Source = qs1L
            img1R.Source = qs1R
            img2.Source = qs2
            img2L.Source = qs2L

            ' Reveals img1L, img1R and img2, while img2L receives qs2L but stays collapsed.
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible

        ElseIf (languageselected = "tamil") Then
            Dim qt1 = New BitmapImage(New Uri("Images/qt1.png", UriKind.RelativeOrAbsolute))
            img1.Source = qt1

        ElseIf (languageselected = "devanagari") Then
            ' Devanagari q has the same layout as Devanagari p: left-side frames across three
            ' rows, with img1L and img2 the only ones made visible.
            disableButtons()
            Dim qd1 = New BitmapImage(New Uri("Images/qd1.png", UriKind.RelativeOrAbsolute))
            Dim qd1L = New BitmapImage(New Uri("Images/qd1L.png", UriKind.RelativeOrAbsolute))
            Dim qd2 = New BitmapImage(New Uri("Images/qd2.png", UriKind.RelativeOrAbsolute))
            Dim qd2L = New BitmapImage(New Uri("Images/qd2L.png", UriKind.RelativeOrAbsolute))
            Dim qd3 = New BitmapImage(New Uri("Images/qd3.png", UriKind.RelativeOrAbsolute))
            Dim qd3L = New BitmapImage(New Uri("Images/qd3L.png", UriKind.RelativeOrAbsolute))
            img1.Source = qd1
            img1L.Source = qd1L
            img2.Source = qd2
            img2L.Source = qd2L
            img3.Source = qd3
            img3LDev.Source = qd3L

            img1L.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible

        End If
    End Sub


    ''' <summary>
    ''' Letter r loads right-side frames in three rows for Devanagari, with img3RDev taking the
    ''' third-row side frame. Sinhala and Tamil each load a single centre frame and neither calls
    ''' disableButtons.
    ''' </summary>
    Private Sub Buttonr_Click(sender As Object, e As RoutedEventArgs) Handles Buttonr.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "r"c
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
            Dim rs1 = New BitmapImage(New Uri("Images/rs1.png", UriKind.RelativeOrAbsolute))
            img1.Source = rs1

        ElseIf (languageselected = "tamil") Then
            Dim rt1 = New BitmapImage(New Uri("Images/rt1.png", UriKind.RelativeOrAbsolute))
            img1.Source = rt1

        ElseIf (languageselected = "devanagari") Then
            disableButtons()
            Dim rd1 = New BitmapImage(New Uri("Images/rd1.png", UriKind.RelativeOrAbsolute))
            Dim rd1R = New BitmapImage(New Uri("Images/rd1R.png", UriKind.RelativeOrAbsolute))
            Dim rd2 = New BitmapImage(New Uri("Images/rd2.png", UriKind.RelativeOrAbsolute))
            Dim rd2R = New BitmapImage(New Uri("Images/rd2R.png", UriKind.RelativeOrAbsolute))
            Dim rd3 = New BitmapImage(New Uri("Images/rd3.png", UriKind.RelativeOrAbsolute))
            Dim rd3R = New BitmapImage(New Uri("Images/rd3R.png", UriKind.RelativeOrAbsolute))
            img1.Source = rd1
            img1R.Source = rd1R
            img2.Source = rd2
            img2R.Source = rd2R
            img3.Source = rd3
            img3RDev.Source = rd3R

            ' Only img1R and img2 are revealed alongside img1. img2R, img3 and img3RDev hold new
            ' sources but stay collapsed.
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible

        End If
    End Sub


    ''' <summary>
    ''' Letter s: Sinhala and Devanagari load the same layouts as letter n. Tamil loads only the
    ''' first row's three frames.
    ''' </summary>
    Private Sub Buttons_Click(sender As Object, e As RoutedEventArgs) Handles Buttons.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "s"c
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
            disableButtons()
            Dim ss1 = New BitmapImage(New Uri("Images/ss1.png", UriKind.RelativeOrAbsolute))
            Dim ss1L = New BitmapImage(New Uri("Images/ss1L.png", UriKind.RelativeOrAbsolute))
            Dim ss1R = New BitmapImage(New Uri("Images/ss1R.png", UriKind.RelativeOrAbsolute))
            Dim ss2 = New BitmapImage(New Uri("Images/ss2.png", UriKind.RelativeOrAbsolute))
            Dim ss2L = New BitmapImage(New Uri("Images/ss2L.png", UriKind.RelativeOrAbsolute))
            Dim ss2R = New BitmapImage(New Uri("Images/ss2R.png", UriKind.RelativeOrAbsolute))

            img1.Source = ss1
            img1L.Source = ss1L
            img1R.Source = ss1R
            img2.Source = ss2
            img2L.Source = ss2L
            img2R.Source = ss2R

            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible

        ElseIf (languageselected = "tamil") Then
            Dim st1 = New BitmapImage(New Uri("Images/st1.png", UriKind.RelativeOrAbsolute))
            Dim st1L = New BitmapImage(New Uri("Images/st1L.png", UriKind.RelativeOrAbsolute))
            Dim st1R = New BitmapImage(New Uri("Images/st1R.png", UriKind.RelativeOrAbsolute))
            img1.Source = st1
            img1L.Source = st1L
            img1R.Source = st1R
            ' img2 is not made visible here, so after the reset the Tamil s view is limited to the
            ' first row: img1 with its left and right frames.
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible

        ElseIf (languageselected = "devanagari") Then
            disableButtons()
            Dim sd1 = New BitmapImage(New Uri("Images/sd1.png", UriKind.RelativeOrAbsolute))
            Dim sd1L = New BitmapImage(New Uri("Images/sd1L.png", UriKind.RelativeOrAbsolute))
            Dim sd1R = New BitmapImage(New Uri("Images/sd1R.png", UriKind.RelativeOrAbsolute))
            Dim sd2 = New BitmapImage(New Uri("Images/sd2.png", UriKind.RelativeOrAbsolute))
            Dim sd2L = New BitmapImage(New Uri("Images/sd2L.png", UriKind.RelativeOrAbsolute))
            Dim sd2R = New BitmapImage(New Uri("Images/sd2R.png", UriKind.RelativeOrAbsolute))
            Dim sd3 = New BitmapImage(New Uri("Images/sd3.png", UriKind.RelativeOrAbsolute))
            Dim sd3L = New BitmapImage(New Uri("Images/sd3L.png", UriKind.RelativeOrAbsolute))
            Dim sd3R = New BitmapImage(New Uri("Images/sd3R.png", UriKind.RelativeOrAbsolute))
            img1.Source = sd1
            img1L.Source = sd1L
            img1R.Source = sd1R
            img2.Source = sd2
            img2L.Source = sd2L
            img2R.Source = sd2R
            img3.Source = sd3
            img3LDev.Source = sd3L
            img3RDev.Source = sd3R

            ' Same visible set as Devanagari n; the second-row side frames and third row are
            ' loaded but remain collapsed.
            img1L.Visibility = Windows.Visibility.Visible
            img1R.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible

        End If
    End Sub


    ''' <summary>
    ''' Letter t follows the same pattern as p: left-side frames in Sinhala (two rows) and
    ''' Devanagari (three rows), and a single frame for Tamil.
    ''' </summary>
    Private Sub Buttont_Click(sender As Object, e As RoutedEventArgs) Handles Buttont.Click
        Instructions.Visibility = Windows.Visibility.Collapsed
        buttonName = "t"c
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
        ' disableButtons is called for Sinhala and Devanagari t before the bitmaps are built, and
        ' not for Tamil.
        If (languageselected = "sinhala") Then
            disableButtons()
            Dim ts1 = New BitmapImage(New Uri("Images/ts1.png", UriKind.RelativeOrAbsolute))
            Dim ts1L = New BitmapImage(New Uri("Images/ts1L.png", UriKind.RelativeOrAbsolute))
            Dim ts2 = New BitmapImage(New Uri("Images/ts2.png", UriKind.RelativeOrAbsolute))
            Dim ts2L = New BitmapImage(New Uri("Images/ts2L.png", UriKind.RelativeOrAbsolute))
            img1.Source = ts1
            img1L.Source = ts1L
            img2.Source = ts2
            img2L.Source = ts2L

            img1L.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible

        ElseIf (languageselected = "tamil") Then
            Dim tt1 = New BitmapImage(New Uri("Images/tt1.png", UriKind.RelativeOrAbsolute))
            img1.Source = tt1

        ElseIf (languageselected = "devanagari") Then
            disableButtons()
            Dim td1 = New BitmapImage(New Uri("Images/td1.png", UriKind.RelativeOrAbsolute))
            Dim td1L = New BitmapImage(New Uri("Images/td1L.png", UriKind.RelativeOrAbsolute))
            Dim td2 = New BitmapImage(New Uri("Images/td2.png", UriKind.RelativeOrAbsolute))
            Dim td2L = New BitmapImage(New Uri("Images/td2L.png", UriKind.RelativeOrAbsolute))
            Dim td3 = New BitmapImage(New Uri("Images/td3.png", UriKind.RelativeOrAbsolute))
            Dim td3L = New BitmapImage(New Uri("Images/td3L.png", UriKind.RelativeOrAbsolute))
            img1.Source = td1
            img1L.Source = td1L
            img2.Source = td2
            img2L.Source = td2L
            img3.Source = td3
            img3LDev.Source = td3L

            ' As with p, img1R stays collapsed from the reset, and img3 and img3LDev are loaded
            ' without being shown.
            img1L.Visibility = Windows.Visibility.Visible
            img2.Visibility = Windows.Visibility.Visible

        End If
    End Sub
End Class
