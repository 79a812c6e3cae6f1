Imports System.Windows.Controls
Imports System.Windows
Imports System.Windows.Forms
Imports System.IO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.word
Imports Microsoft.Office.Interop.Excel
Imports System.Security.AccessControl
Imports Microsoft.Win32
Imports Microsoft.Office.Interop.PowerPoint

Partial Public Class UserControlLM
    Inherits System.Windows.Controls.UserControl
    Implements System.Windows.Markup.IComponentConnector

    ''' <summary>
    ''' Guards InitializeComponent so the layout loads at most once; a second call returns without
    ''' reloading the markup.
    ''' </summary>
    Private _contentLoaded As Boolean

    Public Sub InitializeComponent() Implements System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = True
        'Get the URI to the WPF XAML file
        Dim resourceLocater As Uri
        resourceLocater = New Uri("/lorrarex;component/usercontrollm.xaml", UriKind.Relative)
        'Load the XAML file
        Call System.Windows.Application.LoadComponent(Me, resourceLocater)
    End Sub

    ''' <summary>
    ''' The markup loader calls this once for each named element while LoadComponent runs, so
    ''' callers never need it.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Sub Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        ' Each id stands for one named element in usercontrollm.xaml, so this mapping must stay in
        ' step with that markup when elements are added, removed or renamed.
        If connectionId = 1 Then
            ' CType throws InvalidCastException if the element bound to this id is not a Button.
            Me.Button1 = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 2 Then
            Me.Button2 = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 3 Then
            Me.Button3 = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 4 Then
            Me.TextBoxWord = CType(target, System.Windows.Controls.TextBox)
        ElseIf connectionId = 5 Then
            Me.ButtonCopy = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 6 Then
            Me.Button17 = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 7 Then
            Me.Button18 = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 8 Then
            Me.Button19 = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 9 Then
            Me.Button14 = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 10 Then
            Me.Button15 = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 11 Then
            Me.TextBox1 = CType(target, System.Windows.Controls.TextBox)
        ElseIf connectionId = 12 Then
            Me.Button16 = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 13 Then
            Me.Button11 = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 14 Then
            Me.Button12 = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 15 Then
            Me.Button13 = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 16 Then
            Me.Button10 = CType(target, System.Windows.Controls.Button)
        ElseIf connectionId = 17 Then
            Me.Button50 = CType(target, System.Windows.Controls.Button)
        Else
            Me._contentLoaded = True
        End If
    End Sub

End Class
