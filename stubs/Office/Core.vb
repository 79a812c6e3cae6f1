' Stand-in for the Office core type library: only the control size the ribbon sets.
Namespace Microsoft.Office.Core

    Public Enum RibbonControlSize
        RibbonControlSizeLarge = 1
    End Enum

End Namespace
