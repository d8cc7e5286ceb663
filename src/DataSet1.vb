''' <summary>
''' The set of documents that AddDocument uploads and SelectDoc looks up: one uData row each,
''' sent whole to the service.
''' </summary>
Public Class DataSet1
    Inherits DataSet

    ''' <summary>
    ''' The uData table is added here so the uData property always finds it. "uData" is also the
    ''' name Operations.UploadDocument and SelectDoc look up in the set they receive.
    ''' </summary>
    Public Sub New()
        MyBase.New("DataSet1")
        Tables.Add(New uDataDataTable)
    End Sub

    Public ReadOnly Property uData() As uDataDataTable
        Get
            ' The cast needs the table to be a uDataDataTable, which the constructor ensures.
            Return CType(Tables("uData"), uDataDataTable)
        End Get
    End Property

    Public Class uDataDataTable
        Inherits DataTable

        ''' <summary>
        ''' This column order is also the order of AdduDataRow's parameters, because Rows.Add fills
        ''' columns by position. A column added here needs a parameter in the same place.
        ''' </summary>
        Public Sub New()
            MyBase.New("uData")
            Columns.Add("PatientID", GetType(Integer))
            Columns.Add("PatientName", GetType(String))
            Columns.Add("DocumentName", GetType(String))
            Columns.Add("DocumentNotes", GetType(String))
            Columns.Add("CategoryID", GetType(Integer))
            Columns.Add("DocumentTypeID", GetType(Integer))
            Columns.Add("DocumentTypeName", GetType(String))
            Columns.Add("Sender", GetType(String))
            Columns.Add("SenderID", GetType(Integer))
            Columns.Add("ReceivedDate", GetType(Date))
            Columns.Add("OfficeID", GetType(Integer))
            Columns.Add("EnterpriseID", GetType(Integer))
            Columns.Add("UserID", GetType(Integer))
            Columns.Add("PhysicianID", GetType(Integer))
            Columns.Add("DataLength", GetType(Long))
            Columns.Add("Data", GetType(Byte()))
            Columns.Add("ReviewStatus", GetType(Integer))
            Columns.Add("ReviewerID", GetType(Integer))
            Columns.Add("SignOff", GetType(Boolean))
            Columns.Add("Abnormal", GetType(Boolean))
            Columns.Add("UserName", GetType(String))
            Columns.Add("UploadDate", GetType(Date))
            Columns.Add("DocumentDate", GetType(Date))
            Columns.Add("EncounterID", GetType(Integer))
            Columns.Add("ChangeEncDate", GetType(Boolean))
            Columns.Add("UTCOffset", GetType(Long))
        End Sub

        Public Function AdduDataRow(ByVal PatientID As Integer, ByVal PatientName As String, ByVal DocumentName As String, _
                ByVal DocumentNotes As String, ByVal CategoryID As Integer, ByVal DocumentTypeID As Integer, _
                ByVal DocumentTypeName As String, ByVal Sender As String, ByVal SenderID As Integer, _
                ByVal ReceivedDate As Date, ByVal OfficeID As Integer, ByVal EnterpriseID As Integer, _
                ByVal UserID As Integer, ByVal PhysicianID As Integer, ByVal DataLength As Long, ByVal Data() As Byte, _
                ByVal ReviewStatus As Integer, ByVal ReviewerID As Integer, ByVal SignOff As Boolean, _
                ByVal Abnormal As Boolean, ByVal UserName As String, ByVal UploadDate As Date, _
                ByVal DocumentDate As Date, ByVal EncounterID As Integer, ByVal ChangeEncDate As Boolean, _
                ByVal UTCOffset As Long) As DataRow
            ' Each value is converted to its column's type, so a value that can't be converted,
            ' such as text for PatientID, makes Rows.Add throw. The table has no primary key, so
            ' nothing rejects a duplicate, and the Merge in Operations.UploadDocument appends
            ' every row it is given, even one already stored.
            Return Rows.Add(PatientID, PatientName, DocumentName, DocumentNotes, CategoryID, DocumentTypeID, _
                DocumentTypeName, Sender, SenderID, ReceivedDate, OfficeID, EnterpriseID, UserID, PhysicianID, _
                DataLength, Data, ReviewStatus, ReviewerID, SignOff, Abnormal, UserName, UploadDate, _
                DocumentDate, EncounterID, ChangeEncDate, UTCOffset)
        End Function
    End Class
End Class
