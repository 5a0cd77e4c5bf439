' Declares the designer-maintained part of the Publish Windows Forms dialog. It holds the control
' fields: a checkbox, flow and table layout panels, data-grid columns and a button. It also holds
' the form's working state: an Outlook mail item, several DataSets and a DataTable, login and
' service-address strings, and Boolean flags. No methods appear here, so every field is shared
' with the other parts of this partial class.
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Tools.Outlook
Imports Microsoft.Office.Tools
Imports Microsoft.Office.Core
Imports Telerik.WinControls.UI
Imports GemBox.Document

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Publish
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses elsewhere in the partial class bind to these
    ''' controls' events, and assigning a new instance to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents cb_PubAttachement1 As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutSelectFIle As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel5 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel7 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Attachement_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Template As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsComTask As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These four grid columns are checkbox columns, so their cells hold check states rather than
    ''' text.
    ''' </summary>
    Friend WithEvents isSecure As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ConvertPDF As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents isReplacing As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PUblishAttachment As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents bntUncheckAll As System.Windows.Forms.Button

    ''' <summary>
    ''' These are public so code outside the form can read or assign them.
    ''' </summary>
    Public OutlookDataDS As DataSet
    Public CurMail As Microsoft.Office.Interop.Outlook.MailItem
    Private Username As String
    Private WSUrl As String
    Private Password As String
    Private PublishCategory As String
    Private MyFiles As DataSet
    Private TaskList As DataSet
    Private DocumentTemplates As DataSet
    Private ClosingParties As DataSet
    ''' <summary>
    ''' Until they are assigned elsewhere, the Boolean fields start as False and the String, DataSet
    ''' and DataTable fields start as Nothing.
    ''' </summary>
    Private SelectedClosingChanged As Boolean
    Private PrevPanel As String
    Private DSP1 As DataTable
    Public DocTemplateSelected As Boolean
    Public SettingAccess As Boolean
    Public isInitializing As Boolean
    Public DocSelctionChanging As Boolean

End Class
