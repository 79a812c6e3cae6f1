Imports System
Imports System.Windows.Media.Animation
Imports System.Windows
Imports System.Windows.Media

Partial Public Class MainWindow

    ''' <summary>
    ''' These three links are wired by Handles clauses below and must keep WithEvents. The method
    ''' names differ from the field names (Pellavia1, Emailer2), and it is the Handles clause, not
    ''' the name, that binds each one.
    ''' </summary>
    Friend WithEvents Pellavia1 As System.Windows.Documents.Hyperlink

#Region "LanguageAndInitialise"
    ''' <summary>
    ''' The target here comes from the Hyperlink's NavigateUri set on the element, so editing that
    ''' value changes where this link opens.
    ''' </summary>
    Private Sub Ralvalix_RequestNavigate(sender As Object, e As System.Windows.Navigation.RequestNavigateEventArgs) Handles Ralvalix.RequestNavigate
        ' NavigateUri must be absolute, because Uri.AbsoluteUri throws InvalidOperationException
        ' on a relative Uri. Process.Start on .NET Framework uses the shell by default, so the URL
        ' opens in the user's default browser.
        System.Diagnostics.Process.Start(e.Uri.AbsoluteUri)
    End Sub

    ''' <summary>
    ''' Pellavia1 is bound here through Handles, even though the method is named Pellavia.
    ''' </summary>
    Private Sub Pellavia_RequestNavigate(sender As Object, e As System.Windows.Navigation.RequestNavigateEventArgs) Handles Pellavia1.RequestNavigate
        ' The target is fixed. e.Uri is ignored, so changing this link's NavigateUri has no
        ' effect, and the string here must be edited instead.
        System.Diagnostics.Process.Start("http://www.partner.example")
    End Sub

    ''' <summary>
    ''' Bound to Emailer2 through Handles, even though the method is named Emailer.
    ''' </summary>
    Private Sub Emailer_RequestNavigate(sender As Object, e As System.Windows.Navigation.RequestNavigateEventArgs) Handles Emailer2.RequestNavigate
        ' The shell hands a mailto: address to whichever mail client is registered for that
        ' scheme. e.Uri is ignored, so the address must be changed here.
        System.Diagnostics.Process.Start("mailto:contact@company.example")
    End Sub

    ''' <summary>
    ''' As with the partner link, the element's NavigateUri plays no part. Only this string decides
    ''' the destination.
    ''' </summary>
    Private Sub Company_RequestNavigate(sender As Object, e As System.Windows.Navigation.RequestNavigateEventArgs) Handles Company.RequestNavigate
        System.Diagnostics.Process.Start("http://www.company.example")
    End Sub

#End Region


End Class
