' Wraps a remote web-service proxy in a COM-visible class so that COM clients can log in once and
' then query patients, users, physicians, categories and encounters, and upload documents. Connect
' builds the proxy, sets compression filters and a timeout, and authenticates. On success it
' caches the session's user, office, enterprise and permission values in fields. Every other
' public member then reuses that single proxy and throws if it is Nothing. Table results come back
' through ByRef Object parameters as a column-name array plus a two-dimensional value grid built
' by ConvertToVariant.
Option Explicit On
Imports System
Imports System.Net
Imports WebServiceZipFilter

''' <summary>
''' ComClass exposes the public members to COM under the three fixed GUIDs below, and the ByRef
''' Object parameters appear to COM callers as variants.
''' </summary>
<ComClass(Integration.ClassId, Integration.InterfaceId, Integration.EventsId)> _
Public Class Integration

#Region "COM GUIDs"
    ''' <summary>
    ''' Registered COM clients bind to these identifiers, so changing any of them breaks existing
    ''' callers until they are re-registered.
    ''' </summary>
    Public Const ClassId As String = "0BFD1CDF-7CFB-4C54-9C4E-EDADBEE097EB"
    Public Const InterfaceId As String = "91978A2F-707E-41D8-A315-24653BD4282C"
    Public Const EventsId As String = "C6F29726-6EF7-41AA-A84F-7F62423D2088"
