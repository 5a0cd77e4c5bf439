' Defines an empty ribbon class whose Load handler does nothing, alongside an empty ribbon
' collection partial.
Imports Outlook = Microsoft.Office.Interop.Outlook


Public Class Ribbon1

    Private Sub Ribbon1_Load(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonUIEventArgs) Handles MyBase.Load

    End Sub

End Class
Partial Class ThisRibbonCollection
    Inherits Microsoft.Office.Tools.Ribbon.RibbonReadOnlyCollection

End Class
