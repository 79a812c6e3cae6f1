' Stand-in for the VSTO runtime: the factory the host hands to an add-in, and the add-in base
' through which the host asks for the add-in's ribbons.
Namespace Microsoft.Office.Tools

    Public Class Factory
        Private ReadOnly ribbonFactory As New Ribbon.RibbonFactory

        Public Function GetRibbonFactory() As Ribbon.RibbonFactory
            Return ribbonFactory
        End Function
    End Class

    Public Interface IAddInExtension
        Function CreateRibbonObjects() As Ribbon.IRibbonExtension()
    End Interface

    Public MustInherit Class AddInBase
        Implements IAddInExtension

        Protected Overridable Function CreateRibbonObjects() As Ribbon.IRibbonExtension()
            Return New Ribbon.IRibbonExtension() {}
        End Function

        Private Function HostCreateRibbonObjects() As Ribbon.IRibbonExtension() Implements IAddInExtension.CreateRibbonObjects
            Return CreateRibbonObjects()
        End Function
    End Class

End Namespace
