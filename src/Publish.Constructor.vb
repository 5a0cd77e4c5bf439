' Sets up the Publish form: fields for settings, validation flags and default publish options, and
' a constructor that builds the controls and hides TabControl1's tab strip.
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Enumerations
Imports Microsoft.Office.Interop
Imports Telerik.WinControls.UI.Localization

Partial Public Class Publish
    Inherits System.Windows.Forms.Form

    Private TempDir As String = "C:\CS_Temp"
    ''' <summary>
    ''' Both flags start False, so nothing counts as validated until other code sets them.
    ''' </summary>
    Private WSSettingsValid As Boolean = False
    Private UserValidated As Boolean = False
    Private AttachementCnt As Integer = 0
    Private MyDataSet As DataSet1 = New DataSet1
    Private PublishEmail As Boolean = False
    Private AttachGridHeight As Integer = 23
    Private CurrentPanel As String = "Closing"
    Private PublishAttachments As Boolean = False
    Private PublishBoth As Boolean = False
    Private InternalUsers As String = ""
    Private DefaultShowClosed As Boolean = False
    Private DefaultOnlyMyClosings As Boolean = False
    Private DefaultPublishMsg As Boolean = False
    Private PublishMsgChecked As Boolean = False
    Public SetWebsite As String = ""
    Public SkipTemplateApply As Boolean = False
    Public SetSearchFile As String = ""
    Private arrDocumentTemplates As New ArrayList
    Dim AutoPublish = True

    Public Sub New()
        InitializeComponent()
        TabControl1.Appearance = TabAppearance.FlatButtons
        ' In Fixed mode this 0-by-1 item size leaves the tab headers almost invisible, so pages
        ' are changed in code, not by clicking tabs.
        TabControl1.ItemSize = New Size(0, 1)
        TabControl1.SizeMode = TabSizeMode.Fixed
    End Sub

End Class
