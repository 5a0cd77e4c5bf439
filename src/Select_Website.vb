''' <summary>
''' Shows a dialog listing up to ten websites stored in application settings and lets the user pick
''' one. On load, LoadSites turns each settings slot with a non-empty URL into a SiteSetting, keeps
''' only https or localhost addresses, and binds their URL and name to the grid. The configured font
''' is then applied. Double-clicking a single selected row copies its URL and name into
''' _SelectedSite and _SelectedName and closes the form, so callers read SelectedSite and
''' SelectedSiteName after the dialog closes. Both stay empty if the form closes without a pick.
''' </summary>
Public Class Select_Website
    ''' <summary>
    ''' Filled only by LoadSites, which appends without clearing, so a second call would add every
    ''' site again.
    ''' </summary>
    Dim Sites As New List(Of SiteSetting)
    ''' <summary>
    ''' Set from grid column 0 on double-click; stays empty when nothing is chosen.
    ''' </summary>
    Public _SelectedSite As String = ""
    Public _SelectedName As String = ""
    Public ReadOnly Property SelectedSite() As String
        Get
            Return _SelectedSite
        End Get
    End Property

    Public ReadOnly Property SelectedSiteName() As String
        Get
            Return _SelectedName
        End Get
    End Property

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
    End Sub


    Private Sub Select_Website_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadSites()
        Try
            ' The font is applied only when the stored family name is longer than 3 characters;
            ' any exception while reading the settings or building the font is caught, and the
            ' form keeps its current font.
            If My.Settings.fontfamily.ToString.Length > 3 Then
                Dim f1 As New Font(My.Settings.fontfamily.ToString, My.Settings.fontsize, FontStyle.Regular)
                Me.Font = f1
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadSites()
        If My.Settings.passencrypted = True Then
        End If
        ' Each slot has its own Try, so an exception reading one slot only skips that slot. For
        ' example, a Nothing URL in slot 3 makes .Length throw, yet slots 1, 2 and 4 to 10 are
        ' still added.
        Try
            If My.Settings.WebsiteURL.Length > 0 Then
                ' Username and password travel with the SiteSetting, but only URL and name are
                ' copied to the grid.
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL, .SiteUsername = My.Settings.UserName, .SitePassword = My.Settings.Password, .SiteName = My.Settings.WebsiteName})
            End If
        Catch ex As Exception

        End Try

        Try
            If My.Settings.WebsiteURL2.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL2, .SiteUsername = My.Settings.UserName2, .SitePassword = My.Settings.Password2, .SiteName = My.Settings.WebsiteName2})
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL3.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL3, .SiteUsername = My.Settings.UserName3, .SitePassword = My.Settings.Password3, .SiteName = My.Settings.WebsiteName3})
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL4.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL4, .SiteUsername = My.Settings.UserName4, .SitePassword = My.Settings.Password4, .SiteName = My.Settings.WebsiteName4})
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL5.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL5, .SiteUsername = My.Settings.UserName5, .SitePassword = My.Settings.Password5, .SiteName = My.Settings.WebsiteName5})
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL6.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL6, .SiteUsername = My.Settings.UserName6, .SitePassword = My.Settings.Password6, .SiteName = My.Settings.WebsiteName6})
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL7.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL7, .SiteUsername = My.Settings.UserName7, .SitePassword = My.Settings.Password7, .SiteName = My.Settings.WebsiteName7})
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL8.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL8, .SiteUsername = My.Settings.UserName8, .SitePassword = My.Settings.Password8, .SiteName = My.Settings.WebsiteName8})
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL9.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL9, .SiteUsername = My.Settings.UserName9, .SitePassword = My.Settings.Password9, .SiteName = My.Settings.WebsiteName9})
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL10.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL10, .SiteUsername = My.Settings.UserName10, .SitePassword = My.Settings.Password10, .SiteName = My.Settings.WebsiteName10})
            End If
        Catch ex As Exception

        End Try

        ' only display https and localhost sites
        Dim SiteTable As New DataTable("SiteList")
        ' Column order matters: the double-click handler reads cell 0 as the URL and cell 1 as the
        ' name.
        SiteTable.Columns.Add("SiteURL")
        SiteTable.Columns.Add("SiteName")
        For Each sat In Sites
            If sat.SiteURL.ToString.ToLower.StartsWith("https://") Then
                Dim siterow = SiteTable.NewRow
                siterow("SiteURL") = sat.SiteURL
                siterow("SiteName") = sat.SiteName
                SiteTable.Rows.Add(siterow)
            ElseIf sat.SiteURL.ToString.ToLower.Contains("localhost") Then
                Dim siterow = SiteTable.NewRow
                siterow("SiteURL") = sat.SiteURL
                siterow("SiteName") = sat.SiteName
                SiteTable.Rows.Add(siterow)
            End If
        Next
        DG_SiteList.DataSource = SiteTable
    End Sub
    Private Sub DG_SiteList_DoubleClick(sender As Object, e As EventArgs) Handles DG_SiteList.DoubleClick
        ' Exactly one selected row is required; with none or several, the dialog stays open and
        ' the results are unchanged.
        If DG_SiteList.SelectedRows.Count = 1 Then
            ' The cell's Object value is converted implicitly to String.
            _SelectedSite = DG_SiteList.SelectedRows.Item(0).Cells.Item(0).Value
            _SelectedName = DG_SiteList.SelectedRows.Item(0).Cells.Item(1).Value
            Me.Close()
        Else
            Return
        End If
    End Sub
End Class
