' Returns every speciality's name and code as a table, ordered by name.
Namespace Cylaza.Mediware.CAS.Core
    Public Class SpecialityBLL
        Public Function RetrieveAsDt() As DataTable
            ' The quoted aliases keep SpName and SpCode in mixed case, since PostgreSQL lowercases
            ' unquoted names.
            Return FillWhere("SELECT sp_name AS ""SpName"", sp_code AS ""SpCode"" FROM speciality", "sp_name")
        End Function
    End Class
End Namespace
