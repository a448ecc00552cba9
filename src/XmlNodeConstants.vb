''' <summary>
''' Gathers the GLExport element name and related attribute and child names as string constants. The
''' nesting lets callers write paths like XmlNodeConstants.Nodes.GLExport.Properties.GLBatchID
''' instead of literals. Nothing here reads or checks a document.
''' </summary>
Public Class XmlNodeConstants

    Public Class Nodes

        Public Class GLExport
            ''' <summary>
            ''' ValidateXmlFormat spells this name as its own literal, so the two must be changed
            ''' together.
            ''' </summary>
            Public Const Name As String = "GLExport"
            ''' <summary>
            ''' XML names match case-sensitively, so any change in spelling or case here breaks
            ''' lookups that use these constants.
            ''' </summary>
            Public Class Properties
                Public Const CogsOption As String = "CogsOption"
                Public Const SalesTaxOption As String = "SalesTaxOption"
                Public Const SalesTaxGroupsOption As String = "SalesTaxGroupsOption"
                Public Const InventoryPostOption As String = "InventoryPostOption"
                Public Const ExpenseAsBillOption As String = "ExpenseAsBillOption"
                Public Const ExpenseSummaryOption As String = "ExpenseSummaryOption"
                Public Const ExportInvoices As String = "ExportInvoices"
                Public Const ExportExpenses As String = "ExportExpenses"
                Public Const ExportInventory As String = "ExportInventory"
                Public Const GLBatchID As String = "GLBatchID"
            End Class
            ''' <summary>
            ''' Child names grouped under GLExport, separate from its Properties.
            ''' </summary>
            Public Class Nodes
                Public Class Vendors
                    Public Const Name As String = "Vendors"
                End Class
                Public Class Customers
                    Public Const Name As String = "Customers"
                End Class
                Public Class Transactions
                    Public Const Name As String = "Transactions"
                End Class
                Public Class PurchaseTransactions
                    Public Const Name As String = "PurchaseTransactions"
                End Class
                Public Class ExpenseBills
                    Public Const Name As String = "ExpenseBills"
                End Class
                Public Class Expenses
                    Public Const Name As String = "Expenses"
                End Class
            End Class
        End Class
    End Class
End Class
