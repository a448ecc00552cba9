Imports System.Reflection

''' <summary>
''' Base of the tests that talk to the GL stand-in: each test gets its own, on a free loopback port,
''' serving data/GLEXPORT.xml, and engines set up to talk to it as a caller would.
''' </summary>
Public MustInherit Class StandInTest
    Implements IDisposable

    Public Shared ReadOnly ThruDate As Date = #11/30/2026#
    Private ReadOnly _server As PsaGlServer.GeneralLedgerServer

    Public Sub New()
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        _server = New PsaGlServer.GeneralLedgerServer(port, DataPath("GLEXPORT.xml"))
        _server.Start()
    End Sub

    Public Shared Function DataPath(name As String) As String
        Return IO.Path.Combine(AppContext.BaseDirectory, "data", name)
    End Function

    Public Function NewEngine(Optional apiVersion As String = "1.0", Optional password As String = "secret") As WebRequestEngine
        Dim engine As New WebRequestEngine(New WebRequestSettings("admin", password, _server.Url, "velriren", "ptpass", "pubkey", "privkey", apiVersion))
        engine.LoggerCore = log4net.LogManager.GetLogger(GetType(StandInTest))
        engine.LoggerWriteXMLData = engine.LoggerCore
        engine.InvoiceSummaryOnly = "0"
        Return engine
    End Function

    ''' <summary>
    ''' GetCreateBatch for every kind; a file name swaps that file of data/ in for the reply.
    ''' </summary>
    Public Function CreateBatch(engine As WebRequestEngine, Optional dataFile As String = "") As Batch
        If dataFile <> String.Empty Then
            engine.LoadFromPath = DataPath(dataFile)
        End If
        Return engine.GetCreateBatch(ThruDate, "1", "B7", True, True, True, "0").Batch
    End Function

    ''' <summary>
    ''' Runs the action on a machine set to the culture named, e.g. "de-DE", whose decimal separator is a comma.
    ''' </summary>
    Public Shared Sub InCulture(name As String, action As Action)
        Dim culture As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture
        Globalization.CultureInfo.CurrentCulture = New Globalization.CultureInfo(name)
        Try
            action()
        Finally
            Globalization.CultureInfo.CurrentCulture = culture
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _server.Stop()
    End Sub
End Class

''' <summary>
''' An accounting system that holds the codes given ("Customer C1", "Account 4-1000", ...), or
''' that throws Failure on every look-up.
''' </summary>
Public Class RepositoryProxy
    Inherits DispatchProxy

    Private _codes As HashSet(Of String)
    Private _failure As Exception

    Public Shared Function WithCodes(ParamArray codes As String()) As IRepository
        Dim repository As IRepository = DispatchProxy.Create(Of IRepository, RepositoryProxy)()
        CType(CObj(repository), RepositoryProxy)._codes = New HashSet(Of String)(codes)
        Return repository
    End Function

    Public Shared Function Failing(failure As Exception) As IRepository
        Dim repository As IRepository = WithCodes()
        CType(CObj(repository), RepositoryProxy)._failure = failure
        Return repository
    End Function

    Protected Overrides Function Invoke(targetMethod As MethodInfo, args As Object()) As Object
        If _failure IsNot Nothing Then
            Throw _failure
        End If
        Return _codes.Contains(targetMethod.Name.Substring("Exists".Length) & " " & CStr(args(0)))
    End Function
End Class

Public Module Rows

    ''' <summary>
    ''' Fills the row from attributes as the engine does from the export, e.g. "Total='5'".
    ''' </summary>
    Public Function Fill(Of T As DataRow)(row As T, attributes As String) As T
        Dim document As New XmlDocument()
        document.LoadXml("<Row " & attributes & "/>")
        XmlHelper.Helper.FillDataRowFromNode(row, document.DocumentElement)
        Return row
    End Function
End Module
