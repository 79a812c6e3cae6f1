Imports System.Windows.Forms.Integration

Public Class LanguageSelector1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' Language 0 is the default; the subclasses pass 2 and 3 through the protected constructor
        ' instead.
        Me.New(0)
    End Sub

    ''' <summary>
    ''' Sets languageselected on the WPF UserControlLM before it is wrapped in an ElementHost, so
    ''' the key handlers already see the chosen layout. In UserControlLM, 3 selects the Devanagari
    ''' key path.
    ''' </summary>
    Protected Sub New(ByVal language As Integer)
        Dim control As New UserControlLM
        control.languageselected = language
        Dim host As New ElementHost
        host.Dock = System.Windows.Forms.DockStyle.Fill
        host.Child = control
        Me.Controls.Add(host)
        Me.ClientSize = New System.Drawing.Size(420, 480)
        Me.Text = "Liyana Mahaththaya"
    End Sub

    Public Sub Main()
        ' Blocks until the user closes the window.
        Me.ShowDialog()
    End Sub
End Class

Public Class LanguageSelector2
    Inherits LanguageSelector1

    Public Sub New()
        MyBase.New(2)
    End Sub
End Class

Public Class LanguageSelector3
    Inherits LanguageSelector1

    Public Sub New()
        MyBase.New(3)
    End Sub
End Class
