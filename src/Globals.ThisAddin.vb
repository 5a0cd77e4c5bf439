' Gives the add-in shared, lazily built access to its ribbons and Outlook form regions through
' Globals, plus collection types for regions tied to one window. Ribbons and FormRegions each
' build their collection on first read and return that same instance afterwards. The explorer and
' inspector indexers build a new WindowFormRegionCollection on every read.
Imports Microsoft.Office.Tools.Outlook

Partial Friend NotInheritable Class Globals

    ''' <summary>
    ''' Private, so Globals cannot be instantiated and is used only through its Shared members.
    ''' </summary>
    Private Sub New()
    End Sub

    Shared _ThisRibbonCollection As ThisRibbonCollection

    Friend Shared ReadOnly Property Ribbons() As ThisRibbonCollection
        Get
            ' Built on first read and reused afterwards, so every caller shares one collection.
            If _ThisRibbonCollection Is Nothing Then
                _ThisRibbonCollection = New ThisRibbonCollection(_factory.GetRibbonFactory())
            End If
            Return _ThisRibbonCollection
        End Get
    End Property

    Shared _ThisFormRegionCollection As ThisFormRegionCollection

    Friend Shared ReadOnly Property FormRegions() As ThisFormRegionCollection
        Get
            If _ThisFormRegionCollection Is Nothing Then
                ' Filled once from Globals.ThisAddIn.GetFormRegions() on first access, and the
                ' same instance is returned on later reads.
                _ThisFormRegionCollection = New ThisFormRegionCollection(Globals.ThisAddIn.GetFormRegions())
            End If
            Return _ThisFormRegionCollection
        End Get
    End Property

End Class

<System.Diagnostics.DebuggerNonUserCode()> _
Friend NotInheritable Class ThisFormRegionCollection
    Inherits Microsoft.Office.Tools.Outlook.FormRegionCollectionBase

    Public Sub New(ByVal list As System.Collections.Generic.IList(Of Microsoft.Office.Tools.Outlook.IFormRegion))
        MyBase.New(list)
    End Sub

    Default Friend ReadOnly Property Item(ByVal explorer As Microsoft.Office.Interop.Outlook.Explorer) As WindowFormRegionCollection
        Get
            ' Not cached: each read asks the add-in again for this explorer's regions, so repeated
            ' reads return different collection objects.
            Return New WindowFormRegionCollection(Globals.ThisAddIn.GetFormRegions(explorer, GetType(WindowFormRegionCollection)))
        End Get
    End Property
    Default Friend ReadOnly Property Item(ByVal inspector As Microsoft.Office.Interop.Outlook.Inspector) As WindowFormRegionCollection
        Get
            ' Works like the explorer indexer but for an inspector window, again building a new
            ' collection on each read.
            Return New WindowFormRegionCollection(Globals.ThisAddIn.GetFormRegions(inspector, GetType(WindowFormRegionCollection)))
        End Get
    End Property
End Class

#Region "WindowFormRegionCollection class"
<System.Diagnostics.DebuggerNonUserCode()> _
Friend NotInheritable Class WindowFormRegionCollection
    Inherits Microsoft.Office.Tools.Outlook.FormRegionCollectionBase

    ''' <summary>
    ''' Adds no members of its own; its type is passed to GetFormRegions by the indexers above to
    ''' request the regions of one window.
    ''' </summary>
    Public Sub New(ByVal list As System.Collections.Generic.IList(Of Microsoft.Office.Tools.Outlook.IFormRegion))
        MyBase.New(list)
    End Sub
End Class
#End Region
