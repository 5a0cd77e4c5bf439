' Stand-in for the VSTO runtime (Microsoft.Office.Tools, .Tools.Outlook, .Tools.Ribbon,
' Microsoft.VisualStudio.Tools.Applications.Runtime) and Office core's IRibbonUI: the members the
' add-in calls, plus the few a host needs to start the add-in and show its ribbons.
Imports System.ComponentModel
Imports System.Reflection

Namespace Microsoft.VisualStudio.Tools.Applications.Runtime
    <AttributeUsage(AttributeTargets.Class)>
    Public NotInheritable Class StartupObjectAttribute
        Inherits Attribute
        Public ReadOnly Property Index As Integer
        Public Sub New(ByVal index As Integer)
            Me.Index = index
        End Sub
    End Class
End Namespace

Namespace Microsoft.Office.Core
    Public Interface IRibbonUI
        Sub Invalidate()
    End Interface
End Namespace

Namespace Microsoft.Office.Tools
    ''' <summary>The add-in's task panes (none are added by this add-in).</summary>
    Public Class CustomTaskPaneCollection
        Implements IDisposable
        Public Sub BeginInit()
        End Sub
        Public Sub EndInit()
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace

Namespace Microsoft.Office.Tools.Outlook

    Public Interface IFormRegion
    End Interface

    Public MustInherit Class FormRegionCollectionBase
        Inherits ObjectModel.ReadOnlyCollection(Of IFormRegion)
        Protected Sub New(ByVal list As IList(Of IFormRegion))
            MyBase.New(list)
        End Sub
    End Class

    ''' <summary>Cached data host; the add-in caches nothing, so DataHost stays Nothing.</summary>
    Public Class CachedDataHost
        Public ReadOnly Property IsCacheInitialized As Boolean
        Public Sub FillCachedData(ByVal host As Object)
        End Sub
        Public Sub StartCaching(ByVal host As Object, ByVal member As String)
        End Sub
        Public Sub StopCaching(ByVal host As Object, ByVal member As String)
        End Sub
        Public Function IsCached(ByVal host As Object, ByVal member As String) As Boolean
            Return False
        End Function
        Public Function NeedsFill(ByVal host As Object, ByVal member As String) As Boolean
            Return False
        End Function
    End Class

    Public Class Factory
        Private ReadOnly ribbonFactory As New Ribbon.RibbonFactory
        Public Function GetRibbonFactory() As Ribbon.RibbonFactory
            Return ribbonFactory
        End Function
        Public Function CreateCustomTaskPaneCollection(ByVal a As Object, ByVal b As Object, ByVal primaryCookie As String, ByVal identifier As String, ByVal container As Object) As CustomTaskPaneCollection
            Return New CustomTaskPaneCollection
        End Function
    End Class

    ''' <summary>Hands the host's Application to GetHostItem.</summary>
    Public Class HostServiceProvider
        Implements IServiceProvider
        Private ReadOnly app As Interop.Outlook.Application
        Public Sub New(app As Interop.Outlook.Application)
            Me.app = app
        End Sub
        Public Function GetService(serviceType As Type) As Object Implements IServiceProvider.GetService
            Return If(serviceType.IsInstanceOfType(app), app, Nothing)
        End Function
    End Class

    ''' <summary>The base of an Outlook add-in and its life cycle.</summary>
    Public MustInherit Class OutlookAddInBase
        Implements IComponent
        Public Event Startup As EventHandler
        Public Event Shutdown As EventHandler
        Public Event Disposed As EventHandler Implements IComponent.Disposed
        Public Property Site As ISite Implements IComponent.Site
        Private ReadOnly serviceProvider As IServiceProvider
        Private ReadOnly factory As Factory

        Protected Sub New(ByVal factory As Factory, ByVal serviceProvider As IServiceProvider, ByVal primaryCookie As String, ByVal identifier As String)
            Me.factory = factory
            Me.serviceProvider = serviceProvider
        End Sub

        Protected ReadOnly Property DataHost As CachedDataHost

        Protected Overridable Sub Initialize()
        End Sub
        Protected Overridable Sub InitializeDataBindings()
        End Sub
        Protected Overridable Sub FinishInitialization()
        End Sub
        Protected Overridable Sub OnStartup()
            RaiseEvent Startup(Me, EventArgs.Empty)
        End Sub
        Protected Overridable Sub OnShutdown()
            RaiseEvent Shutdown(Me, EventArgs.Empty)
        End Sub
        Protected Sub BeginInit()
        End Sub
        Protected Sub EndInit()
        End Sub

        Protected Function GetHostItem(Of T)(ByVal type As Type, ByVal cookie As String) As T
            ' The cookie is ignored in this stub, and the host item is found by its type alone
            ' through the service provider that LoadAddIn passes in.
            Return CType(serviceProvider.GetService(type), T)
        End Function

        Public Function GetFormRegions() As IList(Of IFormRegion)
            ' Always an empty list in this stub, and the overload below also ignores its window
            ' and type, whereas VSTO returns the form regions that the add-in has shown.
            Return New List(Of IFormRegion)
        End Function
        Public Function GetFormRegions(ByVal window As Object, ByVal type As Type) As IList(Of IFormRegion)
            Return New List(Of IFormRegion)
        End Function

        ''' <summary>The host's start: Initialize, InitializeDataBindings, FinishInitialization.</summary>
        Public Sub RunStartup()
            Initialize()
            InitializeDataBindings()
            FinishInitialization()
        End Sub

        Public Sub RunShutdown()
            OnShutdown()
        End Sub

        ''' <summary>Loads the add-in from its assembly: the class marked StartupObject, built with a
        ''' new Factory and the host's Application, and started.</summary>
        Public Shared Function LoadAddIn(ByVal asm As Assembly, ByVal app As Interop.Outlook.Application) As OutlookAddInBase
            Dim t = asm.GetTypes().First(Function(x) x.GetCustomAttributes(GetType(VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute), False).Length > 0)
            Dim addin = CType(Activator.CreateInstance(t, New Factory, New HostServiceProvider(app)), OutlookAddInBase)
            addin.RunStartup()
            Return addin
        End Function

        ''' <summary>Creates the add-in's ribbons whose RibbonType names ribbonId (e.g.
        ''' "Microsoft.Outlook.Mail.Read") for one window, each through its parameterless New.</summary>
        Public Function CreateRibbons(ByVal window As Object, ByVal ribbonId As String) As List(Of Ribbon.RibbonBase)
            Dim result As New List(Of Ribbon.RibbonBase)
            For Each t In Me.GetType().Assembly.GetTypes()
                If t.IsSubclassOf(GetType(Ribbon.RibbonBase)) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing Then
                    Dim r = CType(Activator.CreateInstance(t), Ribbon.RibbonBase)
                    If r.RibbonType.Split(","c).Any(Function(s) s.Trim() = ribbonId) Then
                        r.Context = window
                        result.Add(r)
                    Else
                        r.Factory.Ribbons.Remove(r)
                    End If
                End If
            Next
            Return result
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            RaiseEvent Disposed(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace

Namespace Microsoft.Office.Tools.Ribbon

    Public Enum RibbonControlIdType
        Custom = 0
        Office = 1
    End Enum

    Public Class RibbonControlId
        Public Property ControlIdType As RibbonControlIdType
        Public Property OfficeId As String
    End Class

    Public Class RibbonUIEventArgs
        Inherits EventArgs
        Public ReadOnly Property RibbonUI As Core.IRibbonUI
        Public Sub New(ui As Core.IRibbonUI)
            RibbonUI = ui
        End Sub
    End Class

    Public Class RibbonControlEventArgs
        Inherits EventArgs
        Public ReadOnly Property Control As RibbonControl
        Public Sub New(control As RibbonControl)
            Me.Control = control
        End Sub
    End Class

    ''' <summary>Makes the ribbon's parts and keeps every ribbon made, for RibbonCollectionBase.</summary>
    Public Class RibbonFactory
        Public ReadOnly Ribbons As New List(Of RibbonBase)
        Public Function CreateRibbonTab() As RibbonTab
            Return New RibbonTab
        End Function
        Public Function CreateRibbonGroup() As RibbonGroup
            Return New RibbonGroup
        End Function
        Public Function CreateRibbonButton() As RibbonButton
            Return New RibbonButton
        End Function
        Public Function CreateRibbonCheckBox() As RibbonCheckBox
            Return New RibbonCheckBox
        End Function
    End Class

    ''' <summary>A list of ribbon parts that knows its owner.</summary>
    Public Class RibbonList(Of T As RibbonComponent)
        Inherits ObjectModel.Collection(Of T)
        Private ReadOnly owner As RibbonComponent
        Friend Sub New(owner As RibbonComponent)
            Me.owner = owner
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.Parent = owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public MustInherit Class RibbonComponent
        Inherits Component
        Public Property Name As String
        Public Property Tag As Object
        Public Property Label As String
        Public Property Visible As Boolean = True
        Public Property Parent As RibbonComponent

        Public ReadOnly Property Ribbon As RibbonBase
            Get
                Dim p As RibbonComponent = Me
                While p IsNot Nothing AndAlso Not TypeOf p Is RibbonBase
                    p = p.Parent
                End While
                Return CType(p, RibbonBase)
            End Get
        End Property

        Public Sub SuspendLayout()
        End Sub
        Public Sub ResumeLayout(Optional ByVal performLayout As Boolean = True)
        End Sub
        Public Sub PerformLayout()
        End Sub
    End Class

    Public MustInherit Class RibbonControl
        Inherits RibbonComponent
        Public Property Enabled As Boolean = True
        Public Property Description As String
        Public Property ScreenTip As String
        Public Property SuperTip As String

        ''' <summary>The window the ribbon belongs to (Inspector or Explorer).</summary>
        Public ReadOnly Property Context As Object
            Get
                Return Ribbon?.Context
            End Get
        End Property

        ''' <summary>What the host does on a click.</summary>
        Public MustOverride Sub PerformClick()
    End Class

    Public Class RibbonButton
        Inherits RibbonControl
        Public Event Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Public Property Image As Drawing.Image
        Public Property ShowImage As Boolean
        Public Overrides Sub PerformClick()
            RaiseEvent Click(Me, New RibbonControlEventArgs(Me))
        End Sub
    End Class

    Public Class RibbonCheckBox
        Inherits RibbonControl
        Public Event Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Public Property Checked As Boolean
        ''' <summary>Office toggles the box, then calls the handler.</summary>
        Public Overrides Sub PerformClick()
            Checked = Not Checked
            RaiseEvent Click(Me, New RibbonControlEventArgs(Me))
        End Sub
    End Class

    Public Class RibbonGroup
        Inherits RibbonComponent
        Public ReadOnly Property Items As RibbonList(Of RibbonControl)
        Public Sub New()
            Items = New RibbonList(Of RibbonControl)(Me)
        End Sub
    End Class

    Public Class RibbonTab
        Inherits RibbonComponent
        Public ReadOnly Property ControlId As New RibbonControlId
        Public ReadOnly Property Groups As RibbonList(Of RibbonGroup)
        Public Sub New()
            Groups = New RibbonList(Of RibbonGroup)(Me)
        End Sub
    End Class

    Public MustInherit Class RibbonBase
        Inherits RibbonComponent
        Implements Core.IRibbonUI
        Public Event Load(ByVal sender As Object, ByVal e As RibbonUIEventArgs)
        ''' <summary>Raised on RibbonUI.Invalidate: the host redraws the controls.</summary>
        Public Event Invalidated As EventHandler
        Public ReadOnly Property Factory As RibbonFactory
        Public Property RibbonType As String = ""
        Public ReadOnly Property Tabs As RibbonList(Of RibbonTab)
        Public Property Context As Object

        Protected Sub New(ByVal factory As RibbonFactory)
            Me.Factory = factory
            Tabs = New RibbonList(Of RibbonTab)(Me)
            factory.Ribbons.Add(Me)
        End Sub

        Public ReadOnly Property RibbonUI As Core.IRibbonUI
            Get
                Return Me
            End Get
        End Property

        Public Sub RaiseLoad()
            RaiseEvent Load(Me, New RibbonUIEventArgs(Me))
        End Sub

        Private Sub Invalidate() Implements Core.IRibbonUI.Invalidate
            RaiseEvent Invalidated(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>The add-in's ribbons, all of them or those of one window.</summary>
    Public MustInherit Class RibbonCollectionBase
        Private ReadOnly factory As RibbonFactory
        Private context As Object
        Private hasContext As Boolean

        Protected Sub New(ByVal factory As RibbonFactory)
            Me.factory = factory
        End Sub

        Public Function GetRibbon(Of T As RibbonBase)() As T
            Return factory.Ribbons.OfType(Of T)().FirstOrDefault(Function(r) Not hasContext OrElse r.Context Is context)
        End Function

        Public Function GetRibbonContextCollection(Of T As RibbonCollectionBase)(ByVal context As Object) As T
            Dim c = CType(Activator.CreateInstance(GetType(T), BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic, Nothing, New Object() {factory}, Nothing), T)
            c.context = context
            c.hasContext = True
            Return c
        End Function
    End Class
End Namespace
