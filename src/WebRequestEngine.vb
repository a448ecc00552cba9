' Sends HTTP POST calls to a remote PSA general-ledger service and turns its XML batch export into
' typed DataSets for invoices, expenses and purchases. Public methods build a string dictionary
' through the EncodeParameter overloads and pass it to CallMessage. CallMessage picks the 1.0 or
' 2.5 call path from the settings' APIVersion and returns an IWebRequestResult holding the reply
' document and any error text. The 1.0 path first fetches a client token and keeps it in
' _ClientToken for later calls, while the 2.5 path sends Basic credentials on every request.
' GetCreateBatch feeds one reply document to four converters, which read the GLExport root and
' apply the truncation, location, job-number and payment-term settings held in the instance
' properties.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml
Imports System.Xml.XPath

Imports VelriRen.MyobLiveIntegration.CW.XmlHelper

''' <summary>
''' Assign both logger properties before calling any public method, because they are dereferenced
''' without checks. Set the configuration properties before GetCreateBatch, because the converters
''' read them while they run.
''' </summary>
Public Class WebRequestEngine

#Region " Properties "

    Private _WebRequestSettings As WebRequestSettings = Nothing
    ''' <summary>
    ''' Holds the token from the 1.0 handshake for the life of the instance. While it is Nothing,
    ''' the 1.0 path fetches one before any other method. Once it is set, every later 1.0 call
    ''' reuses its RandomInt and Guid.
    ''' </summary>
    Private _ClientToken As ClientToken = Nothing
    Private _IsTaxIncluded As Boolean
    Private _IsTaxIncludedPurchase As Boolean
    Private _GSTTaxRate As Decimal
    ''' <summary>
    ''' Passed unchanged, together with ProjectNameDelimiter, to JobNumberColumns.BuildJobNumber for
    ''' every invoice, expense and purchase line.
    ''' </summary>
    Private _JobNumberFormat As String = String.Empty
    Private _ProjectNameDelimiter As String = String.Empty
    ''' <summary>
    ''' Passed as the first argument of every RecordItemDisplay built for invoice and purchase
    ''' lines.
    ''' </summary>
    Private _ItemID As String = String.Empty
    ''' <summary>
    ''' When True, invoice lines take SaleLocationID and purchase lines take PurchaseLocationID.
    ''' When False, both get an empty Location.
    ''' </summary>
    Private _IsUseLocation As Boolean = False
    Private _SaleLocationID As String = String.Empty
    Private _PurchaseLocationID As String = String.Empty
    ''' <summary>
    ''' Prepended to purchase vendor account numbers and vendor key names before truncation and
    ''' matching. Also passed to BuildJobNumber for expense and purchase lines.
    ''' </summary>
    Private _SupplierCardPrefix As String = String.Empty
    ''' <summary>
    ''' Controls two limits: the 15-character limit on customer, expense-vendor and purchase-vendor
    ''' card numbers, and the 30-character limit on invoice and purchase item numbers.
    ''' </summary>
    Private _IsTruncateCardId As Boolean = False
    ''' <summary>
    ''' Cuts invoice document numbers to their first 8 characters. Expense document numbers are cut
    ''' to 8 whatever this flag says.
    ''' </summary>
    Private _IsTruncateInvoiceNumber As Boolean = False
    ''' <summary>
    ''' Applies the same 8-character limit to purchase document numbers.
    ''' </summary>
    Private _IsTruncatePurchaseNumber As Boolean = False
    ''' <summary>
    ''' Caps Description and Memo of invoice and purchase lines at 255 characters.
    ''' </summary>
    Private _IsTruncateDocumentLineDescription As Boolean = False
    Private _LoggerWriteXMLData As log4net.ILog
    Private _LoggerCore As log4net.ILog
    Private _IsUsePaymentTerm As Boolean = False
    ''' <summary>
    ''' Used when IsUsePaymentTerm is True and the list has entries. Each element is read as a
    ''' String array whose first item is a term name. Invoices whose BillingTerms match no element
    ''' are marked invalid.
    ''' </summary>
    Private _PaymentTermMappingLists As ArrayList
    ''' <summary>
    ''' Sent as the SummarizeInvoices parameter of CreateBatch and passed to RecordItemDisplay for
    ''' invoice lines. Purchase lines pass "0" in that position instead.
    ''' </summary>
    Private _InvoiceSummaryOnly As String
    ''' <summary>
    ''' When non-empty, GetCreateBatch reloads the reply document from this file path after
    ''' validation. Conversion then works on the file's XML instead of the service's.
    ''' </summary>
    Private _LoadFromPath As String = String.Empty

    ''' <summary>
    ''' Holds the request built by the most recent call. GetCreateBatch reads its address and
    ''' headers to describe a failed export.
    ''' </summary>
    Private req As HttpWebRequest = Nothing
    Public Property IsTaxIncluded() As Boolean

        Get
            Return _IsTaxIncluded
        End Get
        Set(ByVal value As Boolean)
            _IsTaxIncluded = value
        End Set
    End Property

    Public Property IsTaxIncludedPurchase() As Boolean

        Get
            Return _IsTaxIncludedPurchase
        End Get
        Set(ByVal value As Boolean)
            _IsTaxIncludedPurchase = value
        End Set
    End Property

    Public Property GSTTaxRate() As Decimal
        Get
            Return _GSTTaxRate
        End Get
        Set(ByVal value As Decimal)
            If IsNothing(value) Then
                value = 0
            End If
            _GSTTaxRate = value
        End Set
    End Property

    Public Property JobNumberFormat() As String

        Get
            Return _JobNumberFormat
        End Get
        Set(ByVal value As String)
            _JobNumberFormat = value
        End Set
    End Property

    Public Property ProjectNameDelimiter() As String

        Get
            Return _ProjectNameDelimiter
        End Get
        Set(ByVal value As String)
            _ProjectNameDelimiter = value
        End Set
    End Property

    Public Property ItemID() As String

        Get
            Return _ItemID
        End Get
        Set(ByVal value As String)
            _ItemID = value
        End Set
    End Property

    Public Property IsUseLocation() As Boolean

        Get
            Return _IsUseLocation
        End Get
        Set(ByVal value As Boolean)
            _IsUseLocation = value
        End Set
    End Property

    Public Property SaleLocationID() As String

        Get
            Return _SaleLocationID
        End Get
        Set(ByVal value As String)
            _SaleLocationID = value
        End Set
    End Property

    Public Property PurchaseLocationID() As String

        Get
            Return _PurchaseLocationID
        End Get
        Set(ByVal value As String)
            _PurchaseLocationID = value
        End Set
    End Property

    Public Property SupplierCardPrefix() As String

        Get
            Return _SupplierCardPrefix
        End Get
        Set(ByVal value As String)
            _SupplierCardPrefix = value
        End Set
    End Property

    Public Property IsTruncateCardId() As Boolean

        Get
            Return _IsTruncateCardId
        End Get
        Set(ByVal value As Boolean)
            _IsTruncateCardId = value
        End Set
    End Property

    Public Property IsTruncateInvoiceNumber() As Boolean

        Get
            Return _IsTruncateInvoiceNumber
        End Get
        Set(ByVal value As Boolean)
            _IsTruncateInvoiceNumber = value
        End Set
    End Property

    Public Property IsTruncatePurchaseNumber() As Boolean

        Get
            Return _IsTruncatePurchaseNumber
        End Get
        Set(ByVal value As Boolean)
            _IsTruncatePurchaseNumber = value
        End Set
    End Property

    Public Property IsTruncateDocumentLineDescription() As Boolean

        Get
            Return _IsTruncateDocumentLineDescription
        End Get
        Set(ByVal value As Boolean)
            _IsTruncateDocumentLineDescription = value
        End Set
    End Property

    Public Property LoggerWriteXMLData() As log4net.ILog
        Get
            Return _LoggerWriteXMLData
        End Get
        Set(ByVal value As log4net.ILog)
            _LoggerWriteXMLData = value
        End Set
    End Property

    Public Property LoggerCore() As log4net.ILog
        Get
            Return _LoggerCore
        End Get
        Set(ByVal value As log4net.ILog)
            _LoggerCore = value
        End Set
    End Property

    Public Property IsUsePaymentTerm() As Boolean

        Get
            Return _IsUsePaymentTerm
        End Get
        Set(ByVal value As Boolean)
            _IsUsePaymentTerm = value
        End Set
    End Property

    Public Property PaymentTermMappingLists() As ArrayList

        Get
            Return _PaymentTermMappingLists
        End Get
        Set(ByVal value As ArrayList)
            _PaymentTermMappingLists = value
        End Set
    End Property

    Public Property InvoiceSummaryOnly() As String

        Get
            Return _InvoiceSummaryOnly
        End Get
        Set(ByVal value As String)
            _InvoiceSummaryOnly = value
        End Set
    End Property

    Public Property LoadFromPath() As String
        Get
            Return _LoadFromPath
        End Get
        Set(ByVal Value As String)
            _LoadFromPath = Value
        End Set
    End Property

#End Region

#Region " Class Constructor "

    ''' <summary>
    ''' Requires the settings object because every call reads ServerURL, APIVersion and credentials
    ''' from it.
    ''' </summary>
    Public Sub New(ByVal oWebRequestSettings As WebRequestSettings)

        MyBase.New()

        If oWebRequestSettings Is Nothing Then
            ' The single string argument becomes the exception's message text. A missing settings
            ' object fails here rather than on the first call.
            Throw New ArgumentException("oWebRequestSettings")
        End If

        _WebRequestSettings = oWebRequestSettings
    End Sub

#End Region

#Region " GetClientToken() "

    ''' <summary>
    ''' Get the client token from the VelriRen API.
    ''' </summary>
    Private Sub GetClientToken()

        Dim oParameters As New Dictionary(Of String, String)()
        ' The empty dictionary makes CallMessage_1_0 send an empty body. The method name
        ' "GetClientToken" skips the token check inside that method. Because _ClientToken is still
        ' Nothing, the request carries only a random d value and no credentials.
        Dim oIWebRequestResult As IWebRequestResult = CallMessage_1_0("GetClientToken", oParameters)

        ' Any error text aborts the handshake with an exception, whether it came from a transport
        ' failure or from a PsaError node in the reply.
        If oIWebRequestResult.ErrorMessage <> String.Empty Then
            Throw New Exception(String.Format("GetClientToken method returned error: {0}", oIWebRequestResult.ErrorMessage))
        End If

        ' Stores the token carried by the result. Later calls use it for their d value and for
        ' password encryption.
        _ClientToken = oIWebRequestResult.ClientToken
    End Sub

#End Region

