' Hosts a WPF input panel that turns Latin key presses into script candidates for Sinhala, Tamil
' or Devanagari, chosen by languageselected. On Loaded the chosen language sets one of the three
' script flags and calls the matching toSinhala, toTamil or toDevan routine. TextBoxWord and
' TextBox1 share one KeyDown scheme: letter keys dispatch to a render routine per letter, and
' other keys reset, relabel or clear the candidate buttons. When languageselected is 1, no letter
' is rendered and keys only clear TextBox1 and the buttons. Ctrl state lives in controlON, which
' only TextBoxWord's KeyUp clears.
Imports System.Windows
Imports System.Windows.Controls.Primitives
Imports System.Windows.Controls
Imports System.Windows.Ink
Imports System.Windows.Input

Partial Public Class UserControlLM
    Inherits System.Windows.Controls.UserControl

    ''' <summary>
    ''' Read only in Loaded and the KeyDown handlers, so it must be set before the control loads.
    ''' Values 0, 2 and 3 pick a script; 1 turns off rendering in both KeyDown handlers.
    ''' </summary>
    Public languageselected As Integer
    Public tamilON As Boolean
    Public sinhalaON As Boolean
    Public devanON As Boolean
    ''' <summary>
    ''' Set by either Ctrl key in both KeyDown handlers and cleared by any KeyUp in TextBoxWord; it
    ''' makes Plus and Minus resize the font and makes A select all instead of rendering.
    ''' </summary>
    Private controlON As Boolean
    ''' <summary>
    ''' Reset to empty, and currentCount to 0, by NumLock, and by Multiply when the Devanagari
    ''' script is selected.
    ''' </summary>
    Private current As String
    Private currentCount As Integer
    Private otherPressed As Boolean
    Private piliPressed As Boolean

    Friend WithEvents Button1 As System.Windows.Controls.Button

    Friend WithEvents Button2 As System.Windows.Controls.Button

    Friend WithEvents Button3 As System.Windows.Controls.Button

    Friend WithEvents TextBoxWord As System.Windows.Controls.TextBox

    Friend WithEvents ButtonCopy As System.Windows.Controls.Button

    Friend WithEvents Button17 As System.Windows.Controls.Button

    Friend WithEvents Button18 As System.Windows.Controls.Button

    Friend WithEvents Button19 As System.Windows.Controls.Button

    Friend WithEvents Button14 As System.Windows.Controls.Button

    Friend WithEvents Button15 As System.Windows.Controls.Button

    Friend WithEvents TextBox1 As System.Windows.Controls.TextBox

    Friend WithEvents Button16 As System.Windows.Controls.Button

    Friend WithEvents Button11 As System.Windows.Controls.Button

    Friend WithEvents Button12 As System.Windows.Controls.Button

    Friend WithEvents Button13 As System.Windows.Controls.Button

    ''' <summary>
    ''' Button10 through Button19 stand for digits 0 to 9 in order, as the Multiply branch shows
    ''' when it labels them with Devanagari digits.
    ''' </summary>
    Friend WithEvents Button10 As System.Windows.Controls.Button

    Friend WithEvents Button50 As System.Windows.Controls.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub UserControlLM_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Any value other than 0, 2 or 3, including 1, leaves all three script flags False; both
        ' KeyDown handlers then turn sinhalaON on at the first key press.
        If languageselected = 0 Then 'Sinhala 0 Devanagiri 3 Tamil 2
            sinhalaON = True
            tamilON = False
            devanON = False
            toSinhala()
        ElseIf languageselected = 2 Then
            sinhalaON = False
            tamilON = True
            devanON = False
            toTamil()
        ElseIf languageselected = 3 Then
            sinhalaON = False
            tamilON = False
            devanON = True
            toDevan()
        End If

        ' Focus starts on TextBoxWord so the first key press reaches TextBoxWord_KeyDown.
        TextBoxWord.Focus()
    End Sub

    ''' <summary>
    ''' Handles a key before TextBoxWord takes it, routes letters to the render routines and applies
    ''' control keys such as Ctrl, Plus, Minus, Escape and NumLock.
    ''' </summary>
    Private Sub TextBoxWord_KeyDown(sender As System.Object, e As System.Windows.Input.KeyEventArgs) Handles TextBoxWord.KeyDown
        If Not sinhalaON And Not tamilON And Not devanON Then
            sinhalaON = True
        End If

        ' Focus moves to TextBox1 first, so later keys in the same sequence go to
        ' TextBox1_KeyDown; the Ctrl branches below move it back.
        TextBox1.Focus()
        ' With languageselected 1, every key clears TextBox1 and the buttons, and only Ctrl with
        ' Plus or Minus does anything more.
        If languageselected = 1 Then
            TextBox1.Text = ""
            clearButtons()

            If e.Key = Key.LeftCtrl Then
                controlON = True
            ElseIf e.Key = Key.RightCtrl Then
                controlON = True
            ElseIf e.Key = Key.OemPlus Then
                If controlON Then
                    ' The limits keep the font size between 10 and 36: at 36, Ctrl+Plus does
                    ' nothing, and at 10, Ctrl+Minus does nothing.
                    If TextBoxWord.FontSize < 36 Then
                        TextBoxWord.FontSize += 1
                    End If

                End If
            ElseIf e.Key = Key.OemMinus Then
                If controlON Then
                    If TextBoxWord.FontSize > 10 Then
                        TextBoxWord.FontSize -= 1
                    End If

                End If

            End If

        Else

            ' Each letter branch clears otherPressed before calling its render routine.
            If e.Key = Key.A Then
                If (Not controlON) Then
                    otherPressed = False
                    renderA()
                Else
                    TextBoxWord.SelectAll()
                End If

            ElseIf e.Key = Key.B Then
                otherPressed = False
                renderB()
            ElseIf e.Key = Key.C Then
                otherPressed = False
                renderC()
            ElseIf e.Key = Key.D Then
                otherPressed = False
                renderD()
            ElseIf e.Key = Key.E Then
                otherPressed = False
                renderE()
            ElseIf e.Key = Key.F Then
                otherPressed = False
                renderF()
            ElseIf e.Key = Key.G Then
                otherPressed = False
                renderG()
            ElseIf e.Key = Key.H Then
                otherPressed = False
                renderH()
            ElseIf e.Key = Key.I Then
                otherPressed = False
                renderI()
            ElseIf e.Key = Key.J Then
                otherPressed = False
                renderJ()
            ElseIf e.Key = Key.K Then
                otherPressed = False
                renderK()
            ElseIf e.Key = Key.L Then
                otherPressed = False
                renderL()
            ElseIf e.Key = Key.M Then
                otherPressed = False
                renderM()
            ElseIf e.Key = Key.N Then
                otherPressed = False
                renderN()
            ElseIf e.Key = Key.O Then
                otherPressed = False
                renderO()
            ElseIf e.Key = Key.P Then
                otherPressed = False
                renderP()
            ElseIf e.Key = Key.Q Then
                otherPressed = False
                renderQ()
            ElseIf e.Key = Key.R Then
                otherPressed = False
                renderR()
            ElseIf e.Key = Key.S Then
                otherPressed = False
                renderS()

            ElseIf e.Key = Key.T Then
                otherPressed = False
                renderT()
            ElseIf e.Key = Key.U Then
                otherPressed = False
                renderU()

            ElseIf e.Key = Key.V Then
                otherPressed = False
                renderV()

            ElseIf e.Key = Key.W Then
                otherPressed = False
                renderW()

            ElseIf e.Key = Key.X Then
                otherPressed = False
                renderX()

            ElseIf e.Key = Key.Y Then
                otherPressed = False
                renderY()

            ElseIf e.Key = Key.Z Then
                otherPressed = False
                renderZ()

            ElseIf e.Key = Key.NumPad0 Then
            ElseIf e.Key = Key.NumPad1 Then
            ElseIf e.Key = Key.NumPad2 Then
            ElseIf e.Key = Key.NumPad3 Then
            ElseIf e.Key = Key.NumPad4 Then
            ElseIf e.Key = Key.NumPad5 Then
            ElseIf e.Key = Key.NumPad6 Then
            ElseIf e.Key = Key.NumPad7 Then
            ElseIf e.Key = Key.NumPad8 Then
            ElseIf e.Key = Key.NumPad9 Then
            ElseIf e.Key = Key.Decimal Then
                ' initializeButtons runs first, so Button15 ends up blank whatever that routine
                ' put on it.
                initializeButtons()
                Button15.Content = ""

            ElseIf e.Key = Key.LeftCtrl Then
                ' Focus goes back to TextBoxWord so that a following Plus, Minus or A is read as a
                ' Ctrl combination by this handler.
                controlON = True
                TextBoxWord.Focus()
            ElseIf e.Key = Key.RightCtrl Then
                controlON = True
                TextBoxWord.Focus()
            ElseIf e.Key = Key.Multiply Then
                ' Labels Button10 to Button19 with the Devanagari digits zero to nine and resets
                ' the current sequence; other scripts ignore Multiply.
                If languageselected = 3 Then
                    Button10.Content = "०"c
                    Button11.Content = "१"c
                    Button12.Content = "२"c
                    Button13.Content = "३"c
                    Button14.Content = "४"c
                    Button15.Content = "५"c
                    Button16.Content = "६"c
                    Button17.Content = "७"c
                    Button18.Content = "८"c
                    Button19.Content = "९"c
                    current = ""
                    currentCount = 0
                End If
            ElseIf e.Key = Key.Escape Then
                ' Escape closes whichever Windows Forms form is active at that moment, not
                ' necessarily the one that hosts this control.
                System.Windows.Forms.Form.ActiveForm.Close()

            ElseIf e.Key = Key.NumLock Then
                ' Resets the current sequence without touching TextBox1 or the button labels.
                current = ""
                currentCount = 0

            ElseIf e.Key = Key.OemPlus Then
                If controlON Then
                    If TextBoxWord.FontSize < 36 Then
                        TextBoxWord.FontSize += 1
                    End If

                Else
                    ' Without Ctrl, Plus clears TextBox1 and the buttons like any other key, and
                    ' then keeps focus on TextBox1.
                    TextBox1.Text = ""
                    clearButtons()

                    TextBox1.Focus()
                End If

            ElseIf e.Key = Key.OemMinus Then
                If controlON Then
                    If TextBoxWord.FontSize > 10 Then
                        TextBoxWord.FontSize -= 1
                    End If

                Else
                    TextBox1.Text = ""
                    clearButtons()

                    TextBox1.Focus()
                End If

            ElseIf e.Key = Key.LeftShift Then

            ElseIf e.Key = Key.RightShift Then

            ElseIf e.Key = Key.Capital Then

            ElseIf e.Key = Key.Tab Then

            Else
                ' Shift, Caps Lock, Tab and the numpad digits have empty branches above, so they
                ' never reach this reset; every other key clears TextBox1 and the buttons.
                TextBox1.Text = ""
                clearButtons()
            End If


        End If
    End Sub




    Private Sub TextBoxWord_KeyUp(sender As System.Object, e As System.Windows.Input.KeyEventArgs) Handles TextBoxWord.KeyUp
        ' Any key release clears the Ctrl state, so a combination needs Ctrl to be held while the
        ' second key goes down in TextBoxWord.
        controlON = False
    End Sub


    ''' <summary>
    ''' Mirrors TextBoxWord_KeyDown for keys that arrive after focus has moved to TextBox1, but it
    ''' has no font-size or select-all handling.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As System.Object, e As System.Windows.Input.KeyEventArgs) Handles TextBox1.KeyDown
        ' Unlike the TextBoxWord handler, this also empties TextBoxWord when no script was
        ' selected at load.
        If Not sinhalaON And Not tamilON And Not devanON Then
            sinhalaON = True
            TextBoxWord.Text = ""
        End If

        ' In this mode any key, Ctrl included, ends up clearing TextBox1 and the buttons; Ctrl
        ' only sets controlON first.
        If languageselected = 1 Then

            If e.Key = Key.LeftCtrl Then
                controlON = True
            ElseIf e.Key = Key.RightCtrl Then
                controlON = True
            End If

            TextBox1.Text = ""
            clearButtons()

        Else

            ' A always renders here; Ctrl+A select-all is only handled in TextBoxWord_KeyDown.
            If e.Key = Key.A Then
                otherPressed = False
                renderA()

            ElseIf e.Key = Key.B Then
                otherPressed = False
                renderB()
            ElseIf e.Key = Key.C Then
                otherPressed = False
                renderC()
            ElseIf e.Key = Key.D Then
                otherPressed = False
                renderD()
            ElseIf e.Key = Key.E Then
                otherPressed = False
                renderE()
            ElseIf e.Key = Key.F Then
                otherPressed = False
                renderF()
            ElseIf e.Key = Key.G Then
                otherPressed = False
                renderG()
            ElseIf e.Key = Key.H Then
                otherPressed = False
                renderH()
            ElseIf e.Key = Key.I Then
                otherPressed = False
                renderI()
            ElseIf e.Key = Key.J Then
                otherPressed = False
                renderJ()

            ElseIf e.Key = Key.K Then
                otherPressed = False
                renderK()

            ElseIf e.Key = Key.L Then
                otherPressed = False
                renderL()

            ElseIf e.Key = Key.M Then
                otherPressed = False
                renderM()

            ElseIf e.Key = Key.N Then
                otherPressed = False
                renderN()

            ElseIf e.Key = Key.O Then
                otherPressed = False
                renderO()

            ElseIf e.Key = Key.P Then
                otherPressed = False
                renderP()

            ElseIf e.Key = Key.Q Then
                otherPressed = False
                renderQ()

            ElseIf e.Key = Key.R Then
                otherPressed = False
                renderR()

            ElseIf e.Key = Key.S Then
                otherPressed = False
                renderS()

            ElseIf e.Key = Key.T Then
                otherPressed = False
                renderT()

            ElseIf e.Key = Key.U Then
                otherPressed = False
                renderU()

            ElseIf e.Key = Key.V Then
                otherPressed = False
                renderV()

            ElseIf e.Key = Key.W Then
                otherPressed = False
                renderW()
            ElseIf e.Key = Key.X Then
                otherPressed = False
                renderX()

            ElseIf e.Key = Key.Y Then
                otherPressed = False
                renderY()

            ElseIf e.Key = Key.Z Then
                otherPressed = False
                renderZ()

            ElseIf e.Key = Key.NumPad0 Then
            ElseIf e.Key = Key.NumPad1 Then
            ElseIf e.Key = Key.NumPad2 Then
            ElseIf e.Key = Key.NumPad3 Then
            ElseIf e.Key = Key.NumPad4 Then
            ElseIf e.Key = Key.NumPad5 Then
            ElseIf e.Key = Key.NumPad6 Then
            ElseIf e.Key = Key.NumPad7 Then
            ElseIf e.Key = Key.NumPad8 Then
            ElseIf e.Key = Key.NumPad9 Then

            ElseIf e.Key = Key.Multiply Then
                ' Same Devanagari digit labelling as in TextBoxWord_KeyDown; the two copies must
                ' be kept in step.
                If languageselected = 3 Then
                    Button10.Content = "०"c
                    Button11.Content = "१"c
                    Button12.Content = "२"c
                    Button13.Content = "३"c
                    Button14.Content = "४"c
                    Button15.Content = "५"c
                    Button16.Content = "६"c
                    Button17.Content = "७"c
                    Button18.Content = "८"c
                    Button19.Content = "९"c
                    current = ""
                    currentCount = 0
                End If
            ElseIf e.Key = Key.Decimal Then
                ' As in TextBoxWord_KeyDown, Button15 is blanked after initializeButtons.
                initializeButtons()
                Button15.Content = ""
            ElseIf e.Key = Key.LeftCtrl Then
                ' Unlike TextBoxWord_KeyDown, focus stays on TextBox1, and this control has no
                ' KeyUp handler for TextBox1, so controlON stays set until a key is released in
                ' TextBoxWord.
                controlON = True
            ElseIf e.Key = Key.RightCtrl Then
                controlON = True
            ElseIf e.Key = Key.LeftShift Then

            ElseIf e.Key = Key.RightShift Then

            ElseIf e.Key = Key.Capital Then

            ElseIf e.Key = Key.Tab Then

            ElseIf e.Key = Key.Escape Then
                ' Escape closes the Windows Forms form that is active at that moment.
                System.Windows.Forms.Form.ActiveForm.Close()
            ElseIf e.Key = Key.NumLock Then
                current = ""
                currentCount = 0

            Else

                ' The buttons are cleared before TextBox1 here, the reverse of the order in
                ' TextBoxWord_KeyDown.
                clearButtons()
                TextBox1.Text = ""

            End If


        End If
    End Sub
End Class
