' Holds the outcome of checking an XML document: a pass flag and a message explaining a failure.
Namespace XmlHelper
Public Class ApiValidationResult

    Private _IsValid As Boolean
    ''' <summary>
    ''' Starts as False, and ValidateXmlFormat leaves Message as Nothing when it passes.
    ''' </summary>
    Public Property IsValid() As Boolean
        Get
            Return _IsValid
        End Get
        Set(ByVal value As Boolean)
            _IsValid = value
        End Set
    End Property

    Private _Message As String
    Public Property Message() As String
        Get
            Return _Message
        End Get
        Set(ByVal value As String)
            _Message = value
        End Set
    End Property
End Class
End Namespace
