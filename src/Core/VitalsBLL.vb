Namespace Cylaza.Mediware.CAS.Core

    Public Class VitalsBLL

        Private Const ReadingColumns As String = "temperature, pulse, respiration, sbp, dbp, weight, height, bmi, bsa, hr, headc, birthweight, waistc, hipc, midarmc, headneckc, spo2, crt, bglevel, painscore, ews"
        Private ReadOnly _db As New ClassDbFunctions

        ''' <summary>
        ''' The patient's readings entered in the given number of days up to and including the
        ''' visit date, each with the user's name and the outpatient ranges.
        ''' </summary>
        Public Function RetrieveByVisitDate(ByVal ptNo As String, ByVal days As Integer, ByVal visitDate As Date, ByVal fromTime As String, ByVal toTime As String) As DataTable
            Return _db.GetDataTable("SELECT v.*, u.username, r.* FROM vitals v LEFT JOIN users u ON u.us_code = v.us_code" &
                                    " JOIN vitals_range r ON r.patient_type = 'OP'" &
                                    " WHERE v.pt_no = @p0 AND v.ent_date >= @p1 AND v.ent_date < @p2",
                                    ptNo, visitDate.Date.AddDays(1 - days), visitDate.Date.AddDays(1))
        End Function

        ''' <summary>The normal and alarm ranges for a patient type ("OP" for outpatients).</summary>
        Public Function GetVitalsRange(ByVal ptNo As String, ByVal age As String, ByVal sex As String, ByVal ward As String, ByVal patientType As String) As DataTable
            Return _db.GetDataTable("SELECT * FROM vitals_range WHERE patient_type = @p0", patientType)
        End Function

        ''' <summary>Stores a new reading when slNo is "", else updates the reading with that NA_SLNO and NA_CODE.</summary>
        Public Function Add(ByVal dto As Domain.VitalsDto, ByVal slNo As String, ByVal naCode As String) As Boolean
            Dim values As New List(Of Object) From {
                dto.Temperatue, dto.Pulse, dto.Respiration, dto.SBP, dto.DBP, dto.Weight, dto.Height, dto.BMI, dto.BSA,
                dto.HR, dto.HeadC, dto.BirthWeight, dto.WC, dto.HipC, dto.MidArmC, dto.HeadNeckC,
                dto.SPO2, dto.CRT, dto.BGLevel, dto.PainScore, dto.EWS}
            Dim sql As String
            If slNo = "" Then
                sql = "INSERT INTO vitals (" & ReadingColumns & ", pt_no, do_code, us_code, visit_no, visit_date, visit_status, ent_date) VALUES (" &
                      String.Join(", ", Enumerable.Range(0, 27).Select(Function(i) "@p" & i)) & ", now())"
                values.AddRange({dto.PatientNo, dto.DoCode, dto.UserCode, dto.VisitNo, dto.VisitDate.Date, dto.VisitStatus})
            Else
                sql = "UPDATE vitals SET (" & ReadingColumns & ") = (" &
                      String.Join(", ", Enumerable.Range(0, 21).Select(Function(i) "@p" & i)) & ") WHERE na_slno = @p21 AND na_code = @p22"
                values.AddRange({CInt(slNo), naCode})
            End If
            Return _db.ExecuteNonQuery(sql, values.ToArray()) > 0
        End Function

    End Class

End Namespace
