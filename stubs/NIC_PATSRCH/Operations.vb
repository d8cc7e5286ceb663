' The answers of the stub NIC_PATSRCH service (see Service.vb): each public method is the operation
' of the same name. Users, offices' lists and patients come from the data file; what the callers
' send (encounters, locks, documents, time offsets) is kept in memory.
Imports System.IO
Imports CyneTec.net.dortavex.www

''' <summary>
''' The constructor reads the data file into tables of m_oData. Blank lines and lines starting with
''' # are skipped, and a line in brackets opens a table. The first line after that names the table's
''' columns, separated by |, each optionally followed by :Type from the System namespace, with
''' String when the type is absent; so "UserID:Int32|Login" gives an Int32 and a String column. Each
''' later line is one row split on |. The read operations go through Pick, which copies the rows
''' whose key column equals the ID, and Answer, which wraps the tables into one DataSet. Locks are
''' keyed by table name and record ID and belong to the user who took them first, and a new
''' encounter's ID is the encounter count plus one.
''' </summary>
Public Class Operations

    Private ReadOnly m_oData As New DataSet
    Private ReadOnly m_oEncounters As New ds_dictation
    Private ReadOnly m_oDocuments As New CyneTec.DataSet1
    Private ReadOnly m_oLocks As New Dictionary(Of String, Integer)
    Private ReadOnly m_oTimeOffsets As New Dictionary(Of Integer, String)

    Public Sub New(ByVal strDataFile As String)
        Dim oTable As DataTable = Nothing

        For Each strLine As String In File.ReadAllLines(strDataFile)
            If strLine.Trim() = "" OrElse strLine.StartsWith("#") Then
                Continue For
            ElseIf strLine.StartsWith("[") Then
                oTable = m_oData.Tables.Add(strLine.Trim("[]".ToCharArray()))
            ElseIf oTable.Columns.Count = 0 Then
                For Each strColumn As String In strLine.Split("|"c)
                    Dim aColumn() As String = (strColumn & ":String").Split(":"c)
                    oTable.Columns.Add(aColumn(0), Type.GetType("System." & aColumn(1)))
                Next
            Else
                oTable.Rows.Add(strLine.Split("|"c))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The rows of a data file table whose key column holds nID, with the columns named (all
    ''' when none are).
    ''' </summary>
    Private Function Pick(ByVal strTable As String, ByVal strKey As String, ByVal nID As Integer, ByVal ParamArray aColumns() As String) As DataTable
        Dim oResult As DataTable = m_oData.Tables(strTable).Clone()

        For Each oRow As DataRow In m_oData.Tables(strTable).Rows
            If oRow(strKey) = nID Then oResult.ImportRow(oRow)
        Next
        If aColumns.Length > 0 Then oResult = New DataView(oResult).ToTable(strTable, False, aColumns)
        Return oResult
    End Function

    Private Function Answer(ByVal ParamArray aTables() As DataTable) As DataSet
        Dim oResult As New DataSet
        oResult.Tables.AddRange(aTables)
        Return oResult
    End Function

    Private Shared Function StartsWith(ByVal oRow As DataRow, ByVal strColumn As String, ByVal strValue As String) As Boolean
        Return CStr(oRow(strColumn)).StartsWith(If(strValue, ""), StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function FindUser(ByVal nUserID As Integer) As DataRow
        Return m_oData.Tables("User").Rows.Cast(Of DataRow)().FirstOrDefault(Function(oRow) oRow("UserID") = nUserID)
    End Function

    ''' <summary>
    ''' 0 for an unknown login or a wrong password, -1 for a locked account, -2 for an expired
    ''' password; otherwise user ID, office ID, user name, enterprise ID and the three permissions.
    ''' </summary>
    Public Function Authenticate(ByVal sLogin As String, ByVal sPWD As String) As Object()
        For Each oUser As DataRow In m_oData.Tables("User").Rows
            If oUser("Login") = sLogin AndAlso oUser("Password") = sPWD Then
                Select Case oUser("Status")
                    Case "locked"
                        Return New Object() {-1}
                    Case "expired"
                        Return New Object() {-2}
                End Select
                Return New Object() {oUser("UserID"), oUser("OfficeID"), oUser("UserName"), oUser("EnterpriseID"), _
                                     oUser("CanUploadRpts"), oUser("CanFileRpts"), oUser("CanReviewRpts")}
            End If
        Next
        Return New Object() {0}
    End Function

    Public Function GetCategories(ByVal lOffice As Integer) As DataSet
        Return Answer(Pick("Laboratory", "OfficeID", lOffice), Pick("Physician", "OfficeID", lOffice), _
                      Pick("LaboratoryTestCategory_DOCS", "OfficeID", lOffice), Pick("Categories", "OfficeID", lOffice))
    End Function

    Public Function GetVisitTypes(ByVal lPhysician As Object) As DataSet
        Return Answer(Pick("VisitType", "PhysicianID", lPhysician))
    End Function

    Public Function GetCorrespondenceTypes(ByVal lPhysician As Object) As DataSet
        Return Answer(Pick("CorrespondenceType", "PhysicianID", lPhysician))
    End Function

    Public Function GetDITypes(ByVal lOffice As Object) As DataSet
        Return Answer(Pick("DIType", "OfficeID", lOffice))
    End Function

    ''' <summary>
    ''' The office's patients that match every non-empty field: text fields by their start, case
    ''' aside, and the date of birth by its day.
    ''' </summary>
    Public Function FindPatient(ByVal szFirst As String, ByVal szLast As String, ByVal szChartNum As String, ByVal szPhoneArea As String, ByVal szPhone1 As String, ByVal szPhone2 As String, ByVal sValue As String, ByVal dDOB As Object, ByVal bDummy As Boolean, ByVal lOffice As Integer) As DataSet
        Dim oPatients As DataTable = Pick("Patient", "OfficeID", lOffice)
        Dim oResult As DataTable = oPatients.Clone()

        For Each oPatient As DataRow In oPatients.Rows
            If StartsWith(oPatient, "FirstName", szFirst) AndAlso StartsWith(oPatient, "LastName", szLast) _
                    AndAlso StartsWith(oPatient, "ChartNumber", szChartNum) AndAlso StartsWith(oPatient, "PhoneArea", szPhoneArea) _
                    AndAlso StartsWith(oPatient, "Phone1", szPhone1) AndAlso StartsWith(oPatient, "Phone2", szPhone2) _
                    AndAlso StartsWith(oPatient, "HealthCardNumber", sValue) _
                    AndAlso (IsNothing(dDOB) OrElse CDate(dDOB).Date = oPatient("DOB")) Then
                oResult.ImportRow(oPatient)
            End If
        Next
        Return Answer(oResult)
    End Function

    Public Function GetPatientNameByID(ByVal nID As Integer) As DataSet
        Return Answer(Pick("Patient", "PatientID", nID, "PatientID", "FirstName", "LastName"))
    End Function

    Public Function GetUserNameByID(ByVal nID As Integer) As DataSet
        Return Answer(Pick("User", "UserID", nID, "UserID", "UserName"))
    End Function

    Public Function GetPhysicianInfo(ByVal nID As Integer) As DataSet
        Return Answer(Pick("Physician", "PhysicianID", nID))
    End Function

    Public Function GetUsersCountry(ByVal nID As Integer) As DataSet
        Return Answer(Pick("User", "UserID", nID, "UserID", "Country"))
    End Function

    Public Function wmCreateEncounter(ByVal lOffice As Object, ByVal lPhysician As Object, ByVal lPatient As Object, ByVal szUserName As String, ByVal dtEncounterDate As Date, ByVal iEncType As Integer) As ds_dictation
        Dim oResult As New ds_dictation
        Dim oTable As DataTable = m_oEncounters.ProgressNote

        oResult.ProgressNote.ImportRow(oTable.Rows.Add(oTable.Rows.Count + 1, lOffice, lPhysician, lPatient, szUserName, dtEncounterDate, iEncType, False))
        Return oResult
    End Function

    Public Function wmGetUnsignedEncounters(ByVal lPhysician As Object, ByVal lPatient As Object, ByVal lUser As Object) As ds_dictation
        Dim oResult As New ds_dictation
        Dim oUser As DataRow = FindUser(lUser)

        For Each oRow As DataRow In m_oEncounters.ProgressNote.Rows
            If oRow("PhysicianID") = lPhysician AndAlso oRow("PatientID") = lPatient AndAlso Not oRow("Signed") _
                    AndAlso oUser IsNot Nothing AndAlso oRow("UserName") = oUser("UserName") Then
                oResult.ProgressNote.ImportRow(oRow)
            End If
        Next
        Return oResult
    End Function

    ''' <summary>
    ''' False when another user holds the lock on that record.
    ''' </summary>
    Public Function wmLockEncounter(ByVal lUserID As Object, ByVal szTableName As String, ByVal nRecordID As Object, ByVal lPatient As Object, ByVal lEnterprise As Object, ByVal lOffice As Object) As Boolean
        Dim strKey As String = szTableName & ":" & nRecordID
        Dim nHolder As Integer

        If m_oLocks.TryGetValue(strKey, nHolder) Then Return nHolder = lUserID
        m_oLocks.Add(strKey, lUserID)
        Return True
    End Function

    ''' <summary>
    ''' False when another user holds the lock on that record.
    ''' </summary>
    Public Function wmUnLockEncounter(ByVal lUserID As Object, ByVal szTableName As String, ByVal nRecordID As Object) As Boolean
        Dim strKey As String = szTableName & ":" & nRecordID
        Dim nHolder As Integer

        If m_oLocks.TryGetValue(strKey, nHolder) AndAlso nHolder <> lUserID Then Return False
        m_oLocks.Remove(strKey)
        Return True
    End Function

    Public Function UploadDocument(ByVal ds As DataSet) As Boolean
        If ds.Tables("uData") Is Nothing OrElse ds.Tables("uData").Rows.Count = 0 Then Return False
        m_oDocuments.Merge(ds.Tables("uData"))
        Return True
    End Function

    ''' <summary>
    ''' True when a stored document has the patient, name, category, type and received date sent.
    ''' </summary>
    Public Function SelectDoc(ByVal ds As DataSet) As Boolean
        Dim oWanted As DataRow = ds.Tables("uData").Rows(0)

        For Each oRow As DataRow In m_oDocuments.uData.Rows
            If oRow("PatientID") = oWanted("PatientID") AndAlso oRow("DocumentName") = oWanted("DocumentName") _
                    AndAlso oRow("CategoryID") = oWanted("CategoryID") AndAlso oRow("DocumentTypeID") = oWanted("DocumentTypeID") _
                    AndAlso oRow("ReceivedDate") = oWanted("ReceivedDate") Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Function wmGetServerTime() As Date
        Return Date.Now
    End Function

    ''' <summary>
    ''' False for an unknown user.
    ''' </summary>
    Public Function wmSetTimeOffset(ByVal lUserID As Integer, ByVal szUserName As String, ByVal currentOffset As String) As Boolean
        If FindUser(lUserID) Is Nothing Then Return False
        m_oTimeOffsets(lUserID) = currentOffset
        Return True
    End Function

    ''' <summary>
    ''' The documents stored by UploadDocument.
    ''' </summary>
    Public ReadOnly Property Documents() As CyneTec.DataSet1.uDataDataTable
        Get
            Return m_oDocuments.uData
        End Get
    End Property

End Class
