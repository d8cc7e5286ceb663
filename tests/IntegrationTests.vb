Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Xunit

''' <summary>
''' Starts the stub NIC_PATSRCH service on a free 127.0.0.1 port for the tests, with its own
''' copy of the data file's state and a record of what it logs.
''' </summary>
Public Class StubServiceFixture
    Implements IDisposable

    Public ReadOnly URL As String
    ''' <summary>
    ''' The same instance the service thread answers from, so tests can read what was uploaded
    ''' without another service call.
    ''' </summary>
    Public ReadOnly Operations As StubService.Operations
    Public ReadOnly Log As New StringWriter
    Private ReadOnly m_oListener As HttpListener

    Public Sub New()
        Dim nPort As Integer = FreePort()
        Operations = New StubService.Operations(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NIC_PATSRCH.txt"))
        ' The listener is started before the serving thread, so a test's request is queued even if
        ' Serve has not yet asked for it.
        m_oListener = StubService.Service.Listen(nPort)
        URL = "http://127.0.0.1:" & nPort & StubService.Service.ServicePath
        ' This sends all console output of the process into Log, including the line the stub
        ' writes for each request. It is synchronized because the service thread writes while a
        ' test reads.
        Console.SetOut(TextWriter.Synchronized(Log))
        ' A background thread does not keep the test process alive. Serve returns once Dispose
        ' stops the listener, because GetContext then throws HttpListenerException.
        Dim oThread As New Thread(Sub() StubService.Service.Serve(m_oListener, Operations))
        oThread.IsBackground = True
        oThread.Start()
    End Sub

    ''' <summary>
    ''' Port 0 lets the system pick an unused port, which is read from the bound endpoint and then
    ''' released for the caller to bind.
    ''' </summary>
    Public Shared Function FreePort() As Integer
        Dim oProbe As New TcpListener(IPAddress.Loopback, 0)
        oProbe.Start()
        FreePort = CType(oProbe.LocalEndpoint, IPEndPoint).Port
        oProbe.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_oListener.Stop()
    End Sub
End Class

''' <summary>
''' xUnit builds one StubServiceFixture for all tests of this class, so uploaded documents, locks
''' and encounters outlast the test that made them. Each test therefore uses its own document names
''' and records.
''' </summary>
Public Class IntegrationTests
    Implements IClassFixture(Of StubServiceFixture)

    Private ReadOnly m_oStub As StubServiceFixture

    Public Sub New(ByVal oStub As StubServiceFixture)
        m_oStub = oStub
    End Sub

    ''' <summary>
    ''' Each call makes a new Integration and logs in anew.
    ''' </summary>
    Private Function Connected(Optional ByVal strLogin As String = "jsmith", Optional ByVal strPassword As String = "secret") As Integration
        Dim oIntegration As New Integration
        oIntegration.Connect(strLogin, strPassword, m_oStub.URL)
        Return oIntegration
    End Function

    ''' <summary>
    ''' The column of a ConvertToVariant result named by the field list, top to bottom.
    ''' </summary>
    Private Shared Function Column(ByVal aFields As Object, ByVal aValues As Object, ByVal strField As String) As Object()
        ' Example: with fields {"LabID", "OfficeID", "LabName"}, "LabName" gives column 2, and the
        ' result is that column read from every row. An unknown field gives -1, and the read then
        ' throws. A DBNull result has no GetUpperBound, so results with no rows are checked
        ' directly instead.
        Dim nColumn As Integer = Array.IndexOf(CType(aFields, String()), strField)
        Dim aResult(aValues.GetUpperBound(0)) As Object
        For i As Integer = 0 To aValues.GetUpperBound(0)
            aResult(i) = aValues(i, nColumn)
        Next
        Return aResult
    End Function

    <Fact>
    Public Sub ConnectSetsTheSessionFromTheLogin()
        Dim oIntegration As Integration = Connected("agreen", "green")

        ' These are the values Operations.Authenticate answers for the agreen login; Connect
        ' stores them on the Integration.
        Assert.Equal(4, oIntegration.UserID)
        Assert.Equal(20, oIntegration.OfficeID)
        Assert.Equal(200, oIntegration.EnterpriseID)
        Assert.False(oIntegration.CanUploadRpts)
        Assert.True(oIntegration.CanFileRpts)
        Assert.True(oIntegration.CanReviewRpts)
        Assert.Equal(m_oStub.URL, oIntegration.URL)
    End Sub

    <Fact>
    Public Sub ConnectWaitsTimeoutSecondsForTheService()
        ' This listener accepts TCP connections but never answers, so Connect's request can end
        ' only by timing out.
        Dim oSilent As New TcpListener(IPAddress.Loopback, StubServiceFixture.FreePort())
        Dim oIntegration As New Integration
        Dim oClock As Stopwatch = Stopwatch.StartNew()

        oSilent.Start()
        ' A Timeout of 1 should end the wait after about a second. At least 0.5 s shows it really
        ' waited; at most 10 s shows the one-second setting applied.
        oIntegration.Timeout = 1
        Assert.ThrowsAny(Of WebException)(Sub() oIntegration.Connect("jsmith", "secret", "http://" & oSilent.LocalEndpoint.ToString() & "/NICDOCSWS/NIC_PATSRCH.asmx"))
        Assert.InRange(oClock.Elapsed.TotalSeconds, 0.5, 10)
        oSilent.Stop()
    End Sub

    <Theory>
    <InlineData("mlocke", "secret", "Your account has been locked for security reasons")>
    <InlineData("pold", "secret", "Your password is expired")>
    <InlineData("jsmith", "wrong", "Wrong Login or Password")>
    Public Sub ConnectRefusesABadLogin(ByVal strLogin As String, ByVal strPassword As String, ByVal strMessage As String)
        Dim oIntegration As New Integration

        ' Throws(Of Exception) needs exactly Exception, not a subclass. The messages follow
        ' Operations.Authenticate's answers: -1 for a locked account, -2 for an expired password,
        ' 0 for a wrong password.
        Assert.Equal(strMessage, Assert.Throws(Of Exception)(Sub() oIntegration.Connect(strLogin, strPassword, m_oStub.URL)).Message)
        ' A refused login leaves URL empty, and later calls then fail as if Connect had never been
        ' called.
        Assert.Equal("", oIntegration.URL)
        Assert.Equal("Not connected to Nightingale Web services", Assert.Throws(Of SystemException)(Sub() oIntegration.GetServerTime()).Message)
    End Sub

    <Fact>
    Public Sub EveryCallNeedsAConnection()
        Dim oIntegration As New Integration
        Dim oFields As Object = Nothing, oValues As Object = Nothing

        Assert.Equal("Not connected to Nightingale Web services", Assert.Throws(Of SystemException)(Sub() oIntegration.GetCategories(oFields, oValues, oFields, oValues, oFields, oValues, oValues)).Message)
        ' Once connected, an empty NG_Document gives "File is not set", so this message shows the
        ' connection is checked first.
        Assert.Equal("Not connected to Nightingale Web services", Assert.Throws(Of SystemException)(Sub() oIntegration.AddDocument(New NG_Document)).Message)
    End Sub

    <Fact>
    Public Sub GetCategoriesGivesTheOfficeListsAsZeroBasedArrays()
        Dim oLabsFields As Object = Nothing, oLabs As Object = Nothing
        Dim oPhysiciansFields As Object = Nothing, oPhysicians As Object = Nothing
        Dim oTypesFields As Object = Nothing, oTypes As Object = Nothing, oCategories As Object = Nothing

        Connected().GetCategories(oLabsFields, oLabs, oPhysiciansFields, oPhysicians, oTypesFields, oTypes, oCategories)

        Assert.Equal(New String() {"LabID", "OfficeID", "LabName"}, oLabsFields)
        ' Each list is a two-dimensional array, rows by fields, starting at 0. Upper bounds 1 and
        ' 2 mean two laboratories with three fields each.
        Assert.Equal(2, CType(oLabs, Array).Rank)
        Assert.Equal(0, CType(oLabs, Array).GetLowerBound(0))
        Assert.Equal(1, CType(oLabs, Array).GetUpperBound(0))
        Assert.Equal(2, CType(oLabs, Array).GetUpperBound(1))
        Assert.Equal(New Object() {"City Medical Lab", "North Imaging Centre"}, Column(oLabsFields, oLabs, "LabName"))
        Assert.Equal(New Object() {"House", "Cuddy"}, Column(oPhysiciansFields, oPhysicians, "LastName"))
        Assert.Equal(New Object() {"Blood Work", "Urinalysis"}, Column(oTypesFields, oTypes, "LabDocTypeName"))
        ' The categories come without field names, so the value is read by position: row 2, column
        ' 2.
        Assert.Equal("Diagnostic Imaging", oCategories(2, 2))
    End Sub

    <Fact>
    Public Sub GetVisitTypesGivesThePhysiciansTypes()
        Dim oFields As Object = Nothing, oTypes As Object = Nothing
        Connected().GetVisitTypes(11, oFields, oTypes)
        Assert.Equal(New Object() {"Initial Visit", "Follow-up"}, Column(oFields, oTypes, "VisitTypeName"))
    End Sub

    <Fact>
    Public Sub GetCorrespondenceTypesGivesThePhysiciansTypes()
        Dim oFields As Object = Nothing, oTypes As Object = Nothing
        Connected().GetCorrespondenceTypes(12, oFields, oTypes)
        Assert.Equal(New Object() {"Discharge Summary"}, Column(oFields, oTypes, "CorrespondenceTypeName"))
    End Sub

    <Fact>
    Public Sub GetDITypesGivesTheOfficesTypes()
        Dim oFields As Object = Nothing, oTypes As Object = Nothing
        Connected().GetDITypes(20, oFields, oTypes)
        Assert.Equal(New Object() {"MRI"}, Column(oFields, oTypes, "DITypeName"))
    End Sub

    <Fact>
    Public Sub FindPatientMatchesEveryFieldGiven()
        Dim oIntegration As Integration = Connected()
        Dim oFields As Object = Nothing, oPatients As Object = Nothing

        ' Nothing and "" both leave a field unused. "brown" finds "Brown" because names are
        ' matched by their start, case aside.
        oIntegration.FindPatient("", "brown", Nothing, "", "", "", "", "", oFields, oPatients)
        Assert.Equal(New Object() {"Alice", "Bob"}, Column(oFields, oPatients, "FirstName"))

        ' Area code 416 and the birth date, given as text and compared by day, narrow the two
        ' Browns to one patient.
        oIntegration.FindPatient(Nothing, "Brown", "", "416", "", "", "", "1985-11-02", oFields, oPatients)
        Assert.Equal(New Object() {102}, Column(oFields, oPatients, "PatientID"))

        ' No rows: DBNull, with the field names still given.
        oFields = Nothing
        oIntegration.FindPatient("Zed", "", "", "", "", "", "", "", oFields, oPatients)
        Assert.Equal(DBNull.Value, oPatients)
        Assert.Contains("HealthCardNumber", CType(oFields, String()))
    End Sub

    <Fact>
    Public Sub GetPatientNameByIDGivesThePatient()
        Dim oFields As Object = Nothing, oPatient As Object = Nothing
        Connected().GetPatientNameByID(103, oFields, oPatient)
        Assert.Equal(New Object() {"White"}, Column(oFields, oPatient, "LastName"))
    End Sub

    <Fact>
    Public Sub GetUserNameByIDGivesTheUser()
        Dim oFields As Object = Nothing, oUser As Object = Nothing
        Connected().GetUserNameByID(3, oFields, oUser)
        Assert.Equal(New Object() {"Peter Old"}, Column(oFields, oUser, "UserName"))
    End Sub

    <Fact>
    Public Sub GetPhysicianInfoGivesThePhysician()
        Dim oFields As Object = Nothing, oPhysician As Object = Nothing
        Connected().GetPhysicianInfo(21, oFields, oPhysician)
        Assert.Equal(New Object() {"Grey"}, Column(oFields, oPhysician, "LastName"))
    End Sub

    <Fact>
    Public Sub GetUsersCountryGivesTheCountry()
        Dim oFields As Object = Nothing, oCountry As Object = Nothing
        Connected().GetUsersCountry(4, oFields, oCountry)
        Assert.Equal(New Object() {"USA"}, Column(oFields, oCountry, "Country"))
    End Sub

    <Fact>
    Public Sub CreatedEncountersAreListedUnsignedForTheirUser()
        Dim oIntegration As Integration = Connected()
        Dim oFields As Object = Nothing, oCreated As Object = Nothing, oUnsigned As Object = Nothing

        ' Physician 12 and patient 103. The encounter is recorded under the connected user's name,
        ' which the next assertion reads back.
        oIntegration.CreateEncounter(12, 103, #3/4/2026 10:30:00 AM#, oFields, oCreated)
        Assert.Equal(New Object() {"John Smith"}, Column(oFields, oCreated, "UserName"))
        Assert.Equal(New Object() {#3/4/2026 10:30:00 AM#}, Column(oFields, oCreated, "EncounterDate"))

        oIntegration.GetUnsignedEncounters(12, 103, oIntegration.UserID, oFields, oUnsigned)
        ' ID is the first ProgressNote column, so oCreated(0, 0) is the new encounter's ID.
        Assert.Contains(oCreated(0, 0), Column(oFields, oUnsigned, "ID"))
        ' User 4 is the agreen login, whose name differs from the creator's, so no unsigned
        ' encounter is listed and the result is DBNull.
        oIntegration.GetUnsignedEncounters(12, 103, 4, oFields, oUnsigned)
        Assert.Equal(DBNull.Value, oUnsigned)
    End Sub

    <Fact>
    Public Sub LockedRecordsWaitForTheirUsersUnlock()
        Dim oIntegration As Integration = Connected()
        Dim oOther As Integration = Connected("agreen", "green")

        ' The sequence: the first user takes ProgressNote 7. The agreen user can neither take nor
        ' release it. Once the first user releases it, agreen can take it. That lock then stays in
        ' place for the rest of the fixture.
        Assert.True(oIntegration.LockEncounter(oIntegration.UserID, "ProgressNote", 7, 101, 100, 10))
        Assert.False(oOther.LockEncounter(oOther.UserID, "ProgressNote", 7, 101, 100, 10))
        Assert.False(oOther.UnLockEncounter(oOther.UserID, "ProgressNote", 7))
        Assert.True(oIntegration.UnLockEncounter(oIntegration.UserID, "ProgressNote", 7))
        Assert.True(oOther.LockEncounter(oOther.UserID, "ProgressNote", 7, 101, 100, 10))
    End Sub

    <Fact>
    Public Sub AddDocumentUploadsTheFileCompressedAndTheBytesWhole()
        Dim oIntegration As Integration = Connected()
        Dim strFile As String = Path.GetTempFileName()
        Dim oFile As New NG_Document, oBytes As New NG_Document
        Dim bBytes() As Byte = {0, 1, 2, 254, 255}

        ' Tens of kilobytes of highly repetitive text, which compresses well.
        File.WriteAllText(strFile, String.Join(vbCrLf, Enumerable.Range(1, 3000).Select(Function(n) "Line " & n & " of the lab report")))
        oFile.SetFile(strFile)
        oFile.PatientID = 101
        oFile.DocumentName = "Lab report.txt"
        oFile.ReceivedDate = #1/2/2026#
        oBytes.SetFileArray(bBytes)
        oBytes.PatientID = 102
        oBytes.DocumentName = "Bytes.bin"

        ' Only log text written after this mark belongs to the upload below.
        Dim nLogged As Integer = m_oStub.Log.ToString().Length
        Assert.True(oIntegration.AddDocument(oFile))
        ' The stub logs each request as "Operation: N bytes received, M after filters".
        Dim aSizes() As String = m_oStub.Log.ToString().Substring(nLogged).Split(" "c)
        Assert.Equal("UploadDocument:", aSizes(0))
        Assert.True(CInt(aSizes(1)) * 4 < CInt(aSizes(4)), "the file goes compressed: " & String.Join(" ", aSizes))
        ' Five bytes, including 254 and 255, check that raw bytes come through unchanged.
        Assert.True(oIntegration.AddDocument(oBytes))

        ' These rows are read from the shared Operations, not through the service. Single throws
        ' if two stored rows share a name, which the class-wide fixture would allow if another
        ' test reused one.
        Dim aStored = m_oStub.Operations.Documents.Rows.Cast(Of DataRow)()
        Assert.Equal(File.ReadAllBytes(strFile), aStored.Single(Function(oRow) oRow("DocumentName") = "Lab report.txt")("Data"))
        Assert.Equal(bBytes, aStored.Single(Function(oRow) oRow("DocumentName") = "Bytes.bin")("Data"))
        File.Delete(strFile)
    End Sub

    <Fact>
    Public Sub AddDocumentNeedsADocumentWithData()
        Dim oIntegration As Integration = Connected()
        ' Nothing is rejected before missing data is, and each case has its own message.
        Assert.Equal("Document object is not set", Assert.Throws(Of SystemException)(Sub() oIntegration.AddDocument(Nothing)).Message)
        Assert.Equal("File is not set", Assert.Throws(Of SystemException)(Sub() oIntegration.AddDocument(New NG_Document)).Message)
    End Sub

    <Fact>
    Public Sub SetFileArrayTakesOnlyAnArray()
        Dim oDocument As New NG_Document
        ' SetFileArray takes any Object and refuses one that is not an array, such as this string.
        Assert.Equal("Data is not array", Assert.Throws(Of Exception)(Sub() oDocument.SetFileArray("bytes")).Message)
    End Sub

    <Fact>
    Public Sub SelectDocFindsAnUploadedDocument()
        Dim oIntegration As Integration = Connected()
        Dim oDocument As New NG_Document
        oDocument.SetFileArray(New Byte() {42})
        oDocument.PatientID = 103
        oDocument.DocumentName = "Referral.pdf"
        oDocument.CategoryID = 52
        oDocument.ReceivedDate = #5/6/2026#

        ' Before the upload no stored document matches. After it one does, until CategoryID
        ' changes, because the match includes the category.
        Assert.False(oIntegration.SelectDoc(oDocument))
        oIntegration.AddDocument(oDocument)
        Assert.True(oIntegration.SelectDoc(oDocument))
        oDocument.CategoryID = 51
        Assert.False(oIntegration.SelectDoc(oDocument))
    End Sub

    <Fact>
    Public Sub GetServerTimeGivesTheServersClock()
        ' The stub reads the same machine's clock, so a minute either way is ample.
        Assert.InRange(Connected().GetServerTime(), Date.Now.AddMinutes(-1), Date.Now.AddMinutes(1))
    End Sub

    <Fact>
    Public Sub SetTimeOffsetIsTakenForTheConnectedUser()
        ' Operations.wmSetTimeOffset answers False only for a user ID it does not know, so True
        ' means a known ID reached it.
        Assert.True(Connected().SetTimeOffset("jsmith"))
    End Sub
End Class
