''' <summary>
''' The datasets and export options built from one GL batch.
''' </summary>
Public Class Batch

    ''' <summary>
    ''' Every property starts as Nothing until set. The example program reads GLExportInfo and all
    ''' three datasets without null checks, so a batch handed to it must have all four filled.
    ''' </summary>
    Private _GLExportInfo As GLExportInfo
    Public Property GLExportInfo() As GLExportInfo
        Get
            Return _GLExportInfo
        End Get
        Set(value As GLExportInfo)
            _GLExportInfo = value
        End Set
    End Property

    ''' <summary>
    ''' PSAInvoice rows are what the example validates and where it takes the invoice number for the
    ''' paid-amount update.
    ''' </summary>
    Private _InvoiceDataset As PSAInvoice
    Public Property InvoiceDataset() As PSAInvoice
        Get
            Return _InvoiceDataset
        End Get
        Set(value As PSAInvoice)
            _InvoiceDataset = value
        End Set
    End Property

    Private _ExpenseDataset As PSAExpense
    Public Property ExpenseDataset() As PSAExpense
        Get
            Return _ExpenseDataset
        End Get
        Set(value As PSAExpense)
            _ExpenseDataset = value
        End Set
    End Property

    ''' <summary>
    ''' The purchase lines the example prints come from this dataset's PurchaseDetail table.
    ''' </summary>
    Private _InventoryDataset As PSAInventory
    Public Property InventoryDataset() As PSAInventory
        Get
            Return _InventoryDataset
        End Get
        Set(value As PSAInventory)
            _InventoryDataset = value
        End Set
    End Property
End Class
