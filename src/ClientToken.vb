''' <summary>
''' Token issued by GetClientToken: the random d sent with that request and the Guid returned for
''' it. Every later API 1.0 call sends both back.
''' </summary>
Public Class ClientToken

    Private _RandomInt As Int32
    Public ReadOnly Property RandomInt() As Int32
        Get
            Return _RandomInt
        End Get
    End Property

    Private _Guid As Guid
    Public ReadOnly Property Guid() As Guid
        Get
            Return _Guid
        End Get
    End Property

    Public Sub New(RandomInt As Int32, Guid As Guid)
        Me._RandomInt = RandomInt
        Me._Guid = Guid
    End Sub
End Class
