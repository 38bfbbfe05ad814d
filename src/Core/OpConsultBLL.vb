Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The outpatient visit's consultation status: "C" is completed, "O" open.</summary>
    Public Class OpConsultBLL

        Private ReadOnly _db As New ClassDbFunctions

        Public Sub UpdateRsltReadyStatus(ByVal visitNo As String, ByVal doCode As String)
            _db.ExecuteNonQuery("UPDATE op_visit SET rslt_ready = 'Y' WHERE visit_no = @p0 AND do_code = @p1", visitNo, doCode)
        End Sub

        Public Function GetReconsultstatus(ByVal visitNo As String, ByVal doCode As String) As DataTable
            Return _db.GetDataTable("SELECT vsc_status, reconsult FROM op_visit WHERE visit_no = @p0 AND do_code = @p1", visitNo, doCode)
        End Function

        ''' <summary>Reopens a completed visit that is flagged for reconsultation.</summary>
        Public Function ChangeReconsultStatus(ByVal visitNo As String, ByVal doCode As String) As Boolean
            Return _db.ExecuteNonQuery("UPDATE op_visit SET vsc_status = 'O' WHERE visit_no = @p0 AND do_code = @p1 AND vsc_status = 'C' AND reconsult = 'Y'", visitNo, doCode) > 0
        End Function

        ''' <summary>False for a completed visit that is not flagged for reconsultation.</summary>
        Public Function IsEditable(ByVal visitNo As String, ByVal ptNo As String, ByVal doCode As String) As Boolean
            Return _db.GetDataTable("SELECT 1 FROM op_visit WHERE visit_no = @p0 AND pt_no = @p1 AND do_code = @p2 AND vsc_status = 'C' AND coalesce(reconsult, 'N') <> 'Y'", visitNo, ptNo, doCode).Rows.Count = 0
        End Function

    End Class

End Namespace
