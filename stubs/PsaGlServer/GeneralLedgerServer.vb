' Stand-in for the PSA's general-ledger service (GeneralLedger.aspx: API 2.0 with client tokens,
' API 2.5 with Basic authentication). It serves one GL export document and keeps what is posted
' and paid in memory. It is not the real service.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml

Public Class GeneralLedgerServer

    Private ReadOnly _listener As New HttpListener()
    Private ReadOnly _export As New XmlDocument()
    Private ReadOnly _port As Integer
    ''' <summary>Each issued token Guid with the d of the request that asked for it.</summary>
    Private ReadOnly _tokens As New Dictionary(Of Guid, String)()
    Private ReadOnly _posted As New HashSet(Of String)()
    Private _company As String = "velriren"
    Private _username As String = "admin"
    Private _password As String = "secret"
    Private _ptPass As String = "ptpass"
    Private _publicKey As String = "pubkey"
    Private _privateKey As String = "privkey"

    Public Sub New(port As Integer, exportPath As String)
        _port = port
        _export.Load(exportPath)
    End Sub

    Public ReadOnly Property Url() As String
        Get
            Return "http://127.0.0.1:" & _port.ToString()
        End Get
    End Property

    Public Sub SetCredentials(company As String, username As String, password As String, ptPass As String, publicKey As String, privateKey As String)
        _company = company
        _username = username
        _password = password
        _ptPass = ptPass
        _publicKey = publicKey
        _privateKey = privateKey
    End Sub

    Public Sub Start()
        _listener.Prefixes.Add(Url & "/")
        _listener.Start()
        Dim worker As New Threading.Thread(AddressOf Serve)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Public Sub [Stop]()
        _listener.Close()
    End Sub

    Private Sub Serve()
        Do
            Dim context As HttpListenerContext
            Try
                context = _listener.GetContext()
            Catch ex As Exception
                Exit Do ' stopped
            End Try
            Dim reply As String
            Try
                SyncLock _export
                    reply = Answer(context.Request)
                End SyncLock
            Catch ex As Exception
                reply = PsaError(ex.Message)
            End Try
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(reply)
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Function Answer(request As HttpListenerRequest) As String
        Dim path As String = request.Url.AbsolutePath
        Dim isTokenApi As Boolean = path.EndsWith("/v2_0/GeneralLedger.aspx")
        If Not isTokenApi AndAlso Not path.EndsWith("/v2_5/GeneralLedger.aspx") Then
            Return PsaError("No service at " & path)
        End If

        Dim method As String = request.QueryString("method")
        Dim parameters As Dictionary(Of String, String) = ReadParameters(request)
        Dim failure As String
        If isTokenApi Then
            If method = "GetClientToken" Then
                Dim token As Guid = Guid.NewGuid()
                _tokens(token) = request.QueryString("d")
                Return (<PsaToken><%= token.ToString() %></PsaToken>).ToString()
            End If
            failure = CheckToken(request.QueryString)
        Else
            failure = CheckBasicAuthentication(request.Headers("Authorization"))
        End If
        If failure IsNot Nothing Then
            Return PsaError(failure)
        End If

        Select Case method
            Case "GetUnpostedInvoices"
                Dim thruDate As Date = ParseDate(Param(parameters, "ThruDate"))
                Dim invoices = <Transactions/>
                For Each entry As XmlElement In _export.SelectNodes("/GLExport/Transactions/*")
                    If IsOpen(entry, thruDate) Then
                        invoices.Add(XElement.Parse(entry.OuterXml))
                    End If
                Next
                Return invoices.ToString()
            Case "GetInvoiceByInvoiceNumber"
                Dim invoice As XmlElement = FindInvoice(Param(parameters, "invoiceNumber"))
                If invoice Is Nothing Then
                    Return PsaError("Invoice '" & Param(parameters, "invoiceNumber") & "' not found.")
                End If
                Return invoice.OuterXml
            Case "CreateBatch"
                Return CreateBatch(parameters)
            Case "UpdateBatch"
                Dim ids As String() = Param(parameters, "GLEntryRecIDList").Split(","c, StringSplitOptions.RemoveEmptyEntries)
                _posted.UnionWith(ids)
                Return (<UpdateBatch GLBatchID=<%= Param(parameters, "GLBatchID") %> Count=<%= ids.Length %>/>).ToString()
            Case "UpdateInvoicePayment"
                Dim invoice As XmlElement = FindInvoice(Param(parameters, "InvoiceNumber"))
                If invoice Is Nothing Then
                    Return PsaError("Invoice '" & Param(parameters, "InvoiceNumber") & "' not found.")
                End If
                invoice.SetAttribute("PaidAmount", Param(parameters, "PaidAmount"))
                invoice.SetAttribute("DatePaid", Param(parameters, "DatePaid"))
                Return (<InvoicePayment InvoiceNumber=<%= invoice.GetAttribute("DocumentNumber") %>
                            PaidAmount=<%= invoice.GetAttribute("PaidAmount") %>
                            DatePaid=<%= invoice.GetAttribute("DatePaid") %>/>).ToString()
            Case Else
                Return PsaError("Unknown method '" & method & "'.")
        End Select
    End Function

    ''' <summary>
    ''' The export with the caller's batch id and options: sections of unselected kinds are left
    ''' out, and so are entries dated after ThruDate or already posted.
    ''' </summary>
    Private Function CreateBatch(parameters As Dictionary(Of String, String)) As String
        Dim invoices As Boolean = Param(parameters, "InvoiceOption") = "True"
        Dim expenses As Boolean = Param(parameters, "ExpenseOption") = "True"
        Dim inventory As Boolean = Param(parameters, "ExportInventory") = "True"
        Dim thruDate As Date = ParseDate(Param(parameters, "ThruDate"))

        Dim batch As New XmlDocument()
        batch.AppendChild(batch.CreateXmlDeclaration("1.0", "utf-8", Nothing))
        Dim root As XmlElement = CType(batch.AppendChild(batch.ImportNode(_export.DocumentElement, True)), XmlElement)
        root.SetAttribute("GLBatchID", Param(parameters, "GLBatchID"))
        root.SetAttribute("ExportInvoices", invoices.ToString())
        root.SetAttribute("ExportExpenses", expenses.ToString())
        root.SetAttribute("ExportInventory", inventory.ToString())

        For Each section As XmlElement In root.SelectNodes("*").Cast(Of XmlElement)().ToList()
            Dim selected As Boolean
            Select Case section.Name
                Case "Customers", "Transactions"
                    selected = invoices
                Case "Expenses", "ExpenseBills"
                    selected = expenses
                Case "PurchaseTransactions"
                    selected = inventory
                Case "Vendors"
                    selected = expenses OrElse inventory
                Case Else
                    selected = True
            End Select
            If Not selected Then
                root.RemoveChild(section)
                Continue For
            End If
            For Each entry As XmlElement In section.SelectNodes("*[@GLEntryRecID]").Cast(Of XmlElement)().ToList()
                If Not IsOpen(entry, thruDate) Then
                    section.RemoveChild(entry)
                End If
            Next
        Next
        Return batch.OuterXml
    End Function

    Private Function IsOpen(entry As XmlElement, thruDate As Date) As Boolean
        If _posted.Contains(entry.GetAttribute("GLEntryRecID")) Then
            Return False
        End If
        Return Not entry.HasAttribute("DocumentDate") OrElse ParseDate(entry.GetAttribute("DocumentDate")) <= thruDate
    End Function

    Private Function FindInvoice(documentNumber As String) As XmlElement
        For Each entry As XmlElement In _export.SelectNodes("/GLExport/Transactions/*")
            If entry.GetAttribute("DocumentNumber") = documentNumber Then
                Return entry
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A 2.0 call must carry a token issued here for the same d, the right company, ptpass and
    ''' username, and a password that decrypts to the configured one.
    ''' </summary>
    Private Function CheckToken(query As Specialized.NameValueCollection) As String
        Dim token As Guid
        If Not Guid.TryParse(query("guid"), token) OrElse Not _tokens.ContainsKey(token) OrElse _tokens(token) <> query("d") Then
            Return "Invalid client token."
        End If
        If query("company") <> _company OrElse query("ptpass") <> _ptPass OrElse query("username") <> _username Then
            Return "Invalid company, ptpass or username."
        End If
        Try
            Dim key As Byte() = token.ToByteArray()
            Using aes As Aes = Aes.Create()
                Dim encrypted As Byte() = Convert.FromHexString(query("password"))
                If Encoding.UTF8.GetString(aes.CreateDecryptor(key, key).TransformFinalBlock(encrypted, 0, encrypted.Length)) = _password Then
                    Return Nothing
                End If
            End Using
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is CryptographicException OrElse TypeOf ex Is ArgumentNullException
        End Try
        Return "Invalid username or password."
    End Function

    Private Function CheckBasicAuthentication(header As String) As String
        Dim expected As String = "Basic " & Convert.ToBase64String(Encoding.Latin1.GetBytes(_company & "+" & _publicKey & ":" & _privateKey))
        If header <> expected Then
            Return "Invalid API keys."
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The body is "&amp;paramlist=Key_Value|Key_Value"; a value runs from the first "_" on.
    ''' </summary>
    Private Shared Function ReadParameters(request As HttpListenerRequest) As Dictionary(Of String, String)
        Dim parameters As New Dictionary(Of String, String)()
        Dim body As String
        Using reader As New StreamReader(request.InputStream, Encoding.ASCII)
            body = reader.ReadToEnd()
        End Using
        Dim start As Integer = body.IndexOf("paramlist=")
        If start >= 0 Then
            For Each pair As String In body.Substring(start + "paramlist=".Length).Split("|"c)
                Dim cut As Integer = pair.IndexOf("_"c)
                If cut > 0 Then
                    parameters(pair.Substring(0, cut)) = pair.Substring(cut + 1)
                End If
            Next
        End If
        Return parameters
    End Function

    Private Shared Function Param(parameters As Dictionary(Of String, String), key As String) As String
        Dim value As String = Nothing
        If parameters.TryGetValue(key, value) Then
            Return value
        End If
        Return String.Empty
    End Function

    Private Shared Function ParseDate(value As String) As Date
        Dim result As Date
        If Date.TryParseExact(value, "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, result) Then
            Return result
        End If
        Return Date.MaxValue
    End Function

    Private Shared Function PsaError(reason As String) As String
        Return (<PsaError><%= reason %></PsaError>).ToString()
    End Function
End Class
