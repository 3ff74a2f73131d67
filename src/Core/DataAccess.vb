Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Runs the data layer's queries on the database named by the "CAS" connection string.
    ''' </summary>
    Friend Module DataAccess
        Public Function Fill(ByVal cmd As NpgsqlCommand) As DataTable
            Using conn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
                cmd.Connection = conn
                Dim dt As New DataTable
                Using adapter As New NpgsqlDataAdapter(cmd)
                    adapter.Fill(dt)
                End Using
                Return dt
            End Using
        End Function

        ''' <summary>
        ''' Runs selectSql narrowed by "column = value" for each column/value pair whose value is
        ''' not empty; with every value empty it returns all rows.
        ''' </summary>
        Public Function FillWhere(ByVal selectSql As String, ByVal orderBy As String, ByVal ParamArray columnValues() As String) As DataTable
            Using cmd As New NpgsqlCommand
                Dim conditions As New List(Of String)
                For i As Integer = 0 To columnValues.Length - 1 Step 2
                    If Not String.IsNullOrEmpty(columnValues(i + 1)) Then
                        conditions.Add(columnValues(i) & " = @p" & i)
                        cmd.Parameters.AddWithValue("p" & i, columnValues(i + 1))
                    End If
                Next
                If conditions.Count > 0 Then selectSql &= " WHERE " & String.Join(" AND ", conditions)
                cmd.CommandText = selectSql & " ORDER BY " & orderBy
                Return Fill(cmd)
            End Using
        End Function
    End Module
End Namespace
