Partial Public Class MainWindow
    Inherits System.Windows.Window
    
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
    
End Class