#Region " TestConnection() "

    ''' <summary>
    ''' Expected return value for this is an XmlDocument.
    ''' </summary>
    Public Function TestConnection(ByVal oThruDate As DateTime, ByVal oOwnerLevel As String) As IWebRequestResult
        Dim oParams As Dictionary(Of String, String)
        Dim oIWebRequestResult As IWebRequestResult = Nothing

        Dim MethodName As String = "GetUnpostedInvoices"

        LoggerWriteXMLData.Debug("Start Building Parameters...")
        ' Parameter building sits outside the Try, so a failure while encoding the arguments
        ' propagates to the caller.
        oParams = BuildParameterGetUnpostedInvoices(oThruDate, oOwnerLevel)
        LoggerWriteXMLData.Debug("Parameters built...")

        Try
            LoggerWriteXMLData.Debug("Startting VelriRen Connection Test...")
            ' CallMessage already turns transport failures into ErrorMessage text. The handlers
            ' below therefore catch what CallMessage lets through, such as the exception thrown
            ' when the 1.0 token handshake fails.
            oIWebRequestResult = CallMessage(MethodName, oParams)
            LoggerWriteXMLData.Debug("VelriRen Connection Test Finished.")
        Catch ex As WebException

            ' All three handlers build the same kind of result: no document, a fixed "Unable to
            ' connect" prefix before the message, and the exception attached. Callers inspect
            ' ErrorMessage instead of catching.
            oIWebRequestResult = New WebRequestResultBase(Nothing, "Unable to connect to VelriRen PSA. " + ex.Message, ex)

        Catch ex As ArgumentNullException

            oIWebRequestResult = New WebRequestResultBase(Nothing, "Unable to connect to VelriRen PSA. " + ex.Message, ex)
        Catch ex As Exception

            oIWebRequestResult = New WebRequestResultBase(Nothing, "Unable to connect to VelriRen PSA. " + ex.Message, ex)
        End Try

        Return oIWebRequestResult
    End Function
#End Region

#Region " TestGetInvoiceByInvoiceNumberConnection() "

    ''' <summary>
    ''' Expected return value for this is an XmlDocument.
    ''' </summary>
    Public Function TestGetInvoiceByInvoiceNumberConnection(ByVal oThruDate As DateTime, ByVal oOwnerLevel As String) As IWebRequestResult
        Dim oParams As Dictionary(Of String, String)
        Dim oIWebRequestResult As IWebRequestResult = Nothing

        Dim MethodName As String = "GetInvoiceByInvoiceNumber"

        LoggerWriteXMLData.Debug("Start Building Parameters...")
        oParams = New Dictionary(Of String, String)()
        ' The invoice number is a fixed literal, so every probe sends the same request whatever
        ' the arguments.
        oParams.Add("invoiceNumber", EncodeParameter("425"))
        LoggerWriteXMLData.Debug("Parameters built...")

        Try
            LoggerWriteXMLData.Debug("Startting VelriRen Connection Test...")
            oIWebRequestResult = CallMessage(MethodName, oParams)
            LoggerWriteXMLData.Debug("VelriRen Connection Test Finished.")
        Catch ex As WebException

            oIWebRequestResult = New WebRequestResultBase(Nothing, "Unable to connect to VelriRen PSA. " + ex.Message, ex)

        Catch ex As ArgumentNullException

            oIWebRequestResult = New WebRequestResultBase(Nothing, "Unable to connect to VelriRen PSA. " + ex.Message, ex)
        Catch ex As Exception

            oIWebRequestResult = New WebRequestResultBase(Nothing, "Unable to connect to VelriRen PSA. " + ex.Message, ex)
        End Try

        Return oIWebRequestResult
    End Function
#End Region

#Region "UpdateBatch()"

    Public Function UpdateBatch(ByVal oGLInterfaceID As String, ByVal oGLBatchID As String, ByVal oExportInvoices As Boolean, ByVal oExportExpenses As Boolean, ByVal oExportInventory As Boolean, ByVal GLEntryRecIDList As List(Of String)) As IWebRequestResult

        Dim MethodName As String = "UpdateBatch"
        ' Parameters are built outside the Try. A Nothing GLEntryRecIDList or ID string therefore
        ' throws to the caller instead of becoming a result.
        Dim oParams As Dictionary(Of String, String) = BuildParameterUpdateBatch(oGLInterfaceID, oGLBatchID, oExportInvoices, oExportExpenses, oExportInventory, GLEntryRecIDList)
        Dim oIWebRequestResult As IWebRequestResult
        Try
            oIWebRequestResult = CallMessage(MethodName, oParams)

        Catch ex As Exception
            ' Any exception from the call becomes a result with the raw exception message and no
            ' document.
            oIWebRequestResult = New WebRequestResultBase(Nothing, ex.Message, ex)

        End Try

        Return oIWebRequestResult
    End Function

#End Region

#Region " GetCreateBatch() "

    ''' <summary>
    ''' Expected return value for this is an XmlDocument.
    ''' </summary>
    Public Function GetCreateBatch(ByVal oThruDate As DateTime, ByVal oGLInterfaceID As String, ByVal oGLBatchID As String, ByVal oExportInvoices As Boolean, ByVal oExportExpenses As Boolean, ByVal oExportInventory As Boolean, ByVal oOwnerLevel As String) As BatchWebRequestResult
        Dim Doc As XmlDocument
        Dim PSAInvoice As PSAInvoice
        Dim PSAExpense As PSAExpense
        Dim GLExportInfo As GLExportInfo
        Dim oPSAInventory As PSAInventory
        Dim MethodName As String = "CreateBatch"
        ' ThruDate, owner level, batch and interface IDs and the three export flags all travel in
        ' one paramlist body.
        Dim oParams As Dictionary(Of String, String) = BuildParameterCreateBatch(oThruDate, oGLInterfaceID, oGLBatchID, oExportInvoices, oExportExpenses, oExportInventory, oOwnerLevel)

        ' call VelriRen and validate 
        Dim oIWebRequestResult As IWebRequestResult = CallMessage(MethodName, oParams)
        ' The reply document is first checked by XmlHelper.Helper.ValidateXmlFormat. A result with
        ' IsValid False throws InvalidOperationException with its message, so this method reports
        ' failure by exception rather than through ErrorMessage.
        Dim res As XmlHelper.ApiValidationResult = XmlHelper.Helper.ValidateXmlFormat(oIWebRequestResult.XmlDoc)
        If res.IsValid = False Then Throw New InvalidOperationException(res.Message)
        Doc = oIWebRequestResult.XmlDoc

        'Added for debug purposes
        If _LoadFromPath.Length > 0 Then
            ' Load replaces the whole document with the file's contents. Everything below,
            ' including the returned BatchWebRequestResult, then sees the file rather than the
            ' reply.
            Doc.Load(_LoadFromPath)

        End If

        ' A Nothing result means the document has no GLExport root element, and the block below
        ' turns that into an exception.
        GLExportInfo = ConvertGLExportXmlToDataSet(Doc)

        'Added for debugging purposes.
        If GLExportInfo Is Nothing Then

            Dim sb As New Text.StringBuilder()
            sb.Append("Velriren data/connection error occured" + Environment.NewLine)
            sb.Append("*****************************************************************************" + Environment.NewLine)
            ' GetLeftPart(UriPartial.Path) drops the query string. The diagnostic therefore omits
            ' the method name, the d value and the 1.0 credential parameters.
            sb.Append("API CALL- " + req.Address.GetLeftPart(UriPartial.Path) + Environment.NewLine)
            Dim sbHeaders As New Text.StringBuilder()
            For Each sHeaderName As String In req.Headers.AllKeys
                ' Every header except Authorization is copied. On the 2.5 path, that header
                ' carries the Base64 credentials.
                If Not String.Equals(sHeaderName, "Authorization", StringComparison.OrdinalIgnoreCase) Then
                    sbHeaders.Append(sHeaderName + ": " + req.Headers(sHeaderName) + Environment.NewLine)
                End If
            Next
            sb.Append("API HEADERS- " + sbHeaders.ToString() + Environment.NewLine)
            sb.Append("****************************XML***********************************************" + Environment.NewLine)
            ' The full reply XML is appended, so the exception message shows exactly what the
            ' service returned.
            sb.Append(Doc.InnerXml + Environment.NewLine)
            Throw New Exception(sb.ToString())
        End If

        ' The caller's export flags overwrite the ones read from the GLExport attributes.
        GLExportInfo.ExportInvoices = oExportInvoices
        GLExportInfo.ExportExpenses = oExportExpenses
        GLExportInfo.ExportInventory = oExportInventory

        ' Each converter re-reads the same document on its own. None depends on another's output.
        PSAInvoice = ConvertInvoiceXmlToDataSet(Doc)
        PSAExpense = ConvertExpensesXmlToDataSet(Doc)
        oPSAInventory = ConvertPurchaseXmlToDataSet(Doc)

        Return New BatchWebRequestResult(Doc, PSAInvoice, PSAExpense, oPSAInventory, GLExportInfo)
    End Function
#End Region

#Region " UpdateInvoicePaidAmount() "
    ''' <summary>
    ''' Expected return value for this is an XmlDocument.
    ''' </summary>
    Public Function UpdateInvoicePaidAmount(ByVal InvoiceNumber As String, ByVal PaidAmount As Decimal, ByVal DatePaid As DateTime) As IWebRequestResult

        Dim MethodName As String = "UpdateInvoicePayment"
        ' There is no Try here. Transport errors come back in the result's ErrorMessage from
        ' CallMessage, while a failed 1.0 token handshake throws to the caller.
        Dim oParams As Dictionary(Of String, String) = BuildParameterUpdateInvoicePayment(InvoiceNumber, PaidAmount, DatePaid)

        ' call VelriRen
        Return CallMessage(MethodName, oParams)
    End Function

#End Region

#Region "BuildParameterUpdateInvoicePayment()"
    Private Function BuildParameterUpdateInvoicePayment(ByVal InvoiceNumber As String, ByVal PaidAmount As Decimal, ByVal DatePaid As DateTime) As Dictionary(Of String, String)
        Dim ReturnDictionary As Dictionary(Of String, String) = New Dictionary(Of String, String)
        ' The keys are the names sent in the paramlist body. The amount uses the invariant-culture
        ' decimal and the date uses yyyy-MM-dd.
        ReturnDictionary.Add("InvoiceNumber", EncodeParameter(InvoiceNumber))
        ReturnDictionary.Add("PaidAmount", EncodeParameter(PaidAmount))
        ReturnDictionary.Add("DatePaid", EncodeParameter(DatePaid))
        Return ReturnDictionary
    End Function
#End Region

#Region "BuildParameterUpdateBatch()"
    Private Function BuildParameterUpdateBatch(ByVal oGLInterfaceID As String, ByVal oGLBatchID As String, ByVal oExportInvoices As Boolean, ByVal oExportExpenses As Boolean, ByVal oExportInventory As Boolean, ByVal GLEntryRecIDList As List(Of String)) As Dictionary(Of String, String)
        Dim ReturnDictionary As Dictionary(Of String, String) = New Dictionary(Of String, String)
        ' The record IDs travel as one comma-joined value. For example, IDs 10, 11 and 12 appear
        ' in the body as GLEntryRecIDList_10,11,12.
        ReturnDictionary.Add("GLBatchID", EncodeParameter(oGLBatchID))
        ReturnDictionary.Add("GLInterfaceID", EncodeParameter(oGLInterfaceID))
        ' The Boolean flags are sent as True or False under the keys InvoiceOption, ExpenseOption
        ' and ExportInventory.
        ReturnDictionary.Add("InvoiceOption", EncodeParameter(oExportInvoices))
        ReturnDictionary.Add("ExpenseOption", EncodeParameter(oExportExpenses))
        ReturnDictionary.Add("ExportInventory", EncodeParameter(oExportInventory))
        ReturnDictionary.Add("GLEntryRecIDList", EncodeParameter(GLEntryRecIDList))
        Return ReturnDictionary
    End Function
#End Region

