Imports System.Text.RegularExpressions

''' <summary>
''' Builds a line's job number from the JobNumberFormat setting, in which each {Name} stands for a
''' value: {JobNumber}, {SupplierCardPrefix}, {ProjectName} (the text before the first project
''' name delimiter) or any other column of the row.
''' </summary>
Public Class JobNumberColumns

    Public Enum TransactionType
        Invoice
        Expense
        Purchase
    End Enum

    ''' <summary>
    ''' An empty format gives the job number unchanged. A {Column} that the row's table lacks
    ''' becomes "".
    ''' </summary>
    Public Function BuildJobNumber(format As String, projectNameDelimiter As String, row As DataRow, jobNumber As String, supplierCardPrefix As String, transactionType As TransactionType) As String
        If String.IsNullOrEmpty(format) Then
            Return jobNumber
        End If

        Return Regex.Replace(format, "\{(\w+)\}",
            Function(m As Match) As String
                Select Case m.Groups(1).Value
                    Case "JobNumber"
                        Return jobNumber
                    Case "SupplierCardPrefix"
                        Return supplierCardPrefix
                    Case "ProjectName"
                        Dim projectName As String = GetColumnText(row, "ProjectName")
                        If Not String.IsNullOrEmpty(projectNameDelimiter) AndAlso projectName.Contains(projectNameDelimiter) Then
                            Return projectName.Substring(0, projectName.IndexOf(projectNameDelimiter))
                        End If
                        Return projectName
                    Case Else
                        Return GetColumnText(row, m.Groups(1).Value)
                End Select
            End Function)
    End Function

    ''' <summary>
    ''' The column's value as text, or "" where the row's table has no such column or it is DBNull.
    ''' </summary>
    Friend Shared Function GetColumnText(row As DataRow, columnName As String) As String
        If Not row.Table.Columns.Contains(columnName) OrElse row.IsNull(columnName) Then
            Return String.Empty
        End If
        Return row(columnName).ToString()
    End Function
End Class
