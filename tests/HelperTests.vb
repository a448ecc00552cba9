''' <summary>
''' The XmlHelper rules that the batch conversion rests on.
''' </summary>
Public Class HelperTests

    <Fact>
    Public Sub FillDataRowFromNode_ConvertsEachAttributeByItsColumnType()
        Dim table As New DataTable()
        table.Columns.Add("Text", GetType(String))
        table.Columns.Add("Count", GetType(Integer))
        For Each column As String In {"Day", "Stamp", "BadDay"}
            table.Columns.Add(column, GetType(Date))
        Next
        For Each column As String In {"Amount", "Percent", "Empty"}
            table.Columns.Add(column, GetType(Decimal))
        Next
        For Each column As String In {"Yes", "Word"}
            table.Columns.Add(column, GetType(Boolean))
        Next
        Dim document As New XmlDocument()
        ' Each attribute exercises one conversion rule. Other has no column yet, so it is skipped.
        document.LoadXml("<Row Text='a&#9;b' Day='2026-11-02' Stamp='11/2/2026 3:04:05 PM' BadDay='2026/11/02' Amount='12.5' Percent='12.5%' Empty='' Yes='y' Word='Yes' Count='12a' Other='x'/>")
        Dim row As DataRow = table.NewRow()

        XmlHelper.Helper.FillDataRowFromNode(row, document.DocumentElement)

        Assert.Equal(Of Object)("ab", row("Text"))
        ' The tab is stripped both in the row and in the source attribute, so the call rewrites
        ' the node it reads.
        Assert.Equal("ab", document.DocumentElement.GetAttribute("Text"))
        Assert.Equal(Of Object)(#11/2/2026#, row("Day"))
        Assert.Equal(Of Object)(#11/2/2026 3:04:05 PM#, row("Stamp"))
        ' The ISO date and the "M/d/yyyy h:mm:ss tt" stamp both parse, but the slash form
        ' "2026/11/02" gives DBNull.
        Assert.Equal(Of Object)(DBNull.Value, row("BadDay"))
        Assert.Equal(Of Object)(12.5D, row("Amount"))
        ' A percent sign divides the value by 100: "12.5%" becomes 0.125.
        Assert.Equal(Of Object)(0.125D, row("Percent"))
        Assert.Equal(Of Object)(0D, row("Empty"))
        Assert.Equal(Of Object)(True, row("Yes"))
        ' "y" reads as True, but "Yes" reads as False.
        Assert.Equal(Of Object)(False, row("Word"))
        ' The unparseable integer "12a" becomes 0, and the empty decimal becomes 0 rather than
        ' DBNull.
        Assert.Equal(Of Object)(0, row("Count"))

        table.Columns.Add("Other", GetType(Guid))
        ' Once Other has a Guid column, its value "x" makes the call throw ApplicationException.
        Assert.Throws(Of ApplicationException)(Sub() XmlHelper.Helper.FillDataRowFromNode(table.NewRow(), document.DocumentElement))
        Assert.Throws(Of ArgumentNullException)(Sub() XmlHelper.Helper.FillDataRowFromNode(Nothing, document.DocumentElement))
    End Sub

    <Fact>
    Public Sub ValidateXmlFormat_AcceptsOnlyADeclarationAndAGLExportRoot()
        Dim result As XmlHelper.ApiValidationResult = XmlHelper.Helper.ValidateXmlFormat(Nothing)
        Assert.False(result.IsValid)
        Assert.Equal("XML Document does not have an instance of an object", result.Message)

        Dim document As New XmlDocument()
        document.LoadXml("<?xml version='1.0'?><GLExport/>")
        Assert.True(XmlHelper.Helper.ValidateXmlFormat(document).IsValid)

        document.LoadXml("<GLExport/>")
        ' A GLExport root without an XML declaration is rejected.
        Assert.False(XmlHelper.Helper.ValidateXmlFormat(document).IsValid)

        document.LoadXml("<?xml version='1.0'?><PsaError>Denied</PsaError>")
        result = XmlHelper.Helper.ValidateXmlFormat(document)
        Assert.False(result.IsValid)
        ' For a PsaError root, the message starts with the error text and then adds the XML
        ' contents.
        Assert.StartsWith("Error message: Denied", result.Message)
        Assert.Contains("XML contents: ", result.Message)

        document.LoadXml("<?xml version='1.0'?><Big>" & New String("x"c, 5000) & "</Big>")
        ' Long contents are cut short and end in "...".
        Assert.EndsWith(New String("x"c, 10) & "...", XmlHelper.Helper.ValidateXmlFormat(document).Message)
    End Sub
End Class
