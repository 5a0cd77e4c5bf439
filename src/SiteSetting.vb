''' <summary>
''' Holds one configured website: its address, display name, and login username and password. Each
''' value sits in a private field that starts as an empty string, so an unset property reads as ""
''' rather than Nothing. Select_Website builds one of these per non-empty settings slot.
''' </summary>
Public Class SiteSetting
    Private _SiteURL As String = ""
    Private _SiteUsername As String = ""
    Private _SitePassword As String = ""
    Private _SiteName As String = ""

    Public Property SiteURL() As String
        Get
            Return _SiteURL
        End Get
        Set(value As String)
            _SiteURL = value
        End Set
    End Property

    Public Property SiteName() As String
        Get
            Return _SiteName
        End Get
        Set(value As String)
            _SiteName = value
        End Set
    End Property

    Public Property SiteUsername() As String
        Get
            Return _SiteUsername
        End Get
        Set(value As String)
            _SiteUsername = value
        End Set
    End Property

    Public Property SitePassword() As String
        Get
            Return _SitePassword
        End Get
        Set(value As String)
            _SitePassword = value
        End Set
    End Property
End Class
