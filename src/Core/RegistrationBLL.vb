Namespace Cylaza.Mediware.CAS.Core
    Public Class RegistrationBLL
        Public Function Getrefhospital(ByVal hospitalCode As String) As DataTable
            ' An empty hospitalCode lists every referring hospital by description.
            Return FillWhere("SELECT rhc_desc AS ""RHC_DESC"", rh_code AS ""RH_CODE"" FROM refhospital", "rhc_desc", "rh_code", hospitalCode)
        End Function

        Public Function GetrefDoctor(ByVal doctorCode As String, ByVal doctorName As String, ByVal hospitalCode As String) As DataTable
            ' The filters combine with AND; passing only hospitalCode lists the referring doctors
            ' whose rh_code matches, sorted by name.
            Return FillWhere("SELECT doc_name AS ""DOC_NAME"", do_code AS ""DO_CODE"" FROM refdoctor", "doc_name", "do_code", doctorCode, "doc_name", doctorName, "rh_code", hospitalCode)
        End Function
    End Class
End Namespace
