''' <summary>
''' Typed dataset of the purchases in a GL export: purchase transactions, their lines and their vendors.
''' Relations are made without constraints.
''' </summary>
Public Class PSAInventory
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Each of the three table fields is created once in InitClass. Its property returns that same
    ''' instance, so rows added through a property also show in the Tables collection.
    ''' </summary>
    Private tablePurchaseTransaction As PurchaseTransactionDataTable
    Private tablePurchaseDetail As PurchaseDetailDataTable
    Private tableVendor As VendorDataTable

    ''' <summary>
    ''' BeginInit and EndInit bracket InitClass, so the tables and both relations are set up as one
    ''' initialization. A new PSAInventory already holds three empty tables, linked by two
    ''' relations.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub

    ''' <summary>
    ''' The instance returned here is the one in Tables(0), since InitClass adds it first.
    ''' </summary>
    Public ReadOnly Property PurchaseTransaction() As PurchaseTransactionDataTable
        Get
            Return Me.tablePurchaseTransaction
        End Get
    End Property

    Public ReadOnly Property PurchaseDetail() As PurchaseDetailDataTable
        Get
            Return Me.tablePurchaseDetail
        End Get
    End Property

    Public ReadOnly Property Vendor() As VendorDataTable
        Get
            Return Me.tableVendor
        End Get
    End Property

    Private Sub InitClass()
        ' The example program prints DataSetName before each table name, as in
        ' "PSAInventory.PurchaseDetail: 2 rows". DataSetName is also the root element name when
        ' the dataset is written as XML.
        Me.DataSetName = "PSAInventory"
        Me.tablePurchaseTransaction = New PurchaseTransactionDataTable()
        ' Tables are added in this order, so Tables(0) is PurchaseTransaction, Tables(1) is
        ' PurchaseDetail and Tables(2) is Vendor.
        MyBase.Tables.Add(Me.tablePurchaseTransaction)
        Me.tablePurchaseDetail = New PurchaseDetailDataTable()
        MyBase.Tables.Add(Me.tablePurchaseDetail)
        Me.tableVendor = New VendorDataTable()
        MyBase.Tables.Add(Me.tableVendor)
        ' The final False builds the relation without a unique constraint on
        ' PurchaseTransaction.ID and without a foreign key on
        ' PurchaseDetail.PurchaseTransactionID. Duplicate IDs are accepted, and so are detail rows
        ' whose ID matches no transaction. The link is only resolved when a detail row asks for
        ' its parent.
        Me.Relations.Add(New Global.System.Data.DataRelation("PurchaseTransaction_PurchaseDetail", New Global.System.Data.DataColumn() {Me.tablePurchaseTransaction.IDColumn}, New Global.System.Data.DataColumn() {Me.tablePurchaseDetail.PurchaseTransactionIDColumn}, false))
        ' Vendors link to purchase transactions by equal KeyName text, not by an ID. With no
        ' constraints, a transaction whose KeyName has no Vendor row is accepted and simply has no
        ' parent through this relation.
        Me.Relations.Add(New Global.System.Data.DataRelation("Vendor_PurchaseTransaction", New Global.System.Data.DataColumn() {Me.tableVendor.KeyNameColumn}, New Global.System.Data.DataColumn() {Me.tablePurchaseTransaction.KeyNameColumn}, false))
    End Sub

    ''' <summary>
    ''' The PurchaseTransaction table.
    ''' </summary>
    Public Class PurchaseTransactionDataTable
        Inherits Global.System.Data.TypedTableBase(Of PurchaseTransactionRow)

        ''' <summary>
        ''' Each column field is assigned in InitClass. The row class indexes by these DataColumn
        ''' objects, so the column properties must return the same instances that were added to
        ''' Columns.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        Private columnKeyName As Global.System.Data.DataColumn
        Private columnVendorName As Global.System.Data.DataColumn
        Private columnVendorAccountNumber As Global.System.Data.DataColumn
        Private columnDocumentNumber As Global.System.Data.DataColumn
        Private columnDocumentDate As Global.System.Data.DataColumn
        Private columnPurchaseDate As Global.System.Data.DataColumn
        ''' <summary>
        ''' ProjectName is added to the table but has neither a Column property nor a row property,
        ''' so it is reached only by name. JobNumberColumns.GetColumnText reads it that way when a
        ''' job number format contains {ProjectName}.
        ''' </summary>
        Private columnProjectName As Global.System.Data.DataColumn
        Private columnTotal As Global.System.Data.DataColumn
        Private columnFreightAmount As Global.System.Data.DataColumn
        Private columnIsApplyFreight As Global.System.Data.DataColumn
        Private columnIsFreightTaxable As Global.System.Data.DataColumn
        ''' <summary>
        ''' The column name is spelled "IsCardIDTrancated". Code that reads it by name must use that
        ''' exact spelling.
        ''' </summary>
        Private columnIsCardIDTrancated As Global.System.Data.DataColumn
        Private columnIsDocumentNumberTruncated As Global.System.Data.DataColumn
        Private columnIsValid As Global.System.Data.DataColumn
        Private columnErrorMessage As Global.System.Data.DataColumn

        ''' <summary>
        ''' TableName is set before InitClass. It is the name the example prints and the element
        ''' name in XML. The DBNull messages in the row class spell the table name as literal text,
        ''' so they do not follow a rename.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "PurchaseTransaction"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' ID is the parent key of the PurchaseTransaction_PurchaseDetail relation.
        ''' </summary>
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' KeyName is the child key of the Vendor_PurchaseTransaction relation.
        ''' </summary>
        Public ReadOnly Property KeyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeyName
            End Get
        End Property

        Public ReadOnly Property VendorNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVendorName
            End Get
        End Property

        ''' <summary>
        ''' VendorAccountNumber is stored on the transaction itself. The Vendor_PurchaseTransaction
        ''' relation matches only on KeyName and does not compare this value with
        ''' Vendor.AccountNumber.
        ''' </summary>
        Public ReadOnly Property VendorAccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVendorAccountNumber
            End Get
        End Property

        Public ReadOnly Property DocumentNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocumentNumber
            End Get
        End Property

        Public ReadOnly Property DocumentDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocumentDate
            End Get
        End Property

        ''' <summary>
        ''' PurchaseDate and DocumentDate are two separate Date columns. Neither is derived from the
        ''' other here.
        ''' </summary>
        Public ReadOnly Property PurchaseDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseDate
            End Get
        End Property

        Public ReadOnly Property TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property

        ''' <summary>
        ''' FreightAmount is a separate Decimal column. No expression column adds it to Total.
        ''' </summary>
        Public ReadOnly Property FreightAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreightAmount
            End Get
        End Property

        Public ReadOnly Property IsApplyFreightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsApplyFreight
            End Get
        End Property

        Public ReadOnly Property IsFreightTaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsFreightTaxable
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
        ''' Each column is created with no expression, no default value and MappingType.Element, so
        ''' in XML it is a child element. A fresh row therefore holds DBNull in every column. Values
        ''' are converted to the column's type on assignment, and one that cannot be converted makes
        ''' the assignment throw.
        ''' </summary>
        Private Sub InitClass()
            ' ID is a Guid column that nothing in this class fills. Until the caller sets it,
            ' detail rows cannot find this row as their parent.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnKeyName = New Global.System.Data.DataColumn("KeyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeyName)
            Me.columnVendorName = New Global.System.Data.DataColumn("VendorName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVendorName)
            Me.columnVendorAccountNumber = New Global.System.Data.DataColumn("VendorAccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVendorAccountNumber)
            Me.columnDocumentNumber = New Global.System.Data.DataColumn("DocumentNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocumentNumber)
            Me.columnDocumentDate = New Global.System.Data.DataColumn("DocumentDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocumentDate)
            Me.columnPurchaseDate = New Global.System.Data.DataColumn("PurchaseDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseDate)
            Me.columnProjectName = New Global.System.Data.DataColumn("ProjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjectName)
            Me.columnTotal = New Global.System.Data.DataColumn("Total", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
            Me.columnFreightAmount = New Global.System.Data.DataColumn("FreightAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFreightAmount)
            Me.columnIsApplyFreight = New Global.System.Data.DataColumn("IsApplyFreight", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsApplyFreight)
            Me.columnIsFreightTaxable = New Global.System.Data.DataColumn("IsFreightTaxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsFreightTaxable)
            Me.columnIsCardIDTrancated = New Global.System.Data.DataColumn("IsCardIDTrancated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsCardIDTrancated)
            Me.columnIsDocumentNumberTruncated = New Global.System.Data.DataColumn("IsDocumentNumberTruncated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsDocumentNumberTruncated)
            ' IsValid and ErrorMessage have no defaults either. Reading them through the typed
            ' properties throws until some code has written them.
            Me.columnIsValid = New Global.System.Data.DataColumn("IsValid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsValid)
            Me.columnErrorMessage = New Global.System.Data.DataColumn("ErrorMessage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorMessage)
        End Sub

        ''' <summary>
        ''' The new row is detached: it has this table's schema but is not in Rows until Rows.Add is
        ''' called. The CType cannot fail, because NewRow builds rows through NewRowFromBuilder
        ''' below.
        ''' </summary>
        Public Function NewPurchaseTransactionRow() As PurchaseTransactionRow
            Return CType(Me.NewRow,PurchaseTransactionRow)
        End Function

        ''' <summary>
        ''' Every row this table creates comes from here, whether through NewRow, Rows.Add with a
        ''' value array, or loading data. That is why casting any row of this table to
        ''' PurchaseTransactionRow succeeds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PurchaseTransactionRow(builder)
        End Function

        ''' <summary>
        ''' The type returned here must agree with the class that NewRowFromBuilder constructs.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PurchaseTransactionRow)
        End Function
    End Class

    ''' <summary>
    ''' A row of the PurchaseTransaction table.
    ''' </summary>
    Public Class PurchaseTransactionRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The table is cast once in the constructor so each property can index by its DataColumn
        ''' object instead of looking the column up by name.
        ''' </summary>
        Private tablePurchaseTransaction As PurchaseTransactionDataTable

        ''' <summary>
        ''' Friend restricts construction to this assembly. Callers obtain rows from
        ''' NewPurchaseTransactionRow or the table's Rows.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePurchaseTransaction = CType(Me.Table,PurchaseTransactionDataTable)
        End Sub

        ''' <summary>
        ''' This getter shows the pattern every getter here follows. The indexer returns
        ''' DBNull.Value for an unset column, and CType to the target type throws
        ''' InvalidCastException. That exception is rethrown as StrongTypingException with the
        ''' original as its inner exception. For example, reading ID on a fresh row throws instead
        ''' of returning Guid.Empty.
        ''' </summary>
        Public Property ID() As Global.System.Guid
            Get
                Try
                    Return CType(Me(Me.tablePurchaseTransaction.IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                ' No cascade exists, so changing ID does not update detail rows. Those pointing at
                ' the old value lose their parent unless their PurchaseTransactionID is changed
                ' too.
                Me(Me.tablePurchaseTransaction.IDColumn) = value
            End Set
        End Property

        Public Property KeyName() As String
            Get
                Try
                    ' VB's CType from DBNull to String also throws InvalidCastException. String
                    ' columns therefore raise StrongTypingException rather than returning Nothing
                    ' or "".
                    Return CType(Me(Me.tablePurchaseTransaction.KeyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KeyName' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                ' Changing KeyName moves this transaction under whichever Vendor row has the new
                ' KeyName, or under none.
                Me(Me.tablePurchaseTransaction.KeyNameColumn) = value
            End Set
        End Property

        Public Property VendorName() As String
            Get
                Try
                    Return CType(Me(Me.tablePurchaseTransaction.VendorNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VendorName' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseTransaction.VendorNameColumn) = value
            End Set
        End Property

        Public Property VendorAccountNumber() As String
            Get
                Try
                    Return CType(Me(Me.tablePurchaseTransaction.VendorAccountNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VendorAccountNumber' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseTransaction.VendorAccountNumberColumn) = value
            End Set
        End Property

        Public Property DocumentNumber() As String
            Get
                Try
                    ' DocumentNumber is DBNull until set, so code that prints or trims it must set
                    ' it first or test the column with IsNull.
                    Return CType(Me(Me.tablePurchaseTransaction.DocumentNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocumentNumber' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseTransaction.DocumentNumberColumn) = value
            End Set
        End Property

        Public Property DocumentDate() As Date
            Get
                Try
                    Return CType(Me(Me.tablePurchaseTransaction.DocumentDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocumentDate' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseTransaction.DocumentDateColumn) = value
            End Set
        End Property

        Public Property PurchaseDate() As Date
            Get
                Try
                    Return CType(Me(Me.tablePurchaseTransaction.PurchaseDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseDate' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseTransaction.PurchaseDateColumn) = value
            End Set
        End Property

        Public Property Total() As Decimal
            Get
                Try
                    ' The stored value is already a boxed Decimal, so CType only unboxes it. Only
                    ' DBNull reaches the catch block.
                    Return CType(Me(Me.tablePurchaseTransaction.TotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseTransaction.TotalColumn) = value
            End Set
        End Property

        Public Property FreightAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePurchaseTransaction.FreightAmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FreightAmount' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseTransaction.FreightAmountColumn) = value
            End Set
        End Property

        Public Property IsApplyFreight() As Boolean
            Get
                Try
                    ' A Boolean column that was never set does not read as False. The getter
                    ' throws, so callers must test IsNull first or make sure the value is always
                    ' written.
                    Return CType(Me(Me.tablePurchaseTransaction.IsApplyFreightColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsApplyFreight' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseTransaction.IsApplyFreightColumn) = value
            End Set
        End Property

        Public Property IsFreightTaxable() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablePurchaseTransaction.IsFreightTaxableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsFreightTaxable' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseTransaction.IsFreightTaxableColumn) = value
            End Set
        End Property

        Public Property IsCardIDTrancated() As Boolean
            Get
                Try
                    ' This property keeps the column's own spelling, IsCardIDTrancated.
                    Return CType(Me(Me.tablePurchaseTransaction.IsCardIDTrancatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsCardIDTrancated' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseTransaction.IsCardIDTrancatedColumn) = value
            End Set
        End Property

        Public Property IsDocumentNumberTruncated() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablePurchaseTransaction.IsDocumentNumberTruncatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsDocumentNumberTruncated' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseTransaction.IsDocumentNumberTruncatedColumn) = value
            End Set
        End Property

        Public Property IsValid() As Boolean
            Get
                Try
                    ' IsValid follows the same DBNull rule as the other flags: reading it before
                    ' it has been written throws.
                    Return CType(Me(Me.tablePurchaseTransaction.IsValidColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsValid' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseTransaction.IsValidColumn) = value
            End Set
        End Property

        Public Property ErrorMessage() As String
            Get
                Try
                    ' ErrorMessage on an unset row throws rather than returning "". Code that
                    ' trims it, as the example does for invoice rows, needs it written first.
                    Return CType(Me(Me.tablePurchaseTransaction.ErrorMessageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorMessage' in table 'PurchaseTransaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseTransaction.ErrorMessageColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The PurchaseDetail table.
    ''' </summary>
    Public Class PurchaseDetailDataTable
        Inherits Global.System.Data.TypedTableBase(Of PurchaseDetailRow)

        ''' <summary>
        ''' PurchaseTransactionID is declared and added as the first column, even though its Column
        ''' property comes last.
        ''' </summary>
        Private columnPurchaseTransactionID As Global.System.Data.DataColumn
        Private columnGLTypeID As Global.System.Data.DataColumn
        Private columnItemID As Global.System.Data.DataColumn
        Private columnItemNumber As Global.System.Data.DataColumn
        Private columnAccountNumber As Global.System.Data.DataColumn
        Private columnJobNumber As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnMemo As Global.System.Data.DataColumn
        Private columnLocation As Global.System.Data.DataColumn
        Private columnDocumentNumber As Global.System.Data.DataColumn
        Private columnDocumentDate As Global.System.Data.DataColumn
        ''' <summary>
        ''' Quantity, Cost and Total are stored independently and are not forced to agree.
        ''' AdjustingPurchaseQuantity rebalances such a triple: quantity 0, cost 5 and total 12
        ''' become 1, 12 and 12.
        ''' </summary>
        Private columnQuantity As Global.System.Data.DataColumn
        Private columnCost As Global.System.Data.DataColumn
        Private columnTotal As Global.System.Data.DataColumn
        Private columnTaxable As Global.System.Data.DataColumn
        ''' <summary>
        ''' This table has IsValid but no ErrorMessage column. Reading row("ErrorMessage") on a
        ''' detail row throws, although PSAAccountingPackageClass-style reads through GetColumnText
        ''' return "" for a missing column.
        ''' </summary>
        Private columnIsValid As Global.System.Data.DataColumn

        ''' <summary>
        ''' "PurchaseDetail" is the name the example program prints with this table's row count.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "PurchaseDetail"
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

        Public ReadOnly Property DocumentDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocumentDate
            End Get
        End Property

        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property

        Public ReadOnly Property CostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCost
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

        Public ReadOnly Property IsValidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsValid
            End Get
        End Property

        ''' <summary>
        ''' This column is the child key of PurchaseTransaction_PurchaseDetail. It is filled either
        ''' directly or by setting the row's PurchaseTransactionRow property.
        ''' </summary>
        Public ReadOnly Property PurchaseTransactionIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseTransactionID
            End Get
        End Property

        ''' <summary>
        ''' AccountNumber, JobNumber and ItemNumber are the columns PSAAccountingPackageClass reads
        ''' by name. Renaming one makes it return "" silently rather than fail. The example program
        ''' also reads these names, plus Description, Quantity, Cost and Total, and it throws on a
        ''' rename.
        ''' </summary>
        Private Sub InitClass()
            ' The child key is Guid typed so its values compare with PurchaseTransaction.ID.
            ' Relation lookups match values of the same type.
            Me.columnPurchaseTransactionID = New Global.System.Data.DataColumn("PurchaseTransactionID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseTransactionID)
            Me.columnGLTypeID = New Global.System.Data.DataColumn("GLTypeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGLTypeID)
            Me.columnItemID = New Global.System.Data.DataColumn("ItemID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemID)
            Me.columnItemNumber = New Global.System.Data.DataColumn("ItemNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemNumber)
            Me.columnAccountNumber = New Global.System.Data.DataColumn("AccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumber)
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
            Me.columnDocumentDate = New Global.System.Data.DataColumn("DocumentDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocumentDate)
            ' Quantity, Cost and Total are all Decimal, so a division such as 13 / 4 in the
            ' quantity adjustment stays exact at 3.25, with no binary rounding.
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnCost = New Global.System.Data.DataColumn("Cost", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCost)
            Me.columnTotal = New Global.System.Data.DataColumn("Total", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
            ' Taxable is a Boolean with no default. Like the other columns, it reads as an
            ' exception, not as False, until set.
            Me.columnTaxable = New Global.System.Data.DataColumn("Taxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxable)
            Me.columnIsValid = New Global.System.Data.DataColumn("IsValid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsValid)
        End Sub

        ''' <summary>
        ''' The new row is detached, with every column DBNull. Set PurchaseTransactionID, or assign
        ''' PurchaseTransactionRow, to tie it to a transaction, and add it to Rows to make it part
        ''' of the table.
        ''' </summary>
        Public Function NewPurchaseDetailRow() As PurchaseDetailRow
            Return CType(Me.NewRow,PurchaseDetailRow)
        End Function

        ''' <summary>
        ''' Every row of this table is built here, which keeps the cast in NewPurchaseDetailRow
        ''' valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PurchaseDetailRow(builder)
        End Function

        ''' <summary>
        ''' The type returned here must match the class built by NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PurchaseDetailRow)
        End Function
    End Class

    ''' <summary>
    ''' A row of the PurchaseDetail table.
    ''' </summary>
    Public Class PurchaseDetailRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The table is cast once so each property can index by column object, without a name
        ''' lookup per access.
        ''' </summary>
        Private tablePurchaseDetail As PurchaseDetailDataTable

        ''' <summary>
        ''' Rows are created only through the table, never directly by callers.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePurchaseDetail = CType(Me.Table,PurchaseDetailDataTable)
        End Sub

        Public Property GLTypeID() As String
            Get
                Try
                    ' Like every getter in this class, an unset GLTypeID surfaces as
                    ' StrongTypingException wrapping the InvalidCastException.
                    Return CType(Me(Me.tablePurchaseDetail.GLTypeIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GLTypeID' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.GLTypeIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' ItemID and ItemNumber are separate String columns. ItemNumber is the one
        ''' PSAAccountingPackageClass and the example program read.
        ''' </summary>
        Public Property ItemID() As String
            Get
                Try
                    Return CType(Me(Me.tablePurchaseDetail.ItemIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemID' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.ItemIDColumn) = value
            End Set
        End Property

        Public Property ItemNumber() As String
            Get
                Try
                    Return CType(Me(Me.tablePurchaseDetail.ItemNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemNumber' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.ItemNumberColumn) = value
            End Set
        End Property

        Public Property AccountNumber() As String
            Get
                Try
                    ' An unset AccountNumber throws here, whereas PSAAccountingPackageClass
                    ' reading the same column turns DBNull into "".
                    Return CType(Me(Me.tablePurchaseDetail.AccountNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNumber' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.AccountNumberColumn) = value
            End Set
        End Property

        Public Property JobNumber() As String
            Get
                Try
                    ' JobNumber is stored as given. Nothing in this class applies a job number
                    ' format to it.
                    Return CType(Me(Me.tablePurchaseDetail.JobNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JobNumber' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.JobNumberColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tablePurchaseDetail.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.DescriptionColumn) = value
            End Set
        End Property

        Public Property Memo() As String
            Get
                Try
                    Return CType(Me(Me.tablePurchaseDetail.MemoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Memo' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.MemoColumn) = value
            End Set
        End Property

        Public Property Location() As String
            Get
                Try
                    Return CType(Me(Me.tablePurchaseDetail.LocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Location' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.LocationColumn) = value
            End Set
        End Property

        Public Property DocumentNumber() As String
            Get
                Try
                    Return CType(Me(Me.tablePurchaseDetail.DocumentNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocumentNumber' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.DocumentNumberColumn) = value
            End Set
        End Property

        Public Property DocumentDate() As Date
            Get
                Try
                    Return CType(Me(Me.tablePurchaseDetail.DocumentDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocumentDate' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.DocumentDateColumn) = value
            End Set
        End Property

        Public Property Quantity() As Decimal
            Get
                Try
                    ' Reading Quantity on a row whose quantity was never set throws. This applies
                    ' even when Total and Cost are set.
                    Return CType(Me(Me.tablePurchaseDetail.QuantityColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.QuantityColumn) = value
            End Set
        End Property

        Public Property Cost() As Decimal
            Get
                Try
                    ' Cost is the per-unit value. AdjustingPurchaseQuantity exposes it as ItemCost
                    ' after balancing it against Quantity and Total.
                    Return CType(Me(Me.tablePurchaseDetail.CostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cost' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.CostColumn) = value
            End Set
        End Property

        Public Property Total() As Decimal
            Get
                Try
                    ' Total is taken as given. The quantity adjustment changes the cost to fit it,
                    ' never the total.
                    Return CType(Me(Me.tablePurchaseDetail.TotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.TotalColumn) = value
            End Set
        End Property

        Public Property Taxable() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablePurchaseDetail.TaxableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Taxable' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.TaxableColumn) = value
            End Set
        End Property

        Public Property IsValid() As Boolean
            Get
                Try
                    ' PurchaseDetail has no ErrorMessage column, so IsValid is the only result
                    ' column a detail row can carry.
                    Return CType(Me(Me.tablePurchaseDetail.IsValidColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsValid' in table 'PurchaseDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurchaseDetail.IsValidColumn) = value
            End Set
        End Property

        Public Property PurchaseTransactionRow() As PurchaseTransactionRow
            Get
                ' The relation is looked up by name on this row's table, so the row must belong to
                ' the PurchaseDetail table of a PSAInventory. GetParentRow returns the transaction
                ' whose ID equals this row's PurchaseTransactionID. It returns Nothing when that
                ' key is DBNull or matches no transaction.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("PurchaseTransaction_PurchaseDetail")),PurchaseTransactionRow)
            End Get
            Set
                ' SetParentRow copies the parent's ID into PurchaseTransactionID. Passing Nothing
                ' sets that column to DBNull, which detaches the row from any transaction.
                Me.SetParentRow(value, Me.Table.ParentRelations("PurchaseTransaction_PurchaseDetail"))
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The Vendor table.
    ''' </summary>
    Public Class VendorDataTable
        Inherits Global.System.Data.TypedTableBase(Of VendorRow)

        ''' <summary>
        ''' KeyName is the parent key of Vendor_PurchaseTransaction. No uniqueness is enforced on
        ''' it.
        ''' </summary>
        Private columnKeyName As Global.System.Data.DataColumn
        Private columnVendorName As Global.System.Data.DataColumn
        ''' <summary>
        ''' Because this column is named AccountNumber, a PSAAccountingPackageClass built from a
        ''' Vendor row takes it as the account number. JobNumber and ItemNumber then come back as
        ''' "".
        ''' </summary>
        Private columnAccountNumber As Global.System.Data.DataColumn

        ''' <summary>
        ''' "Vendor" is the table name the example prints with this table's row count.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "Vendor"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public ReadOnly Property KeyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeyName
            End Get
        End Property

        Public ReadOnly Property VendorNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVendorName
            End Get
        End Property

        Public ReadOnly Property AccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNumber
            End Get
        End Property

        ''' <summary>
        ''' All three Vendor columns are String typed with no defaults, so each is DBNull until set.
        ''' </summary>
        Private Sub InitClass()
            Me.columnKeyName = New Global.System.Data.DataColumn("KeyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeyName)
            Me.columnVendorName = New Global.System.Data.DataColumn("VendorName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVendorName)
            Me.columnAccountNumber = New Global.System.Data.DataColumn("AccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumber)
        End Sub

        ''' <summary>
        ''' The row is detached until added to Rows. Until its KeyName is set, no purchase
        ''' transaction can match it.
        ''' </summary>
        Public Function NewVendorRow() As VendorRow
            Return CType(Me.NewRow,VendorRow)
        End Function

        ''' <summary>
        ''' Every Vendor row is built here, which is why the cast in NewVendorRow holds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VendorRow(builder)
        End Function

        ''' <summary>
        ''' The type returned here must agree with NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VendorRow)
        End Function
    End Class

    ''' <summary>
    ''' A row of the Vendor table.
    ''' </summary>
    Public Class VendorRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The table is cast once at construction for column-object indexing.
        ''' </summary>
        Private tableVendor As VendorDataTable

        ''' <summary>
        ''' Only the table constructs these rows, through NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVendor = CType(Me.Table,VendorDataTable)
        End Sub

        Public Property KeyName() As String
            Get
                Try
                    ' An unset KeyName throws StrongTypingException, like every getter in these
                    ' row classes.
                    Return CType(Me(Me.tableVendor.KeyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KeyName' in table 'Vendor' is DBNull.", e)
                End Try
            End Get
            Set
                ' Without a cascade, changing a vendor's KeyName leaves the transactions that
                ' carried the old name without a Vendor parent.
                Me(Me.tableVendor.KeyNameColumn) = value
            End Set
        End Property

        Public Property VendorName() As String
            Get
                Try
                    Return CType(Me(Me.tableVendor.VendorNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VendorName' in table 'Vendor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVendor.VendorNameColumn) = value
            End Set
        End Property

        Public Property AccountNumber() As String
            Get
                Try
                    ' The vendor's AccountNumber is stored separately from
                    ' PurchaseTransaction.VendorAccountNumber. Changing one does not change the
                    ' other.
                    Return CType(Me(Me.tableVendor.AccountNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNumber' in table 'Vendor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVendor.AccountNumberColumn) = value
            End Set
        End Property
    End Class
End Class
