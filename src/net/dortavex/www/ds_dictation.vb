Namespace net.dortavex.www

    ''' <summary>
    ''' The encounters the service keeps, as the wm* calls return them: one ProgressNote row each.
    ''' </summary>
    Public Class ds_dictation
        Inherits System.Data.DataSet

        Public Sub New()
            MyBase.New("ds_dictation")
            ' Operations.wmCreateEncounter adds rows by position, so this column order is its
            ' value order: ID, office, physician, patient, user name, date, type, then Signed,
            ' which it sets to False.
            With Tables.Add("ProgressNote").Columns
                .Add("ID", GetType(Integer))
                .Add("OfficeID", GetType(Integer))
                .Add("PhysicianID", GetType(Integer))
                .Add("PatientID", GetType(Integer))
                .Add("UserName", GetType(String))
                .Add("EncounterDate", GetType(Date))
                .Add("EncounterType", GetType(Integer))
                .Add("Signed", GetType(Boolean))
            End With
        End Sub

        Public ReadOnly Property ProgressNote() As System.Data.DataTable
            Get
                Return Tables("ProgressNote")
            End Get
        End Property
    End Class

End Namespace
