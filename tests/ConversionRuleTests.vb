''' <summary>
''' The rules GetCreateBatch applies when it turns a GL export into datasets. data/GLEXPORT.xml is
''' the stand-in's document; data/rules.xml (expense bills, long numbers, shared customers) is
''' swapped in through LoadFromPath.
''' </summary>
Public Class ConversionRuleTests
    Inherits StandInTest

    ''' <summary>
    ''' A truncating engine and a default one convert the same rules.xml, so each value below can be
    ''' checked in both its cut and its kept form. In the cut forms, document numbers are 8
    ''' characters ("INV-0001", "PO-12345") and card ids are 15 ("LONGACCOUNT1234",
    ''' "EMPLOYEE-JSMITH").
    ''' </summary>
    <Fact>
    Public Sub CardIdsAndDocumentNumbers_AreCutOnlyWhenAsked_ButExpenseNumbersAlways()
        Dim engine As WebRequestEngine = NewEngine()
        engine.IsTruncateCardId = True
        engine.IsTruncateInvoiceNumber = True
        engine.IsTruncatePurchaseNumber = True
        engine.SupplierCardPrefix = "S-"
        Dim cut As Batch = CreateBatch(engine, "rules.xml")
        Dim kept As Batch = CreateBatch(NewEngine(), "rules.xml")

        Dim invoice As PSAInvoice.TransactionRow = cut.InvoiceDataset.Transaction(0)
        Assert.Equal("INV-0001", invoice.DocumentNumber)
        Assert.True(invoice.IsDocumentNumberTruncated)
        Assert.True(invoice.IsCardIDTrancated)
        ' The 30-character item number stays whole even with every truncate flag on.
        Assert.Equal("ITEM-NUMBER-LONGER-THAN-THIRTY", cut.InvoiceDataset.TransactionDetail(0).ItemNumber)
        Assert.Equal("LONGACCOUNT1234", cut.InvoiceDataset.Transaction(1).CompanyAccountNumber)
        Dim bill As PSAExpense.ExpenseTransactionRow = cut.ExpenseDataset.ExpenseTransaction(0)
        Assert.Equal("EMPLOYEE-JSMITH", bill.VendorTruncatedNumber)
        Assert.True(bill.IsCardIDTruncated)
        ' The "S-" prefix counts toward the 15 characters: its two characters leave room for 13 of
        ' the vendor account.
        Assert.Equal("S-SUPPLIERACCOU", cut.InventoryDataset.PurchaseTransaction(0).VendorAccountNumber)
        Assert.Equal("PO-12345", cut.InventoryDataset.PurchaseTransaction(0).DocumentNumber)

        Assert.Equal("INV-000123456", kept.InvoiceDataset.Transaction(0).DocumentNumber)
        Assert.Equal("LONGACCOUNT123456", kept.InvoiceDataset.Transaction(1).CompanyAccountNumber)
        ' Without any truncate flag the card id keeps all 18 characters. The bill number still
        ' comes out as the 8-character "EXPBILL-", which the test name treats as the expense
        ' number that is always cut.
        Assert.Equal("EMPLOYEE-JSMITH-01", kept.ExpenseDataset.ExpenseTransaction(0).VendorTruncatedNumber)
        Assert.Equal("EXPBILL-", kept.ExpenseDataset.ExpenseTransaction(0).DocumentNumber)
        Assert.Equal("PO-123456789", kept.InventoryDataset.PurchaseTransaction(0).DocumentNumber)
        Assert.Equal("Work done", kept.InvoiceDataset.TransactionDetail(0).Description)
        Assert.Equal("Line one line two", kept.InvoiceDataset.TransactionDetail(0).Memo)
    End Sub

    <Fact>
    Public Sub CustomersSharingAName_GetKeyNamesWithAccountAndPosition()
        Dim invoices As PSAInvoice = CreateBatch(NewEngine()).InvoiceDataset
        Dim sharedNames As PSAInvoice = CreateBatch(NewEngine(), "rules.xml").InvoiceDataset

        ' Each key name ends with the row's position, 0 or 1. The first also carries "-" and the
        ' account "ACME02" asserted below, giving "Acme Ltd-ACME020".
        Assert.Equal({"Acme Ltd-ACME020", "Blue Sky Pty1"}, invoices.Transaction.Select(Function(row) row("KeyName").ToString()))
        Assert.Equal({"Acme Ltd-ACME020", "Blue Sky Pty1"}, invoices.Customer.Select(Function(row) row("KeyName").ToString()))
        Assert.Equal("ACME02", invoices.Customer(0).AccountNumber)
        ' Assert.Same checks identity, so the first customer row must hang off the first
        ' transaction row itself through the Transaction_Customer relation.
        Assert.Same(invoices.Transaction(0), invoices.Customer(0).GetParentRow("Transaction_Customer"))
        Assert.False(invoices.Transaction(0).hasDuplicateCustomer)
        ' Only rules.xml has customers that share a name, so only there is the flag set.
        Assert.True(sharedNames.Transaction(0).hasDuplicateCustomer)
    End Sub

    <Fact>
    Public Sub ZeroTotalReLines_AreDropped_AndAnInvoiceWithNoLinesLeft()
        Dim invoices As PSAInvoice = CreateBatch(NewEngine()).InvoiceDataset

        ' No RE line survives. Document 427 is gone altogether because, per the test name, all of
        ' its lines were zero-total RE lines.
        Assert.DoesNotContain(invoices.TransactionDetail, Function(row) row.GLTypeID = "RE")
        Assert.DoesNotContain(invoices.Transaction, Function(row) row.DocumentNumber = "427")
        Assert.Equal(2, invoices.Transaction(0).GetChildRows("Transaction_TransactionDetail").Length)
    End Sub

    <Fact>
    Public Sub PaymentTerms_AreMatchedAgainstTheMappingList()
        Dim engine As WebRequestEngine = NewEngine()
        engine.IsUsePaymentTerm = True
        ' Each mapping entry is a two-string pair; here "30 days" maps to "Net 30".
        engine.PaymentTermMappingLists = New ArrayList({New String() {"30 days", "Net 30"}})

        Dim invoices As PSAInvoice = CreateBatch(engine, "rules.xml").InvoiceDataset

        Assert.False(invoices.Transaction(0).IsPaymentTermNotFound)
        ' The second invoice's term has no match in the list, which also makes the row invalid.
        ' With IsUsePaymentTerm left off, the same row is not flagged.
        Assert.True(invoices.Transaction(1).IsPaymentTermNotFound)
        Assert.False(invoices.Transaction(1).IsValid)
        Assert.False(CreateBatch(NewEngine(), "rules.xml").InvoiceDataset.Transaction(1).IsPaymentTermNotFound)
    End Sub

    <Fact>
    Public Sub ExpenseBills_AndExpenseReports_FillDifferentTables()
        Dim bills As PSAExpense = CreateBatch(NewEngine(), "rules.xml").ExpenseDataset
        Dim reports As PSAExpense = CreateBatch(NewEngine()).ExpenseDataset

        ' Bills from rules.xml leave the Expense table empty and fill ExpenseTransaction and
        ' ExpenseDetail. The report in GLEXPORT.xml also gets an Expense row.
        Assert.Equal(0, bills.Expense.Count)
        Assert.Equal("Jane Smith", bills.ExpenseTransaction(0).VendorName)
        Assert.Equal("Taxi - Client", bills.ExpenseDetail(0).Description)
        Assert.Equal("J9", bills.ExpenseDetail(0).JobNumber)

        Dim report As PSAExpense.ExpenseRow = reports.Expense(0)
        Assert.Equal("Jane Smith", report.VendorName)
        ' The report's Expense row and its ExpenseTransaction row share one ID, which ties header
        ' to transaction.
        Assert.Equal(report.ID, reports.ExpenseTransaction(0).ID)
        Assert.Equal("2001jsmi", reports.ExpenseTransaction(0).DocumentNumber)
        Assert.Equal({"Travel Parking - Acme Ltd", "Travel Taxi - Acme Ltd"}, reports.Offset.Select(Function(row) row.Description))
        Assert.Equal(report.Memo, reports.Offset(0).Memo)
        Assert.StartsWith("Expenses for ", report.Memo)
        Dim detail As PSAExpense.ExpenseDetailRow = reports.ExpenseDetail(1)
        Assert.Equal("2001,2102", detail.GLEntryRecID)
        Assert.Equal({30D, 50D}, reports.ExpenseDetail.Select(Function(row) row.Total))
        Assert.Equal("ACME02", detail.CompanyAccountNumber)
        Assert.Equal("6-1300", detail.AccountNumber)
    End Sub

    <Fact>
    Public Sub PurchaseNodesOfOneDocument_AreMerged_WithTheirFreight()
        Dim purchases As PSAInventory = CreateBatch(NewEngine()).InventoryDataset

        ' Single throws unless all purchase nodes of the one document became a single row. The 325
        ' total is checked beside the 25 freight amount.
        Dim purchase As PSAInventory.PurchaseTransactionRow = purchases.PurchaseTransaction.Single()
        Assert.Equal(325D, purchase.Total)
        Assert.Equal(25D, purchase.FreightAmount)
        Assert.True(purchase.IsApplyFreight)
        Assert.True(purchase.IsFreightTaxable)
        Assert.Equal(purchase.DocumentDate, purchase.PurchaseDate)
        ' Every detail row, including the freight line at index 1, must have that same merged row
        ' as its parent.
        Assert.All(purchases.PurchaseDetail, Sub(line) Assert.Same(purchase, line.GetParentRow("PurchaseTransaction_PurchaseDetail")))
        Assert.Equal("Freight", purchases.PurchaseDetail(1).Description)
        Assert.Equal("Parts Direct-PARTS01", purchase.GetParentRows("Vendor_PurchaseTransaction").Single()("KeyName").ToString())
    End Sub

    <Fact>
    Public Sub JobNumbers_FollowJobNumberFormat()
        Dim engine As WebRequestEngine = NewEngine()
        ' The braces name the values to insert. The results show no trace of {NoSuchColumn}, so an
        ' unknown name contributes nothing.
        engine.JobNumberFormat = "{SupplierCardPrefix}{ProjectName}/{JobNumber}{NoSuchColumn}"
        engine.ProjectNameDelimiter = " - "
        engine.SupplierCardPrefix = "S-"

        Dim batch As Batch = CreateBatch(engine)

        ' Invoice rows get no "S-" prefix. The second row has an empty job number and so ends at
        ' "Website rebuild/". The third and fourth rows both give "Support/J200".
        Assert.Equal({"Website rebuild/J100", "Website rebuild/", "Support/J200", "Support/J200"}, batch.InvoiceDataset.TransactionDetail.Select(Function(row) row.JobNumber))
        Assert.Equal("S-Website rebuild/J100", batch.InventoryDataset.PurchaseDetail(0).JobNumber)
        ' Purchase lines and expense offsets do take the prefix. The offset has an empty project
        ' name, which leaves "S-/J100".
        Assert.Equal("S-/J100", batch.ExpenseDataset.Offset(0).JobNumber)
        ' A default engine gives the bare job number.
        Assert.Equal("J100", CreateBatch(NewEngine()).InvoiceDataset.TransactionDetail(0).JobNumber)
    End Sub

    <Fact>
    Public Sub ItemNumbersAndQuantities_AreMadeFitForTheAccountingSystem()
        Dim engine As WebRequestEngine = NewEngine()
        engine.ItemID = "DEFAULT"
        engine.InvoiceSummaryOnly = "1"

        Dim batch As Batch = CreateBatch(engine)

        Dim lines = batch.InvoiceDataset.TransactionDetail
        ' The second and fourth rows have no item number of their own and take the engine's ItemID
        ' "DEFAULT".
        Assert.Equal({"CONSULT", "DEFAULT", "SUPPORT-HOURS", "DEFAULT"}, lines.Select(Function(row) row.ItemNumber))
        Assert.Equal({10D, 1D, 1D, 4D}, lines.Select(Function(row) row.Quantity))
        Assert.Equal({100D, 100D, 250D, 12.5D}, lines.Select(Function(row) row.ItemPrice))
        ' Each total is quantity times price: 10 × 100 = 1000, 1 × 100 = 100, 1 × 250 = 250 and 4
        ' × 12.5 = 50.
        Assert.Equal({1000D, 100D, 250D, 50D}, lines.Select(Function(row) row.Total))
        ' With InvoiceSummaryOnly "1", the first row's description is "November consulting".
        Assert.Equal("November consulting", lines(0).Description)
        Assert.Equal(100D, batch.InventoryDataset.PurchaseDetail(0).Cost)
        Assert.Equal("Network cable", CreateBatch(NewEngine()).InventoryDataset.PurchaseDetail(0).Description)
    End Sub
End Class
