' Stand-in service's data: the seed DataSet (seed.xml, with its schema) copied into the data folder
' at the first start, then kept there (data.xml) with everything the add-in sends.
Imports System.Data
Imports System.IO

Public Class Store
    Public ReadOnly Db As New DataSet
    Public ReadOnly SiteUrl As String
    Private ReadOnly file As String

    Public Sub New(dataDir As String, seedFile As String, siteUrl As String)
        Directory.CreateDirectory(dataDir)
        file = Path.Combine(dataDir, "data.xml")
        If Not IO.File.Exists(file) Then IO.File.Copy(seedFile, file)
        Db.ReadXml(file, XmlReadMode.ReadSchema)
        Me.SiteUrl = siteUrl
    End Sub

    Public Function T(name As String) As DataTable
        Return Db.Tables(name)
    End Function

    Public Sub Save()
        Db.AcceptChanges()
        Db.WriteXml(file, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>The next id of a table's key column, never below start.</summary>
    Public Function NextId(table As String, column As String, start As Integer) As Integer
        Dim max = T(table).AsEnumerable().Select(Function(r) CInt(r(column))).DefaultIfEmpty(start - 1).Max()
        Return Math.Max(max + 1, start)
    End Function
End Class