#Region " BuildParameterCreateBatch() "
    Private Function BuildParameterCreateBatch(ByVal oThruDate As DateTime, ByVal oGLInterfaceID As String, ByVal oGLBatchID As String, ByVal oExportInvoices As Boolean, ByVal oExportExpenses As Boolean, ByVal oExportInventory As Boolean, ByVal oOwnerLevel As String) As Dictionary(Of String, String)
        Dim ReturnDictionary As New Dictionary(Of String, String)

        ' ThruDate is sent as a yyyy-MM-dd day with no time part, so any time of day on oThruDate
        ' is dropped.
        ReturnDictionary.Add("ThruDate", EncodeParameter(oThruDate))
        ReturnDictionary.Add("OwnerLevel", EncodeParameter(oOwnerLevel))
        ReturnDictionary.Add("GLBatchID", EncodeParameter(oGLBatchID))
        ReturnDictionary.Add("GLInterfaceID", EncodeParameter(oGLInterfaceID))
        ReturnDictionary.Add("InvoiceOption", EncodeParameter(oExportInvoices))
        ReturnDictionary.Add("ExpenseOption", EncodeParameter(oExportExpenses))
        ReturnDictionary.Add("ExportInventory", EncodeParameter(oExportInventory))
        ' Both exclusion lists are always sent empty, so this path never excludes records.
        ReturnDictionary.Add("ExcludedInvoiceRecIDs", EncodeParameter(String.Empty))
        ReturnDictionary.Add("ExcludedExpenseRecIDs", EncodeParameter(String.Empty))
        ' InvoiceSummaryOnly goes through the String overload, which trims it before sending.
        ReturnDictionary.Add("SummarizeInvoices", EncodeParameter(InvoiceSummaryOnly))

        LoggerCore.Info("BuildParameter")
        ' Logs every parameter except the two empty exclusion lists, reading the encoded values
        ' back from the dictionary.
        LoggerCore.InfoFormat("ThruDate={0},OwnerLevel={1},GLBatchID={2},GLInterfaceID={3},InvoiceOption={4},ExpenseOption={5},ExportInventory={6},SummarizeInvoices={7}", ReturnDictionary("ThruDate"), ReturnDictionary("OwnerLevel"), ReturnDictionary("GLBatchID"), ReturnDictionary("GLInterfaceID"), ReturnDictionary("InvoiceOption"), ReturnDictionary("ExpenseOption"), ReturnDictionary("ExportInventory"), ReturnDictionary("SummarizeInvoices"))
        Return ReturnDictionary
    End Function
#End Region

#Region " BuildParameterGetUnpostedInvoices "
    Private Function BuildParameterGetUnpostedInvoices(ByVal oThruDate As DateTime, ByVal oOwnerLevel As String) As Dictionary(Of String, String)
        Dim ReturnDictionary As New Dictionary(Of String, String)

        ' The GetUnpostedInvoices probe sends only these two values, encoded the same way as for
        ' CreateBatch.
        ReturnDictionary.Add("ThruDate", EncodeParameter(oThruDate))
        ReturnDictionary.Add("OwnerLevel", EncodeParameter(oOwnerLevel))
        LoggerCore.Info("BuildParameter")
        LoggerCore.InfoFormat("ThruDate={0},OwnerLevel={1}", ReturnDictionary("ThruDate"), ReturnDictionary("OwnerLevel"))

        Return ReturnDictionary
    End Function
#End Region

#Region " EncodeParameter "

    Private Function EncodeParameter(ByVal value As String) As String
        ' Trims leading and trailing whitespace, so " B1 " is sent as B1.
        Return value.Trim()
    End Function
    ''' <summary>
    ''' Formatted with the invariant culture, so the decimal separator is a point, as in "12.5",
    ''' whatever the machine's regional settings.
    ''' </summary>
    Private Function EncodeParameter(ByVal value As Decimal) As String
        Return value.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Function EncodeParameter(ByVal value As Date) As String
        ' The pattern fixes the field order as four-digit year, two-digit month and two-digit day,
        ' separated by hyphens.
        Return value.ToString("yyyy-MM-dd")
    End Function

    Private Function EncodeParameter(ByVal value As Boolean) As String
        ' Boolean.ToString gives True or False with a capital first letter, whatever the culture.
        Return value.ToString()
    End Function

    Private Function EncodeParameter(ByVal value As List(Of String)) As String
        Dim RetValue As String = String.Empty
        Dim sBuilder As New StringBuilder()
        ' Appends each item followed by a comma, then cuts the last character. A list of A and B
        ' builds "A,B," and returns "A,B".
        For Each item As String In value
            sBuilder.Append(item + ",")
        Next

        ' An empty list leaves the builder empty, so an empty string is returned.
        If sBuilder.Length > 0 Then
            RetValue = Left(sBuilder.ToString(), sBuilder.ToString().Length - 1)
        End If

        Return RetValue
    End Function

#End Region

