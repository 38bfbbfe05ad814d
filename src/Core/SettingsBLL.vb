Namespace Cylaza.Mediware.CAS.Core

    Public Class SettingsBLL

        Private ReadOnly _db As New ClassDbFunctions

        Public Function GetHospitalSettings() As Domain.HospitalSettingsDto
            ' Only the first row is read, so the table must hold at least one row, and any further
            ' rows are ignored.
            Dim table As DataTable = _db.GetDataTable("SELECT default_unit_of_temp FROM hospital_settings")
            Return New Domain.HospitalSettingsDto With {.DefaultUnitOfTemp = table.Rows(0)("default_unit_of_temp")}
        End Function

        ''' <summary>A doctor who has no settings row gets "N".</summary>
        Public Function GetDoctorSettings(ByVal doCode As String) As Domain.DoctorSettingsDto
            Dim table As DataTable = _db.GetDataTable("SELECT show_vitals_in_right_panel FROM doctor_settings WHERE do_code = @p0", doCode)
            ' Rows.Count = 0 chooses the "N" default; otherwise the value from the first matching
            ' row is used.
            Return New Domain.DoctorSettingsDto With {.ShowVitalsInRightPanel = If(table.Rows.Count = 0, "N", table.Rows(0)("show_vitals_in_right_panel"))}
        End Function

    End Class

End Namespace
