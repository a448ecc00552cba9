''' <summary>
''' Declares yes/no lookups by code for customers, employees, suppliers, jobs, accounts, items and
''' invoices, leaving matching rules to implementations.
''' </summary>
Public Interface IRepository
    Function ExistsCustomer(Code As String) As Boolean
    Function ExistsEmployee(Code As String) As Boolean
    Function ExistsSupplier(Code As String) As Boolean
    Function ExistsJob(Code As String) As Boolean
    Function ExistsAccount(Code As String) As Boolean
    Function ExistsItem(Code As String) As Boolean
    Function ExistsInvoice(Code As String) As Boolean
End Interface
