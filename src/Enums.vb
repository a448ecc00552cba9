Public Class Enums

    ''' <summary>
    ''' How invoice lines go to the accounting system: as item sales or as service sales.
    ''' </summary>
    Public Enum InvoiceExportOptions
        ItemSales
        ServiceSales
    End Enum
End Class
