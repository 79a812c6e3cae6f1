Partial Public Class MainWindow
    Inherits System.Windows.Window
    Implements System.Windows.Markup.IComponentConnector
    
    Friend WithEvents TranslateSR As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateSD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateSS As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents Buttond As System.Windows.Controls.Button
    
    Friend WithEvents TranslateDL As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateDR As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateDD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateDS As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents Buttonf As System.Windows.Controls.Button
    
    Friend WithEvents TranslateFD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents Buttong As System.Windows.Controls.Button
    
    Friend WithEvents TranslateGL As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateGR As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateGD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateGS As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents Buttonh As System.Windows.Controls.Button
    
    Friend WithEvents TranslateHD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents Buttonj As System.Windows.Controls.Button
    
    Friend WithEvents TranslateJL As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateJR As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateJD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateJS As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents Buttonk As System.Windows.Controls.Button
    
    Friend WithEvents TranslateKL As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateKR As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateKD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateKDD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateKS As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents Buttonl As System.Windows.Controls.Button
    
    Friend WithEvents TranslateLD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateLL As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateLR As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateLS As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents Buttonz As System.Windows.Controls.Button
    
    Friend WithEvents TranslateZD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents Buttonx As System.Windows.Controls.Button
    
    Friend WithEvents Buttonc As System.Windows.Controls.Button
    
    Friend WithEvents TranslateCL As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateCR As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateCD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateCS As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents Buttonv As System.Windows.Controls.Button
    
    Friend WithEvents TranslateVD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents Buttonb As System.Windows.Controls.Button
    
    Friend WithEvents TranslateBL As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateBR As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateBD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateBS As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents Buttonn As System.Windows.Controls.Button
    
    Friend WithEvents TranslateNL As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateNR As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateND As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateNS As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents Buttonm As System.Windows.Controls.Button
    
    Friend WithEvents TranslateMD As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents TranslateDownDownDown As System.Windows.Media.TranslateTransform
    
    Friend WithEvents TranslateLeftDownDown As System.Windows.Media.TranslateTransform
    
    Friend WithEvents TranslateDownRightDown As System.Windows.Media.TranslateTransform
    
    Friend WithEvents TranslateRightDownDown As System.Windows.Media.TranslateTransform
    
    Friend WithEvents TranslateDownDown As System.Windows.Media.TranslateTransform
    
    Friend WithEvents TranslateLeftDown As System.Windows.Media.TranslateTransform
    
    Friend WithEvents TranslateDownRight As System.Windows.Media.TranslateTransform
    
    Friend WithEvents Grid4 As System.Windows.Controls.Grid
    
    Private _contentLoaded As Boolean

    Public Sub InitializeComponent() Implements System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = True
        Dim resourceLocater As Uri
        resourceLocater = New Uri("/UserGuide;component/mainwindow.xaml", UriKind.Relative)
        Call System.Windows.Application.LoadComponent(Me, resourceLocater)
    End Sub

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Sub Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        If connectionId = 1 Then
            AddHandler CType(target, System.Windows.Media.Animation.DoubleAnimation).Completed, New System.EventHandler(AddressOf Me.DoubleAnimationL_Completed)
        ElseIf connectionId = 2 Then
            AddHandler CType(target, System.Windows.Media.Animation.DoubleAnimation).Completed, New System.EventHandler(AddressOf Me.DoubleAnimationR_Completed)
        ElseIf connectionId = 3 Then
            AddHandler CType(target, System.Windows.Media.Animation.DoubleAnimation).Completed, New System.EventHandler(AddressOf Me.DoubleAnimationD_Completed)
        ElseIf connectionId = 4 Then
            AddHandler CType(target, System.Windows.Media.Animation.DoubleAnimation).Completed, New System.EventHandler(AddressOf Me.DoubleAnimationDD_Completed)
        ElseIf connectionId = 5 Then
            AddHandler CType(target, System.Windows.Media.Animation.DoubleAnimation).Completed, New System.EventHandler(AddressOf Me.DoubleAnimationS_Completed)
        ElseIf connectionId = 6 Then
            AddHandler CType(target, System.Windows.Media.Animation.DoubleAnimation).Completed, New System.EventHandler(AddressOf Me.DoubleAnimationD2_Completed)
        ElseIf connectionId = 7 Then
            Me.ScrollViewer1 = CType(target, System.Windows.Controls.ScrollViewer)
        ElseIf connectionId = 8 Then
            Me.MainStack = CType(target, System.Windows.Controls.StackPanel)
        ElseIf connectionId = 9 Then
            Me.Instructions = CType(target, System.Windows.Controls.StackPanel)
        ElseIf connectionId = 10 Then
            Me.StackPanelKeyboard = CType(target, System.Windows.Controls.StackPanel)
        ElseIf connectionId = 11 Then
            Me.Grid1 = CType(target, System.Windows.Controls.Grid)
        ElseIf connectionId = 12 Then
            Me.Text1 = CType(target, System.Windows.Controls.TextBlock)
        ElseIf connectionId = 13 Then
            Me.Grid2 = CType(target, System.Windows.Controls.Grid)
        ElseIf connectionId = 14 Then
            Me.Grid3 = CType(target, System.Windows.Controls.Grid)
        ElseIf connectionId = 15 Then
            Me.Grid4 = CType(target, System.Windows.Controls.Grid)
        ElseIf connectionId = 16 Then
            Me.Ralvalix = CType(target, System.Windows.Documents.Hyperlink)
        ElseIf connectionId = 17 Then
            Me.Siyabas1 = CType(target, System.Windows.Documents.Hyperlink)
        ElseIf connectionId = 18 Then
            Me.Pellavia1 = CType(target, System.Windows.Documents.Hyperlink)
        ElseIf connectionId = 19 Then
            Me.Emailer2 = CType(target, System.Windows.Documents.Hyperlink)
        ElseIf connectionId = 20 Then
            Me.Company = CType(target, System.Windows.Documents.Hyperlink)
        ElseIf connectionId = 21 Then
            Me.ButtonGuide = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 22 Then
            Me.ButtonOne = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 23 Then
            Me.ButtonTwo = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 24 Then
            Me.ButtonThree = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 25 Then
            Me.Buttona = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 26 Then
            Me.Buttonb = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 27 Then
            Me.Buttonc = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 28 Then
            Me.Buttond = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 29 Then
            Me.Buttone = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 30 Then
            Me.Buttonf = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 31 Then
            Me.Buttong = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 32 Then
            Me.Buttonh = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 33 Then
            Me.Buttoni = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 34 Then
            Me.Buttonj = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 35 Then
            Me.Buttonk = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 36 Then
            Me.Buttonl = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 37 Then
            Me.Buttonm = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 38 Then
            Me.Buttonn = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 39 Then
            Me.Buttono = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 40 Then
            Me.Buttonp = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 41 Then
            Me.Buttonq = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 42 Then
            Me.Buttonr = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 43 Then
            Me.Buttons = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 44 Then
            Me.Buttont = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 45 Then
            Me.Buttonu = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 46 Then
            Me.Buttonv = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 47 Then
            Me.Buttonw = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 48 Then
            Me.Buttonx = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 49 Then
            Me.Buttony = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 50 Then
            Me.Buttonz = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 51 Then
            Me.CanvasRamify = CType(target, System.Windows.Controls.Canvas)
        ElseIf connectionId = 52 Then
            Me.img1L = CType(target, System.Windows.Controls.Image)
        ElseIf connectionId = 53 Then
            Me.img1 = CType(target, System.Windows.Controls.Image)
        ElseIf connectionId = 54 Then
            Me.img1R = CType(target, System.Windows.Controls.Image)
        ElseIf connectionId = 55 Then
            Me.img2L = CType(target, System.Windows.Controls.Image)
        ElseIf connectionId = 56 Then
            Me.TranslateLeftDown = CType(target, System.Windows.Media.TranslateTransform)
        ElseIf connectionId = 57 Then
            Me.img2 = CType(target, System.Windows.Controls.Image)
        ElseIf connectionId = 58 Then
            Me.img2R = CType(target, System.Windows.Controls.Image)
        ElseIf connectionId = 59 Then
            Me.TranslateRightDown = CType(target, System.Windows.Media.TranslateTransform)
        ElseIf connectionId = 60 Then
            Me.img2R2 = CType(target, System.Windows.Controls.Image)
        ElseIf connectionId = 61 Then
            Me.TranslateDownRight = CType(target, System.Windows.Media.TranslateTransform)
        ElseIf connectionId = 62 Then
            Me.img3L = CType(target, System.Windows.Controls.Image)
        ElseIf connectionId = 63 Then
            Me.img3 = CType(target, System.Windows.Controls.Image)
        ElseIf connectionId = 64 Then
            Me.TranslateDownDown = CType(target, System.Windows.Media.TranslateTransform)
        ElseIf connectionId = 65 Then
            Me.img3R = CType(target, System.Windows.Controls.Image)
        ElseIf connectionId = 66 Then
            Me.TranslateDownRightDown = CType(target, System.Windows.Media.TranslateTransform)
        ElseIf connectionId = 67 Then
            Me.img3LDev = CType(target, System.Windows.Controls.Image)
        ElseIf connectionId = 68 Then
            Me.TranslateLeftDownDown = CType(target, System.Windows.Media.TranslateTransform)
        ElseIf connectionId = 69 Then
            Me.img3RDev = CType(target, System.Windows.Controls.Image)
        ElseIf connectionId = 70 Then
            Me.TranslateRightDownDown = CType(target, System.Windows.Media.TranslateTransform)
        ElseIf connectionId = 71 Then
            Me.imgDummy = CType(target, System.Windows.Controls.Image)
        Else
            Me._contentLoaded = True
        End If
    End Sub

End Class
