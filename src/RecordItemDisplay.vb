''' <summary>
''' The item number and description that a GL line takes to the accounting system.
''' </summary>
Public Class RecordItemDisplay

    Private _ItemNumber As String = String.Empty
    ''' <summary>
    ''' The accounting package's item number, else the line's item id, else the default item id.
    ''' </summary>
    Public ReadOnly Property ItemNumber() As String
        Get
            Return _ItemNumber
        End Get
    End Property

    Private _Description As String = String.Empty
    ''' <summary>
    ''' The memo on a summarised line (summaryOnly "1"), which carries the text there; else "", and
    ''' the line keeps its own description.
    ''' </summary>
    Public ReadOnly Property Description() As String
        Get
            Return _Description
        End Get
    End Property

    Public Sub New(defaultItemID As String, itemID As String, glTypeID As String, memo As String, accountingPackage As PSAAccountingPackageClass, summaryOnly As String)
        If accountingPackage.ItemNumber <> String.Empty Then
            Me._ItemNumber = accountingPackage.ItemNumber
        ElseIf itemID <> String.Empty Then
            Me._ItemNumber = itemID
        Else
            Me._ItemNumber = defaultItemID
        End If

        If summaryOnly = "1" Then
            Me._Description = memo
        End If
    End Sub
End Class
