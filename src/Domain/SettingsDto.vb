Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Filled by SettingsBLL.GetHospitalSettings from the first hospital_settings row.
    ''' </summary>
    Public Class HospitalSettingsDto
        ''' <summary>"F" or "C".</summary>
        Public Property DefaultUnitOfTemp As String
    End Class

    ''' <summary>
    ''' Filled by SettingsBLL.GetDoctorSettings.
    ''' </summary>
    Public Class DoctorSettingsDto
        ''' <summary>"Y" or "N".</summary>
        Public Property ShowVitalsInRightPanel As String
    End Class

End Namespace
