''' <summary>
''' The options on a GLExport root. The Export flags can be replaced after construction; the
''' others are fixed by the constructor.
''' </summary>
Public Class GLExportInfo

    Private _CogsOption As Boolean
    Public ReadOnly Property CogsOption() As Boolean
        Get
            Return _CogsOption
        End Get
    End Property

    Private _SalesTaxOption As Boolean
    Public ReadOnly Property SalesTaxOption() As Boolean
        Get
            Return _SalesTaxOption
        End Get
    End Property

    Private _SalesTaxGroupsOption As Boolean
    Public ReadOnly Property SalesTaxGroupsOption() As Boolean
        Get
            Return _SalesTaxGroupsOption
        End Get
    End Property

    Private _InventoryPostOption As Boolean
    Public ReadOnly Property InventoryPostOption() As Boolean
        Get
            Return _InventoryPostOption
        End Get
    End Property

    ''' <summary>
    ''' ExpenseAsBillOption is one of the two values the example program prints for each batch, next
    ''' to GLBatchID.
    ''' </summary>
    Private _ExpenseAsBillOption As Boolean
    Public ReadOnly Property ExpenseAsBillOption() As Boolean
        Get
            Return _ExpenseAsBillOption
        End Get
    End Property

    Private _ExpenseSummaryOption As Boolean
    Public ReadOnly Property ExpenseSummaryOption() As Boolean
        Get
            Return _ExpenseSummaryOption
        End Get
    End Property

    ''' <summary>
    ''' The three Export flags are the only members that can change after construction. Code holding
    ''' this object can switch an export kind on or off without rebuilding it.
    ''' </summary>
    Private _ExportInvoices As Boolean
    Public Property ExportInvoices() As Boolean
        Get
            Return _ExportInvoices
        End Get
        Set(value As Boolean)
            _ExportInvoices = value
        End Set
    End Property

    Private _ExportExpenses As Boolean
    Public Property ExportExpenses() As Boolean
        Get
            Return _ExportExpenses
        End Get
        Set(value As Boolean)
            _ExportExpenses = value
        End Set
    End Property

    Private _ExportInventory As Boolean
    Public Property ExportInventory() As Boolean
        Get
            Return _ExportInventory
        End Get
        Set(value As Boolean)
            _ExportInventory = value
        End Set
    End Property

    ''' <summary>
    ''' GLBatchID is fixed by the constructor and printed by the example for each created batch.
    ''' </summary>
    Private _GLBatchID As String
    Public ReadOnly Property GLBatchID() As String
        Get
            Return _GLBatchID
        End Get
    End Property

    ''' <summary>
    ''' All ten parameters are positional, and nine of them are Boolean. Passing two flags in
    ''' swapped order still compiles and silently stores the wrong options. Every field is assigned
    ''' here, so none keeps its default value.
    ''' </summary>
    Public Sub New(CogsOption As Boolean, SalesTaxOption As Boolean, SalesTaxGroupsOption As Boolean, InventoryPostOption As Boolean, ExpenseAsBillOption As Boolean, ExpenseSummaryOption As Boolean, ExportInvoices As Boolean, ExportExpenses As Boolean, ExportInventory As Boolean, GLBatchID As String)
        Me._CogsOption = CogsOption
        Me._SalesTaxOption = SalesTaxOption
        Me._SalesTaxGroupsOption = SalesTaxGroupsOption
        Me._InventoryPostOption = InventoryPostOption
        Me._ExpenseAsBillOption = ExpenseAsBillOption
        Me._ExpenseSummaryOption = ExpenseSummaryOption
        Me._ExportInvoices = ExportInvoices
        Me._ExportExpenses = ExportExpenses
        Me._ExportInventory = ExportInventory
        Me._GLBatchID = GLBatchID
    End Sub
End Class
