Namespace Cylaza.Mediware.CAS.Core
    Public Class SalutationBLL
        Public Function RetrieveAsDt() As DataTable
            ' With no column/value pairs FillWhere adds no WHERE, so every salutation comes back,
            ' ordered by alias.
            Return FillWhere("SELECT sa_alias AS ""SaAlias"", sa_code AS ""SaCode"" FROM salutation", "sa_alias")
        End Function
    End Class
End Namespace
