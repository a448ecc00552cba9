''' <summary>
''' The example's accounting system: the codes that exist, read from lines such as "Customer C001"
''' or "Account 4-1000".
''' </summary>
Public Class CodesRepository
    Implements IRepository

    ''' <summary>
    ''' Entries are whole trimmed lines such as "Customer C001". The default comparer is
    ''' case-sensitive, so "customer C001" is a different entry. A line that appears twice is stored
    ''' once.
    ''' </summary>
    Private ReadOnly _codes As New HashSet(Of String)()

    Public Sub New(path As String)
        ' ReadAllLines throws if the file is missing, so a CodesRepository cannot exist without
        ' its file.
        For Each line As String In IO.File.ReadAllLines(path)
            ' Blank and whitespace-only lines are skipped. Spaces are trimmed from both ends only,
            ' so "  Job J1 " is stored as "Job J1".
            If line.Trim() <> String.Empty Then
                _codes.Add(line.Trim())
            End If
        Next
    End Sub

    ''' <summary>
    ''' The key is the kind, one space, then the code. Exists("Account", "4-1000") looks up "Account
    ''' 4-1000". A file line with two spaces between the parts never matches.
    ''' </summary>
    Private Function Exists(kind As String, code As String) As Boolean
        Return _codes.Contains(kind & " " & code)
    End Function

    Public Function ExistsCustomer(Code As String) As Boolean Implements IRepository.ExistsCustomer
        Return Exists("Customer", Code)
    End Function

    Public Function ExistsEmployee(Code As String) As Boolean Implements IRepository.ExistsEmployee
        Return Exists("Employee", Code)
    End Function

    Public Function ExistsSupplier(Code As String) As Boolean Implements IRepository.ExistsSupplier
        Return Exists("Supplier", Code)
    End Function

    Public Function ExistsJob(Code As String) As Boolean Implements IRepository.ExistsJob
        Return Exists("Job", Code)
    End Function

    Public Function ExistsAccount(Code As String) As Boolean Implements IRepository.ExistsAccount
        Return Exists("Account", Code)
    End Function

    Public Function ExistsItem(Code As String) As Boolean Implements IRepository.ExistsItem
        Return Exists("Item", Code)
    End Function

    Public Function ExistsInvoice(Code As String) As Boolean Implements IRepository.ExistsInvoice
        Return Exists("Invoice", Code)
    End Function
End Class
