''' <summary>
''' Gathers the connection and account values for web requests in one object built by a single
''' constructor. Only Password and PtPass can change afterwards, and every other value is fixed once
''' constructed.
''' </summary>
Public Class WebRequestSettings

    ''' <summary>
    ''' These String.Empty defaults never survive construction, because the only constructor
    ''' overwrites every field, with Nothing if that is what is passed.
    ''' </summary>
    Private _Username As String = String.Empty
    Public ReadOnly Property Username() As String
        Get
            Return _Username
        End Get
    End Property

    Private _Password As String = String.Empty
    ''' <summary>
    ''' Writable, unlike the username, URL and keys, so a caller can replace it after construction.
    ''' </summary>
    Public Property Password() As String
        Get
            Return _Password
        End Get
        Set(value As String)
            _Password = value
        End Set
    End Property

    Private _apiversion As String = String.Empty
    Public ReadOnly Property APIVersion() As String
        Get
            Return _apiversion
        End Get
    End Property

    Private _publicapikey As String = String.Empty
    Public ReadOnly Property PublicAPIKey() As String
        Get
            Return _publicapikey
        End Get
    End Property

    Private _privateapikey As String = String.Empty
    Public ReadOnly Property PrivateAPIKey() As String
        Get
            Return _privateapikey
        End Get
    End Property

    Private _ServerURL As String = String.Empty
    Public ReadOnly Property ServerURL() As String
        Get
            Return _ServerURL
        End Get
    End Property

    Private _CompanyName As String = String.Empty
    Public ReadOnly Property CompanyName() As String
        Get
            Return _CompanyName
        End Get
    End Property

    Private _PtPass As String = String.Empty
    Public Property PtPass() As String
        Get
            Return _PtPass
        End Get
        Set(value As String)
            _PtPass = value
        End Set
    End Property

    ''' <summary>
    ''' The parameter order differs from the field order (PtPass comes before the two keys, and
    ''' APIVersion is last), so positional callers must follow this signature exactly.
    ''' </summary>
    Public Sub New(Username As String, Password As String, ServerURL As String, CompanyName As String, PtPass As String, PublicAPIKey As String, PrivateAPIKey As String, APIVersion As String)
        Me._Username = Username
        Me._Password = Password
        Me._ServerURL = ServerURL
        Me._CompanyName = CompanyName
        Me._PtPass = PtPass
        Me._publicapikey = PublicAPIKey
        Me._privateapikey = PrivateAPIKey
        Me._apiversion = APIVersion
    End Sub
End Class
