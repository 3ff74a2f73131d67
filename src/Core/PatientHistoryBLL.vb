Namespace Cylaza.Mediware.CAS.Core
    Public Class PatientHistoryBLL
        Public Function GetOccupations(ByVal occupationCode As String) As DataTable
            ' An empty occupationCode returns every occupation, sorted by name; otherwise only the
            ' rows with that code.
            Return FillWhere("SELECT oc_name AS ""OccupationName"", oc_code AS ""OccupationCode"" FROM occupation", "oc_name", "oc_code", occupationCode)
        End Function
    End Class
End Namespace
