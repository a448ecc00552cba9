''' <summary>
''' The accounting system's numbers for one GL line as the export filled them: account, job and
''' item number. Built before the engine clears those fields on the row. A number is "" where the
''' row's table has no such column or the value is DBNull.
''' </summary>
Public Class PSAAccountingPackageClass

    Private _AccountNumber As String = String.Empty
    Public ReadOnly Property AccountNumber() As String
        Get
            Return _AccountNumber
        End Get
    End Property

    Private _JobNumber As String = String.Empty
    Public ReadOnly Property JobNumber() As String
        Get
            Return _JobNumber
        End Get
    End Property

    Private _ItemNumber As String = String.Empty
    Public ReadOnly Property ItemNumber() As String
        Get
            Return _ItemNumber
        End Get
    End Property

    Public Sub New(row As DataRow)
        Me._AccountNumber = JobNumberColumns.GetColumnText(row, "AccountNumber")
        Me._JobNumber = JobNumberColumns.GetColumnText(row, "JobNumber")
        Me._ItemNumber = JobNumberColumns.GetColumnText(row, "ItemNumber")
    End Sub
End Class
