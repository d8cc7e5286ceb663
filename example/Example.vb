' The library's example: Example URL LOGIN PASSWORD FILE connects to the Nightingale service at URL,
' prints the user's office, permissions and categories and the office's patients, then files FILE
' for the first patient found and asks the service whether it is on file.
Imports CyneTec

Module Example

    Sub Main(ByVal args() As String)
        Dim oIntegration As New Integration
        Dim oFields As Object = Nothing, oLabs As Object = Nothing, oPhysicians As Object = Nothing
        Dim oLabDocTypes As Object = Nothing, oCategories As Object = Nothing, oPatients As Object = Nothing

        Try
            ' Connect takes login, password and URL, while the command line gives the URL first,
            ' so args(0) goes last.
            oIntegration.Connect(args(1), args(2), args(0))
        Catch ex As Exception
            ' A refused login or an unreachable service ends the program here, with only the
            ' message printed.
            Console.WriteLine(ex.Message)
            Return
        End Try
        Console.WriteLine("User {0}, office {1}, enterprise {2}; may upload: {3}, file: {4}, review: {5}", oIntegration.UserID, _
            oIntegration.OfficeID, oIntegration.EnterpriseID, oIntegration.CanUploadRpts, oIntegration.CanFileRpts, oIntegration.CanReviewRpts)

        ' The three field-name lists are not printed, so one variable takes all three and keeps
        ' only one of them.
        oIntegration.GetCategories(oFields, oLabs, oFields, oPhysicians, oFields, oLabDocTypes, oCategories)
        Print("Laboratories", oLabs)
        Print("Physicians", oPhysicians)
        Print("Lab document types", oLabDocTypes)
        Print("Categories", oCategories)

        ' Every search field is left empty, so no field narrows the search.
        oIntegration.FindPatient("", "", "", "", "", "", "", "", oFields, oPatients)
        Print("Patients", oPatients)
        ' With no match, FindPatient gives DBNull instead of an array, and there is no patient to
        ' file the document for.
        If IsDBNull(oPatients) Then Return

        Dim oDocument As New NG_Document
        oDocument.SetFile(args(3))
        ' The first column of the first row is taken as the patient's ID.
        oDocument.PatientID = oPatients(0, 0)
        oDocument.DocumentName = IO.Path.GetFileName(args(3))
        oDocument.ReceivedDate = Date.Today
        oDocument.UserID = oIntegration.UserID
        ' Arguments are evaluated left to right, so the upload runs while this line is being built
        ' and its True or False is printed last.
        Console.WriteLine("Uploaded {0} ({1} bytes) for patient {2}: {3}", oDocument.DocumentName, oDocument.DataLength, _
            oDocument.PatientID, oIntegration.AddDocument(oDocument))
        Console.WriteLine("On file: {0}", oIntegration.SelectDoc(oDocument))
    End Sub

    Private Sub Print(ByVal strTitle As String, ByVal oRows As Object)
        Console.WriteLine(strTitle & ":")
        ' A list with no rows comes as DBNull, so only its title is printed.
        If IsDBNull(oRows) Then Return
        For i As Integer = 0 To oRows.GetUpperBound(0)
            ' The upper bound of dimension 1 sizes the row with one element per field; an upper
            ' bound of 2 gives three elements.
            Dim aRow(oRows.GetUpperBound(1)) As String
            For j As Integer = 0 To aRow.Length - 1
                aRow(j) = oRows(i, j).ToString()
            Next
            Console.WriteLine("  " & String.Join(" | ", aRow))
        Next
    End Sub

End Module
