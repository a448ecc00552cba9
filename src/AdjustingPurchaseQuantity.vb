''' <summary>
''' A purchase line's quantity and cost, adjusted by the same rule as invoice lines.
''' </summary>
Public Class AdjustingPurchaseQuantity

    Private _Quantity As Decimal
    Public ReadOnly Property Quantity() As Decimal
        Get
            Return _Quantity
        End Get
    End Property

    Private _ItemCost As Decimal
    Public ReadOnly Property ItemCost() As Decimal
        Get
            Return _ItemCost
        End Get
    End Property

    Private _Total As Decimal
    Public ReadOnly Property Total() As Decimal
        Get
            Return _Total
        End Get
    End Property

    ''' <summary>
    ''' The three values are balanced by AdjustingInvoiceQuantity and copied back out. For example,
    ''' quantity 0, cost 5 and total 12 give Quantity 1, ItemCost 12 and Total 12. Quantity 4, cost
    ''' 3 and total 13 give ItemCost 3.25.
    ''' </summary>
    Public Sub New(itemID As String, quantity As Decimal, cost As Decimal, total As Decimal)
        Dim adjusted As New AdjustingInvoiceQuantity(itemID, quantity, cost, total)
        Me._Quantity = adjusted.Quantity
        Me._ItemCost = adjusted.ItemPrice
        Me._Total = adjusted.Total
    End Sub
End Class
