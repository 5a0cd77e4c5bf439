' Declares the add-in class with only an empty shared constructor, plus imports for forms, interop
' and service types.
Imports System.Resources
Imports System.Web.UI
Imports System.Windows.Forms

Imports Telerik.WinControls.UI

Imports OutlookAddIn2.CS_WebService.CS_Web_Service

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook

Imports VB = Microsoft.VisualBasic

Public Class ThisAddIn

    Shared Sub New()
    End Sub

End Class
