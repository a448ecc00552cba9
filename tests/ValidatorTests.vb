''' <summary>
''' The branches of PSAInvoiceValidator, on rows filled as the engine fills them.
''' </summary>
Public Class ValidatorTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so these rows and the validator are not shared
    ''' between tests.
    ''' </summary>
    Private ReadOnly _invoices As New PSAInvoice()
    Private ReadOnly _validator As New PSAInvoiceValidator()
    ''' <summary>
    ''' S1 and E1 exist only as Supplier and Employee, which drives the conflict branches; C1 is the
    ''' one real customer.
    ''' </summary>
    Private ReadOnly _repository As IRepository = RepositoryProxy.WithCodes("Customer C1", "Supplier S1", "Employee E1", "Account 4-1000", "Item I1")
    ''' <summary>
    ''' Every look-up on this repository throws, so any check that reaches it shows up as the
    ''' exception's message.
    ''' </summary>
    Private ReadOnly _offline As IRepository = RepositoryProxy.Failing(New InvalidOperationException("Accounting system offline"))

    Private Function Invoice(attributes As String, repository As IRepository, Optional addCustomerCards As Boolean = False) As PSAInvoice.TransactionRow
        ' The second Fill overlays the test's attributes on these defaults, so a test names only
        ' what it changes.
        Dim row = Fill(Fill(_invoices.Transaction.NewTransactionRow(), "CompanyName='Acme' DocumentNumber='100' DocumentDate='2026-11-02' Description='Inv' BillingTerms='Net 7'"), attributes)
        _validator.TransactionValidation(row, repository, addCustomerCards)
        Return row
    End Function

    Private Function Line(attributes As String, exportOption As Enums.InvoiceExportOptions, Optional addItemCards As Boolean = False) As PSAInvoice.TransactionDetailRow
        Dim row = Fill(Fill(_invoices.TransactionDetail.NewTransactionDetailRow(), "GLTypeID='SA' DocumentNumber='100' DocumentDate='2026-11-02' Description='Work' Memo='' JobNumber='' AccountNumber='4-1000' CostAccountNumber='' InventoryAccountNumber=''"), attributes)
        ' Lines always use _repository; only the export option and addItemCards vary.
        _validator.TransactionDetailValidation(row, _repository, exportOption, addItemCards, False, New List(Of String)())
        Return row
    End Function

    Private Function Customer(attributes As String, repository As IRepository) As PSAInvoice.CustomerRow
        Dim row = Fill(_invoices.Customer.NewCustomerRow(), attributes)
        _validator.CustomerValidation(row, repository, False)
        Return row
    End Function

    <Fact>
    Public Sub TransactionValidation_ChecksTheAccountNumberBeforeAnyLookUp()
        Assert.StartsWith("ERRT004::Inv::", Invoice("CompanyAccountNumber=''", _repository).ErrorMessage)
        ' The offline repository would throw on any look-up, so getting ERRT005 for a
        ' sixteen-character number proves length is checked before the repository is asked.
        Assert.StartsWith("ERRT005::Inv::", Invoice("CompanyAccountNumber='ABCDEFGHIJKLMNOP'", _offline).ErrorMessage)
        Assert.StartsWith("ERRT006::Inv::Customer 'S1' already exists in MYOB as Supplier.", Invoice("CompanyAccountNumber='S1'", _repository).ErrorMessage)
        Assert.StartsWith("ERRT007::Inv::Customer 'E1' already exists in MYOB as Employee.", Invoice("CompanyAccountNumber='E1'", _repository).ErrorMessage)
        ' With addCustomerCards True, an account the repository lacks passes.
        Assert.True(Invoice("CompanyAccountNumber='NEW1'", _repository, addCustomerCards:=True).IsValid)
        Dim offline As PSAInvoice.TransactionRow = Invoice("CompanyAccountNumber='C1'", _offline)
        Assert.False(offline.IsValid)
        ' A look-up failure replaces the coded messages with the bare exception text followed by
        ' two NewLines.
        Assert.Equal("Accounting system offline" & Environment.NewLine & Environment.NewLine, offline.ErrorMessage)
    End Sub

    <Fact>
    Public Sub TransactionValidation_ReportsTheConversionFlagsAndTheDocumentNumber()
        Dim row As PSAInvoice.TransactionRow = Invoice("CompanyAccountNumber='C1' IsPaymentTermNotFound='Y' hasDuplicateCustomer='Y' DocumentNumber='123456789'", _repository)

        Assert.False(row.IsValid)
        ' Splits the message into lines and keeps the code before the first colon, giving the
        ' codes in the order they were added.
        Dim codes As String() = row.ErrorMessage.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries).Select(Function(message) message.Split(":"c)(0)).ToArray()
        Assert.Equal({"ERRT002", "ERRT003", "ERRTD010"}, codes)
        ' The payment-term message quotes the row's BillingTerms, here 'Net 7' from the defaults.
        Assert.Contains("'Net 7' not found on Payment Term Mapping List.", row.ErrorMessage)
    End Sub

    <Fact>
    Public Sub TransactionDetailValidation_SkipsTaxLines_AndChecksItemsBySalesKind()
        ' An 'SD' line with an unknown account still passes and its ErrorMessage stays null, so
        ' such lines get no checks at all.
        Dim taxLine As PSAInvoice.TransactionDetailRow = Line("GLTypeID='SD' AccountNumber='9-9999'", Enums.InvoiceExportOptions.ItemSales)
        Assert.True(taxLine.IsValid)
        Assert.True(taxLine.IsNull("ErrorMessage"))

        Assert.Contains("ERRTD003::Work::Item Number is not entered.", Line("ItemNumber=''", Enums.InvoiceExportOptions.ItemSales).ErrorMessage)
        Assert.Contains("ERR005::Work::Item Number 'I9' does not exist in MYOB.", Line("ItemNumber='I9'", Enums.InvoiceExportOptions.ItemSales).ErrorMessage)
        ' addItemCards True lets the unknown item I9 pass instead of failing with ERR005.
        Assert.True(Line("ItemNumber='I9'", Enums.InvoiceExportOptions.ItemSales, addItemCards:=True).IsValid)
        Assert.Contains("ERRTD006::Work::Acc No '5-9999'", Line("ItemNumber='I1' CostAccountNumber='5-9999'", Enums.InvoiceExportOptions.ItemSales).ErrorMessage)

        Dim longItem As String = "ItemNumber='" & New String("I"c, 31) & "'"
        ' A 31-character item number fails under ItemSales, while the same row passes under
        ' ServiceSales, where neither length nor existence of the item is checked.
        Assert.Contains("ERRTD004::", Line(longItem, Enums.InvoiceExportOptions.ItemSales).ErrorMessage)
        Assert.True(Line(longItem, Enums.InvoiceExportOptions.ServiceSales).IsValid)
        ' The empty Description is also the label, so the middle field of the message is empty.
        Assert.StartsWith("ERRTD011::::Description is not entered.", Line("ItemNumber='' Description=''", Enums.InvoiceExportOptions.ServiceSales).ErrorMessage)
        ' A 256-character Memo is too long under ServiceSales.
        Assert.Contains("ERRTD008::Work::", Line("ItemNumber='' Memo='" & New String("m"c, 256) & "'", Enums.InvoiceExportOptions.ServiceSales).ErrorMessage)
        Assert.StartsWith("ERRTD009::Work::", Line("ItemNumber='' AccountNumber=''", Enums.InvoiceExportOptions.ServiceSales).ErrorMessage)
    End Sub

    <Fact>
    Public Sub CustomerValidation_SharesOneCodeForAccountConflicts()
        ' Exact equality shows a missing name gives one message labelled by the account number.
        Assert.Equal("ERRCUST001::C1::Company Name is not entered." & Environment.NewLine, Customer("CompanyName='' AccountNumber='C1'", _repository).ErrorMessage)
        ' With no account number, the label falls back to 'No Company Acc No'.
        Assert.StartsWith("ERRCUST002::No Company Acc No::", Customer("CompanyName='Acme' AccountNumber=''", _repository).ErrorMessage)
        Assert.StartsWith("ERRCUST003::S1::Customer 'S1' already exist in MYOB as Supplier.", Customer("CompanyName='Acme' AccountNumber='S1'", _repository).ErrorMessage)
        ' Supplier and Employee conflicts share ERRCUST003, unlike the transaction checks, which
        ' use ERRT006 and ERRT007.
        Assert.StartsWith("ERRCUST003::E1::Customer 'E1' already exist in MYOB as Employee.", Customer("CompanyName='Acme' AccountNumber='E1'", _repository).ErrorMessage)
        Dim offline As PSAInvoice.CustomerRow = Customer("CompanyName='Acme' AccountNumber='C1'", _offline)
        Assert.False(offline.IsValid)
        ' For a customer row the exception text ends with one NewLine, where a transaction row
        ' gets two.
        Assert.Equal("Accounting system offline" & Environment.NewLine, offline.ErrorMessage)
    End Sub
End Class
