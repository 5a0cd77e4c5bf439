' Declares the designer-generated part of the PublishAttached form: one grid with eight columns
' (six text, two check box), plus dataset, string and flag fields that all of the class's partial
' code can share.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Telerik.WinControls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PublishAttached
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this class handle events from this grid and its columns through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents DataGridView3 As DataGridView
    Friend WithEvents AttachementidDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DocumentName As DataGridViewTextBoxColumn
    Friend WithEvents AttachementNameDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents PublishAttachementDataGridViewCheckBoxColumn As DataGridViewCheckBoxColumn
    Friend WithEvents DocumentTemplate As DataGridViewTextBoxColumn
    Friend WithEvents Replace_Document_id As DataGridViewTextBoxColumn
    Friend WithEvents Replace_Document_Template As DataGridViewTextBoxColumn

    ''' <summary>
    ''' These four fields are Public so code outside the form can assign them directly; the fields
    ''' below are Private and reachable only from within PublishAttached.
    ''' </summary>
    Public OutlookDataDS As DataSet
    Public Username As String
    Public WSUrl As String
    Public Password As String
    Private PublishCategory As String
    Private MyFiles As DataSet
    Private TaskList As DataSet
    Private DocumentTemplates As DataSet
    Private ClosingParties As DataSet

    Private SelectedClosingChanged As Boolean
    Private PrevPanel As String
    Private DSP1 As DataTable
End Class
