''' <summary>
''' Keeps the Office factory passed to the constructor in the shared Globals.Factory field, and
''' gives the host RibbonLM as its only ribbon extension.
''' </summary>
Public Class ThisAddIn
    Inherits Microsoft.Office.Tools.AddInBase

    Public Sub New(ByVal factory As Microsoft.Office.Tools.Factory)
        Globals.Factory = factory
    End Sub

    Protected Overrides Function CreateRibbonObjects() As Microsoft.Office.Tools.Ribbon.IRibbonExtension()
        Return New Microsoft.Office.Tools.Ribbon.IRibbonExtension() {New RibbonLM}
    End Function
End Class

Friend NotInheritable Class Globals
    Friend Shared Factory As Microsoft.Office.Tools.Factory
End Class
