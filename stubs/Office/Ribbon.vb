' Stand-in for the VSTO ribbon model: plain objects that the host program draws and clicks.
Imports System.Collections.Generic

Namespace Microsoft.Office.Tools.Ribbon

    Public Interface IRibbonExtension
    End Interface

    Public Delegate Sub RibbonControlEventHandler(ByVal sender As Object, ByVal e As RibbonControlEventArgs)

    Public Class RibbonControlEventArgs
        Inherits EventArgs
    End Class

    Public Class RibbonFactory
        Friend ReadOnly Ribbons As New List(Of RibbonBase)

        Public Function CreateRibbonTab() As RibbonTab
            Return New RibbonTab
        End Function

        Public Function CreateRibbonGroup() As RibbonGroup
            Return New RibbonGroup
        End Function

        Public Function CreateRibbonButton() As RibbonButton
            Return New RibbonButton
        End Function
    End Class

    Public Class RibbonBase
        Inherits System.ComponentModel.Component
        Implements IRibbonExtension

        Public ReadOnly Property Factory As RibbonFactory
        Public Property Name As String
        Public Property RibbonType As String
        Public ReadOnly Property Tabs As New List(Of RibbonTab)

        Public Sub New(ByVal factory As RibbonFactory)
            Me.Factory = factory
            factory.Ribbons.Add(Me)
        End Sub
    End Class

    Public Class RibbonComponent
        Public Property Name As String
        Public Property Label As String

        ''' <summary>
        ''' These three layout methods have empty bodies, so calls to them do nothing here, unlike
        ''' VSTO, where they suspend and resume ribbon layout.
        ''' </summary>
        Public Sub SuspendLayout()
        End Sub

        Public Sub ResumeLayout(ByVal performLayout As Boolean)
        End Sub

        Public Sub PerformLayout()
        End Sub
    End Class

    Public Class RibbonTab
        Inherits RibbonComponent
        Public ReadOnly Property Groups As New List(Of RibbonGroup)
    End Class

    Public Class RibbonGroup
        Inherits RibbonComponent
        ''' <summary>
        ''' Items holds only buttons in this stub, whereas the VSTO RibbonGroup.Items holds any
        ''' RibbonControl.
        ''' </summary>
        Public ReadOnly Property Items As New List(Of RibbonButton)
        Public Property Visible As Boolean = True
    End Class

    Public Class RibbonButton
        Inherits RibbonComponent
        Public Property ControlSize As Microsoft.Office.Core.RibbonControlSize
        Public Property Image As System.Drawing.Image
        Public Property ShowImage As Boolean
        Public Property SuperTip As String

        Public Event Click As RibbonControlEventHandler

        Public Sub PerformClick()
            RaiseEvent Click(Me, New RibbonControlEventArgs)
        End Sub
    End Class

    Public Class RibbonCollectionBase
        Private ReadOnly factory As RibbonFactory

        Public Sub New(ByVal factory As RibbonFactory)
            Me.factory = factory
        End Sub

        Protected Function GetRibbon(Of T As RibbonBase)() As T
            For Each ribbon As RibbonBase In factory.Ribbons
                If TypeOf ribbon Is T Then
                    Return DirectCast(ribbon, T)
                End If
            Next
            Return Nothing
        End Function
    End Class

End Namespace