#End Region

    ''' <summary>
    ''' The proxy is Nothing whenever no authenticated session exists, and every public call tests
    ''' this before using it.
    ''' </summary>
    Private m_oNGService As net.dortavex.www.NIC_PATSRCHWse = Nothing
    ''' <summary>
    ''' These session values are filled only by a successful Connect, from fixed positions in the
    ''' Authenticate result.
    ''' </summary>
    Private m_intUserID As Integer = 0
    Private m_strUserName As String = ""
    Private m_intOfficeID As Integer = 0
    Private m_intEnterpriseID As Integer = 0
    Private m_blnAllowedToUploadReports As Boolean = False
    Private m_blnAllowedToFileReports As Boolean = False
    Private m_blnAllowedToReviewReports As Boolean = False

    ''' <summary>
    ''' Timeout is held in seconds and is converted to milliseconds only inside Connect.
    ''' </summary>
    Private m_intTimeout As Integer = 60

    ''' <summary>
    ''' Each call discards any previous proxy and builds a new one, so a failed Connect leaves the
    ''' object disconnected even if it was connected before.
    ''' </summary>
    Public Sub Connect(ByVal UserName As String, ByVal Password As String, Optional ByVal URL As String = "")
        Dim aUserInfo() As Object
        Dim oEx As Exception

        ' Disposing before reassigning releases the old proxy's resources rather than leaving them
        ' to the garbage collector.
        If Not IsNothing(m_oNGService) Then
            m_oNGService.Dispose()
            m_oNGService = Nothing
        End If
        ' A new proxy uses its built-in endpoint unless a non-empty URL is supplied on the next
        ' lines.
        m_oNGService = New net.dortavex.www.NIC_PATSRCHWse

        ' Both Nothing and "" mean "keep the proxy's default endpoint".
        If Not IsNothing(URL) AndAlso URL.Length > 0 Then
            m_oNGService.Url = URL
        End If
        ' The cookie container keeps cookies the server sets during Authenticate and sends them
        ' back on later calls through this proxy. The ZipFilter settings after this line are set
        ' through the type name, so they act as shared settings and not per instance.
        m_oNGService.CookieContainer = New CookieContainer

        ' Enable compression
        ZipFilter.Enabled = True
        ' Set the minimum size (in kb) before compression occurs.
        ZipFilter.MinFilterSizeKB = 10

        ' Add the request input filter
        m_oNGService.Pipeline.InputFilters.Add(New UnZipFilter)
        ' Add the response output filter
        m_oNGService.Pipeline.OutputFilters.Add(New ZipFilter)

        ' Timeout is measured in milliseconds.  1 second = 1000 milliseconds
        m_oNGService.Timeout = 1000 * m_intTimeout

        ' The timeout set just above is m_intTimeout times 1000. With the default 60 that gives
        ' 60000 ms, and a value changed through the Timeout property only takes effect on the next
        ' Connect.
        Try
            aUserInfo = m_oNGService.Authenticate(UserName, Password)
        Catch oEx
            m_oNGService.Dispose()
            m_oNGService = Nothing
            Throw (oEx)
        End Try

        ' Every rejection path below disposes the proxy and sets it to Nothing before throwing, so
        ' later calls fail with the not-connected error instead of using an unauthenticated proxy.
        If IsArray(aUserInfo) Then
            ' The Length test relies on an implicit Integer-to-Boolean conversion, so any non-zero
            ' length counts as true and an empty array is treated as an unknown user.
            If aUserInfo.Length Then
                ' Element 0 is a status code when it is -1, -2 or 0. Any other value, including
                ' other negatives, is taken as the user ID.
                Select Case Convert.ToInt32(aUserInfo(0))
                    Case -1
                        'account locked
                        m_oNGService.Dispose()
                        m_oNGService = Nothing
                        Throw New Exception("Your account has been locked for security reasons")
                    Case -2
                        'account expired
                        m_oNGService.Dispose()
                        m_oNGService = Nothing
                        Throw New Exception("Your password is expired")
                    Case 0
                        'cannot find user
                        m_oNGService.Dispose()
                        m_oNGService = Nothing
                        Throw New Exception("Wrong Login or Password")
                    Case Else
                        ' The success layout is positional: 0 user ID, 1 office ID, 2 user name, 3
                        ' enterprise ID, 4 to 6 the upload, file and review permissions. A shorter
                        ' array throws an index error here after the earlier fields are already
                        ' overwritten.
                        m_intUserID = aUserInfo(0)
                        m_intOfficeID = aUserInfo(1)
                        m_strUserName = aUserInfo(2)
                        m_intEnterpriseID = aUserInfo(3)
                        m_blnAllowedToUploadReports = aUserInfo(4)
                        m_blnAllowedToFileReports = aUserInfo(5)
                        m_blnAllowedToReviewReports = aUserInfo(6)
                End Select
            Else
                'cannot find user
                m_oNGService.Dispose()
                m_oNGService = Nothing
                Throw New Exception("Wrong Login or Password")
            End If
        Else
            'cannot find user
            m_oNGService.Dispose()
            m_oNGService = Nothing
            Throw New Exception("Wrong Login or Password")
        End If
    End Sub

    ' Lab = 0
    ' Imaging = 1
    ' ReportSections = 2
    ' Physician = 3
    ' LaboratoryTestCategory_DOCS = 4
    ' DocumentType = 5
    Public Sub GetCategories(ByRef LabsFields As Object, ByRef Labs As Object, _
                ByRef PhysiciansFields As Object, ByRef Physicians As Object, _
                ByRef LabDocTypesFields As Object, ByRef LabDocTypes As Object, ByRef Categories As Object)

        Dim oDataSet As DataSet
        Dim oTable As DataTable

        ' Every public data call starts with this same guard.
        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        ' The office comes from the session set by Connect, not from the caller.
        oDataSet = m_oNGService.GetCategories(m_intOfficeID)

        ' Tables are matched by name without regard to case. Only four names are handled, and an
        ' output parameter whose table is absent is left as the caller passed it.
        For Each oTable In oDataSet.Tables
            If String.Compare(oTable.TableName, "Laboratory", True) = 0 Then
                Labs = ConvertToVariant(oTable, LabsFields)
            ElseIf String.Compare(oTable.TableName, "Physician", True) = 0 Then
                Physicians = ConvertToVariant(oTable, PhysiciansFields)
            ElseIf String.Compare(oTable.TableName, "LaboratoryTestCategory_DOCS", True) = 0 Then
                LabDocTypes = ConvertToVariant(oTable, LabDocTypesFields)
            ElseIf String.Compare(oTable.TableName, "Categories", True) = 0 Then
                Categories = ConvertToVariant(oTable, Categories)
            End If
        Next

    End Sub

    Public Sub GetVisitTypes(ByVal PhysicianID As Integer, ByRef TypesFields As Object, ByRef Types As Object)

        Dim oDataSet As DataSet

        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        ' Only the first table of the result is converted, and any others are ignored.
        oDataSet = m_oNGService.GetVisitTypes(PhysicianID)

        Types = ConvertToVariant(oDataSet.Tables(0), TypesFields)

    End Sub

    Public Sub GetCorrespondenceTypes(ByVal PhysicianID As Integer, ByRef TypesFields As Object, ByRef Types As Object)

        Dim oDataSet As DataSet

        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        oDataSet = m_oNGService.GetCorrespondenceTypes(PhysicianID)

        Types = ConvertToVariant(oDataSet.Tables(0), TypesFields)
    End Sub

    Public Sub GetDITypes(ByVal OfficeID As Integer, ByRef TypesFields As Object, _
                ByRef Types As Object)

        Dim oDataSet As DataSet

        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        ' Unlike the other lookups, the office ID here is supplied by the caller rather than taken
        ' from the session.
        oDataSet = m_oNGService.GetDITypes(OfficeID)

        Types = ConvertToVariant(oDataSet.Tables(0), TypesFields)

    End Sub

    Public Sub FindPatient(ByVal FirstName As String, ByVal LastName As String, ByVal ChartNumber As String, _
                ByVal PhoneArea As String, ByVal Phone1 As String, ByVal Phone2 As String, _
                ByVal HealthCardNumber As String, ByVal dDOB As String, _
                ByRef PatientsFields As Object, ByRef PatientInfo As Object)
        Dim oDataSet As DataSet

        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        ' Nothing strings become "" so the proxy always receives empty strings rather than null
        ' for unused search fields.
        If FirstName Is Nothing Then FirstName = ""
        If LastName Is Nothing Then LastName = ""
        If ChartNumber Is Nothing Then ChartNumber = ""
        If PhoneArea Is Nothing Then PhoneArea = ""
        If Phone1 Is Nothing Then Phone1 = ""
        If Phone2 Is Nothing Then Phone2 = ""
        If HealthCardNumber Is Nothing Then HealthCardNumber = ""

        Dim oDDOB As Object
        ' In VB a Nothing string compares equal to "", so both Nothing and "" leave oDDOB as
        ' Nothing and no date is sent. Any other text is passed through unparsed.
        If dDOB <> "" Then
            oDDOB = dDOB
        End If

        Try
            ' The search is scoped to the session's office.
            oDataSet = m_oNGService.FindPatient(FirstName, LastName, ChartNumber, PhoneArea, Phone1, Phone2, HealthCardNumber, oDDOB, False, m_intOfficeID)
        Catch Ex As Exception
            ' The rethrown message is the full text of the original exception, including its type
            ' and stack trace, but the original is not kept as an inner exception.
            Throw New Exception(Ex.ToString)
        End Try
        If IsNothing(oDataSet) Then
            Throw (New SystemException("No Patient Information can be found. Please refine your search."))
        End If

        ' A result with no tables sets both outputs to DBNull, the same marker ConvertToVariant
        ' uses for an empty table.
        If oDataSet.Tables.Count > 0 Then
            PatientInfo = ConvertToVariant(oDataSet.Tables(0), PatientsFields)
        Else
            PatientInfo = DBNull.Value
            PatientsFields = DBNull.Value
        End If

    End Sub

    ''' <summary>
    ''' Same fetch, wrap and convert pattern as FindPatient, keyed by a single record ID.
    ''' </summary>
    Public Sub GetPatientNameByID(ByVal nID As Integer, ByRef PatientsFields As Object, _
            ByRef PatientInfo As Object)
        Dim oDataSet As DataSet

        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        Try
            oDataSet = m_oNGService.GetPatientNameByID(nID)
        Catch Ex As Exception
            Throw New Exception(Ex.ToString)
        End Try
        If IsNothing(oDataSet) Then
            Throw (New SystemException("No Patient Information can be found. Please refine your search."))
        End If

        If oDataSet.Tables.Count > 0 Then
            PatientInfo = ConvertToVariant(oDataSet.Tables(0), PatientsFields)
        Else
            PatientInfo = DBNull.Value
            PatientsFields = DBNull.Value
        End If

    End Sub

    ''' <summary>
    ''' The output parameters keep the patient-style names, but they carry whatever columns the user
    ''' lookup returns.
    ''' </summary>
    Public Sub GetUserNameByID(ByVal nID As Integer, ByRef PatientsFields As Object, _
            ByRef PatientInfo As Object)
        Dim oDataSet As DataSet

        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        Try
            oDataSet = m_oNGService.GetUserNameByID(nID)
        Catch Ex As Exception
            Throw New Exception(Ex.ToString)
        End Try
        If IsNothing(oDataSet) Then
            Throw (New SystemException("No User Information can be found. Please refine your search."))
        End If

        If oDataSet.Tables.Count > 0 Then
            PatientInfo = ConvertToVariant(oDataSet.Tables(0), PatientsFields)
        Else
            PatientInfo = DBNull.Value
            PatientsFields = DBNull.Value
        End If

    End Sub

    ''' <summary>
    ''' Same single-ID lookup pattern, differing only in the remote call and the not-found message.
    ''' </summary>
    Public Sub GetPhysicianInfo(ByVal nID As Integer, ByRef PatientsFields As Object, _
            ByRef PatientInfo As Object)
        Dim oDataSet As DataSet

        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        Try
            oDataSet = m_oNGService.GetPhysicianInfo(nID)
        Catch Ex As Exception
            Throw New Exception(Ex.ToString)
        End Try
        If IsNothing(oDataSet) Then
            Throw (New SystemException("No Physician Information can be found. Please refine your search."))
        End If

        If oDataSet.Tables.Count > 0 Then
            PatientInfo = ConvertToVariant(oDataSet.Tables(0), PatientsFields)
        Else
            PatientInfo = DBNull.Value
            PatientsFields = DBNull.Value
        End If

    End Sub

    ''' <summary>
    ''' Same single-ID lookup pattern, using the user-oriented not-found message.
    ''' </summary>
    Public Sub GetUsersCountry(ByVal nID As Integer, ByRef PatientsFields As Object, _
            ByRef PatientInfo As Object)
        Dim oDataSet As DataSet

        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        Try
            oDataSet = m_oNGService.GetUsersCountry(nID)
        Catch Ex As Exception
            Throw New Exception(Ex.ToString)
        End Try
        If IsNothing(oDataSet) Then
            Throw (New SystemException("No User Information can be found. Please refine your search."))
        End If

        If oDataSet.Tables.Count > 0 Then
            PatientInfo = ConvertToVariant(oDataSet.Tables(0), PatientsFields)
        Else
            PatientInfo = DBNull.Value
            PatientsFields = DBNull.Value
        End If

    End Sub

    Public Sub GetUnsignedEncounters(ByVal PhysicianID As Integer, ByVal PatientID As Integer, ByVal UserID As Integer, ByRef EncountersFields As Object, ByRef Encounters As Object)
        Dim oDataSet As net.dortavex.www.ds_dictation

        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        ' Unlike the lookups above, this does not check for a null result and does not rewrap
        ' exceptions, so proxy errors reach the caller unchanged.
        oDataSet = m_oNGService.wmGetUnsignedEncounters(PhysicianID, PatientID, UserID)

        ' Only the ProgressNote table of the typed dataset is returned.
        Encounters = ConvertToVariant(oDataSet.ProgressNote, EncountersFields)
    End Sub

    Public Sub CreateEncounter(ByVal PhysicianID As Integer, ByVal PatientID As Integer, ByVal EncounterDate As Date, ByRef EncountersFields As Object, ByRef Encounters As Object)
        Dim oDataSet As net.dortavex.www.ds_dictation

        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        ' Office and user name come from the session, while the physician, patient and date come
        ' from the caller.
        oDataSet = m_oNGService.wmCreateEncounter(m_intOfficeID, PhysicianID, PatientID, m_strUserName, EncounterDate, 0)

        Encounters = ConvertToVariant(oDataSet.ProgressNote, EncountersFields)
    End Sub

    Public Function LockEncounter(ByVal lUserID As Integer, ByVal szTableName As String, ByVal nRecordID As Integer, ByVal lPatient As Integer, ByVal lEnterprise As Integer, ByVal lOffice As Integer) As Boolean
        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        ' Passes the server's answer straight back, and the caller supplies all identifiers,
        ' including user, enterprise and office, rather than taking them from the session.
        Return m_oNGService.wmLockEncounter(lUserID, szTableName, nRecordID, lPatient, lEnterprise, lOffice)
    End Function
    Public Function UnLockEncounter(ByVal lUserID As Integer, ByVal szTableName As String, ByVal nRecordID As Integer) As Boolean
        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        ' Takes the same user, table and record triple as LockEncounter, and returns the server's
        ' Boolean.
        Return m_oNGService.wmUnLockEncounter(lUserID, szTableName, nRecordID)
    End Function
    Public Function AddDocument(ByRef Document As NG_Document) As Boolean

        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        If IsNothing(Document) Then
            Throw (New SystemException("Document object is not set"))
        End If

        ' Rejects a document with no data before any row is built or any request is sent.
        If Document.DataLength = 0 Then
            Throw (New SystemException("File is not set"))
        End If

        Dim oDS As DataSet1

        oDS = New DataSet1
        ' Office and enterprise IDs come from the session, not from Document. The received date
        ' fills both ReceivedDate and DocumentDate.
        oDS.uData.AdduDataRow(Document.PatientID, _
                              "", Document.DocumentName, Document.DocumentNotes, Document.CategoryID, Document.DocumentTypeID, "", _
                              Document.Sender, Document.SenderID, Document.ReceivedDate, m_intOfficeID, m_intEnterpriseID, Document.UserID, _
                              Document.PhysicianID, Document.DataLength, Document.Data, 0, 0, Document.SignOff, Document.Abnormal, _
                              m_strUserName, Date.Now, Document.ReceivedDate, Document.EncounterID, Document.ChangeEncDate, _
                               TimeZone.CurrentTimeZone.GetUtcOffset(Date.Now).Ticks)
        ' The single-row dataset is the whole upload, and the server's Boolean is returned as is.
        Return m_oNGService.UploadDocument(oDS)

    End Function

    Public Function SelectDoc(ByRef Document As NG_Document) As Boolean
        Dim oDS As DataSet1

        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        If IsNothing(Document) Then
            Throw (New SystemException("Document object is not set"))
        End If


        ' Only patient, name, category, document type, received date and user carry caller values.
        ' Every other column gets an empty string, zero, False, Nothing or the current time, and
        ' no data-length check is made here.
        oDS = New DataSet1
        oDS.uData.AdduDataRow(Document.PatientID, _
                              "", Document.DocumentName, "", Document.CategoryID, Document.DocumentTypeID, "", _
                              "", 0, Document.ReceivedDate, 0, 0, Document.UserID, _
                              0, 0L, Nothing, 0, 0, False, False, _
                              "", Date.Now, Date.Now, 0, False, _
                               TimeZone.CurrentTimeZone.GetUtcOffset(Date.Now).Ticks)
        Return m_oNGService.SelectDoc(oDS)

    End Function

    Public Function GetServerTime() As DateTime

        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        ' Returns the server's clock as reported by the service, not the local time.
        Return (m_oNGService.wmGetServerTime())
    End Function

    Public Function SetTimeOffset(ByVal szUserName As String) As Boolean
        If IsNothing(m_oNGService) Then
            Throw (New SystemException("Not connected to Nightingale Web services"))
        End If

        Dim Minutes As Integer

        ' Minutes from UTC for the local zone at this moment. UTC+05:30 gives 330 and UTC-05:00
        ' gives -300, sent as the strings "330" or "-300".
        Minutes = CInt(TimeZone.CurrentTimeZone.GetUtcOffset(Date.Now).TotalMinutes)
        ' UserID is the property backed by the ID stored at Connect.
        Return m_oNGService.wmSetTimeOffset(UserID, szUserName, Minutes.ToString)
    End Function

    ''' <summary>
    ''' Converts a table into a COM-friendly pair. oFields receives a String array of column names,
    ''' and the return value is an Object grid indexed (row, column). A table with 3 rows and 2
    ''' columns gives a 2-element name array and a grid with upper bounds (2, 1).
    ''' </summary>
    Private Function ConvertToVariant(ByRef oTable As DataTable, ByRef oFields As Object) As Object
        Dim i, j As Integer
        Dim vRes As Object
        Dim oRow As DataRow

        ' The name array is filled even when the grid ends up as DBNull, so callers still get
        ' column names for an empty result.
        oFields = Array.CreateInstance(GetType(String), oTable.Columns.Count)

        For i = 0 To oTable.Columns.Count - 1
            oFields(i) = oTable.Columns(i).ColumnName
        Next

        ' DBNull is returned when there are no columns or no rows, never a zero-length array.
        If oTable.Columns.Count = 0 Then
            vRes = DBNull.Value
        Else
            If oTable.Rows.Count <= 0 Then
                vRes = DBNull.Value
            Else
                vRes = New Object(oTable.Rows.Count - 1, oTable.Columns.Count - 1) {}

                For i = 0 To oTable.Rows.Count - 1
                    oRow = oTable.Rows(i)
                    For j = 0 To oTable.Columns.Count - 1
                        ' Cell values are copied as stored in the row, so a database null arrives
                        ' in the grid as DBNull.
                        vRes(i, j) = oRow.Item(j)
                    Next
                Next
            End If
        End If

        ConvertToVariant = vRes

    End Function

    ''' <summary>
    ''' Seconds, read by Connect when it sets the proxy timeout.
    ''' </summary>
    Public Property [Timeout]() As Integer
        Get
            Return m_intTimeout
        End Get
        Set(ByVal Value As Integer)
            m_intTimeout = Value
        End Set
    End Property

    ''' <summary>
    ''' Zero until a Connect succeeds. After that it holds the ID from the last successful Connect.
    ''' </summary>
    Public ReadOnly Property [UserID]() As Integer
        Get
            Return m_intUserID
        End Get
    End Property

    Public ReadOnly Property [OfficeID]() As Integer
        Get
            Return m_intOfficeID
        End Get
    End Property

    Public ReadOnly Property [EnterpriseID]() As Integer
        Get
            Return m_intEnterpriseID
        End Get
    End Property

    Public ReadOnly Property [CanUploadRpts]() As Boolean
        Get
            Return m_blnAllowedToUploadReports
        End Get
    End Property

    Public ReadOnly Property [CanFileRpts]() As Boolean
        Get
            Return m_blnAllowedToFileReports
        End Get
    End Property

    Public ReadOnly Property [CanReviewRpts]() As Boolean
        Get
            Return m_blnAllowedToReviewReports
        End Get
    End Property

    ''' <summary>
    ''' Returns "" when not connected, otherwise the proxy's endpoint, whether it is the default or
    ''' the override given to Connect.
    ''' </summary>
    Public ReadOnly Property [URL]() As String
        Get
            If IsNothing(m_oNGService) Then
                Return ""
            Else
                Return m_oNGService.Url
            End If
        End Get
    End Property

End Class
