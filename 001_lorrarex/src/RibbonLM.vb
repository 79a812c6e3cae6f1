' Handles ribbon button clicks. Buttons 1 to 3 each create a different language selector and call
' its Main, and any exception from that makes Group4 visible. Buttons 4 and 5 both launch the same
' user guide executable from a fixed subfolder, trying the two Program Files folders in opposite
' orders. They show a message box only when both launches fail.
Imports system.Windows.Forms
Imports System.Diagnostics
Public Class RibbonLM

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button1.Click
        Try
            ' An exception thrown by the constructor or by Main lands in the same Catch, so either
            ' failure reveals Group4.
            Dim selector1 As lorrarex.LanguageSelector1 = New LanguageSelector1

            selector1.Main()
        Catch ex As Exception
            Group4.Visible = True
        End Try
    End Sub


    Private Sub Button2_Click(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button2.Click
        Try
            Dim selector2 As lorrarex.LanguageSelector2 = New LanguageSelector2

            selector2.Main()
        Catch ex As Exception
            Group4.Visible = True
        End Try
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button3.Click
        Try
            Dim selector3 As lorrarex.LanguageSelector3 = New LanguageSelector3

            selector3.Main()
        Catch ex As Exception
            Group4.Visible = True
            End Try
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button4.Click
        ' Group4, shown by a failed selector click, is hidden again before the guide launch
        ' begins.
        Group4.Visible = False
        Try
            Dim programFilesDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86)
            ' Process.Start throws when the path cannot be run, and that exception is what moves
            ' control to the fallback folder below.
            System.Diagnostics.Process.Start(programFilesDir + "\NorriTra-SriLanka\Liyana Mahaththaya Office\UserGuide.exe")
            Catch ex As Exception
                ' As in Button5_Click, the other Program Files folder is tried next.
                Try
                    Dim programFilesDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
                    System.Diagnostics.Process.Start(programFilesDir + "\NorriTra-SriLanka\Liyana Mahaththaya Office\UserGuide.exe")
                Catch ex2 As Exception
                    System.Windows.MessageBox.Show("User Guide not found!")
                End Try
            End Try

        End Sub
    Private Sub Button5_Click(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button5.Click
        Try
            ' Button5 tries the native Program Files folder first, in the reverse order from
            ' Button4.
            Dim programFilesDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
            System.Diagnostics.Process.Start(programFilesDir + "\NorriTra-SriLanka\Liyana Mahaththaya Office\UserGuide.exe")
        Catch ex As Exception
            Try
                Dim programFilesDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86)
                System.Diagnostics.Process.Start(programFilesDir + "\NorriTra-SriLanka\Liyana Mahaththaya Office\UserGuide.exe")
            Catch ex2 As Exception
                ' Reached only when the launches from both folders have thrown.
                System.Windows.MessageBox.Show("User Guide not found!")
            End Try
        End Try

    End Sub

End Class
