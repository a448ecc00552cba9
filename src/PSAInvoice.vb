''' <summary>
''' Typed dataset of the invoices in a GL export: transactions, their lines and their customers.
''' Relations are made without constraints.
''' </summary>
Public Class PSAInvoice
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Holds the same table object that InitClass adds to the dataset's Tables collection, so the
    ''' typed property and a lookup through Tables by name return one shared instance. Nothing in
    ''' this class reassigns it after construction.
    ''' </summary>
    Private tableTransaction As TransactionDataTable
    Private tableTransactionDetail As TransactionDetailDataTable
    Private tableCustomer As CustomerDataTable

    ''' <summary>
    ''' Builds the full schema before returning: three tables, then two relations. A caller can add
    ''' rows to Transaction, TransactionDetail and Customer right after New without further setup.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' BeginInit and EndInit bracket the schema work as one ISupportInitialize initialization
        ' of the DataSet. Tables and relations are in place once EndInit returns.
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub

    ''' <summary>
    ''' Returns the table object created in InitClass. Rows added through it are the same rows that
    ''' the Transaction_TransactionDetail and Transaction_Customer relations see as parents.
    ''' </summary>
    Public ReadOnly Property Transaction() As TransactionDataTable
        Get
            Return Me.tableTransaction
        End Get
    End Property

    ''' <summary>
    ''' The child side of Transaction_TransactionDetail. Its rows link to a transaction only through
    ''' a matching TransactionID Guid value.
    ''' </summary>
    Public ReadOnly Property TransactionDetail() As TransactionDetailDataTable
        Get
            Return Me.tableTransactionDetail
        End Get
    End Property

    ''' <summary>
    ''' The child side of Transaction_Customer. A customer row belongs to every transaction whose
    ''' KeyName string equals its own.
    ''' </summary>
    Public ReadOnly Property Customer() As CustomerDataTable
        Get
            Return Me.tableCustomer
        End Get
    End Property

    ''' <summary>
    ''' Order matters here: each table must be in this dataset's Tables collection before a
    ''' DataRelation naming its columns is added to Relations. A relation across tables in different
    ''' datasets, or in none, is rejected when it is added.
    ''' </summary>
    Private Sub InitClass()
        ' This name is the root name of the dataset when it is written or read as XML.
        Me.DataSetName = "PSAInvoice"
        ' Each typed table gets its columns from its own constructor. The column objects exist
        ' before the relation lines below read them through IDColumn, TransactionIDColumn and the
        ' two KeyNameColumn properties.
        Me.tableTransaction = New TransactionDataTable()
        MyBase.Tables.Add(Me.tableTransaction)
        Me.tableTransactionDetail = New TransactionDetailDataTable()
        MyBase.Tables.Add(Me.tableTransactionDetail)
        Me.tableCustomer = New CustomerDataTable()
        MyBase.Tables.Add(Me.tableCustomer)
        ' Links each transaction to its lines by Guid: the parent is Transaction.ID, the child is
        ' TransactionDetail.TransactionID, and both columns are Guid as a relation requires. With
        ' the last argument False, no unique constraint is placed on ID and no foreign-key
        ' constraint on TransactionID. A detail row can therefore carry a TransactionID that no
        ' transaction has, and two transactions may share an ID. For example, two parents with the
        ' same ID would both report the same detail rows from GetChildRows.
        Me.Relations.Add(New Global.System.Data.DataRelation("Transaction_TransactionDetail", New Global.System.Data.DataColumn() {Me.tableTransaction.IDColumn}, New Global.System.Data.DataColumn() {Me.tableTransactionDetail.TransactionIDColumn}, false))
        ' Makes Customer the child of Transaction on equal KeyName strings, again without
        ' constraints. Several transactions may share one KeyName, and several customer rows may
        ' match one transaction. GetChildRows on a transaction returns every customer row whose
        ' KeyName equals it, and an empty array when none does. Two customer rows with KeyName "A"
        ' under one transaction named "A" both come back.
        Me.Relations.Add(New Global.System.Data.DataRelation("Transaction_Customer", New Global.System.Data.DataColumn() {Me.tableTransaction.KeyNameColumn}, New Global.System.Data.DataColumn() {Me.tableCustomer.KeyNameColumn}, false))
    End Sub

    ''' <summary>
    ''' The Transaction table. The two flags that the engine sets only when it finds a fault,
    ''' IsPaymentTermNotFound and hasDuplicateCustomer, start False.
    ''' </summary>
    Public Class TransactionDataTable
        Inherits Global.System.Data.TypedTableBase(Of TransactionRow)

        ''' <summary>
        ''' One field per column, each set once in InitClass. The row class reads values through the
        ''' matching public Column properties, not by column name.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        Private columnCompanyName As Global.System.Data.DataColumn
        Private columnCompanyAccountNumber As Global.System.Data.DataColumn
        Private columnDocumentNumber As Global.System.Data.DataColumn
        Private columnDocumentDate As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnBillingTerms As Global.System.Data.DataColumn
        Private columnProjectName As Global.System.Data.DataColumn
        Private columnKeyName As Global.System.Data.DataColumn
        Private columnSalesTax As Global.System.Data.DataColumn
        Private columnTaxable As Global.System.Data.DataColumn
        Private columnIsCardIDTrancated As Global.System.Data.DataColumn
        Private columnIsDocumentNumberTruncated As Global.System.Data.DataColumn
        Private columnIsPaymentTermNotFound As Global.System.Data.DataColumn
        Private columnhasDuplicateCustomer As Global.System.Data.DataColumn
        Private columnIsValid As Global.System.Data.DataColumn
        Private columnErrorMessage As Global.System.Data.DataColumn

        ''' <summary>
        ''' The table name is set before InitClass adds the columns. It is the name under which the
        ''' dataset's Tables collection lists this table.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "Transaction"
            ' Column creation runs inside BeginInit and EndInit, the DataTable's
            ' ISupportInitialize pair, so the table's schema is completed as one initialization.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' The parent key of Transaction_TransactionDetail. It is a Guid column with no unique
        ''' constraint, so uniqueness of IDs depends on whoever fills the rows.
        ''' </summary>
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property CompanyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyName
            End Get
        End Property

        Public ReadOnly Property CompanyAccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyAccountNumber
            End Get
        End Property

        Public ReadOnly Property DocumentNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocumentNumber
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        ''' <summary>
        ''' BillingTerms is a plain string column. This table enforces no format, length or lookup
        ''' on it.
        ''' </summary>
        Public ReadOnly Property BillingTermsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillingTerms
            End Get
        End Property

        Public ReadOnly Property SalesTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesTax
            End Get
        End Property

        Public ReadOnly Property TaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxable
            End Get
        End Property

        Public ReadOnly Property IsCardIDTrancatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsCardIDTrancated
            End Get
        End Property

        Public ReadOnly Property IsDocumentNumberTruncatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsDocumentNumberTruncated
            End Get
        End Property

        ''' <summary>
        ''' Backs one of the two flags that start False on a new row. Reading it on a fresh row
        ''' returns False instead of throwing.
        ''' </summary>
        Public ReadOnly Property IsPaymentTermNotFoundColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsPaymentTermNotFound
            End Get
        End Property

        ''' <summary>
        ''' The column keeps the lower-case name hasDuplicateCustomer. XML element names and lookups
        ''' through Columns by name must use that exact spelling.
        ''' </summary>
        Public ReadOnly Property hasDuplicateCustomerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasDuplicateCustomer
            End Get
        End Property

        Public ReadOnly Property IsValidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsValid
            End Get
        End Property

        Public ReadOnly Property ErrorMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorMessage
            End Get
        End Property

        ''' <summary>
        ''' The parent column of Transaction_Customer. Matching against Customer.KeyName uses the
        ''' table's string comparison rules, and a transaction with a DBNull KeyName matches no
        ''' customer.
        ''' </summary>
        Public ReadOnly Property KeyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeyName
            End Get
        End Property

        ''' <summary>
        ''' Columns are added in this order, so their ordinals run from 0 for ID through 16 for
        ''' ErrorMessage. Code that reads this table by index, or writes it out column by column,
        ''' sees this sequence.
        ''' </summary>
        Private Sub InitClass()
            ' Every column here uses MappingType.Element, so each one becomes a child element of
            ' the Transaction row when the dataset is serialized to XML. None has an expression,
            ' and only two get a default value.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnCompanyName = New Global.System.Data.DataColumn("CompanyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyName)
            Me.columnCompanyAccountNumber = New Global.System.Data.DataColumn("CompanyAccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyAccountNumber)
            Me.columnDocumentNumber = New Global.System.Data.DataColumn("DocumentNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocumentNumber)
            ' A Date column. Values set through the row indexer are held as System.DateTime.
            Me.columnDocumentDate = New Global.System.Data.DataColumn("DocumentDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocumentDate)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnBillingTerms = New Global.System.Data.DataColumn("BillingTerms", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillingTerms)
            Me.columnProjectName = New Global.System.Data.DataColumn("ProjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjectName)
            ' KeyName is added with its Column property and the relation in the dataset's
            ' InitClass, as the shared string that links this table to Customer.
            Me.columnKeyName = New Global.System.Data.DataColumn("KeyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeyName)
            ' A Decimal column, so amounts are held without binary floating-point rounding. An
            ' unset SalesTax stays DBNull, and the typed getter throws on it.
            Me.columnSalesTax = New Global.System.Data.DataColumn("SalesTax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesTax)
            Me.columnTaxable = New Global.System.Data.DataColumn("Taxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxable)
            Me.columnIsCardIDTrancated = New Global.System.Data.DataColumn("IsCardIDTrancated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsCardIDTrancated)
            Me.columnIsDocumentNumberTruncated = New Global.System.Data.DataColumn("IsDocumentNumberTruncated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsDocumentNumberTruncated)
            ' The DefaultValue is set before the column is added. Every row made by
            ' NewTransactionRow then starts with False in this column.
            Me.columnIsPaymentTermNotFound = New Global.System.Data.DataColumn("IsPaymentTermNotFound", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            ' With this default, the IsPaymentTermNotFound getter on a new row returns False.
            ' Without it the cell would be DBNull, and the getter would raise
            ' StrongTypingException until something assigned a value.
            Me.columnIsPaymentTermNotFound.DefaultValue = CType(false,Boolean)
            MyBase.Columns.Add(Me.columnIsPaymentTermNotFound)
            ' Same pattern as IsPaymentTermNotFound: a Boolean column whose default is set before
            ' it joins the table.
            Me.columnhasDuplicateCustomer = New Global.System.Data.DataColumn("hasDuplicateCustomer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.columnhasDuplicateCustomer.DefaultValue = CType(false,Boolean)
            MyBase.Columns.Add(Me.columnhasDuplicateCustomer)
            ' IsValid has no default. On a new row it is DBNull, so reading the IsValid property
            ' before assigning it throws StrongTypingException. Taxable, IsCardIDTrancated and
            ' IsDocumentNumberTruncated behave the same way.
            Me.columnIsValid = New Global.System.Data.DataColumn("IsValid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsValid)
            ' ErrorMessage has no default either. Reading it on a row where nothing has been set
            ' throws rather than returning Nothing or an empty string.
            Me.columnErrorMessage = New Global.System.Data.DataColumn("ErrorMessage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorMessage)
        End Sub

        ''' <summary>
        ''' NewRow calls the NewRowFromBuilder override below, so the object it returns is a
        ''' TransactionRow and this cast succeeds. The row is detached: it does not appear in the
        ''' table until it is passed to Rows.Add.
        ''' </summary>
        Public Function NewTransactionRow() As TransactionRow
            Return CType(Me.NewRow,TransactionRow)
        End Function

        ''' <summary>
        ''' Called by the DataTable machinery each time a row is created, including by NewRow and
        ''' when rows are loaded. Returning the typed subclass is what lets TransactionRow's
        ''' properties be used on rows from this table.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TransactionRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base DataTable which row class this table produces.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TransactionRow)
        End Function
    End Class

    ''' <summary>
    ''' A row of the Transaction table.
    ''' </summary>
    Public Class TransactionRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Cached typed reference to the owning table, so each property can reach its column object
        ''' without casting Me.Table every time.
        ''' </summary>
        Private tableTransaction As TransactionDataTable

        ''' <summary>
        ''' Friend, so rows are created only through this assembly, in practice through the table's
        ''' NewRowFromBuilder. The builder passed in carries the table that the base constructor
        ''' assigns to Me.Table.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast succeeds because only TransactionDataTable's NewRowFromBuilder constructs
            ' this row class, and Me.Table is that table.
            Me.tableTransaction = CType(Me.Table,TransactionDataTable)
        End Sub

        ''' <summary>
        ''' Read and write go through the column object, not the name "ID". Renaming the column
        ''' changes the XML element but not this property.
        ''' </summary>
        Public Property ID() As Global.System.Guid
            Get
                ' Each getter in this class follows the same pattern. The indexer returns the cell
                ' as Object; DBNull or a value of the wrong type fails the CType with
                ' InvalidCastException, which is rethrown as StrongTypingException with the
                ' original exception as its inner exception.
                Try
                    Return CType(Me(Me.tableTransaction.IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    ' The message always says DBNull, but the same catch also handles any other
                    ' value that cannot convert to Guid.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning through the indexer sets the current value of the cell. On a row
                ' already in the table this raises the table's column-changing events; a detached
                ' row only stores the value.
                Me(Me.tableTransaction.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Getters for String columns throw on DBNull rather than returning Nothing. A caller that
        ''' needs to test for a missing value must check the cell, for example with IsNull on
        ''' CompanyNameColumn, before reading this property.
        ''' </summary>
        Public Property CompanyName() As String
            Get
                Try
                    Return CType(Me(Me.tableTransaction.CompanyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyName' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.CompanyNameColumn) = value
            End Set
        End Property

        Public Property CompanyAccountNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableTransaction.CompanyAccountNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyAccountNumber' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.CompanyAccountNumberColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The Transaction table and its detail rows each hold a DocumentNumber. This property
        ''' reads only the transaction's own copy.
        ''' </summary>
        Public Property DocumentNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableTransaction.DocumentNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocumentNumber' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.DocumentNumberColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tableTransaction.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.DescriptionColumn) = value
            End Set
        End Property

        Public Property BillingTerms() As String
            Get
                Try
                    Return CType(Me(Me.tableTransaction.BillingTermsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillingTerms' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.BillingTermsColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' An unset SalesTax is DBNull, so this getter throws instead of returning 0. Set it
        ''' explicitly, for example to 0D, when a transaction has no tax.
        ''' </summary>
        Public Property SalesTax() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTransaction.SalesTaxColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesTax' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.SalesTaxColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Taxable has no default, so a row must be given True or False before this getter is read.
        ''' </summary>
        Public Property Taxable() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTransaction.TaxableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Taxable' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.TaxableColumn) = value
            End Set
        End Property

        Public Property IsCardIDTrancated() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTransaction.IsCardIDTrancatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsCardIDTrancated' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.IsCardIDTrancatedColumn) = value
            End Set
        End Property

        Public Property IsDocumentNumberTruncated() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTransaction.IsDocumentNumberTruncatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsDocumentNumberTruncated' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.IsDocumentNumberTruncatedColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Because the column defaults to False, this getter returns False on any row that has not
        ''' been assigned, unless the cell is later set to DBNull.
        ''' </summary>
        Public Property IsPaymentTermNotFound() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTransaction.IsPaymentTermNotFoundColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsPaymentTermNotFound' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.IsPaymentTermNotFoundColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Same default as IsPaymentTermNotFound: False until something assigns True.
        ''' </summary>
        Public Property hasDuplicateCustomer() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTransaction.hasDuplicateCustomerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hasDuplicateCustomer' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.hasDuplicateCustomerColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the two flags above, IsValid has no default, so this property throws until a
        ''' value is stored.
        ''' </summary>
        Public Property IsValid() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTransaction.IsValidColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsValid' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.IsValidColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Reading this property on a row with no message set throws StrongTypingException rather
        ''' than returning an empty string.
        ''' </summary>
        Public Property ErrorMessage() As String
            Get
                Try
                    Return CType(Me(Me.tableTransaction.ErrorMessageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorMessage' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.ErrorMessageColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The TransactionDetail table.
    ''' </summary>
    Public Class TransactionDetailDataTable
        Inherits Global.System.Data.TypedTableBase(Of TransactionDetailRow)

        ''' <summary>
        ''' Column fields for the line table. TransactionID is the only field that ties a line to a
        ''' transaction, through the Transaction_TransactionDetail relation.
        ''' </summary>
        Private columnTransactionID As Global.System.Data.DataColumn
        Private columnGLTypeID As Global.System.Data.DataColumn
        Private columnItemID As Global.System.Data.DataColumn
        Private columnItemNumber As Global.System.Data.DataColumn
        Private columnAccountNumber As Global.System.Data.DataColumn
        Private columnCostAccountNumber As Global.System.Data.DataColumn
        Private columnInventoryAccountNumber As Global.System.Data.DataColumn
        Private columnJobNumber As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnMemo As Global.System.Data.DataColumn
        Private columnLocation As Global.System.Data.DataColumn
        Private columnDocumentNumber As Global.System.Data.DataColumn
        Private columnDocumentDate As Global.System.Data.DataColumn
        Private columnQuantity As Global.System.Data.DataColumn
        Private columnItemPrice As Global.System.Data.DataColumn
        Private columnTotal As Global.System.Data.DataColumn
        Private columnTaxable As Global.System.Data.DataColumn
        Private columnItemTaxable As Global.System.Data.DataColumn
        Private columnIsValid As Global.System.Data.DataColumn
        Private columnErrorMessage As Global.System.Data.DataColumn

        ''' <summary>
        ''' Same construction sequence as the Transaction table: table name first, then columns
        ''' inside BeginInit and EndInit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This name is the one the dataset's Tables collection uses for the line table.
            Me.TableName = "TransactionDetail"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public ReadOnly Property GLTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGLTypeID
            End Get
        End Property

        Public ReadOnly Property ItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemID
            End Get
        End Property

        Public ReadOnly Property ItemNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemNumber
            End Get
        End Property

        Public ReadOnly Property AccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNumber
            End Get
        End Property

        Public ReadOnly Property CostAccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCostAccountNumber
            End Get
        End Property

        Public ReadOnly Property InventoryAccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInventoryAccountNumber
            End Get
        End Property

        Public ReadOnly Property JobNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJobNumber
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property MemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo
            End Get
        End Property

        Public ReadOnly Property LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocation
            End Get
        End Property

        Public ReadOnly Property DocumentNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocumentNumber
            End Get
        End Property

        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property

        Public ReadOnly Property ItemPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice
            End Get
        End Property

        Public ReadOnly Property TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property

        Public ReadOnly Property TaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxable
            End Get
        End Property

        Public ReadOnly Property ItemTaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemTaxable
            End Get
        End Property

        Public ReadOnly Property IsValidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsValid
            End Get
        End Property

        Public ReadOnly Property ErrorMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorMessage
            End Get
        End Property

        ''' <summary>
        ''' The child column of Transaction_TransactionDetail. It is a Guid column to match
        ''' Transaction.ID, since a relation requires both columns to have the same data type.
        ''' </summary>
        Public ReadOnly Property TransactionIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionID
            End Get
        End Property

        ''' <summary>
        ''' Column order gives TransactionID ordinal 0 through ErrorMessage at ordinal 19. No column
        ''' in this table has a default value, so every cell of a new line row starts as DBNull.
        ''' </summary>
        Private Sub InitClass()
            ' TransactionID is not a primary key and is not unique: many line rows may share it,
            ' and that sharing is how one transaction's lines are grouped.
            Me.columnTransactionID = New Global.System.Data.DataColumn("TransactionID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionID)
            ' GLTypeID, ItemID and the account and job numbers are all plain strings. The table
            ' applies no format or lookup to them.
            Me.columnGLTypeID = New Global.System.Data.DataColumn("GLTypeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGLTypeID)
            Me.columnItemID = New Global.System.Data.DataColumn("ItemID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemID)
            Me.columnItemNumber = New Global.System.Data.DataColumn("ItemNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemNumber)
            Me.columnAccountNumber = New Global.System.Data.DataColumn("AccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumber)
            Me.columnCostAccountNumber = New Global.System.Data.DataColumn("CostAccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostAccountNumber)
            Me.columnInventoryAccountNumber = New Global.System.Data.DataColumn("InventoryAccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInventoryAccountNumber)
            Me.columnJobNumber = New Global.System.Data.DataColumn("JobNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobNumber)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnMemo = New Global.System.Data.DataColumn("Memo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnDocumentNumber = New Global.System.Data.DataColumn("DocumentNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocumentNumber)
            ' The line row's DocumentDate is stored as a Date, the same type as the transaction's
            ' DocumentDate. Nothing here keeps the two in step.
            Me.columnDocumentDate = New Global.System.Data.DataColumn("DocumentDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocumentDate)
            ' Quantity, ItemPrice and Total are three independent Decimal columns. Total is not an
            ' expression column, so it is not computed from Quantity times ItemPrice; for example,
            ' 2 times 10.50 does not become 21.00 unless something stores 21.00.
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnItemPrice = New Global.System.Data.DataColumn("ItemPrice", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice)
            Me.columnTotal = New Global.System.Data.DataColumn("Total", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
            ' Taxable and ItemTaxable are separate Boolean columns with no default. Each must be
            ' set before its getter is read.
            Me.columnTaxable = New Global.System.Data.DataColumn("Taxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxable)
            Me.columnItemTaxable = New Global.System.Data.DataColumn("ItemTaxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemTaxable)
            Me.columnIsValid = New Global.System.Data.DataColumn("IsValid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsValid)
            Me.columnErrorMessage = New Global.System.Data.DataColumn("ErrorMessage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorMessage)
        End Sub

        ''' <summary>
        ''' As with the Transaction table, the cast holds because NewRow goes through the
        ''' NewRowFromBuilder override below. The row must be passed to Rows.Add to become part of
        ''' the table.
        ''' </summary>
        Public Function NewTransactionDetailRow() As TransactionDetailRow
            Return CType(Me.NewRow,TransactionDetailRow)
        End Function

        ''' <summary>
        ''' Creates each line row as a TransactionDetailRow, so rows from this table expose the
        ''' typed properties.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TransactionDetailRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base DataTable which row class this table produces.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TransactionDetailRow)
        End Function
    End Class

    ''' <summary>
    ''' A row of the TransactionDetail table.
    ''' </summary>
    Public Class TransactionDetailRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Cached typed owner, set once in the constructor and used by every property to reach its
        ''' column object.
        ''' </summary>
        Private tableTransactionDetail As TransactionDetailDataTable

        ''' <summary>
        ''' Friend constructor called through the table's NewRowFromBuilder. The builder carries the
        ''' owning table that the base constructor assigns to Me.Table.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Safe to cast only because TransactionDetailDataTable alone builds this row class.
            Me.tableTransactionDetail = CType(Me.Table,TransactionDetailDataTable)
        End Sub

        ''' <summary>
        ''' Every getter in this class throws StrongTypingException when its cell is DBNull. No
        ''' column of this table has a default, so on a new line row all of them throw until
        ''' assigned.
        ''' </summary>
        Public Property GLTypeID() As String
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.GLTypeIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GLTypeID' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.GLTypeIDColumn) = value
            End Set
        End Property

        Public Property ItemID() As String
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.ItemIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemID' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.ItemIDColumn) = value
            End Set
        End Property

        Public Property ItemNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.ItemNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemNumber' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.ItemNumberColumn) = value
            End Set
        End Property

        Public Property AccountNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.AccountNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNumber' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.AccountNumberColumn) = value
            End Set
        End Property

        Public Property CostAccountNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.CostAccountNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CostAccountNumber' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.CostAccountNumberColumn) = value
            End Set
        End Property

        Public Property InventoryAccountNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.InventoryAccountNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InventoryAccountNumber' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.InventoryAccountNumberColumn) = value
            End Set
        End Property

        Public Property JobNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.JobNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JobNumber' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.JobNumberColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.DescriptionColumn) = value
            End Set
        End Property

        Public Property Memo() As String
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.MemoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Memo' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.MemoColumn) = value
            End Set
        End Property

        Public Property Location() As String
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.LocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Location' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.LocationColumn) = value
            End Set
        End Property

        Public Property DocumentNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.DocumentNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocumentNumber' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.DocumentNumberColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored Decimal exactly. An unset quantity throws rather than reading as
        ''' zero.
        ''' </summary>
        Public Property Quantity() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.QuantityColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.QuantityColumn) = value
            End Set
        End Property

        Public Property ItemPrice() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.ItemPriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.ItemPriceColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Total is read as stored. This getter does not recompute it from Quantity and ItemPrice.
        ''' </summary>
        Public Property Total() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.TotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.TotalColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The line-level Taxable flag, separate from both ItemTaxable and the parent transaction's
        ''' Taxable column.
        ''' </summary>
        Public Property Taxable() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.TaxableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Taxable' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.TaxableColumn) = value
            End Set
        End Property

        Public Property ItemTaxable() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.ItemTaxableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemTaxable' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.ItemTaxableColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' IsValid and ErrorMessage here belong to the line row alone. Setting them does not change
        ''' the parent transaction's columns of the same names.
        ''' </summary>
        Public Property IsValid() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.IsValidColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsValid' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.IsValidColumn) = value
            End Set
        End Property

        Public Property ErrorMessage() As String
            Get
                Try
                    Return CType(Me(Me.tableTransactionDetail.ErrorMessageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorMessage' in table 'TransactionDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetail.ErrorMessageColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The Customer table.
    ''' </summary>
    Public Class CustomerDataTable
        Inherits Global.System.Data.TypedTableBase(Of CustomerRow)

        ''' <summary>
        ''' Column fields for the customer table. KeyName is the column that joins customers to
        ''' transactions through Transaction_Customer.
        ''' </summary>
        Private columnKeyName As Global.System.Data.DataColumn
        Private columnCompanyName As Global.System.Data.DataColumn
        Private columnAccountNumber As Global.System.Data.DataColumn
        Private columnIsValid As Global.System.Data.DataColumn
        Private columnErrorMessage As Global.System.Data.DataColumn

        ''' <summary>
        ''' Same construction sequence as the other two tables: table name, then columns inside
        ''' BeginInit and EndInit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This name is the one the dataset's Tables collection uses for the customer table.
            Me.TableName = "Customer"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public ReadOnly Property CompanyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyName
            End Get
        End Property

        Public ReadOnly Property AccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNumber
            End Get
        End Property

        Public ReadOnly Property IsValidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsValid
            End Get
        End Property

        Public ReadOnly Property ErrorMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorMessage
            End Get
        End Property

        ''' <summary>
        ''' The child column of Transaction_Customer. With no unique constraint, two customer rows
        ''' may share a KeyName, and both then match the same transactions.
        ''' </summary>
        Public ReadOnly Property KeyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeyName
            End Get
        End Property

        ''' <summary>
        ''' Columns are added with KeyName at ordinal 0, followed by CompanyName, AccountNumber,
        ''' IsValid and ErrorMessage. None has a default, so a new customer row starts with every
        ''' cell DBNull.
        ''' </summary>
        Private Sub InitClass()
            ' A String column, matching the type of Transaction.KeyName as the relation requires.
            Me.columnKeyName = New Global.System.Data.DataColumn("KeyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeyName)
            Me.columnCompanyName = New Global.System.Data.DataColumn("CompanyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyName)
            Me.columnAccountNumber = New Global.System.Data.DataColumn("AccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumber)
            Me.columnIsValid = New Global.System.Data.DataColumn("IsValid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsValid)
            Me.columnErrorMessage = New Global.System.Data.DataColumn("ErrorMessage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorMessage)
        End Sub

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the result is a CustomerRow. It is detached
        ''' until passed to Rows.Add.
        ''' </summary>
        Public Function NewCustomerRow() As CustomerRow
            Return CType(Me.NewRow,CustomerRow)
        End Function

        ''' <summary>
        ''' Creates each customer row as a CustomerRow, so rows from this table expose the typed
        ''' properties.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CustomerRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base DataTable which row class this table produces.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CustomerRow)
        End Function
    End Class

    ''' <summary>
    ''' A row of the Customer table.
    ''' </summary>
    Public Class CustomerRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Cached typed owner, set once in the constructor and used by each property to reach its
        ''' column.
        ''' </summary>
        Private tableCustomer As CustomerDataTable

        ''' <summary>
        ''' Friend constructor called only through CustomerDataTable's NewRowFromBuilder. The
        ''' builder carries the owning table assigned to Me.Table.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCustomer = CType(Me.Table,CustomerDataTable)
        End Sub

        ''' <summary>
        ''' Throws StrongTypingException when the cell is DBNull, which is the state of every new
        ''' customer row until CompanyName is set.
        ''' </summary>
        Public Property CompanyName() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomer.CompanyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyName' in table 'Customer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.CompanyNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' AccountNumber on a customer is a separate string from CompanyAccountNumber on a
        ''' transaction. Nothing in this dataset compares or copies one to the other.
        ''' </summary>
        Public Property AccountNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomer.AccountNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNumber' in table 'Customer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.AccountNumberColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A customer row's own validity flag. It has no default, so it must be assigned before it
        ''' is read.
        ''' </summary>
        Public Property IsValid() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableCustomer.IsValidColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsValid' in table 'Customer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.IsValidColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The getter throws when no message has been stored, so callers reading messages should
        ''' check IsNull on ErrorMessageColumn first or assign a value before reading.
        ''' </summary>
        Public Property ErrorMessage() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomer.ErrorMessageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorMessage' in table 'Customer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.ErrorMessageColumn) = value
            End Set
        End Property
    End Class
End Class
