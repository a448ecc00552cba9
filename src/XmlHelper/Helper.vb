' Shared, stateless XML helpers. They find a child node by name, copy node attributes into typed
' DataRow columns, check a document's top-level shape, collect named children, flatten line breaks
' and encrypt a password. ValidateXmlFormat calls GetXMLDocError for its failure text, and the
' other helpers stand alone.
Imports System.Text

Imports System.Xml

Namespace XmlHelper
Public Class Helper

    Public Shared Function GetXmlNodeFromList(ByVal nodeName As String, ByVal childNodeList As XmlNodeList) As XmlNode
        Return GetXmlNodeFromList(nodeName, childNodeList, True)
    End Function

    Public Shared Function GetXmlNodeFromList(ByVal nodeName As String, ByVal childNodeList As XmlNodeList, ByVal throwExceptionIfNotFound As Boolean) As XmlNode
        ' A name of only whitespace counts as empty and is rejected.
        If String.IsNullOrEmpty(nodeName.Trim()) Then
            Throw New ArgumentNullException("nodeName")
        End If

        If IsNothing(childNodeList) Then
            Throw New ArgumentNullException("childNodeList")
        End If

        Dim oChildNode As XmlNode = Nothing

        ' The match is exact and case-sensitive, and the first match wins, so later nodes with the
        ' same name are ignored.
        For Each oNode As XmlNode In childNodeList
            If oNode.Name = nodeName Then
                oChildNode = oNode
                Exit For
            End If
        Next

        ' With the flag off, a missing node comes back as Nothing for the caller to test.
        If throwExceptionIfNotFound AndAlso IsNothing(oChildNode) Then
            Throw New InvalidOperationException("Could not find node with name '" & nodeName & "'.")
        End If

        Return oChildNode
    End Function

    Public Shared Sub FillDataRowFromNode(oDataRow As DataRow, oNode As XmlNode)
        If IsNothing(oDataRow) Then
            Throw New ArgumentNullException("oDataRow")
        End If

        If IsNothing(oNode) Then
            Throw New ArgumentNullException("oNode")
        End If

        Dim provider As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture

        ' Each attribute goes into the column of the same name, converted to that column's type.
        For Each oChildNode As XmlAttribute In oNode.Attributes

            If oChildNode.Value <> String.Empty Then
                ' Tabs are stripped from the attribute itself, so the source XML node is changed
                ' as well as the copied value.
                oChildNode.Value = oChildNode.Value.Replace(vbTab, String.Empty)

            End If

            ' The DataColumnCollection name indexer returns Nothing for an unknown name, which is
            ' how attributes without a column are skipped.
            If Not oDataRow.Table.Columns(oChildNode.Name) Is Nothing Then
                Dim value = Nothing

                ' Dispatch is on the short type name, so a column of any type outside these five
                ' throws, even for an empty attribute.
                Select Case oDataRow.Table.Columns(oChildNode.Name).DataType.Name
                    Case GetType(String).Name
                        value = oChildNode.Value

                    Case GetType(DateTime).Name
                        Try
                            ' Tries year-month-day first, then month/day/year with 12-hour time.
                            ' Text matching neither format, including empty text, stores DBNull.
                            value = DateTime.ParseExact(oChildNode.Value, "yyyy-MM-dd", provider)
                        Catch ex As FormatException
                            Try
                                value = DateTime.ParseExact(oChildNode.Value, "M/d/yyyy h:mm:ss tt", provider)
                            Catch ex2 As FormatException
                                value = DBNull.Value
                            End Try
                        End Try
                    Case GetType(Integer).Name
                        If oChildNode.Value <> String.Empty Then
                            ' Any letter, as in "12a", turns the value into 0, and empty becomes 0
                            ' too, both written back to the attribute. Other non-digits such as
                            ' "1.5" still reach Convert.ToInt32 and throw FormatException.
                            For Each c As Char In oChildNode.Value
                                If Char.IsLetter(c) Then
                                    oChildNode.Value = "0"
                                    Exit For
                                End If
                            Next
                        Else
                            oChildNode.Value = "0"
                        End If
                        value = Convert.ToInt32(oChildNode.Value)
                    Case GetType(Decimal).Name
                        If (oChildNode.Value = String.Empty) Then
                            ' Empty stores 0, and "15%" becomes 15 / 100 = 0.15. Other text is
                            ' parsed with the invariant culture, so the decimal separator must be
                            ' a period.
                            value = 0

                        ElseIf oChildNode.Value.Contains("%") Then
                            ' divide the number by 100
                            value = (Convert.ToDecimal(oChildNode.Value.Replace("%", String.Empty), provider) / 100D)

                        Else
                            value = Convert.ToDecimal(oChildNode.Value, provider)
                        End If

                    Case GetType(Boolean).Name
                        ' Only "Y" or "y" gives True, and anything else, including empty, gives
                        ' False.
                        If UCase(oChildNode.Value) = "Y" Then
                            value = True
                        Else
                            value = False
                        End If

                    Case Else
                        Throw New ApplicationException("Type is not expected")
                End Select

                oDataRow(oChildNode.Name) = value
            End If
        Next
    End Sub

    Public Shared Function ValidateXmlFormat(xmlDoc As XmlDocument) As ApiValidationResult
        Dim result = New ApiValidationResult()
        If IsNothing(xmlDoc) Then
            result.IsValid = False
            result.Message = "XML Document does not have an instance of an object"

        ElseIf xmlDoc.ChildNodes.Count <> 2 OrElse xmlDoc.SelectSingleNode("GLExport") Is Nothing Then
            result.IsValid = False
            result.Message = GetXMLDocError(xmlDoc)
        Else
            result.IsValid = True
        End If

        Return result
    End Function

    ''' <summary>
    ''' Builds a readable message from the document's text content, if any, followed by its trimmed
    ''' markup or a note that there was none.
    ''' </summary>
    Private Shared Function GetXMLDocError(xmlDoc As XmlDocument) As String
        Dim message = New StringBuilder()
        If xmlDoc IsNot Nothing Then

            If Not String.IsNullOrEmpty(xmlDoc.InnerText) Then
                message.Append("Error message: ")
                message.Append(xmlDoc.InnerText)
                message.Append(" ")
                message.AppendLine()
                message.AppendLine()

            End If
            Dim xmlContents = String.Empty

            Dim maxChars = 4000
            ' A 5000-character body keeps its first 4000 characters plus "...", while one of
            ' exactly 4000 is kept whole.
            If xmlDoc.InnerXml.Trim().Length > maxChars Then
                xmlContents = xmlDoc.InnerXml.Trim().Substring(0, maxChars) & "..."

            Else
                xmlContents = xmlDoc.InnerXml.Trim()
            End If

            If xmlContents = String.Empty Then
                message.Append("No XML content returned.")
            Else
                message.AppendLine("XML contents: ")
                message.Append(xmlContents)
            End If
        End If
        Return message.ToString()
    End Function

    ''' <summary>
    ''' Collects the direct children whose names appear in requiredNodes, keyed by name, and stops
    ''' once all are found. A result smaller than the list means some were missing.
    ''' </summary>
    Public Shared Function ValidateRequiredNodes(node As XmlNode, requiredNodes As String()) As Dictionary(Of String, XmlNode)
        Dim requiredNodesFound = New Dictionary(Of String, XmlNode)()
        For Each child As XmlNode In node.ChildNodes
            Dim requiredNode As String
            For Each requiredNode In requiredNodes
                If child.Name = requiredNode Then
                    ' Add throws ArgumentException if a second child with an already found name
                    ' appears before the search stops, or if requiredNodes repeats a name.
                    requiredNodesFound.Add(requiredNode, child)
                End If
            Next

            If requiredNodes.Length = requiredNodesFound.Count Then

                Exit For
            End If
        Next
        Return requiredNodesFound
    End Function

    Public Shared Function RemoveNewLines(value As String) As String
        ' A Nothing value gives an empty string. CRLF is replaced before lone CR and LF, so it
        ' becomes one space rather than two, and literal "&#10;" text is flattened too.
        Dim oNewValue As New System.Text.StringBuilder(value)
        oNewValue.Replace("&#10;", " ")
        oNewValue.Replace(vbCrLf, " ")
        oNewValue.Replace(vbCr, " ")
        oNewValue.Replace(vbLf, " ")
        Return oNewValue.ToString()
    End Function

    ''' <summary>
    ''' Encrypts the password with AES, key and IV both the 16 bytes of the Guid given as key, so
    ''' that only the service that issued that Guid can read it. Returns hexadecimal text, which
    ''' needs no escaping in a query string.
    ''' </summary>
    Public Shared Function EncryptPassword(key As String, password As String) As String
        ' New Guid throws FormatException for text that is not a Guid. Aes.Create defaults to CBC
        ' with PKCS7 padding, so a 5-byte password yields one 16-byte block, which is 32 hex
        ' characters.
        Dim keyBytes As Byte() = New Guid(key).ToByteArray()
        Using aes As System.Security.Cryptography.Aes = System.Security.Cryptography.Aes.Create()
            Using encryptor = aes.CreateEncryptor(keyBytes, keyBytes)
                Dim passwordBytes As Byte() = Encoding.UTF8.GetBytes(password)
                Return Convert.ToHexString(encryptor.TransformFinalBlock(passwordBytes, 0, passwordBytes.Length))
            End Using
        End Using
    End Function
End Class
End Namespace
