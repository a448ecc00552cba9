''' <summary>
''' Runs each job of the library against a GL service (the stand-in in stubs/PsaGlServer) and prints
''' the outcome. Usage: Example SERVERURL APIVERSION [PASSWORD]
''' </summary>
Module Program

    ''' <summary>
    ''' Each job's outcome goes to the console through Report. The run stops early when the invoice
    ''' lookup reports an error or the first batch cannot be created.
    ''' </summary>
    Sub Main(args As String())
        ' With fewer than two arguments the process ends here with exit code 2, so args(0) and
        ' args(1) below always exist.
        If args.Length < 2 Then
            Console.Error.WriteLine("Usage: Example SERVERURL APIVERSION [PASSWORD]")
            Environment.Exit(2)
        End If
        ' The optional third argument replaces the default password.
        Dim password As String = If(args.Length > 2, args(2), "secret")
        ' log4net's basic configurator sends its output to the console. The Warn threshold hides
        ' debug and info messages from both engine loggers set below.
        Dim repository = log4net.LogManager.GetRepository(Reflection.Assembly.GetEntryAssembly())
        log4net.Config.BasicConfigurator.Configure(repository)
        repository.Threshold = log4net.Core.Level.Warn

        ' args(0) and args(1) are passed in the same positions as the usage line: the server URL
        ' and the API version. The remaining arguments are fixed for this example.
        Dim settings As New WebRequestSettings("admin", password, args(0), "velriren", "ptpass", "pubkey", "privkey", args(1))
        Dim engine As New WebRequestEngine(settings)
        engine.LoggerCore = log4net.LogManager.GetLogger(repository.Name, "Core")
        engine.LoggerWriteXMLData = log4net.LogManager.GetLogger(repository.Name, "XmlData")
        engine.InvoiceSummaryOnly = "0"
        Dim thruDate As Date = Date.Today

        ' The two test calls run before any batch work. Only the invoice-number test can stop the
        ' run.
        Report("TestConnection", engine.TestConnection(thruDate, "0"))
        Dim lookup As IWebRequestResult = engine.TestGetInvoiceByInvoiceNumberConnection(thruDate, "0")
        Report("TestGetInvoiceByInvoiceNumberConnection", lookup)
        If lookup.IsError Then
            Return
        End If

        ' CreateBatch returns Nothing only when GetCreateBatch itself throws. The message has
        ' already been printed by then.
        Dim batch As BatchWebRequestResult = CreateBatch(engine, thruDate)
        If batch Is Nothing Then
            Return
        End If

        Console.WriteLine("== PSAInvoiceValidator")
        ' codes.txt is read from the folder of the running program, not from the working
        ' directory.
        Dim codes As New CodesRepository(IO.Path.Combine(AppContext.BaseDirectory, "codes.txt"))
        Dim validator As New PSAInvoiceValidator()
        Dim invoices As PSAInvoice = batch.Batch.InvoiceDataset
        For Each row As PSAInvoice.TransactionRow In invoices.Transaction.Rows
            ' The validator is given the CodesRepository, so codes are checked against codes.txt.
            ' The row's IsValid and ErrorMessage are read right after this call.
            validator.TransactionValidation(row, codes, False)
            Console.WriteLine("  Transaction {0}: valid={1} {2}", row.DocumentNumber, row.IsValid, row.ErrorMessage.Trim())
        Next
        For Each row As PSAInvoice.TransactionDetailRow In invoices.TransactionDetail.Rows
            validator.TransactionDetailValidation(row, codes, Enums.InvoiceExportOptions.ItemSales, False, False, New List(Of String)())
            ' ErrorMessage is read by column name. ToString turns a DBNull value into "" before
            ' Trim.
            Console.WriteLine("  Line {0} {1}: valid={2} {3}", row.DocumentNumber, row.GLTypeID, row.IsValid, row("ErrorMessage").ToString().Trim())
        Next
        For Each row As PSAInvoice.CustomerRow In invoices.Customer.Rows
            validator.CustomerValidation(row, codes, False)
            Console.WriteLine("  Customer {0}: valid={1} {2}", row.AccountNumber, row.IsValid, row.ErrorMessage.Trim())
        Next

        Dim entryIDs As New List(Of String)()
        ' The XPath selects every grandchild of the GLExport root that carries a GLEntryRecID
        ' attribute. For example, two entries with IDs 11 and 12 give the list 11, 12 and the
        ' heading "UpdateBatch 11,12".
        For Each entry As XmlElement In batch.XmlDoc.SelectNodes("/GLExport/*/*[@GLEntryRecID]")
            entryIDs.Add(entry.GetAttribute("GLEntryRecID"))
        Next
        Report("UpdateBatch " & String.Join(",", entryIDs), engine.UpdateBatch("1", "B100", True, True, True, entryIDs))
        ' A second batch is created after the update and only printed; its result is not kept.
        CreateBatch(engine, thruDate)

        ' Only the first invoice of the first batch has its paid amount updated, to 1100. With no
        ' invoice rows this step is skipped.
        If invoices.Transaction.Rows.Count > 0 Then
            Dim invoiceNumber As String = invoices.Transaction(0).DocumentNumber
            Report("UpdateInvoicePaidAmount " & invoiceNumber, engine.UpdateInvoicePaidAmount(invoiceNumber, 1100D, thruDate))
        End If
    End Sub

    ''' <summary>
    ''' Only the GetCreateBatch call is guarded. An exception while printing the datasets still
    ''' propagates to Main.
    ''' </summary>
    Private Function CreateBatch(engine As WebRequestEngine, thruDate As Date) As BatchWebRequestResult
        Console.WriteLine("== GetCreateBatch")
        Dim result As BatchWebRequestResult
        Try
            result = engine.GetCreateBatch(thruDate, "1", "B100", True, True, True, "0")
        Catch ex As Exception
            Console.WriteLine("  failed: " & ex.Message)
            Return Nothing
        End Try
        Dim batch As Batch = result.Batch
        Console.WriteLine("  GLBatchID={0} ExpenseAsBillOption={1}", batch.GLExportInfo.GLBatchID, batch.GLExportInfo.ExpenseAsBillOption)
        ' Casting the first element to DataSet gives the array literal DataSet as its element
        ' type, since the three typed datasets share only that base class.
        For Each dataSet As DataSet In {CType(batch.InvoiceDataset, DataSet), batch.ExpenseDataset, batch.InventoryDataset}
            For Each table As DataTable In dataSet.Tables
                Console.WriteLine("  {0}.{1}: {2} rows", dataSet.DataSetName, table.TableName, table.Rows.Count)
            Next
        Next
        ' Columns are read by name. A renamed column makes the indexer throw at run time, not at
        ' compile time.
        For Each row As DataRow In batch.InvoiceDataset.Transaction.Rows
            Console.WriteLine("  Invoice {0} {1} KeyName={2}", row("DocumentNumber"), row("CompanyName"), row("KeyName"))
        Next
        For Each row As DataRow In batch.InvoiceDataset.TransactionDetail.Rows
            Console.WriteLine("    Line {0} {1}: account={2} job={3} item={4} {5} x {6} = {7}", row("DocumentNumber"), row("GLTypeID"), row("AccountNumber"), row("JobNumber"), row("ItemNumber"), row("Quantity"), row("ItemPrice"), row("Total"))
        Next
        For Each row As DataRow In batch.ExpenseDataset.ExpenseDetail.Rows
            Console.WriteLine("  Expense {0} {1}: {2} account={3} job={4} total={5}", row("DocumentNumber"), row("VendorTruncatedNumber"), row("Description"), row("AccountNumber"), row("JobNumber"), row("Total"))
        Next
        For Each row As DataRow In batch.InventoryDataset.PurchaseDetail.Rows
            Console.WriteLine("  Purchase {0} {1}: {2} account={3} job={4} item={5} {6} x {7} = {8}", row("DocumentNumber"), row("GLTypeID"), row("Description"), row("AccountNumber"), row("JobNumber"), row("ItemNumber"), row("Quantity"), row("Cost"), row("Total"))
        Next
        Return result
    End Function

    ''' <summary>
    ''' An error result prints its trimmed message. A success prints the whole response XML on one
    ''' line.
    ''' </summary>
    Private Sub Report(job As String, result As IWebRequestResult)
        Console.WriteLine("== " & job)
        If result.IsError Then
            Console.WriteLine("  error: " & result.ErrorMessage.Trim())
        Else
            Console.WriteLine("  ok: " & result.XmlDoc.OuterXml)
        End If
    End Sub
End Module
