Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    Public Class SettingsBLL
        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim settings As New HospitalSettingsDto
            ' With the table empty the defaults stay: an empty prefix and zero digits.
            ' PatientNumberConvert then leaves a serial unpadded, so "12" stays "12".
            Dim dt As DataTable = Fill(New NpgsqlCommand("SELECT hs_ptprefix, hs_ptdigits FROM hospitalsettings LIMIT 1"))
            If dt.Rows.Count > 0 Then
                settings.PatientNumberPrefix = dt.Rows(0)("hs_ptprefix").ToString()
                ' CInt cannot convert a DBNull, so this column must hold a value.
                settings.PatientNumberDigits = CInt(dt.Rows(0)("hs_ptdigits"))
            End If
            Return settings
        End Function

        Public Function GetOrganisation(ByVal organisationCode As String) As DataTable
            ' An empty organisationCode lists every organisation by name.
            Return FillWhere("SELECT or_name AS ""Organisation"", or_code AS ""OrganisationCode"" FROM organisation", "or_name", "or_code", organisationCode)
        End Function

        Public Function Getpatienttype(ByVal patientType As String, ByVal description As String) As DataTable
            ' Either or both of type and description narrow the list; with both empty it returns
            ' every patient type, ordered by description.
            Return FillWhere("SELECT ptc_desc AS ""PTC_DESC"", ptc_type AS ""PTC_TYPE"" FROM patienttype", "ptc_desc", "ptc_type", patientType, "ptc_desc", description)
        End Function
    End Class
End Namespace
