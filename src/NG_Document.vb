''' <summary>
''' Holds one document record for COM and .NET callers: patient, user, category, sender, physician
''' and encounter IDs, notes and flags, each stored in a private field behind a plain property. It
''' also holds the document's content as a byte buffer. SetFile fills the buffer from a file on
''' disk, and SetFileArray fills it from an array the caller passes in. DataLength and Data read the
''' same buffer, and callers can also reach it directly through the public m_bBuffer field.
''' </summary>
<ComClass(NG_Document.ClassId, NG_Document.InterfaceId, NG_Document.EventsId)> _
Public Class NG_Document

	''' <summary>
	''' The ComClass attribute uses these three constants as the class, interface and events
	''' identifiers that COM clients bind to.
	''' </summary>
	Public Const ClassId As String = "74BF4A20-5473-49CF-84A4-CB5029944DB5"
	Public Const InterfaceId As String = "CB1C3577-D72D-4485-9A71-CE494C583B66"
	Public Const EventsId As String = "D62AC596-9D04-462F-A76B-78CD1AA495DE"

	''' <summary>
	''' ComClass needs a public parameterless constructor so that COM clients can create the object.
	''' </summary>
	Public Sub New()
		MyBase.New()
	End Sub

	Public Property PatientID() As Integer
		Get
			Return m_intPatientID
		End Get
		Set(ByVal value As Integer)
			m_intPatientID = value
		End Set
	End Property
	Public Property UserID() As Integer
		Get
			Return m_intUserID
		End Get
		Set(ByVal value As Integer)
			m_intUserID = value
		End Set
	End Property
	Public Property DocumentName() As String
		Get
			Return m_strDocName
		End Get
		Set(ByVal value As String)
			m_strDocName = value
		End Set
	End Property
	Public Property DocumentNotes() As String
		Get
			Return m_strNotes
		End Get
		Set(ByVal value As String)
			m_strNotes = value
		End Set
	End Property
	Public Property CategoryID() As Integer
		Get
			Return m_intCategoryID
		End Get
		Set(ByVal value As Integer)
			m_intCategoryID = value
		End Set
	End Property
	Public Property DocumentTypeID() As Integer
		Get
			Return m_intDocTypeID
		End Get
		Set(ByVal value As Integer)
			m_intDocTypeID = value
		End Set
	End Property
	Public Property Sender() As String
		Get
			Return m_strSender
		End Get
		Set(ByVal value As String)
			m_strSender = value
		End Set
	End Property
	Public Property SenderID() As Integer
		Get
			Return m_intSenderID
		End Get
		Set(ByVal value As Integer)
			m_intSenderID = value
		End Set
	End Property
	Public Property PhysicianID() As Integer
		Get
			Return m_intPhysicianID
		End Get
		Set(ByVal value As Integer)
			m_intPhysicianID = value
		End Set
	End Property
	Public Property SignOff() As Boolean
		Get
			Return m_blnSignOff
		End Get
		Set(ByVal value As Boolean)
			m_blnSignOff = value
		End Set
	End Property
	Public Property Abnormal() As Boolean
		Get
			Return m_blnAbnormal
		End Get
		Set(ByVal value As Boolean)
			m_blnAbnormal = value
		End Set
	End Property
	Public Property EncounterID() As Integer
		Get
			Return m_intEncounterID
		End Get
		Set(ByVal value As Integer)
			m_intEncounterID = value
		End Set
	End Property
	Public Property ChangeEncDate() As Boolean
		Get
			Return m_blnChangeEncDate
		End Get
		Set(ByVal value As Boolean)
			m_blnChangeEncDate = value
		End Set
	End Property
	''' <summary>
	''' Returns 0 when no buffer is set, otherwise the upper bound plus one. For example, a
	''' 1,024-byte buffer has upper bound 1023, giving 1024, and an empty array has upper bound -1,
	''' giving 0.
	''' </summary>
	Public ReadOnly Property DataLength() As Integer
		Get
			If IsNothing(m_bBuffer) Then
				Return 0
			Else
				Return m_bBuffer.GetUpperBound(0) + 1
			End If
		End Get
	End Property
	''' <summary>
	''' Returns the buffer reference itself, so changes the caller makes to the array show in this
	''' object.
	''' </summary>
	Public ReadOnly Property Data() As System.Array
		Get
			Return m_bBuffer
		End Get
	End Property
    Public Property ReceivedDate() As DateTime
        Get
            Return m_dtReceivedDate
        End Get
        Set(ByVal value As DateTime)
            m_dtReceivedDate = value
        End Set
    End Property

    ''' <summary>
    ''' A missing file throws from the FileStream constructor before the Try block, leaving the
    ''' buffer unchanged. Otherwise the buffer is sized to the file length and filled in one Read,
    ''' and Finally closes the stream even if allocation or reading throws.
    ''' </summary>
    Public Sub SetFile(ByVal FilePath As String)
        Dim oFileStream As System.IO.FileStream = New System.IO.FileStream(FilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read)
        Try
            m_bBuffer = System.Array.CreateInstance(GetType(Byte), oFileStream.Length)
            oFileStream.Read(m_bBuffer, 0, CInt(oFileStream.Length))
        Finally
            oFileStream.Close()
        End Try
    End Sub

	''' <summary>
	''' Taking Object lets COM callers pass a variant. Nothing fails IsArray, and an array of
	''' another element type fails the CType cast with InvalidCastException. The array is stored by
	''' reference, not copied.
	''' </summary>
	Public Sub SetFileArray(ByVal data As Object)
		If IsArray(data) Then
			m_bBuffer = CType(data, Byte())
		Else
			Throw New Exception("Data is not array")
		End If
	End Sub


	''' <summary>
	''' With these defaults, an unset property reads as 0, "" or False rather than Nothing.
	''' </summary>
	Private m_intPatientID As Integer = 0
	Private m_intUserID As Integer
	Private m_strDocName As String = ""
	Private m_strNotes As String = ""
	Private m_intCategoryID As Integer = 0
	Private m_intDocTypeID As Integer = 0
	Private m_strSender As String = ""
	Private m_intSenderID As Integer = 0
	Private m_intPhysicianID As Integer = 0
	Private m_blnSignOff As Boolean = False
	Private m_blnAbnormal As Boolean = False
	Private m_intEncounterID As Integer = 0
	Private m_blnChangeEncDate As Boolean = False
	Public m_bBuffer() As Byte = Nothing
    ''' <summary>
    ''' Nothing assigned to a DateTime becomes DateTime.MinValue, which ReceivedDate returns until
    ''' it is set.
    ''' </summary>
    Public m_dtReceivedDate As DateTime = Nothing
End Class
