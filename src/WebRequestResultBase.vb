' Holds a web request outcome that is fixed at construction, since every property is read-only
' over a private field. The constructor overloads all forward to the four-argument one, which
' fills in Nothing for any exception or client token not given. IsError is derived from the
' message rather than stored.
Imports System.Xml

Public Class WebRequestResultBase
    Implements IWebRequestResult

    Private _XmlDoc As XmlDocument
    Public ReadOnly Property XmlDoc() As XmlDocument Implements IWebRequestResult.XmlDoc
        Get
            Return _XmlDoc
        End Get
    End Property

    Private _ErrorMessage As String
    Public ReadOnly Property ErrorMessage() As String Implements IWebRequestResult.ErrorMessage
        Get
            Return _ErrorMessage
        End Get
    End Property

    Public ReadOnly Property IsError() As Boolean Implements IWebRequestResult.IsError
        Get
            ' VB string comparison treats Nothing as empty, so the parameterless constructor gives
            ' IsError False. Any non-empty message, even a single space, counts as an error.
            Return _ErrorMessage <> String.Empty
        End Get
    End Property

    Private _ClientToken As ClientToken
    Public ReadOnly Property ClientToken() As ClientToken Implements IWebRequestResult.ClientToken
        Get
            Return _ClientToken
        End Get
    End Property

    Private _Exception As Exception
    Public ReadOnly Property Exception() As Exception Implements IWebRequestResult.Exception
        Get
            Return _Exception
        End Get
    End Property

    Public Sub New()

    End Sub

    Public Sub New(oXmlDoc As XmlDocument, oErrorMessage As String)
        Me.New(oXmlDoc, oErrorMessage, Nothing, Nothing)
    End Sub

    Public Sub New(oXmlDoc As XmlDocument, oErrorMessage As String, oClientToken As ClientToken)
        Me.New(oXmlDoc, oErrorMessage, Nothing, oClientToken)
    End Sub

    Public Sub New(oXmlDoc As XmlDocument, oErrorMessage As String, oException As Exception)
        Me.New(oXmlDoc, oErrorMessage, oException, Nothing)
    End Sub

    ''' <summary>
    ''' Nothing is checked here, so a Nothing document or message is kept as given.
    ''' </summary>
    Public Sub New(oXmlDoc As XmlDocument, oErrorMessage As String, oException As Exception, oClientToken As ClientToken)
        Me._XmlDoc = oXmlDoc
        Me._ErrorMessage = oErrorMessage
        Me._ClientToken = oClientToken
        Me._Exception = oException
    End Sub
End Class
