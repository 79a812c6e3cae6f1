' Stand-in for PowerPoint: creates the add-in as the Office host does and shows its ribbon tabs in
' a plain window. A click on a button raises that button's Click, then group visibility is shown
' again.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Office.Tools
Imports Microsoft.Office.Tools.Ribbon

Module PowerPointHost

    Private ReadOnly groups As New Dictionary(Of GroupBox, RibbonGroup)

    <STAThread()>
    Sub Main()
        Application.EnableVisualStyles()
        Dim addIn As IAddInExtension = New lorrarex.ThisAddIn(New Factory)
        Dim window As New Form With {.Text = "PowerPoint stand-in", .ClientSize = New Size(900, 170)}
        Dim panel As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .WrapContents = False, .Dock = DockStyle.Fill}
        window.Controls.Add(panel)
        For Each ribbon As RibbonBase In addIn.CreateRibbonObjects()
            For Each tab As RibbonTab In ribbon.Tabs
                panel.Controls.Add(New Label With {.Text = tab.Label, .AutoSize = True, .Font = New Font(window.Font, FontStyle.Bold)})
                Dim row As New FlowLayoutPanel With {.Size = New Size(880, 130), .WrapContents = False}
                panel.Controls.Add(row)
                For Each group As RibbonGroup In tab.Groups
                    Dim box As New GroupBox With {.Text = group.Label, .Size = New Size(170, 120)}
                    For Each item As RibbonButton In group.Items
                        ' SuperTip is ignored, so no hover tip shows, unlike PowerPoint.
                        Dim button As New Button With {.Text = item.Label, .Bounds = New Rectangle(10, 20, 150, 90), .TextImageRelation = TextImageRelation.ImageAboveText}
                        If item.ShowImage Then button.Image = item.Image
                        AddHandler button.Click, Sub() Click(item)
                        box.Controls.Add(button)
                    Next
                    groups.Add(box, group)
                    row.Controls.Add(box)
                Next
            Next
        Next
        ShowGroups()
        Application.Run(window)
    End Sub

    Private Sub Click(ByVal item As RibbonButton)
        Try
            item.PerformClick()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Add-in error")
        End Try
        ' Visible changes reach the window only after a click, unlike Office, which redraws the
        ' ribbon when a group's Visible changes.
        ShowGroups()
    End Sub

    Private Sub ShowGroups()
        For Each pair As KeyValuePair(Of GroupBox, RibbonGroup) In groups
            pair.Key.Visible = pair.Value.Visible
        Next
    End Sub

End Module