#Region " CallMessage_1_0 "

    ''' <summary>
    ''' For VelriRen V 1.0 API
    ''' </summary>
    Private Function CallMessage_1_0(ByVal methodName As String, ByVal parameters As IDictionary) As IWebRequestResult

        If String.IsNullOrEmpty(methodName.Trim()) Then
            Throw New ArgumentNullException("methodName")
        End If

        If IsNothing(parameters) Then
            Throw New ArgumentNullException("parameters")
        End If

        ' Every method except the handshake needs a token. The method-name check stops
        ' GetClientToken from calling itself again through this method.
        If _ClientToken Is Nothing AndAlso methodName <> "GetClientToken" Then
            GetClientToken()

            ' This second check covers a handshake that returns without a token.
            ' ArgumentNullException's single-string constructor takes the message text as the
            ' parameter name.
            If _ClientToken Is Nothing Then
                LoggerWriteXMLData.FatalFormat("Unable to get a Client Token from Velriren.")
                Throw New ArgumentNullException("Unable to get a Client Token from Velriren.")
            End If
        End If

        LoggerWriteXMLData.Debug("CallMessage")

        Dim oDocument As New XmlDocument()
        ' With XmlResolver set to Nothing, LoadXml does not fetch external DTDs or entities named
        ' in the reply.
        oDocument.XmlResolver = Nothing
        Dim oPsaError As String = String.Empty
        ' The endpoint path and its version segment are fixed. Only the server part comes from
        ' settings, and the method name is appended as the method query value.
        Dim Uri As String = String.Concat(_WebRequestSettings.ServerURL, "/v4_6_release/services/system_io/GLEntry/v2_0/GeneralLedger.aspx?method=", methodName)
        If Not Uri.StartsWith("https://") AndAlso Not Uri.StartsWith("http://") Then
            Uri = String.Concat("https://", Uri)
        End If

        Dim d As Int32 = 0
        Dim encryptedPassword As String
        Dim sLogUri As String = String.Empty
        ' Only the handshake call itself can arrive here without a token. In that case, d is
        ' random, seeded from the current second, and no credentials are added. The token read
        ' from the handshake reply is later paired with this d.
        If _ClientToken Is Nothing Then
            'generate unique query string
            d = New Random(DateTime.Now.Second).Next(Int32.MaxValue)
            Uri = String.Concat(Uri, "&d=", d.ToString())
            sLogUri = Uri
        Else
            'generate unique query string
            d = _ClientToken.RandomInt
            ' With a token, d is the token's RandomInt. Every call on this instance therefore
            ' repeats the d value chosen at handshake time.
            Uri = String.Concat(Uri, "&d=", _ClientToken.RandomInt.ToString())
            ' sLogUri is captured before the credential parameters are appended, so the logged URI
            ' holds only the method and d.
            sLogUri = Uri

            'ENCRYPT PASSWORD
            encryptedPassword = Helper.EncryptPassword(_ClientToken.Guid.ToString(), _WebRequestSettings.Password)

            ' Company, ptpass, username, encrypted password and the token Guid travel in the query
            ' string, not in the POST body.
            Uri = String.Concat(Uri, "&company=", _WebRequestSettings.CompanyName, "&ptpass=", _WebRequestSettings.PtPass, "&username=", _WebRequestSettings.Username, "&password=", encryptedPassword, "&guid=", _ClientToken.Guid.ToString())
        End If

        Try
            LoggerWriteXMLData.InfoFormat("URI: {0}", sLogUri)

            Try
                ' Each creation failure is logged with sLogUri and rethrown. The outer Catch then
                ' turns it into error text.
                req = HttpWebRequest.Create(Uri)
            Catch ex As NotSupportedException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Create Request: The request scheme specified in requestUriString has not been registered. URI: {0}. Error Message: {1}", sLogUri, ex.Message))
                Throw
            Catch ex As System.Security.SecurityException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Create Request: The caller does not have permission to connect to the requested URI or a URI that the request is redirected to. URI: {0}. Error Message: {1}", sLogUri, ex.Message))
                Throw
            Catch ex As System.UriFormatException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Create Request: The URI specified in requestUriString is not a valid URI. URI: {0}. Error Message: {1}", sLogUri, ex.Message))
                Throw
            Catch ex As Exception
                LoggerWriteXMLData.Error(String.Format("CallMessage - Create Request: {2} Exception. URI: {0}. Error Message: {1}", sLogUri, ex.Message, ex.GetType().ToString()))
                Throw
            End Try

            req.Method = "POST"
            req.ContentType = "application/x-www-form-urlencoded"

            ' A clientId header is attached to every request on both call paths.
            req.Headers.Add("clientId", "YOUR-CLIENT-ID")

            Dim postData As String = String.Empty
            Dim sb As New StringBuilder()
            ' The body is "&paramlist=" followed by key_value pairs joined with "|", with no
            ' delimiter after the last pair. Example: GLBatchID "B1" and InvoiceOption "True" give
            ' "&paramlist=GLBatchID_B1|InvoiceOption_True". An empty dictionary sends an empty
            ' body.
            If parameters.Count <> 0 Then
                sb.Append("&paramlist=")
                Dim i As Int32 = 0
                For Each dictEntry As DictionaryEntry In parameters
                    sb.Append(Convert.ToString(dictEntry.Key) + "_" + Convert.ToString(dictEntry.Value))
                    ' Print out the deleimiter for all but the last entry.
                    i += 1
                    If i <> parameters.Count Then
                        sb.Append("|")
                    End If
                Next
                postData = sb.ToString()
                If LoggerWriteXMLData.IsDebugEnabled Then
                    LoggerWriteXMLData.DebugFormat("Parameter List: {0}", postData)
                End If
            End If

            Using stream As Stream = req.GetRequestStream()
                Try
                    ' Encoding.ASCII turns any character outside 7-bit ASCII into a question mark,
                    ' so non-ASCII parameter text reaches the server altered.
                    Dim byteData As Byte() = Encoding.ASCII.GetBytes(postData)
                    stream.Write(byteData, 0, byteData.Length)
                Finally
                    If Not IsNothing(stream) Then stream.Close()
                End Try
            End Using

            Dim responseData As String = String.Empty
            Dim httpResponse As HttpWebResponse = Nothing
            Try
                ' GetResponse throws WebException for HTTP error statuses as well as for transport
                ' failures. Both are logged here and end up as error text in the outer Catch.
                httpResponse = req.GetResponse()
            Catch ex As ProtocolViolationException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response: Protocol Violation. Error Message: {0}.", ex.Message))
                Throw
            Catch ex As WebException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response: Web Exception. Error Message: {0}.", ex.Message))
                Throw
            Catch ex As InvalidOperationException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response: Invalid Operation. Error Message: {0}.", ex.Message))
                Throw
            Catch ex As NotSupportedException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response: Not Supported Exception. Error Message: {0}.", ex.Message))
                Throw
            Catch ex As Exception
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response: {1} Exception. Error Message: {0}.", ex.Message, ex.GetType().ToString()))
                Throw
            End Try

            Try
                Using responseReader As New StreamReader(httpResponse.GetResponseStream())
                    Try
                        responseData = responseReader.ReadToEnd()
                        ' LoadXml parses the whole body. A reply that is not well-formed XML
                        ' raises XmlException, which reaches the caller as error text.
                        oDocument.LoadXml(responseData)
                        If LoggerWriteXMLData.IsDebugEnabled Then
                            ' The raw reply is logged only when debug logging is on and parsing
                            ' has succeeded.
                            LoggerWriteXMLData.Debug(responseData)
                        End If

                    Finally
                        If Not IsNothing(responseReader) Then responseReader.Close()
                    End Try
                End Using
            Catch ex As ProtocolViolationException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response Stream: There is no response stream: {0}.", ex.Message))
                Throw
            Catch ex As ObjectDisposedException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response Stream: Current instance is dispose: {0}.", ex.Message))
                Throw
            Catch ex As OutOfMemoryException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Read Stream To End: Out of Memory: {0}.", ex.Message))
                Throw
            Catch ex As IOException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Read Stream To End: I/O Error: {0}.", ex.Message))
                Throw
            Catch ex As XmlException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Load XML: {0}", ex.Message))
                Throw
            Catch ex As Exception
                LoggerWriteXMLData.Error(String.Format("CallMessage: {1}: {0}.", ex.Message, ex.GetType().ToString()))
                Throw
            End Try

        Catch ex As Exception
            ' Every exception rethrown above ends here and becomes the error text. The method
            ' therefore still returns a result instead of throwing.
            oPsaError = String.Format("Unable to execute VelriRen method {0}. Error Type: {1}. Error Message: {2}", methodName, ex.GetType().ToString(), ex.Message)
        End Try

        ' A PsaError element among the document's top-level nodes adds its text after a line
        ' break. When there was no earlier failure, the error text starts with that line break but
        ' is still non-empty.
        Dim oXmlNode As XmlNode = XmlHelper.Helper.GetXmlNodeFromList("PsaError", oDocument.ChildNodes, False)

        If Not IsNothing(oXmlNode) Then
            oPsaError = String.Concat(oPsaError, Environment.NewLine, oXmlNode.InnerText)
        Else
            ' A token is created only when the call raised no error, the reply has no PsaError and
            ' no token is cached, which is the handshake reply. Its PsaToken text must parse as a
            ' Guid and is paired with the d sent in this request.
            If oPsaError = String.Empty AndAlso _ClientToken Is Nothing Then
                Dim Node As XmlNode = XmlHelper.Helper.GetXmlNodeFromList("PsaToken", oDocument.ChildNodes)
                _ClientToken = New ClientToken(d, New Guid(Node.InnerText))
            End If
        End If

        ' The result carries the cached token. That token is still Nothing on the handshake path
        ' when the reply carried an error.
        Return New WebRequestResultBase(oDocument, oPsaError, _ClientToken)
    End Function

#End Region

#Region " CallMessage_2_5 "

    ''' <summary>
    ''' For VelriRen V 2.5 API
    ''' </summary>
    Private Function CallMessage_2_5(ByVal methodName As String, ByVal parameters As IDictionary) As IWebRequestResult

        If String.IsNullOrEmpty(methodName.Trim()) Then
            Throw New ArgumentNullException("methodName")
        End If

        If IsNothing(parameters) Then
            Throw New ArgumentNullException("parameters")
        End If

        LoggerWriteXMLData.Debug("CallMessage")

        Dim oDocument As New XmlDocument()
        oDocument.XmlResolver = Nothing
        Dim oPsaError As String = String.Empty
        ' Only the version segment of the path differs from the 1.0 endpoint.
        Dim Uri As String = String.Concat(_WebRequestSettings.ServerURL, "/v4_6_release/services/system_io/GLEntry/v2_5/GeneralLedger.aspx?method=", methodName)
        If Not Uri.StartsWith("https://") AndAlso Not Uri.StartsWith("http://") Then
            Uri = String.Concat("https://", Uri)
        End If

        Try
            ' The full URI can be logged here because this path puts no credentials in it.
            LoggerWriteXMLData.InfoFormat("URI: {0}", Uri)

            Try
                req = HttpWebRequest.Create(Uri)
            Catch ex As NotSupportedException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Create Request: The request scheme specified in requestUriString has not been registered. URI: {0}. Error Message: {1}", Uri, ex.Message))
                Throw
            Catch ex As System.Security.SecurityException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Create Request: The caller does not have permission to connect to the requested URI or a URI that the request is redirected to. URI: {0}. Error Message: {1}", Uri, ex.Message))
                Throw
            Catch ex As System.UriFormatException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Create Request: The URI specified in requestUriString is not a valid URI. URI: {0}. Error Message: {1}", Uri, ex.Message))
                Throw
            Catch ex As Exception
                LoggerWriteXMLData.Error(String.Format("CallMessage - Create Request: {2} Exception. URI: {0}. Error Message: {1}", Uri, ex.Message, ex.GetType().ToString()))
                Throw
            End Try

            ' Put the username:password into a string
            Dim publicAPIKey As String = _WebRequestSettings.PublicAPIKey
            Dim privateAPIKey As String = _WebRequestSettings.PrivateAPIKey

            ' The Basic user name is CompanyName and the public key joined by a plus sign, and the
            ' password is the private key. For company C, public key P and private key K, the
            ' header is Basic followed by the Base64 of the ISO-8859-1 bytes of C+P:K.
            Dim authCredentials As String = String.Concat(_WebRequestSettings.CompanyName, "+", publicAPIKey, ":", privateAPIKey)
            ' Convert the username:password to bytes
            Dim authbyteCredentials As Byte() = Encoding.ASCII.GetBytes(authCredentials)

            req.Method = "POST"
            req.ContentType = "application/x-www-form-urlencoded"

            ' Associate the username:password to the sytem via the Authorization header
            req.Headers.Add("Authorization", "Basic " + Convert.ToBase64String(Encoding.GetEncoding("ISO-8859-1").GetBytes(authCredentials)))
            req.Headers.Add("clientId", "YOUR-CLIENT-ID")

            Dim postData As String = String.Empty
            Dim sb As New StringBuilder()
            ' The body format matches the 1.0 path: &paramlist= followed by key_value pairs
            ' separated by a vertical bar.
            If parameters.Count <> 0 Then
                sb.Append("&paramlist=")
                Dim i As Int32 = 0
                For Each dictEntry As DictionaryEntry In parameters
                    sb.Append(Convert.ToString(dictEntry.Key) + "_" + Convert.ToString(dictEntry.Value))
                    ' Print out the deleimiter for all but the last entry.
                    i += 1
                    If i <> parameters.Count Then
                        sb.Append("|")
                    End If
                Next
                postData = sb.ToString()
                If LoggerWriteXMLData.IsDebugEnabled Then
                    LoggerWriteXMLData.DebugFormat("Parameter List: {0}", postData)
                End If
            End If

            Using stream As Stream = req.GetRequestStream()
                Try
                    Dim byteData As Byte() = Encoding.ASCII.GetBytes(postData)
                    stream.Write(byteData, 0, byteData.Length)
                Finally
                    If Not IsNothing(stream) Then stream.Close()
                End Try
            End Using

            Dim responseData As String = String.Empty
            Dim httpResponse As HttpWebResponse = Nothing
            Try
                httpResponse = req.GetResponse()
            Catch ex As ProtocolViolationException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response: Protocol Violation. Error Message: {0}.", ex.Message))
                Throw
            Catch ex As WebException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response: Web Exception. Error Message: {0}.", ex.Message))
                Throw
            Catch ex As InvalidOperationException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response: Invalid Operation. Error Message: {0}.", ex.Message))
                Throw
            Catch ex As NotSupportedException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response: Not Supported Exception. Error Message: {0}.", ex.Message))
                Throw
            Catch ex As Exception
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response: {1} Exception. Error Message: {0}.", ex.Message, ex.GetType().ToString()))
                Throw
            End Try

            Try
                Using responseReader As New StreamReader(httpResponse.GetResponseStream())
                    Try
                        responseData = responseReader.ReadToEnd()
                        oDocument.LoadXml(responseData)
                        If LoggerWriteXMLData.IsDebugEnabled Then
                            LoggerWriteXMLData.Debug(responseData)
                        End If

                    Finally
                        If Not IsNothing(responseReader) Then responseReader.Close()
                    End Try
                End Using
            Catch ex As ProtocolViolationException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response Stream: There is no response stream: {0}.", ex.Message))
                Throw
            Catch ex As ObjectDisposedException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Get Response Stream: Current instance is dispose: {0}.", ex.Message))
                Throw
            Catch ex As OutOfMemoryException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Read Stream To End: Out of Memory: {0}.", ex.Message))
                Throw
            Catch ex As IOException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Read Stream To End: I/O Error: {0}.", ex.Message))
                Throw
            Catch ex As XmlException
                LoggerWriteXMLData.Error(String.Format("CallMessage - Load XML: {0}", ex.Message))
                Throw
            Catch ex As Exception
                LoggerWriteXMLData.Error(String.Format("CallMessage: {1}: {0}.", ex.Message, ex.GetType().ToString()))
                Throw
            End Try

        Catch ex As Exception
            ' As on the 1.0 path, failures are returned as error text rather than thrown.
            oPsaError = String.Format("Unable to execute VelriRen method {0}. Error Type: {1}. Error Message: {2}", methodName, ex.GetType().ToString(), ex.Message)
        End Try

        ' PsaError text is appended the same way, but no token is read from the reply on this
        ' path.
        Dim oXmlNode As XmlNode = XmlHelper.Helper.GetXmlNodeFromList("PsaError", oDocument.ChildNodes, False)

        If Not IsNothing(oXmlNode) Then
            oPsaError = String.Concat(oPsaError, Environment.NewLine, oXmlNode.InnerText)
        End If

        ' _ClientToken is passed through unchanged. It stays Nothing unless a 1.0 call has run on
        ' this instance.
        Return New WebRequestResultBase(oDocument, oPsaError, _ClientToken)
    End Function

#End Region

#Region " CallMessage "
    Private Function CallMessage(ByVal methodName As String, ByVal parameters As IDictionary) As IWebRequestResult
        ' APIVersion "1.0", empty or Nothing selects the token-based 1.0 path. Any other value,
        ' not only "2.5", selects the 2.5 path. VB's string = treats Nothing as empty, so the
        ' non-short-circuit Or does not throw when APIVersion is Nothing.
        If _WebRequestSettings.APIVersion = "1.0" Or _WebRequestSettings.APIVersion Is Nothing Or _WebRequestSettings.APIVersion = "" Then
            Return CallMessage_1_0(methodName, parameters)
        Else
            Return CallMessage_2_5(methodName, parameters)
        End If
    End Function
    Private Function CallMessage(ByVal methodName As String) As IWebRequestResult
        ' Passing Nothing as the parameters makes either call path throw ArgumentNullException
        ' before any request is sent.
        Return CallMessage(methodName, Nothing)
    End Function

#End Region

