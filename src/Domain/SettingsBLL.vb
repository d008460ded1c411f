Imports Cylaza.Sysatro.CAS.Core

Namespace Cylaza.Sysatro.CAS.Domain
    Public Class SettingsBLL
        Public Function GetHospitalSettings() As HospitalSettingsDto
            ' Only the first row is read, and the table needs at least one row.
            Dim table As DataTable = GetTable("SELECT DEFAULT_UNIT_OF_TEMP FROM HOSPITAL_SETTINGS")
            Return New HospitalSettingsDto With {.DefaultUnitOfTemp = table.Rows(0)("DEFAULT_UNIT_OF_TEMP").ToString()}
        End Function
    End Class
End Namespace
