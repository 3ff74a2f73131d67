Imports Npgsql
Imports NpgsqlTypes

Namespace Cylaza.Mediware.CAS.Core
    Public Class OutPatientBLL
        ''' <summary>
        ''' Inner joins on patient and doctor drop any visit whose patient or doctor row is missing.
        ''' The left joins keep a visit whose salutation, speciality, occupation, organisation or
        ''' referral codes are null or unmatched, and those columns come back null. Age is whole
        ''' years from birth to the visit, so a birth on 1 May 1980 and a visit on 10 January 2092
        ''' give 111.
        ''' </summary>
        Private Const VisitListSql As String =
            "SELECT patient.pt_no AS ""PT_NO"", salutation.sa_alias AS ""sac_alias"", patient.ptc_ptname AS ""PatientName""," &
            " to_char(visitdetl.vsd_date, 'DD/MM/YYYY') AS ""VSD_DATE"", doctor.doc_name AS ""doctorname"", patient.ptc_sex AS ""ptc_sex""," &
            " date_part('year', age(visitdetl.vsd_date, patient.ptd_dob)) AS ""Age"", patient.ptc_policyno AS ""policyno""," &
            " to_char(patient.ptd_policyfrom, 'DD/MM/YYYY') AS ""pfromdate"", patient.ptc_lophone AS ""PTC_LOPHONE""," &
            " patient.ptc_mobile AS ""PTC_MOBILE"", patient.ptc_email AS ""PTC_EMAIL"", patient.ptc_employeeid AS ""EmployeeID""," &
            " occupation.oc_name AS ""Occupation"", patient.ptc_insurance AS ""insurance"", visitdetl.vsc_dora AS ""dora""," &
            " visitdetl.vsn_token AS ""vsn_token"", to_char(visitdetl.vsd_apptime, 'HH24:MI') AS ""vsd_apptime""," &
            " patient.ptc_guardian AS ""Guardian"", doctor.room AS ""ROOM"", speciality.sp_name AS ""Speciality""," &
            " organisation.or_name AS ""ORGANISATION"", refhospital.rhc_desc AS ""RHC_DESC"", refdoctor.doc_name AS ""REFDOCNAME""" &
            " FROM visitdetl" &
            " JOIN patient ON patient.pt_no = visitdetl.pt_no" &
            " JOIN doctor ON doctor.do_code = visitdetl.do_code" &
            " LEFT JOIN salutation ON salutation.sa_code = patient.sa_code" &
            " LEFT JOIN speciality ON speciality.sp_code = doctor.sp_code" &
            " LEFT JOIN occupation ON occupation.oc_code = patient.oc_code" &
            " LEFT JOIN organisation ON organisation.or_code = patient.or_code" &
            " LEFT JOIN refhospital ON refhospital.rh_code = visitdetl.vsc_refreqhocode" &
            " LEFT JOIN refdoctor ON refdoctor.do_code = visitdetl.vsc_refreqdocode" &
            " WHERE visitdetl.vsd_date BETWEEN @fromDate AND @toDate"

        ''' <summary>
        ''' The visits dated from fromDate to toDate inclusive, of the doctor when doctorCode is not
        ''' empty, narrowed by whereText (conditions on patient, visitdetl and doctor) when it is
        ''' not empty.
        ''' </summary>
        Public Function GetOutPatientFDList(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal whereText As String, ByVal doctorCode As String) As DataTable
            Using cmd As New NpgsqlCommand(VisitListSql)
                ' Only the date part is bound, typed as a date, so BETWEEN includes both ends
                ' whatever time the caller's values carry; 10/01 to 11/01 returns the visits of
                ' both days.
                cmd.Parameters.AddWithValue("fromDate", NpgsqlDbType.Date, fromDate.Date)
                cmd.Parameters.AddWithValue("toDate", NpgsqlDbType.Date, toDate.Date)
                ' VB's string <> treats Nothing as equal to an empty string, so a Nothing
                ' doctorCode adds no condition either.
                If doctorCode <> "" Then
                    cmd.CommandText &= " AND visitdetl.do_code = @doctorCode"
                    cmd.Parameters.AddWithValue("doctorCode", doctorCode)
                End If
                ' The parentheses keep an OR inside whereText from escaping the date and doctor
                ' conditions that are joined with AND.
                If whereText <> "" Then cmd.CommandText &= " AND (" & whereText & ")"
                ' ORDER BY has to come after every appended condition; rows come day by day in
                ' token order, with the patient number breaking ties.
                cmd.CommandText &= " ORDER BY visitdetl.vsd_date, visitdetl.vsn_token, patient.pt_no"
                Return Fill(cmd)
            End Using
        End Function
    End Class
End Namespace