#Region " ConvertGLExportXmlToDataSet "

    Private Function ConvertGLExportXmlToDataSet(ByVal oXmlDoc As XmlDocument) As GLExportInfo
        ' SelectSingleNode with a bare name on the document matches only a root element called
        ' GLExport. Any other root gives Nothing, which GetCreateBatch treats as a failed export.
        Dim oRootXmlNode As XmlNode = oXmlDoc.SelectSingleNode("GLExport")
        Dim CogsOption As Boolean
        Dim SalesTaxOption As Boolean
        Dim SalesTaxGroupsOption As Boolean
        Dim InventoryPostOption As Boolean
        Dim ExpenseAsBillOption As Boolean
        Dim ExpenseSummaryOption As Boolean
        Dim ExportInvoices As Boolean
        Dim ExportExpense As Boolean
        Dim ExportInventory As Boolean
        Dim GLBatchID As String

        If oRootXmlNode Is Nothing Then
            Return Nothing
        End If

        ' Every listed attribute must be present, or Attributes(...) returns Nothing and the Value
        ' read throws. Convert.ToBoolean accepts True or False in any letter case and throws
        ' FormatException for other text such as 1.
        CogsOption = Convert.ToBoolean(oRootXmlNode.Attributes("CogsOption").Value)
        SalesTaxOption = Convert.ToBoolean(oRootXmlNode.Attributes("SalesTaxOption").Value)
        SalesTaxGroupsOption = Convert.ToBoolean(oRootXmlNode.Attributes("SalesTaxGroupsOption").Value)
        InventoryPostOption = Convert.ToBoolean(oRootXmlNode.Attributes("InventoryPostOption").Value)
        ExpenseAsBillOption = Convert.ToBoolean(oRootXmlNode.Attributes("ExpenseAsBillOption").Value)
        ExpenseSummaryOption = Convert.ToBoolean(oRootXmlNode.Attributes("ExpenseSummaryOption").Value)
        ExportInvoices = Convert.ToBoolean(oRootXmlNode.Attributes("ExportInvoices").Value)
        ExportExpense = Convert.ToBoolean(oRootXmlNode.Attributes("ExportExpenses").Value)
        ExportInventory = Convert.ToBoolean(oRootXmlNode.Attributes("ExportInventory").Value)
        ' GLBatchID is kept as raw attribute text with no conversion.
        GLBatchID = oRootXmlNode.Attributes("GLBatchID").Value
        Return New GLExportInfo(CogsOption, SalesTaxOption, SalesTaxGroupsOption, InventoryPostOption, ExpenseAsBillOption, ExpenseSummaryOption, ExportInvoices, ExportExpense, ExportInventory, GLBatchID)
    End Function

#End Region

#Region " ConvertInvoiceXmlToDataSet "

    ''' <summary>
    ''' Builds the invoice DataSet in two passes. The first pass makes one Transaction row per
    ''' transaction node that keeps at least one detail line, plus its TransactionDetail rows, and
    ''' records how each transaction's customer should be named. The second pass uses that record to
    ''' give each added transaction one Customer row and a shared KeyName.
    ''' </summary>
    Private Function ConvertInvoiceXmlToDataSet(ByVal oXmlDoc As XmlDocument) As PSAInvoice

        Dim oRootXmlNode As XmlNode = oXmlDoc.SelectSingleNode("GLExport")
        Dim oXmlTransactionNodes As XmlNodeList = Nothing
        Dim oXmlCustomerNodes As XmlNodeList = Nothing
        Dim sRequiredField As String = String.Empty

        ' Only the keys present in the returned dictionary are used. Without Transactions, the
        ' method returns an empty DataSet.
        Dim oList As Dictionary(Of String, XmlNode) = XmlHelper.Helper.ValidateRequiredNodes(oRootXmlNode, {"Customers", "Transactions"})

        If oList.ContainsKey("Customers") Then
            oXmlCustomerNodes = oList.Item("Customers").ChildNodes
        End If

        If oList.ContainsKey("Transactions") Then
            oXmlTransactionNodes = oList.Item("Transactions").ChildNodes
        End If

        'READ ALL CUSTOMER INFO "CompanyName", "CardID", "CustomerClass"
        sRequiredField = "CompanyName"

        Dim PSAInvoice = New PSAInvoice()

        If IsNothing(oXmlTransactionNodes) Then Return PSAInvoice

        ' VB array bounds are upper limits, so this array is (Count+1) x 2 x 2 x 2. For
        ' transaction index t it holds, as text: (t,0,0,0) the document number, (t,1,0,0) the
        ' resolved customer name, (t,1,1,0) the duplicate-by-account flag and (t,1,1,1) the
        ' duplicate-by-name flag.
        Dim arrTransType(oXmlTransactionNodes.Count, 1, 1, 1) As String
        Dim TransactionCount As Integer = 0

        For Each oXmlTransactionNode As XmlNode In oXmlTransactionNodes

            Dim iDetailLineCount As Integer = 0
            ' The row is filled from the node and given a fresh Guid ID. It is added to the table
            ' only at the end, and only if a detail line survives.
            Dim rowTransaction As PSAInvoice.TransactionRow = PSAInvoice.Transaction.NewTransactionRow()
            Dim sAccountNumber As String
            Dim sInvoiceNumber As String
            XmlHelper.Helper.FillDataRowFromNode(rowTransaction, oXmlTransactionNode)
            rowTransaction.ID = Guid.NewGuid()

            ' A non-null, non-zero SalesTax forces the transaction to be Taxable, which in turn
            ' allows its lines to be taxable below.
            If Not rowTransaction("SalesTax") Is DBNull.Value Then
                If rowTransaction.SalesTax <> 0 Then
                    If rowTransaction.Taxable = False Then
                        rowTransaction.Taxable = True
                    End If
                End If
            End If

            ' sAccountNumber keeps the full account number even after truncation, and the
            ' duplicate scan compares this untruncated value with the customer nodes. With
            ' truncation on, CUSTOMER-ACCOUNT-01 (19 characters) becomes CUSTOMER-ACCOUN.
            sAccountNumber = rowTransaction.CompanyAccountNumber
            If sAccountNumber.Length > 15 AndAlso IsTruncateCardId = True Then
                rowTransaction.CompanyAccountNumber = sAccountNumber.Substring(0, 15)
                rowTransaction.IsCardIDTrancated = True
            Else
                rowTransaction.CompanyAccountNumber = sAccountNumber
                rowTransaction.IsCardIDTrancated = False
            End If

            ' With IsTruncateInvoiceNumber on, INV-000123 (10 characters) becomes INV-0001. The
            ' second pass finds this transaction's record by the truncated number.
            sInvoiceNumber = rowTransaction.DocumentNumber
            If sInvoiceNumber.Length > 8 AndAlso IsTruncateInvoiceNumber = True Then
                rowTransaction.DocumentNumber = sInvoiceNumber.Substring(0, 8)
                rowTransaction.IsDocumentNumberTruncated = True
            Else
                rowTransaction.DocumentNumber = sInvoiceNumber
                rowTransaction.IsDocumentNumberTruncated = False
            End If

            ' FOR EACH TRANSACTION ROW STEPWISE
            For Each oXmlTransactionDetailNode As XmlNode In oXmlTransactionNode.ChildNodes
                Dim rowTransactionDetail As PSAInvoice.TransactionDetailRow = PSAInvoice.TransactionDetail.NewTransactionDetailRow()

                XmlHelper.Helper.FillDataRowFromNode(rowTransactionDetail, oXmlTransactionDetailNode)

                ' The accounting helper is built from the filled line before AccountNumber,
                ' JobNumber and ItemNumber are blanked and then refilled from the helpers.
                Dim objPSAAccountingPackageClass As PSAAccountingPackageClass = New PSAAccountingPackageClass(rowTransactionDetail)

                rowTransactionDetail.AccountNumber = String.Empty
                rowTransactionDetail.JobNumber = String.Empty
                rowTransactionDetail.ItemNumber = String.Empty
                rowTransactionDetail.AccountNumber = objPSAAccountingPackageClass.AccountNumber

                Dim oJobNumberColumns As New JobNumberColumns()

                'EDI-1526

                rowTransactionDetail.JobNumber = oJobNumberColumns.BuildJobNumber(JobNumberFormat, ProjectNameDelimiter, rowTransaction, objPSAAccountingPackageClass.JobNumber, String.Empty, JobNumberColumns.TransactionType.Invoice)

                ' InvoiceSummaryOnly is passed through to the item helper, in the same position
                ' where purchase lines pass "0".
                Dim objMyobInventoryItem As RecordItemDisplay = New RecordItemDisplay(ItemID, rowTransactionDetail.ItemID, rowTransactionDetail.GLTypeID, rowTransactionDetail.Memo, objPSAAccountingPackageClass, Me.InvoiceSummaryOnly)

                Dim sItemNumber As String = objMyobInventoryItem.ItemNumber
                ' Item numbers over 30 characters are cut only when card-ID truncation is on. The
                ' cut is recorded on the transaction's IsCardIDTrancated flag, the same flag used
                ' for account-number truncation.
                If sItemNumber.Length > 30 AndAlso IsTruncateCardId = True Then
                    rowTransactionDetail.ItemNumber = sItemNumber.Substring(0, 30)
                    rowTransaction.IsCardIDTrancated = True
                Else
                    rowTransactionDetail.ItemNumber = objMyobInventoryItem.ItemNumber
                End If

                ' The item helper's description replaces the line's own only when it is non-empty.
                ' In either case, newlines are removed before the 255-character limit is checked.
                If objMyobInventoryItem.Description <> String.Empty Then
                    rowTransactionDetail.Description = objMyobInventoryItem.Description
                End If
                rowTransactionDetail.Description = XmlHelper.Helper.RemoveNewLines(rowTransactionDetail.Description)
                rowTransactionDetail.Memo = XmlHelper.Helper.RemoveNewLines(rowTransactionDetail.Memo)

                'IBS-7264
                If rowTransactionDetail.Description.Length > 255 AndAlso IsTruncateDocumentLineDescription Then
                    rowTransactionDetail.Description = rowTransactionDetail.Description.Substring(0, 255)
                End If
                If rowTransactionDetail.Memo.Length > 255 AndAlso IsTruncateDocumentLineDescription Then
                    rowTransactionDetail.Memo = rowTransactionDetail.Memo.Substring(0, 255)
                End If

                rowTransactionDetail.Location = String.Empty
                If (IsUseLocation) Then
                    rowTransactionDetail.Location = SaleLocationID
                End If

                ' A line is taxable only if both its item and its transaction are taxable. And on
                ' two Booleans evaluates both sides and gives the logical result.
                rowTransactionDetail.Taxable = (rowTransactionDetail.ItemTaxable And rowTransaction.Taxable)

                rowTransactionDetail.SetParentRow(rowTransaction)

                ' Quantity, price and total are replaced by the values AdjustingInvoiceQuantity
                ' derives from the line's item ID and original figures.
                Dim objAdjustingInvoiceQuantity As AdjustingInvoiceQuantity = New AdjustingInvoiceQuantity(rowTransactionDetail.ItemID, rowTransactionDetail.Quantity, rowTransactionDetail.ItemPrice, rowTransactionDetail.Total)
                rowTransactionDetail.Quantity = objAdjustingInvoiceQuantity.Quantity
                rowTransactionDetail.ItemPrice = objAdjustingInvoiceQuantity.ItemPrice
                rowTransactionDetail.Total = objAdjustingInvoiceQuantity.Total

                'EDI-1334 Zero dollar RE lines are not added.
                If rowTransactionDetail.GLTypeID <> "RE" OrElse rowTransactionDetail.Total <> 0 Then
                    iDetailLineCount += 1
                    PSAInvoice.TransactionDetail.Rows.Add(rowTransactionDetail)
                End If

            Next

            'READ TRANSACTION INFO "CustomerNumber"
            Dim bIsDuplicateCustomerIncreased As Boolean = False
            ' The outer loop finds customer nodes with this transaction's company name. The second
            ' such node marks the name as shared. If the transaction has an account number, that
            ' node also starts an inner scan for nodes matching both name and account, after which
            ' the outer loop ends.
            Dim bIsDuplicateScanDone As Boolean = False
            Dim bFirstDuplicateCustomerAlreadyDetected = False

            Dim sDuplicateCustomerName As String = String.Empty

            Dim bIsDuplicateGroupingStructured = False
            For Each oXmlCustomerNode As XmlNode In oXmlCustomerNodes
                ' Example: customer nodes Alpha/A1 and Alpha/A2, and a transaction for Alpha with
                ' account A2. The first node sets sDuplicateCustomerName to Alpha. The second node
                ' sets both flags and starts the inner scan.
                If rowTransaction(sRequiredField).ToString() = oXmlCustomerNode.Attributes(sRequiredField).Value Then

                    If bFirstDuplicateCustomerAlreadyDetected Then
                        bIsDuplicateCustomerIncreased = True
                        bIsDuplicateGroupingStructured = True
                    Else
                        bFirstDuplicateCustomerAlreadyDetected = True
                        sDuplicateCustomerName = rowTransaction(sRequiredField).ToString()
                    End If

                    If bIsDuplicateCustomerIncreased Then

                        ' With an empty account number, the inner scan is skipped and the
                        ' increased flag stays True. The outer loop then carries on through the
                        ' remaining nodes.
                        If Not String.IsNullOrEmpty(sAccountNumber) Then
                            bIsDuplicateCustomerIncreased = False
                            bFirstDuplicateCustomerAlreadyDetected = False
                            ' The flags are reset so the inner scan can recount.
                            ' bIsDuplicateScanDone stays False during that scan, so its Exit For
                            ' never fires and every node is visited.
                            bIsDuplicateScanDone = False

                            Dim sDuplicateName = rowTransaction(sRequiredField).ToString()

                            For Each oXmlCustomerNode2 As XmlNode In oXmlCustomerNodes
                                Dim sOldGroupingAccountNumber As String = String.Empty
                                If oXmlCustomerNode2.Attributes("AccountNumber") Is Nothing Then
                                Else
                                    sOldGroupingAccountNumber = oXmlCustomerNode2.Attributes("AccountNumber").Value

                                    ' Only nodes with an AccountNumber attribute take part. In the
                                    ' example only Alpha/A2 matches, so the name becomes Alpha-A2
                                    ' and the increased flag stays False. A second node with the
                                    ' same name and account would set that flag and mark the row
                                    ' hasDuplicateCustomer.
                                    If oXmlCustomerNode2.Attributes(sRequiredField).Value = sDuplicateName AndAlso sAccountNumber = sOldGroupingAccountNumber Then
                                        sDuplicateCustomerName = sDuplicateName + "-" + sAccountNumber

                                        If bFirstDuplicateCustomerAlreadyDetected Then
                                            bIsDuplicateCustomerIncreased = True
                                            rowTransaction("hasDuplicateCustomer") = True
                                        Else
                                            bFirstDuplicateCustomerAlreadyDetected = True
                                        End If
                                    End If

                                    If bIsDuplicateScanDone Then
                                        Exit For
                                    End If
                                End If

                            Next

                            ' Marks the scan as done so the outer loop exits after this node.
                            bIsDuplicateScanDone = True

                        End If
                    End If

                    If bIsDuplicateScanDone Then
                        Exit For
                    End If
                End If
            Next

            'EDI-1916
            If (IsUsePaymentTerm AndAlso (Not PaymentTermMappingLists Is Nothing AndAlso PaymentTermMappingLists.Count > 0)) Then
                Dim result As Boolean = False

                For Each itemArr As String() In PaymentTermMappingLists
                    ' A term matches when BillingTerms equals the mapping's first item, or that
                    ' item with the text days removed, ignoring case and surrounding spaces. For
                    ' example, a mapping of 30 days matches both "30 days" and "30". Replace is
                    ' case-sensitive, so a mapping of 30 Days is not shortened to 30.
                    If (rowTransaction.BillingTerms.Trim().Equals(itemArr(0).Trim(), StringComparison.CurrentCultureIgnoreCase) Or rowTransaction.BillingTerms.Trim().Equals(itemArr(0).Trim().Replace("days", String.Empty).Trim(), StringComparison.CurrentCultureIgnoreCase)) Then
                        result = True
                        Exit For
                    End If
                Next

                ' An unmatched term marks the transaction invalid, but the transaction is still
                ' added if it has lines.
                If result = False Then
                    rowTransaction.IsValid = False
                    rowTransaction.IsPaymentTermNotFound = True
                Else
                    rowTransaction.IsPaymentTermNotFound = False
                End If
            End If

            ' A transaction whose every line was dropped is left out, and none of its detail rows
            ' were added either.
            If iDetailLineCount <> 0 Then
                PSAInvoice.Transaction.Rows.Add(rowTransaction)
            End If

            'EDI-1342
            arrTransType(TransactionCount, 0, 0, 0) = rowTransaction.DocumentNumber
            arrTransType(TransactionCount, 1, 0, 0) = sDuplicateCustomerName
            arrTransType(TransactionCount, 1, 1, 0) = Convert.ToString(bIsDuplicateCustomerIncreased)
            arrTransType(TransactionCount, 1, 1, 1) = Convert.ToString(bIsDuplicateGroupingStructured)

            TransactionCount = TransactionCount + 1
        Next

        ' PROCESSING CUSTOMER
        Dim iCustomerCount As Integer = 0
        ' The second pass covers added transactions only. iCustomerCount is the transaction's
        ' position in the table and becomes the suffix that keeps each KeyName distinct.
        For Each rowTransaction1 As DataRow In PSAInvoice.Transaction.Rows
            Dim sFullKeyName As String = CStr(rowTransaction1("DocumentNumber"))
            Dim CustCount As Integer = 0
            Dim sDuplicateCustomerName As String = String.Empty
            Dim hasDuplicateByCustomer As String = String.Empty
            Dim hasDuplicateGrouping As String = String.Empty

            Dim CustomerRow As PSAInvoice.CustomerRow = PSAInvoice.Customer.NewCustomerRow

            ' The first record with a matching document number is used. Transactions that share a
            ' document number therefore all take the first one's customer data.
            For CustCount = 0 To TransactionCount - 1
                If arrTransType(CustCount, 0, 0, 0) = sFullKeyName Then
                    sDuplicateCustomerName = arrTransType(CustCount, 1, 0, 0)
                    hasDuplicateByCustomer = arrTransType(CustCount, 1, 1, 0)
                    hasDuplicateGrouping = arrTransType(CustCount, 1, 1, 1)
                    Exit For
                End If
            Next

            ' Each customer node is filled into a fresh row and its candidate name is built. The
            ' first node whose name equals the recorded one supplies this transaction's Customer
            ' row. If no node matches, the transaction gets no Customer row and no KeyName.
            For Each oXmlCustomerNode As XmlNode In oXmlCustomerNodes
                CustomerRow = PSAInvoice.Customer.NewCustomerRow

                'EDI-1512
                'Get Company name or AccountNumber + Company Name
                XmlHelper.Helper.FillDataRowFromNode(CustomerRow, oXmlCustomerNode)
                Dim sActualFullCustomerName As String = String.Empty
                'EDI-1512 Use Company Name plus account number if there two duplicate record.
                If (hasDuplicateByCustomer.ToLower() = "true" Or (hasDuplicateGrouping.ToLower = "true" AndAlso Not IsNothing(CustomerRow.AccountNumber))) Then
                    sActualFullCustomerName = CustomerRow.CompanyName + "-" + CustomerRow.AccountNumber
                Else
                    'Only company name because there is no duplicate name.
                    sActualFullCustomerName = CustomerRow.CompanyName
                End If

                'if sActualFullCustomerName is sDuplicateCustomerName, then add number
                If sActualFullCustomerName = sDuplicateCustomerName Then
                    'Add number because there is duplicate record!.
                    sDuplicateCustomerName = sDuplicateCustomerName + Convert.ToString(iCustomerCount)
                    CustomerRow.SetParentRow(rowTransaction1)

                    rowTransaction1("KeyName") = sDuplicateCustomerName
                    ' The same KeyName is written to both the transaction row and the customer
                    ' row.
                    CustomerRow("KeyName") = sDuplicateCustomerName
                    PSAInvoice.Customer.Rows.Add(CustomerRow)
                    Exit For
                End If
            Next
            iCustomerCount += 1
        Next

        Return PSAInvoice
    End Function

