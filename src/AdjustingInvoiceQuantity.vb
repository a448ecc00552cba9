''' <summary>
''' The accounting system needs quantity x price = total. A zero quantity becomes 1 at a price of
''' the total; otherwise a price that does not give the total becomes total / quantity. The total
''' stays as given.
''' </summary>
Public Class AdjustingInvoiceQuantity

    Private _Quantity As Decimal
    Public ReadOnly Property Quantity() As Decimal
        Get
            Return _Quantity
        End Get
    End Property

    Private _ItemPrice As Decimal
    Public ReadOnly Property ItemPrice() As Decimal
        Get
            Return _ItemPrice
        End Get
    End Property

    Private _Total As Decimal
    Public ReadOnly Property Total() As Decimal
        Get
            Return _Total
        End Get
    End Property

    Public Sub New(itemID As String, quantity As Decimal, itemPrice As Decimal, total As Decimal)
        Me._Quantity = quantity
        Me._ItemPrice = itemPrice
        Me._Total = total
        If quantity = 0 Then
            Me._Quantity = 1
            Me._ItemPrice = total
        ElseIf quantity * itemPrice <> total Then
            Me._ItemPrice = total / quantity
        End If
    End Sub
End Class
