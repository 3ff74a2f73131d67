Namespace Cylaza.Mediware.CAS.Core
    Public Class DoctorBLL
        Public Function GetDatatable(ByVal doctorCode As String, ByVal doctorName As String, ByVal specialityCode As String, ByVal room As String) As DataTable
            ' Each non-empty argument adds one equality condition; passing only specialityCode
            ' lists that speciality's doctors by name, and all empty lists every doctor.
            Return FillWhere("SELECT doc_name AS ""DocName"", do_code AS ""DoCode"" FROM doctor", "doc_name", "do_code", doctorCode, "doc_name", doctorName, "sp_code", specialityCode, "room", room)
        End Function
    End Class
End Namespace