#End Region

#Region " ConvertExpensesXmlToDataSet "

    ''' <summary>
    ''' Builds the expense DataSet in one of two shapes, chosen by the document's
    ''' ExpenseAsBillOption attribute. Bills become ExpenseTransaction rows with ExpenseDetail
    ''' children. Plain expenses each produce a linked Expense and ExpenseTransaction pair, and
    ''' every child node gives both an Offset row and a mirroring ExpenseDetail row. Vendor rows are
    ''' then matched to those rows on MemberID.
    ''' </summary>
    Private Function ConvertExpensesXmlToDataSet(ByVal oXmlDoc As XmlDocument) As PSAExpense

        Dim oRootXmlNode As XmlNode = oXmlDoc.SelectSingleNode("GLExport")
        Dim oXmlExpenseNodes As XmlNodeList = Nothing
        Dim oXmlVendorNodes As XmlNodeList = Nothing
        Dim sRequiredField As String = String.Empty

        ' The option is read again from the document, not from the GLExportInfo that
        ' GetCreateBatch adjusted. That adjustment overwrites only the three export flags, so the
        ' two agree on ExpenseAsBillOption.
        Dim gLExportInfo As GLExportInfo = ConvertGLExportXmlToDataSet(oXmlDoc)

        Dim oList As Dictionary(Of String, XmlNode) = XmlHelper.Helper.ValidateRequiredNodes(oRootXmlNode, {"Vendors", "ExpenseBills", "Expenses"})

        If oList.ContainsKey("Vendors") Then
            oXmlVendorNodes = oList.Item("Vendors").ChildNodes
        End If

        ' Only the node group for the chosen mode is read. The other group is ignored even if it
        ' is present.
        If gLExportInfo.ExpenseAsBillOption Then
            If oList.ContainsKey("ExpenseBills") Then
                oXmlExpenseNodes = oList.Item("ExpenseBills").ChildNodes
            End If
        Else
            If oList.ContainsKey("Expenses") Then
                oXmlExpenseNodes = oList.Item("Expenses").ChildNodes
            End If
        End If

        sRequiredField = "MemberID"

        Dim PSAExpense As PSAExpense = New PSAExpense()

        If IsNothing(oXmlExpenseNodes) Then Return PSAExpense

        'PROCESSING TRANSACTION
        '***********************

        For Each oXmlExpenseNode As XmlNode In oXmlExpenseNodes
            If gLExportInfo.ExpenseAsBillOption Then
                Dim rowExpenseTransaction As PSAExpense.ExpenseTransactionRow = PSAExpense.ExpenseTransaction.NewExpenseTransactionRow

                rowExpenseTransaction.ID = Guid.NewGuid()
                XmlHelper.Helper.FillDataRowFromNode(rowExpenseTransaction, oXmlExpenseNode)

                Dim sVendorNumber As String
                sVendorNumber = rowExpenseTransaction.VendorNumber

                ' A length of 16 or more is cut to 15. The full number stays in VendorNumber, and
                ' the cut one goes to VendorTruncatedNumber.
                If sVendorNumber.Length >= 16 AndAlso IsTruncateCardId = True Then
                    rowExpenseTransaction.VendorTruncatedNumber = sVendorNumber.Substring(0, 15)
                    rowExpenseTransaction.IsCardIDTruncated = True
                Else
                    rowExpenseTransaction.VendorTruncatedNumber = sVendorNumber
                    rowExpenseTransaction.IsCardIDTruncated = False
                End If

                Dim sInvoiceNumber = rowExpenseTransaction.DocumentNumber
                ' Expense document numbers are always cut to 8 characters. IsTruncateInvoiceNumber
                ' and IsTruncatePurchaseNumber play no part here.
                If (sInvoiceNumber.Length > 8) Then
                    rowExpenseTransaction.DocumentNumber = sInvoiceNumber.Substring(0, 8)
                Else
                    rowExpenseTransaction.DocumentNumber = sInvoiceNumber
                End If

                For Each oXmlExpenseDetailNode As XmlNode In oXmlExpenseNode.ChildNodes

                    Dim PSAExpenseDetailRow As PSAExpense.ExpenseDetailRow = PSAExpense.ExpenseDetail.NewExpenseDetailRow()
                    XmlHelper.Helper.FillDataRowFromNode(PSAExpenseDetailRow, oXmlExpenseDetailNode)

                    PSAExpenseDetailRow.DocumentNumber = rowExpenseTransaction.DocumentNumber
                    PSAExpenseDetailRow.VendorTruncatedNumber = rowExpenseTransaction.VendorTruncatedNumber
                    ' Each detail repeats the parent's document number and truncated vendor
                    ' number. Its description is Memo - CompanyName, so Taxi and Alpha give "Taxi
                    ' - Alpha".
                    PSAExpenseDetailRow.Description = String.Format("{0} - {1}", PSAExpenseDetailRow.Memo, PSAExpenseDetailRow.CompanyName)

                    Dim objPSAAccountingPackageClass As PSAAccountingPackageClass = New PSAAccountingPackageClass(PSAExpenseDetailRow)
                    PSAExpenseDetailRow.AccountNumber = String.Empty
                    PSAExpenseDetailRow.JobNumber = String.Empty

                    PSAExpenseDetailRow.AccountNumber = objPSAAccountingPackageClass.AccountNumber

                    Dim oJobNumberColumns As New JobNumberColumns()

                    'EDI-1688, EDI-1694 - EDI-1601 use for purchase transaction. Please check Expense implementation for more 
                    PSAExpenseDetailRow.JobNumber = oJobNumberColumns.BuildJobNumber(JobNumberFormat, ProjectNameDelimiter, PSAExpenseDetailRow, objPSAAccountingPackageClass.JobNumber, SupplierCardPrefix, JobNumberColumns.TransactionType.Expense)

                    PSAExpenseDetailRow.SetParentRow(rowExpenseTransaction)

                    PSAExpense.ExpenseDetail.Rows.Add(PSAExpenseDetailRow)
                Next

                PSAExpense.ExpenseTransaction.Rows.Add(rowExpenseTransaction)
            Else
                Dim rowExpense As PSAExpense.ExpenseRow = PSAExpense.Expense.NewExpenseRow
                Dim rowExpenseTransaction As PSAExpense.ExpenseTransactionRow = PSAExpense.ExpenseTransaction.NewExpenseTransactionRow

                rowExpense.ID = Guid.NewGuid()
                XmlHelper.Helper.FillDataRowFromNode(rowExpense, oXmlExpenseNode)

                Dim sVendorNumber As String = rowExpense.VendorNumber
                If sVendorNumber.Length >= 16 AndAlso IsTruncateCardId = True Then
                    rowExpense.VendorTruncatedNumber = sVendorNumber.Substring(0, 15)
                    rowExpense.IsCardIDTruncated = True
                Else
                    rowExpense.VendorTruncatedNumber = sVendorNumber
                    rowExpense.IsCardIDTruncated = False
                End If

                rowExpense.DocumentNumber = String.Empty
                ' The document number is GLEntryRecID followed by MemberID, then cut to 8
                ' characters. For example, 123456 and m42 give 123456m42 and then 123456m4.
                rowExpense.DocumentNumber = String.Format("{0}{1}", rowExpense.GLEntryRecID, rowExpense.MemberID)

                Dim sInvoiceNumber As String = rowExpense.DocumentNumber
                If (sInvoiceNumber.Length > 8) Then
                    rowExpense.DocumentNumber = sInvoiceNumber.Substring(0, 8)
                Else
                    rowExpense.DocumentNumber = sInvoiceNumber
                End If

                ' The two dates are formatted by String.Format with the current culture's default
                ' date-time pattern.
                rowExpense.Memo = String.Format("Expenses for {0} - {1}", rowExpense.PeriodStartDate, rowExpense.PeriodEndDate)

                ' The transaction shares the expense's ID and is filled from the same node. These
                ' fields are then copied over from the expense, so the truncated vendor, built
                ' document number and memo match on both rows.
                rowExpenseTransaction.ID = rowExpense.ID

                XmlHelper.Helper.FillDataRowFromNode(rowExpenseTransaction, oXmlExpenseNode)

                rowExpenseTransaction.Memo = rowExpense.Memo
                rowExpenseTransaction.MemberID = rowExpense.MemberID
                rowExpenseTransaction.VendorNumber = rowExpense.VendorNumber
                rowExpenseTransaction.DocumentType = rowExpense.DocumentType
                rowExpenseTransaction.DocumentDate = rowExpense.DocumentDate
                rowExpenseTransaction.APAccountNumber = rowExpense.APAccountNumber
                rowExpenseTransaction.Total = rowExpense.Total
                rowExpenseTransaction.CurrencyID = rowExpense.CurrencyID

                rowExpenseTransaction.VendorTruncatedNumber = rowExpense.VendorTruncatedNumber
                rowExpenseTransaction.IsCardIDTruncated = rowExpense.IsCardIDTruncated
                rowExpenseTransaction.DocumentNumber = rowExpense.DocumentNumber

                For Each oXmlTransactionDetailNode As XmlNode In oXmlExpenseNode.ChildNodes
                    Dim rowOffSet As PSAExpense.OffsetRow = PSAExpense.Offset.NewOffsetRow()

                    XmlHelper.Helper.FillDataRowFromNode(rowOffSet, oXmlTransactionDetailNode)

                    rowOffSet.DocumentNumber = rowExpense.DocumentNumber
                    rowOffSet.VendorTruncatedNumber = rowExpense.VendorTruncatedNumber
                    ' The description combines ExpenseType, the detail node's own Description
                    ' (read before it is overwritten) and the company name.
                    rowOffSet.Description = String.Format("{0} {1} - {2}", rowExpense.ExpenseType, rowOffSet.Description, rowExpense.CompanyName)
                    rowOffSet.Memo = rowExpense.Memo

                    Dim objPSAAccountingPackageClass As PSAAccountingPackageClass = New PSAAccountingPackageClass(rowOffSet)
                    rowOffSet.AccountNumber = String.Empty
                    rowOffSet.JobNumber = String.Empty

                    rowOffSet.AccountNumber = objPSAAccountingPackageClass.AccountNumber

                    Dim oJobNumberColumns As New JobNumberColumns()

                    'EDI-1688, EDI-1694 - EDI-1601 use for purchase transaction. Please check Expense implementation for more 
                    rowOffSet.JobNumber = oJobNumberColumns.BuildJobNumber(JobNumberFormat, ProjectNameDelimiter, rowOffSet, objPSAAccountingPackageClass.JobNumber, SupplierCardPrefix, JobNumberColumns.TransactionType.Expense)

                    ' Offset rows hang under the Expense row. The ExpenseDetail built next from
                    ' the same node hangs under the ExpenseTransaction and copies the offset's
                    ' values.
                    rowOffSet.SetParentRow(rowExpense)
                    PSAExpense.Offset.Rows.Add(rowOffSet)

                    Dim rowExpenseDetail As PSAExpense.ExpenseDetailRow = PSAExpense.ExpenseDetail.NewExpenseDetailRow()
                    XmlHelper.Helper.FillDataRowFromNode(rowExpenseDetail, oXmlTransactionDetailNode)

                    With rowExpenseDetail
                        .DocumentNumber = rowOffSet.DocumentNumber
                        .VendorTruncatedNumber = rowOffSet.VendorTruncatedNumber

                        .Description = rowOffSet.Description
                        .AccountNumber = rowOffSet.AccountNumber
                        .JobNumber = rowOffSet.JobNumber
                        .GLTypeID = rowOffSet.GLTypeID

                        .Memo = rowOffSet.Memo
                        ' A detail node without a Total takes the whole transaction's total.
                        .Total = If(.IsNull("Total"), rowExpenseTransaction.Total, .Total)
                        .CompanyName = rowExpense.CompanyName
                        .CompanyAdvance = rowExpense.CompanyAdvance
                        .CompanyAccountNumber = rowExpense.CompanyAccountNumber

                        ' GLEntryRecID joins the parent and child IDs as parent,child, so 100 and
                        ' 7 give 100,7.
                        .GLEntryRecID = String.Format("{0},{1}", rowExpense.GLEntryRecID, rowOffSet.GLEntryRecID)

                        .SetParentRow(rowExpenseTransaction)
                        PSAExpense.ExpenseDetail.Rows.Add(rowExpenseDetail)
                    End With
                Next

                PSAExpense.Expense.Rows.Add(rowExpense)
                PSAExpense.ExpenseTransaction.Rows.Add(rowExpenseTransaction)
            End If
        Next

        'PROCESSING VENDOR-
        '***********************

        For Each oXmlVendorNode As XmlNode In oXmlVendorNodes
            ' A Vendor row is added for every vendor node, whether or not any expense matches.
            ' Matching compares MemberID text, and every matched row gets the vendor's name. Each
            ' SetParentRow call against the same table overwrites the vendor's previous link
            ' there.
            Dim rowVendor As PSAExpense.VendorRow = PSAExpense.Vendor.NewVendorRow
            XmlHelper.Helper.FillDataRowFromNode(rowVendor, oXmlVendorNode)

            If gLExportInfo.ExpenseAsBillOption Then
                For Each rowExpenseTransaction As PSAExpense.ExpenseTransactionRow In PSAExpense.ExpenseTransaction.Rows
                    If rowExpenseTransaction(sRequiredField).ToString() = oXmlVendorNode.Attributes(sRequiredField).Value Then
                        rowVendor.SetParentRow(rowExpenseTransaction)
                        rowExpenseTransaction.VendorName = rowVendor.VendorName
                    End If
                Next
            Else
                For Each rowExpense As PSAExpense.ExpenseRow In PSAExpense.Expense.Rows
                    If rowExpense(sRequiredField).ToString() = oXmlVendorNode.Attributes(sRequiredField).Value Then
                        rowVendor.SetParentRow(rowExpense)
                        rowExpense.VendorName = rowVendor.VendorName
                    End If
                Next
                For Each rowExpenseTransaction As PSAExpense.ExpenseTransactionRow In PSAExpense.ExpenseTransaction.Rows
                    If rowExpenseTransaction(sRequiredField).ToString() = oXmlVendorNode.Attributes(sRequiredField).Value Then
                        rowVendor.SetParentRow(rowExpenseTransaction)
                        rowExpenseTransaction.VendorName = rowVendor.VendorName
                    End If
                Next
            End If
            PSAExpense.Vendor.Rows.Add(rowVendor)
        Next

        Return PSAExpense
    End Function

#End Region

#Region " ConvertPurchaseXmlToDataSet "

    ''' <summary>
    ''' Builds the purchase DataSet. Purchase nodes with the same document number, date, vendor name
    ''' and vendor account merge into one PurchaseTransaction, whose Total accumulates. Every child
    ''' node becomes a PurchaseDetail under it, and freight lines set the transaction's freight
    ''' fields. Vendor nodes are deduplicated on a name-plus-account KeyName that has the same form
    ''' as the one stored on transactions.
    ''' </summary>
    Private Function ConvertPurchaseXmlToDataSet(ByVal oXmlDoc As XmlDocument) As PSAInventory

        Dim oRootXmlNode As XmlNode = oXmlDoc.SelectSingleNode("GLExport")
        Dim oXmlPurchaseTransactionNodes As XmlNodeList = Nothing
        Dim oXmlVendorNodes As XmlNodeList = Nothing


        Dim oList As Dictionary(Of String, XmlNode) = XmlHelper.Helper.ValidateRequiredNodes(oRootXmlNode, {"Vendors", "PurchaseTransactions"})

        If oList.ContainsKey("Vendors") Then
            oXmlVendorNodes = oList.Item("Vendors").ChildNodes
        End If

        If oList.ContainsKey("PurchaseTransactions") Then
            oXmlPurchaseTransactionNodes = oList.Item("PurchaseTransactions").ChildNodes
        End If

        Dim oPSAInventory = New PSAInventory()
        If IsNothing(oXmlPurchaseTransactionNodes) Then Return oPSAInventory

        For Each oXmlPurchaseTransactionNode As XmlNode In oXmlPurchaseTransactionNodes
            Dim PSAPurchaseTransactionRow As PSAInventory.PurchaseTransactionRow = oPSAInventory.PurchaseTransaction.NewPurchaseTransactionRow()
            ' These defaults are set before filling, so values present on the node replace them.
            PSAPurchaseTransactionRow.IsValid = True
            PSAPurchaseTransactionRow.ErrorMessage = String.Empty

            XmlHelper.Helper.FillDataRowFromNode(PSAPurchaseTransactionRow, oXmlPurchaseTransactionNode)

            ' SupplierCardPrefix is joined on before the 15-character limit applies. For example,
            ' prefix S- and a 15-character account give 17 characters, which are cut to the first
            ' 15.
            Dim sVendorAccountNumber As String = String.Format("{0}{1}", SupplierCardPrefix, PSAPurchaseTransactionRow.VendorAccountNumber)
            If sVendorAccountNumber.Length >= 16 AndAlso IsTruncateCardId = True Then
                PSAPurchaseTransactionRow.VendorAccountNumber = sVendorAccountNumber.Substring(0, 15)
                PSAPurchaseTransactionRow.IsCardIDTrancated = True
            Else
                PSAPurchaseTransactionRow.VendorAccountNumber = sVendorAccountNumber
                PSAPurchaseTransactionRow.IsCardIDTrancated = False
            End If


            Dim sInvoiceNumber As String = PSAPurchaseTransactionRow.DocumentNumber
            If sInvoiceNumber.Length > 8 AndAlso IsTruncatePurchaseNumber = True Then
                PSAPurchaseTransactionRow.DocumentNumber = sInvoiceNumber.Substring(0, 8)
                PSAPurchaseTransactionRow.IsDocumentNumberTruncated = True
            Else
                PSAPurchaseTransactionRow.DocumentNumber = sInvoiceNumber
                PSAPurchaseTransactionRow.IsDocumentNumberTruncated = False
            End If

            ' A missing PurchaseDate falls back to DocumentDate. Detail rows later take this date
            ' as their DocumentDate.
            If PSAPurchaseTransactionRow("PurchaseDate") Is DBNull.Value Then
                PSAPurchaseTransactionRow.PurchaseDate = PSAPurchaseTransactionRow.DocumentDate
            End If

            ' The match uses the already prefixed and truncated account and document number. The
            ' non-short-circuit And evaluates all four comparisons.
            Dim WhereRowFilter = From p In oPSAInventory.PurchaseTransaction Where p.DocumentNumber = PSAPurchaseTransactionRow.DocumentNumber And p.DocumentDate = PSAPurchaseTransactionRow.DocumentDate And p.VendorName = PSAPurchaseTransactionRow.VendorName And p.VendorAccountNumber = PSAPurchaseTransactionRow.VendorAccountNumber Select p

            Dim FindRowPSAPurchaseTransaction As PSAInventory.PurchaseTransactionRow = WhereRowFilter.FirstOrDefault
            If (FindRowPSAPurchaseTransaction Is Nothing) Then
                PSAPurchaseTransactionRow.ID = Guid.NewGuid
                ' KeyName uses the prefixed but untruncated account, the same form the vendor loop
                ' builds, so truncation does not break the vendor match.
                PSAPurchaseTransactionRow.KeyName = String.Concat(PSAPurchaseTransactionRow.VendorName, "-", sVendorAccountNumber)
                PSAPurchaseTransactionRow.IsApplyFreight = False
                PSAPurchaseTransactionRow.IsFreightTaxable = False
                oPSAInventory.PurchaseTransaction.Rows.Add(PSAPurchaseTransactionRow)
            Else
                ' A repeat node adds its Total to the first matching row, and its details are
                ' attached there. The repeat row itself is never added, and its other fields are
                ' discarded.
                FindRowPSAPurchaseTransaction.Total = FindRowPSAPurchaseTransaction.Total + PSAPurchaseTransactionRow.Total
                PSAPurchaseTransactionRow = FindRowPSAPurchaseTransaction
            End If

            For Each oXmlpurchaseDetailNode As XmlNode In oXmlPurchaseTransactionNode.ChildNodes
                Dim PSAPurchaseDetailRow As PSAInventory.PurchaseDetailRow = oPSAInventory.PurchaseDetail.NewPurchaseDetailRow()
                PSAPurchaseDetailRow.IsValid = True
                XmlHelper.Helper.FillDataRowFromNode(PSAPurchaseDetailRow, oXmlpurchaseDetailNode)

                ' Details take the document number of the transaction they attach to, which may be
                ' a merged row.
                PSAPurchaseDetailRow.DocumentNumber = PSAPurchaseTransactionRow.DocumentNumber

                Dim objAccountingClass As PSAAccountingPackageClass = New PSAAccountingPackageClass(PSAPurchaseDetailRow)
                PSAPurchaseDetailRow.AccountNumber = String.Empty
                PSAPurchaseDetailRow.JobNumber = String.Empty
                PSAPurchaseDetailRow.ItemNumber = String.Empty

                PSAPurchaseDetailRow.AccountNumber = objAccountingClass.AccountNumber

                Dim oJobNumberColumns As New JobNumberColumns()

                'EDI-1601, EDI-1414, EDI-1688, EDI-1694, EDI-1940
                PSAPurchaseDetailRow.JobNumber = oJobNumberColumns.BuildJobNumber(JobNumberFormat, ProjectNameDelimiter, PSAPurchaseTransactionRow, objAccountingClass.JobNumber, SupplierCardPrefix, JobNumberColumns.TransactionType.Purchase)

                Dim objPurchaseItem As RecordItemDisplay = New RecordItemDisplay(ItemID, PSAPurchaseDetailRow.ItemID, PSAPurchaseDetailRow.GLTypeID, PSAPurchaseDetailRow.Memo, objAccountingClass, "0")

                Dim sItemNumber As String = objPurchaseItem.ItemNumber
                If sItemNumber.Length > 30 AndAlso IsTruncateCardId = True Then
                    PSAPurchaseDetailRow.ItemNumber = sItemNumber.Substring(0, 30)
                    PSAPurchaseTransactionRow.IsCardIDTrancated = True
                Else
                    PSAPurchaseDetailRow.ItemNumber = objPurchaseItem.ItemNumber
                End If

                If objPurchaseItem.Description <> String.Empty Then
                    PSAPurchaseDetailRow.Description = objPurchaseItem.Description
                End If

                ' Only CR-LF pairs are replaced with a space here. Lone CR or LF characters
                ' remain.
                PSAPurchaseDetailRow.Description = PSAPurchaseDetailRow.Description.Replace(vbCrLf, " ")
                PSAPurchaseDetailRow.Memo = PSAPurchaseDetailRow.Memo.Replace(vbCrLf, " ")

                'IBS-7264
                If PSAPurchaseDetailRow.Description.Length > 255 AndAlso IsTruncateDocumentLineDescription = True Then
                    PSAPurchaseDetailRow.Description = PSAPurchaseDetailRow.Description.Substring(0, 255)
                End If

                If PSAPurchaseDetailRow.Memo.Length > 255 AndAlso IsTruncateDocumentLineDescription = True Then
                    PSAPurchaseDetailRow.Memo = PSAPurchaseDetailRow.Memo.Substring(0, 255)
                End If

                PSAPurchaseDetailRow.Location = String.Empty
                If (IsUseLocation) Then
                    PSAPurchaseDetailRow.Location = PurchaseLocationID
                End If

                Dim objAdjustingPurchaseQuantity = New AdjustingPurchaseQuantity(PSAPurchaseDetailRow.ItemID, PSAPurchaseDetailRow.Quantity, PSAPurchaseDetailRow.Cost, PSAPurchaseDetailRow.Total)
                PSAPurchaseDetailRow.Quantity = objAdjustingPurchaseQuantity.Quantity
                PSAPurchaseDetailRow.Cost = objAdjustingPurchaseQuantity.ItemCost
                PSAPurchaseDetailRow.Total = objAdjustingPurchaseQuantity.Total
                PSAPurchaseDetailRow.DocumentDate = PSAPurchaseTransactionRow.PurchaseDate

                ' A PF line makes the transaction carry freight. FreightAmount is set to that
                ' line's Total, so with several PF lines the last one wins. Once IsFreightTaxable
                ' is True, a later non-taxable PF line does not clear it. The line's description
                ' is replaced by Freight.
                If (PSAPurchaseDetailRow.GLTypeID = "PF") Then
                    PSAPurchaseTransactionRow.FreightAmount = PSAPurchaseDetailRow.Total
                    PSAPurchaseTransactionRow.IsApplyFreight = True
                    If (PSAPurchaseDetailRow.Taxable) Then
                        PSAPurchaseTransactionRow.IsFreightTaxable = True
                    End If
                    PSAPurchaseDetailRow.Description = "Freight"
                End If

                ' Assigning PurchaseTransactionRow links the detail to its parent, which may be a
                ' merged row from an earlier node.
                PSAPurchaseDetailRow.PurchaseTransactionRow = PSAPurchaseTransactionRow
                oPSAInventory.PurchaseDetail.Rows.Add(PSAPurchaseDetailRow)
            Next
        Next

        For Each oXmlVendorNode As XmlNode In oXmlVendorNodes
            Dim rowVendor As PSAInventory.VendorRow = oPSAInventory.Vendor.NewVendorRow
            XmlHelper.Helper.FillDataRowFromNode(rowVendor, oXmlVendorNode)
            ' KeyName has the same form as transaction KeyNames. For example, vendor Beta, prefix
            ' S- and account 9001 give Beta-S-9001.
            rowVendor.KeyName = String.Concat(rowVendor.VendorName, "-", String.Format("{0}{1}", SupplierCardPrefix, rowVendor.AccountNumber))

            Dim WhereFilterRowVendor = From a In oPSAInventory.Vendor Where a.KeyName = rowVendor.KeyName Select a
            Dim FindRowVendor As PSAInventory.VendorRow = WhereFilterRowVendor.FirstOrDefault
            ' A vendor whose KeyName is already in the table is skipped entirely, so repeated
            ' vendor nodes produce one row.
            If FindRowVendor Is Nothing Then
                For Each rowPurchaseTransaction As PSAInventory.PurchaseTransactionRow In oPSAInventory.PurchaseTransaction.Rows
                    ' Only transactions that have no parent through Vendor_PurchaseTransaction and
                    ' carry an equal KeyName are linked.
                    If (rowPurchaseTransaction.GetParentRows("Vendor_PurchaseTransaction").Count = 0) Then
                        If rowPurchaseTransaction("KeyName").ToString() = rowVendor.KeyName Then
                            rowVendor.SetParentRow(rowPurchaseTransaction)
                        End If
                    End If
                Next
                oPSAInventory.Vendor.Rows.Add(rowVendor)
            End If
        Next

        Return oPSAInventory
    End Function

#End Region

End Class
