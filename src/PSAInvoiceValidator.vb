' Checks invoice header rows, invoice line rows and customer rows before export, and writes a
' pass/fail flag and the collected error text back onto each row. Each method appends one message
' per failed rule, in the form "CODE::subject::text", and marks the row invalid as soon as any
' message exists. Existence lookups go through the IRepository passed in. Boolean flags decide
' whether a missing customer or item card counts as an error. The methods keep no shared state, so
' they can be called per row in any order.
Imports System.Text

Public Class PSAInvoiceValidator

    Public Sub TransactionValidation(ByRef oTransaction As PSAInvoice.TransactionRow,
                                     oRepository As IRepository,
                                     oIsAddMYOBCustomerCards As Boolean)

        ' Stays True unless at least one message is appended below.
        Dim isValid = True
        Dim errMessages As New StringBuilder

        ' The subject part of each header message is the row's Description, so every line can be
        ' traced back to its invoice.
        If oTransaction.CompanyName = String.Empty Then
            errMessages.AppendLine(String.Format("ERRT001::{0}::Company Name is not entered.", oTransaction.Description))
        End If

        ' This only reads a flag already set on the row; the mapping lookup itself happens before
        ' this method is called.
        If oTransaction.IsPaymentTermNotFound Then
            errMessages.AppendLine(String.Format("ERRT002::{0}::No Payment Term found'{1}' not found on Payment Term Mapping List.", oTransaction.Description, oTransaction.BillingTerms))
        End If

        If oTransaction.hasDuplicateCustomer Then
            errMessages.AppendLine(String.Format("ERRT003::{0}::Multiple companies found for this invoice. Please rename either the company name or its account number.", oTransaction.Description))
        End If

        ' The checks are chained so that repository lookups run only for an account number that is
        ' present and at most 15 characters long. For example, a 16-character number produces
        ' ERRT005 and no lookup.
        If oTransaction.CompanyAccountNumber = String.Empty Then
            errMessages.AppendLine(String.Format("ERRT004::{0}::Company Acc No. is not entered. Enter a valid Account for this company in the Company Finance module in CW which should match the Customer Card ID in MYOB.", oTransaction.Description))
        ElseIf oTransaction.CompanyAccountNumber.Length > 15 Then
            errMessages.AppendLine(String.Format("ERRT005::{0}::Company Acc No. must not contain more than 15 characters. Please fix the Account field for this company in the Company Finance module in CW so that it does not exceed 15 characters and that it matches the Customer Card in MYOB.", oTransaction.Description))
        Else ' do a check if existing as supplier or employee in MYOB
            ' Any exception from the repository is added as a plain message line without a code.
            ' The row is then marked invalid instead of the exception leaving this method.
            Try
                ' should have a more efficient way for checking if AccountNumber exists as 'Customer' or 'Supplier' 
                If oRepository.ExistsSupplier(oTransaction.CompanyAccountNumber) Then
                    errMessages.AppendLine(String.Format("ERRT006::{0}::Customer '{1}' already exists in MYOB as Supplier.", oTransaction.Description, oTransaction.CompanyAccountNumber))
                ElseIf oRepository.ExistsEmployee(oTransaction.CompanyAccountNumber) Then
                    errMessages.AppendLine(String.Format("ERRT007::{0}::Customer '{1}' already exists in MYOB as Employee.", oTransaction.Description, oTransaction.CompanyAccountNumber))
                ElseIf Not oIsAddMYOBCustomerCards AndAlso Not oRepository.ExistsCustomer(oTransaction.CompanyAccountNumber) Then
                    errMessages.AppendLine(String.Format("ERRT008::{0}::Customer '{1}' does not exist in MYOB.", oTransaction.Description, oTransaction.CompanyAccountNumber))
                End If
            Catch ex As Exception
                errMessages.AppendLine(ex.Message)
            End Try

        End If

        ' The limit is 8 characters: "12345678" passes, while "123456789" gives ERRTD010.
        If oTransaction.DocumentNumber = String.Empty Then
            'Default Transaction Document number 
            errMessages.AppendLine(String.Format("ERRTD009::{0}::Document Number is not entered.", oTransaction.Description))
        ElseIf oTransaction.DocumentNumber.Length > 8 Then
            errMessages.AppendLine(String.Format("ERRTD010::{0}::Invoice Number '{1}' exceeds the maximum character limit of 8 for an MYOB Invoice Number.", oTransaction.Description, oTransaction.DocumentNumber))
        End If

        ' Reading the column through the row indexer allows a direct DBNull test on the date.
        If oTransaction("DocumentDate") Is DBNull.Value Then
            'Default Transaction Document Date 
            errMessages.AppendLine(String.Format("ERRTD011::{0}::Invoice Date is not valid.", oTransaction.Description))
        End If

        ' Any AppendLine call leaves non-empty text, so one message is enough to fail the row.
        If errMessages.ToString() <> String.Empty Then
            isValid = False
        End If

        oTransaction.IsValid = isValid
        ' A newline is always appended here, so even a valid header row gets an ErrorMessage made
        ' of just Environment.NewLine.
        oTransaction.ErrorMessage = errMessages.ToString() & Environment.NewLine

    End Sub

    ''' <summary>
    ''' Validate TransactionDetail
    ''' </summary>
    ''' <param name="oTransactionDetail">Invoice Detail data</param>
    ''' <param name="oRepository">MYOB Repository</param>
    ''' <param name="oInvoiceExportOption">InvoiceExportOption</param>
    Public Sub TransactionDetailValidation(ByRef oTransactionDetail As PSAInvoice.TransactionDetailRow,
                                           oRepository As IRepository,
                                           oInvoiceExportOption As Enums.InvoiceExportOptions,
                                           oIsAddMYOBItemCards As Boolean,
                                           IsUseLocation As Boolean, oMyobDetailLocations As List(Of String))
        ' Fails fast on a missing row, before any property is read or written.
        If IsNothing(oTransactionDetail) Then Throw New ArgumentNullException("oTransactionDetail")

        Dim isValid = True
        ' Stays empty for a valid line, so ErrorMessage is blank rather than a lone newline,
        ' unlike the header method.
        Dim errMessages = String.Empty
        Dim stringBuilder As New StringBuilder

        ' Lines with GLTypeID "ST" or "SD" are accepted without any checks, and their ErrorMessage
        ' is left untouched.
        If oTransactionDetail.GLTypeID = "ST" Then
            oTransactionDetail.IsValid = isValid
            Exit Sub
        ElseIf oTransactionDetail.GLTypeID = "SD" Then
            oTransactionDetail.IsValid = isValid
            Exit Sub
        End If

        ' Line-level messages end with "~~" in addition to the newline from AppendLine.
        If Not String.IsNullOrEmpty(oTransactionDetail.DocumentNumber) AndAlso oTransactionDetail.DocumentNumber.Length > 8 Then
            stringBuilder.AppendLine(String.Format("ERRTD001::{0}::Invoice Number '{1}' exceeds the maximum character limit of 8 for an MYOB Invoice Number.~~", oTransactionDetail.Description, oTransactionDetail.DocumentNumber))
        End If

        ' A job number is optional; it is looked up only when one is given.
        If oTransactionDetail.JobNumber <> String.Empty AndAlso Not oRepository.ExistsJob(oTransactionDetail.JobNumber) Then
            stringBuilder.AppendLine(String.Format("ERRTD002::{0}::Job Number '{1}' does not exist in MYOB.~~", oTransactionDetail.Description, oTransactionDetail.JobNumber))
        End If

        ' The 30-character item number limit is not applied when exporting as service sales.
        If oTransactionDetail.ItemNumber <> String.Empty AndAlso oTransactionDetail.ItemNumber.Length > 30 And oInvoiceExportOption <> Enums.InvoiceExportOptions.ServiceSales Then
            stringBuilder.AppendLine(String.Format("ERRTD004::{0}::Item Number must not contain more than 30 characters. Please fix this in the Products module in Velriren.~~", oTransactionDetail.Description))
        End If


        ' For item sales the item number is required, and its card must already exist unless
        ' adding item cards is allowed. Cost and inventory accounts are optional but must exist
        ' when present.
        If oInvoiceExportOption = Enums.InvoiceExportOptions.ItemSales Then
            ' Item Account Number is required for ItemOption
            If oTransactionDetail.ItemNumber = String.Empty Then
                stringBuilder.AppendLine(String.Format("ERRTD003::{0}::Item Number is not entered.~~", oTransactionDetail.Description))
            ElseIf Not oIsAddMYOBItemCards AndAlso Not oRepository.ExistsItem(oTransactionDetail.ItemNumber) Then
                stringBuilder.AppendLine(String.Format("ERR005::{0}::Item Number '{1}' does not exist in MYOB.~~", oTransactionDetail.Description, oTransactionDetail.ItemNumber))
            End If

            ' The cost and inventory accounts use the same ERRTD006 code as the income account, so
            ' the account number in the message is what tells them apart.
            If oTransactionDetail.CostAccountNumber <> String.Empty AndAlso Not oRepository.ExistsAccount(oTransactionDetail.CostAccountNumber) Then
                stringBuilder.AppendLine(String.Format("ERRTD006::{0}::Acc No '{1}' does not exist in MYOB.~~", oTransactionDetail.Description, oTransactionDetail.CostAccountNumber))
            End If

            If oTransactionDetail.InventoryAccountNumber <> String.Empty Then
                If Not oRepository.ExistsAccount(oTransactionDetail.InventoryAccountNumber) Then
                    stringBuilder.AppendLine(String.Format("ERRTD006::{0}::Acc No '{1}' does not exist in MYOB.~~", oTransactionDetail.Description, oTransactionDetail.InventoryAccountNumber))
                End If
            End If

        ElseIf oInvoiceExportOption = Enums.InvoiceExportOptions.ServiceSales Then
            'Service Sales Invoice cannot have empty description.
            If oTransactionDetail.Description = String.Empty Then
                stringBuilder.AppendLine(String.Format("ERRTD011::{0}::Description is not entered.~~", oTransactionDetail.Description))
            End If
        End If

        ' Convert.ToString turns a DBNull column into an empty string, so null Description or Memo
        ' values pass. One message covers either field being over 255 characters.
        If Convert.ToString(oTransactionDetail("Description")).Length > 255 Or Convert.ToString(oTransactionDetail("Memo")).Length > 255 Then
            stringBuilder.AppendLine(String.Format("ERRTD008::{0}::Description on the invoice detail exceeds 255 characters and will be rejected by MYOB. You can activate the option to truncate this in your configuration screen.~~", oTransactionDetail.Description))
        End If

        ' Every line that gets this far needs an income account, whatever the export option. An
        ' empty value is reported separately from a value that does not exist.
        If oTransactionDetail.AccountNumber = String.Empty Then
            stringBuilder.AppendLine(String.Format("ERRTD009::{0}::Income Acc No. is not entered. Please check your GL account mappings in VelriRen.~~", oTransactionDetail.Description))
        ElseIf Not oRepository.ExistsAccount(oTransactionDetail.AccountNumber) Then
            stringBuilder.AppendLine(String.Format("ERRTD006::{0}::Acc No '{1}' does not exist in MYOB.~~", oTransactionDetail.Description, oTransactionDetail.AccountNumber))
        End If

        ' As with the header, the indexer lets a null date be detected without reading the typed
        ' property.
        If oTransactionDetail("DocumentDate") Is DBNull.Value Then
            stringBuilder.AppendLine(String.Format("ERRTD010::{0}::Invoice Date is not valid.~~", oTransactionDetail.Description))
        End If

        ' The trailing newline is added only when there are messages, so valid lines keep an empty
        ' ErrorMessage.
        If stringBuilder.ToString() <> String.Empty Then
            errMessages = stringBuilder.ToString() & Environment.NewLine
            isValid = False
        End If

        oTransactionDetail.IsValid = isValid
        oTransactionDetail.ErrorMessage = errMessages

    End Sub

    ''' <summary>
    ''' Uses the same supplier, employee and customer checks as the header account number, but with
    ''' no length limit. The subject in each message is the account number instead of a description.
    ''' </summary>
    Public Sub CustomerValidation(ByRef oCustomerRow As PSAInvoice.CustomerRow,
                                  oRepository As IRepository,
                                  oIsAddMYOBCustomerCards As Boolean)
        Dim isValid As Boolean = True
        Dim errMessages As New StringBuilder

        If oCustomerRow.CompanyName = String.Empty Then
            errMessages.AppendLine(String.Format("ERRCUST001::{0}::Company Name is not entered.", oCustomerRow.AccountNumber))
        End If

        If oCustomerRow.AccountNumber = String.Empty Then
            ' There is no account number to use as the subject, so fixed text stands in its place.
            errMessages.AppendLine("ERRCUST002::No Company Acc No::Company Acc No. is not entered. Enter a valid Account for this company in the Company Finance module in CW which should match the Customer Card ID in MYOB.")
        Else
            ' A repository exception is recorded as a message line, as in the header check, so the
            ' customer row is marked invalid rather than the call failing.
            Try
                ' should have a more efficient way for checking if AccountNumber exists as 'Customer' or 'Supplier' 
                If oRepository.ExistsSupplier(oCustomerRow.AccountNumber) Then
                    errMessages.AppendLine(String.Format("ERRCUST003::{0}::Customer '{0}' already exist in MYOB as Supplier.", oCustomerRow.AccountNumber))
                ElseIf oRepository.ExistsEmployee(oCustomerRow.AccountNumber) Then
                    errMessages.AppendLine(String.Format("ERRCUST003::{0}::Customer '{0}' already exist in MYOB as Employee.", oCustomerRow.AccountNumber))
                ElseIf Not oIsAddMYOBCustomerCards AndAlso Not oRepository.ExistsCustomer(oCustomerRow.AccountNumber) Then
                    errMessages.AppendLine(String.Format("ERRCUST003::{0}::Customer '{0}' does not exist in MYOB.", oCustomerRow.AccountNumber))
                End If
            Catch ex As Exception
                errMessages.AppendLine(ex.Message)
            End Try

        End If

        If errMessages.ToString() <> String.Empty Then
            isValid = False
        End If

        oCustomerRow.IsValid = isValid
        ' Unlike the header method, no extra newline is added, so a valid customer row ends up
        ' with an empty ErrorMessage.
        oCustomerRow.ErrorMessage = errMessages.ToString()

    End Sub

End Class
