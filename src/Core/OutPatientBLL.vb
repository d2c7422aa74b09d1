Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Each call inserts one discharges row. Once a row with this pt_no and visit_no exists,
    ''' PatientCheckAdmition answers NoAdmn for that visit.
    ''' </summary>
    Public Class OutPatientBLL
        Public Sub EmpanelledPatientDischarge(ByVal objDto As EmpanelledDischargeDto)
            ' A new connection is opened for each call, and Using closes both the command and the
            ' connection even when the insert throws.
            Using con = OpenConnection(), cmd = con.CreateCommand()
                cmd.CommandText = "INSERT INTO discharges (pt_no, visit_no, extslno, do_code, disc_status, disc_remarks, progress_date)" &
                    " VALUES (@PtNo, @VisitNo, @ExtSlno, @DoCode, @Status, @Remarks, @ProgressDate)"
                cmd.Parameters.AddWithValue("@PtNo", objDto.PT_NO)
                cmd.Parameters.AddWithValue("@VisitNo", objDto.VisitNo)
                cmd.Parameters.AddWithValue("@ExtSlno", objDto.EXTSLNO)
                cmd.Parameters.AddWithValue("@DoCode", objDto.DO_CODE)
                cmd.Parameters.AddWithValue("@Status", objDto.Disc_Status)
                cmd.Parameters.AddWithValue("@Remarks", objDto.Disc_Remarks)
                ' The date is kept as 24-hour text, so 03:40 PM is stored as 15:40. Seconds are
                ' dropped.
                cmd.Parameters.AddWithValue("@ProgressDate", objDto.PROGRESSDATE.ToString("yyyy-MM-dd HH:mm"))
                cmd.ExecuteNonQuery()
            End Using
        End Sub
    End Class
End Namespace
