Imports System
Imports System.Windows.Media.Animation
Imports System.Windows
Imports System.Windows.Media

Partial Public Class MainWindow

    ''' <summary>
    ''' This link is wired by the Handles clause below and must keep WithEvents. The method name
    ''' differs from the field name (Pellavia1), and it is the Handles clause, not the name, that
    ''' binds it.
    ''' </summary>
    Friend WithEvents Pellavia1 As System.Windows.Documents.Hyperlink

#Region "LanguageAndInitialise"
    ''' <summary>
    ''' Pellavia1 is bound here through Handles, even though the method is named Pellavia.
    ''' </summary>
    Private Sub Pellavia_RequestNavigate(sender As Object, e As System.Windows.Navigation.RequestNavigateEventArgs) Handles Pellavia1.RequestNavigate
        ' The target is fixed. e.Uri is ignored, so changing this link's NavigateUri has no
        ' effect, and the string here must be edited instead.
        System.Diagnostics.Process.Start("http://www.partner.example")
    End Sub

#End Region


End Class
