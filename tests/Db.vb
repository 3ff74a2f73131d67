Imports Npgsql

''' <summary>
''' Puts the tests' own rows into the site's database. Every row of a test carries its two-digit
''' tag: list codes start with "T" and the tag, patient numbers with "OP" and the tag, and its
''' visits fall in the year 2000 + tag, so that no test sees another's rows.
''' </summary>
Friend Module Db
    Private Const ConnectionString As String = "Host=localhost;Port=5432;Database=cas;Username=cas;Password=cas"

    Public Sub Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        Using conn As New NpgsqlConnection(ConnectionString)
            conn.Open()
            Using cmd As New NpgsqlCommand(sql, conn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Removes the tag's rows, then adds one row to every filter list (codes T{tag}A, names
    ''' "{kind} {tag}"), a doctor T{tag}D and, for each day given, a patient OP{tag}{0001…} with a
    ''' new visit to that doctor on that day of January, referred by the list's hospital and doctor.
    ''' </summary>
    Public Sub Seed(ByVal tag As Integer, ByVal ParamArray days() As Integer)
        Dim code As String = "T" & tag & "A"
        Exec("DELETE FROM visitdetl WHERE pt_no LIKE @p0", "OP" & tag & "%")
        Exec("DELETE FROM patient WHERE pt_no LIKE @p0", "OP" & tag & "%")
        For Each keyColumn In {"doctor.do_code", "refdoctor.do_code", "refhospital.rh_code", "salutation.sa_code",
                               "patienttype.ptc_type", "speciality.sp_code", "occupation.oc_code", "organisation.or_code"}
            Exec("DELETE FROM " & keyColumn.Split("."c)(0) & " WHERE " & keyColumn & " LIKE @p0", "T" & tag & "%")
        Next
        Exec("INSERT INTO salutation VALUES (@p0, @p1)", code, "Salutation " & tag)
        Exec("INSERT INTO patienttype VALUES (@p0, @p1)", code, "Type " & tag)
        Exec("INSERT INTO speciality VALUES (@p0, @p1)", code, "Speciality " & tag)
        Exec("INSERT INTO occupation VALUES (@p0, @p1)", code, "Occupation " & tag)
        Exec("INSERT INTO organisation VALUES (@p0, @p1)", code, "Organisation " & tag)
        Exec("INSERT INTO refhospital VALUES (@p0, @p1)", code, "RefHospital " & tag)
        Exec("INSERT INTO refdoctor VALUES (@p0, @p1, @p0)", code, "RefDoctor " & tag)
        Exec("INSERT INTO doctor VALUES (@p0, @p1, @p2, @p3)", "T" & tag & "D", "Doctor " & tag, code, "Room " & tag)
        For i As Integer = 0 To days.Length - 1
            Dim ptNo As String = "OP" & tag & (i + 1).ToString("0000")
            Exec("INSERT INTO patient VALUES (@p0, @p1, @p2, 'Female', @p3, @p1, '0401' || @p4, '0999' || @p4, @p2 || '@example.org', 'E' || @p4," &
                 " @p1, @p1, 'POL' || @p4, @p5, 'Insurer', 'Guardian')", ptNo, code, "PATIENT " & tag & " " & (i + 1), New Date(1980, 5, 1), ptNo, New Date(2000 + tag, 1, 1))
            Exec("INSERT INTO visitdetl VALUES (@p0, @p1, @p2, '10:30', @p3, 'N', 'Direct', @p4, @p4)", ptNo, "T" & tag & "D", New Date(2000 + tag, 1, days(i)), i + 1, code)
        Next
    End Sub
End Module
