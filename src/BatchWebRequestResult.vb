' Carries a web request's outcome. The error constructor keeps only the XML and message and leaves
' Batch as Nothing, while the other builds a new Batch from the three datasets and the GL export
' info.
Imports System.Xml

Public Class BatchWebRequestResult
    Inherits WebRequestResultBase

    Private _batch As Batch
    Public ReadOnly Property Batch() As Batch
        Get
            Return _batch
        End Get
    End Property

    Public Sub New(oXmlDoc As XmlDocument, oErrorMessage As String)
        MyBase.New(oXmlDoc, oErrorMessage)
    End Sub

    Public Sub New(oXmlDoc As XmlDocument, oInvoiceDataset As PSAInvoice, oExpenseDataset As PSAExpense, oInventoryDataset As PSAInventory, oGLExportInfo As GLExportInfo)
        ' Passing String.Empty makes the base IsError report False.
        MyBase.New(oXmlDoc, String.Empty)
        _batch = New Batch()
        _batch.GLExportInfo = oGLExportInfo
        _batch.InvoiceDataset = oInvoiceDataset
        _batch.InventoryDataset = oInventoryDataset
        _batch.ExpenseDataset = oExpenseDataset
    End Sub
End Class
