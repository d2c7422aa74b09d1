Namespace Cylaza.Mediware.CAS.Core
    Public Class PatientBLL
        ''' <summary>
        ''' "ExistAdmn" when the patient's visit is admitted under the doctor and not yet discharged; "NoAdmn" otherwise.
        ''' </summary>
        Public Function PatientCheckAdmition(ByVal DoCode As String, ByVal PtNo As String, ByVal VisitNo As String) As String
            ' Counts the matching admissions rather than reading a row; any count above zero means
            ' the admission is open.
            Using con = OpenConnection(), cmd = con.CreateCommand()
                ' Any discharge for the same patient and visit closes the admission, whichever
                ' doctor recorded it, because the subquery never compares do_code.
                cmd.CommandText = "SELECT COUNT(*) FROM admissions a WHERE a.do_code = @DoCode AND a.pt_no = @PtNo AND a.visit_no = @VisitNo" &
                    " AND NOT EXISTS (SELECT 1 FROM discharges d WHERE d.pt_no = a.pt_no AND d.visit_no = a.visit_no)"
                cmd.Parameters.AddWithValue("@DoCode", DoCode)
                cmd.Parameters.AddWithValue("@PtNo", PtNo)
                cmd.Parameters.AddWithValue("@VisitNo", VisitNo)
                If Convert.ToInt32(cmd.ExecuteScalar()) > 0 Then Return "ExistAdmn"
            End Using
            ' Reached on a zero count: no admission, one under another doctor or visit, or one
            ' already discharged.
            Return "NoAdmn"
        End Function
    End Class
End Namespace
