' Describes a read-only view of a web request outcome: XML, error state, client token and
' exception.
Imports System.Xml

Public Interface IWebRequestResult
    ReadOnly Property XmlDoc() As XmlDocument
    ReadOnly Property IsError() As Boolean
    ReadOnly Property ErrorMessage() As String
    ReadOnly Property ClientToken() As ClientToken
    ReadOnly Property Exception() As Exception
End Interface
