''' <summary>
''' One test a job, each through WebRequestEngine or PSAInvoiceValidator as a caller uses them.
''' </summary>
Public Class JobTests
    Inherits StandInTest

    <Fact>
    Public Sub TestConnection_SignsInOnBothApiVersions_AndReportsAWrongPassword()
        ' Both API versions must sign in and return the same single transaction.
        For Each apiVersion As String In {"1.0", "2.5"}
            Dim result As IWebRequestResult = NewEngine(apiVersion).TestConnection(#11/10/2026#, "0")
            Assert.False(result.IsError, result.ErrorMessage)
            Assert.Equal("425", result.XmlDoc.SelectSingleNode("/Transactions/Transaction/@DocumentNumber").Value)
            ' Exactly one child under the root means the connection test brings back one
            ' transaction, not the whole export.
            Assert.Equal(1, result.XmlDoc.DocumentElement.ChildNodes.Count)
        Next

        Dim refused As IWebRequestResult = NewEngine("1.0", "wrong").TestConnection(ThruDate, "0")
        Assert.True(refused.IsError)
        Assert.Contains("Invalid username or password.", refused.ErrorMessage)
    End Sub

    <Fact>
    Public Sub TestGetInvoiceByInvoiceNumberConnection_ReturnsInvoice425()
        ' This call returns the invoice element itself as the document root, unlike
        ' TestConnection's /Transactions/Transaction path.
        Dim result As IWebRequestResult = NewEngine("2.5").TestGetInvoiceByInvoiceNumberConnection(ThruDate, "0")

        Assert.False(result.IsError, result.ErrorMessage)
        Assert.Equal("425", result.XmlDoc.DocumentElement.GetAttribute("DocumentNumber"))
    End Sub

    <Fact>
    Public Sub GetCreateBatch_FillsTheBatch_AndRejectsAReplyWithoutGLExport()
        ' The fourth to sixth flags are True, False, True, and the asserts below read them back as
        ' SalesTaxOption True and ExportExpenses False.
        Dim result As BatchWebRequestResult = NewEngine().GetCreateBatch(ThruDate, "1", "B7", True, False, True, "0")

        Assert.False(result.IsError)
        Dim batch As Batch = result.Batch
        Assert.Equal("B7", batch.GLExportInfo.GLBatchID)
        Assert.True(batch.GLExportInfo.SalesTaxOption)
        Assert.False(batch.GLExportInfo.ExportExpenses)
        Assert.Equal({"425", "426"}, batch.InvoiceDataset.Transaction.Select(Function(row) row.DocumentNumber))
        Assert.Equal(2, batch.InvoiceDataset.Customer.Count)
        Assert.Equal(0, batch.ExpenseDataset.Expense.Count)
        Assert.Equal("PO-77", batch.InventoryDataset.PurchaseTransaction(0).DocumentNumber)
        Assert.Equal(1, CreateBatch(NewEngine()).ExpenseDataset.Expense.Count)
        ' Under de-DE the decimal separator is a comma, so a Total of 80 here shows the expense
        ' amount is read without the current culture.
        InCulture("de-DE", Sub() Assert.Equal(80D, CreateBatch(NewEngine()).ExpenseDataset.Expense(0).Total))

        Dim refused As WebRequestEngine = NewEngine("1.0", "wrong")
        Dim failure = Assert.Throws(Of InvalidOperationException)(Function() refused.GetCreateBatch(ThruDate, "1", "B7", True, True, True, "0"))
        Assert.Contains("Invalid username or password.", failure.Message)
    End Sub

    <Fact>
    Public Sub UpdateBatch_MarksEntriesPosted()
        Dim engine As WebRequestEngine = NewEngine()
        ' The inventory flag is False here, so the purchase transaction stays out of this batch
        ' and out of the entries posted below.
        Dim document As XmlDocument = engine.GetCreateBatch(ThruDate, "1", "B7", True, False, False, "0").XmlDoc
        ' Collects GLEntryRecID from every child of /GLExport/Transactions, in document order, as
        ' the list UpdateBatch expects.
        Dim invoiceEntries As List(Of String) = document.SelectNodes("/GLExport/Transactions/*/@GLEntryRecID").Cast(Of XmlNode)().Select(Function(node) node.Value).ToList()

        Dim result As IWebRequestResult = engine.UpdateBatch("1", "B7", True, False, False, invoiceEntries)

        Assert.False(result.IsError, result.ErrorMessage)
        Assert.Equal("3", result.XmlDoc.DocumentElement.GetAttribute("Count"))
        Dim later As Batch = CreateBatch(engine)
        Assert.Equal(0, later.InvoiceDataset.Transaction.Count)
        Assert.Equal(1, later.InventoryDataset.PurchaseTransaction.Count)
    End Sub

    <Fact>
    Public Sub UpdateInvoicePaidAmount_IsRecorded_AndAnUnknownInvoiceIsAnError()
        Dim engine As WebRequestEngine = NewEngine()

        Dim result As IWebRequestResult = Nothing
        ' Run under de-DE so that a comma-separator culture can't leak into the amount sent; the
        ' assert expects "1100.5" with a dot.
        InCulture("de-DE", Sub() result = engine.UpdateInvoicePaidAmount("425", 1100.5D, #12/1/2026#))

        Assert.False(result.IsError, result.ErrorMessage)
        ' The update is checked by reading invoice 425 back through the by-number call rather than
        ' trusting the reply alone.
        Dim invoice As XmlElement = engine.TestGetInvoiceByInvoiceNumberConnection(ThruDate, "0").XmlDoc.DocumentElement
        Assert.Equal("1100.5", invoice.GetAttribute("PaidAmount"))
        ' The paid date is stored in year-month-day form whatever the culture.
        Assert.Equal("2026-12-01", invoice.GetAttribute("DatePaid"))

        Dim unknown As IWebRequestResult = engine.UpdateInvoicePaidAmount("999", 1D, #12/1/2026#)
        Assert.True(unknown.IsError)
        Assert.Contains("Invoice '999' not found.", unknown.ErrorMessage)
    End Sub

    <Fact>
    Public Sub PSAInvoiceValidator_FlagsInvalidRowsWithTheirCodes_AndPassesValidOnes()
        Dim invoices As New PSAInvoice()
        ' The proxy answers each ExistsX(code) call by looking up "X code" in this set, so only
        ' C1, 4-1000, I1 and J1 exist.
        Dim repository As IRepository = RepositoryProxy.WithCodes("Customer C1", "Account 4-1000", "Item I1", "Job J1")
        Dim validator As New PSAInvoiceValidator()
        ' The trailing space lets the line-specific attributes be appended as separate XML
        ' attributes.
        Dim line As String = "GLTypeID='SA' DocumentNumber='100' DocumentDate='2026-11-02' Description='Work' Memo='' CostAccountNumber='' InventoryAccountNumber='' "

        Dim validInvoice = Fill(invoices.Transaction.NewTransactionRow(), "CompanyName='Acme' CompanyAccountNumber='C1' DocumentNumber='100' DocumentDate='2026-11-02' Description='Inv'")
        ' Empty CompanyName, an unknown account C9 and no DocumentDate; each of these should add
        ' its own coded message.
        Dim invalidInvoice = Fill(invoices.Transaction.NewTransactionRow(), "CompanyName='' CompanyAccountNumber='C9' DocumentNumber='100' Description='Bad'")
        ' addCustomerCards False, so a customer missing from the repository counts as an error
        ' rather than a card to create.
        validator.TransactionValidation(validInvoice, repository, False)
        validator.TransactionValidation(invalidInvoice, repository, False)
        Dim validLine = Fill(invoices.TransactionDetail.NewTransactionDetailRow(), line & "ItemNumber='I1' AccountNumber='4-1000' JobNumber='J1'")
        Dim invalidLine = Fill(invoices.TransactionDetail.NewTransactionDetailRow(), line & "ItemNumber='I1' AccountNumber='9-9999' JobNumber='J9'")
        validator.TransactionDetailValidation(validLine, repository, Enums.InvoiceExportOptions.ItemSales, False, False, New List(Of String)())
        validator.TransactionDetailValidation(invalidLine, repository, Enums.InvoiceExportOptions.ItemSales, False, False, New List(Of String)())
        Dim validCustomer = Fill(invoices.Customer.NewCustomerRow(), "CompanyName='Acme' AccountNumber='C1'")
        Dim invalidCustomer = Fill(invoices.Customer.NewCustomerRow(), "CompanyName='Other' AccountNumber='C9'")
        validator.CustomerValidation(validCustomer, repository, False)
        validator.CustomerValidation(invalidCustomer, repository, False)

        Assert.True(validInvoice.IsValid)
        Assert.True(validLine.IsValid)
        Assert.True(validCustomer.IsValid)
        Assert.False(invalidInvoice.IsValid)
        ' Each message is Code::Description::text; the first one here is ERRT001, and the row's
        ' Description 'Bad' labels every message.
        Assert.StartsWith("ERRT001::Bad::", invalidInvoice.ErrorMessage)
        Assert.Contains("ERRT008::Bad::Customer 'C9' does not exist in MYOB.", invalidInvoice.ErrorMessage)
        Assert.Contains("ERRTD011::Bad::", invalidInvoice.ErrorMessage)
        Assert.False(invalidLine.IsValid)
        Assert.Contains("ERRTD002::Work::Job Number 'J9'", invalidLine.ErrorMessage)
        Assert.Contains("ERRTD006::Work::Acc No '9-9999'", invalidLine.ErrorMessage)
        Assert.False(invalidCustomer.IsValid)
        ' Exact equality proves C9 yields a single message, keyed by the account number and ending
        ' in one NewLine.
        Assert.Equal("ERRCUST003::C9::Customer 'C9' does not exist in MYOB." & Environment.NewLine, invalidCustomer.ErrorMessage)
    End Sub
End Class
