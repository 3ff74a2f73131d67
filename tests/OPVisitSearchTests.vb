''' <summary>
''' The page's jobs, run against the site that start.sh serves, each on rows that the test puts in
''' under its own tag (see Db).
''' </summary>
Public Class OPVisitSearchTests
    ''' <summary>
    ''' These are the column picker's checkbox fields. The picker test sets each to "on" and then
    ''' clears ptAge, so every column except age is requested.
    ''' </summary>
    Private Shared ReadOnly PickerBoxes As String() = {"ptvisitDate", "ptDoctor", "ptid", "ptName", "ptGender", "ptAge", "ptPolicy", "ptPoPeriod",
        "ptPhone", "ptMobile", "ptEId", "ptOccu", "ptInsur", "ptAORD", "ptToken", "ptApTime", "ptEmail", "chkGuardian", "chkDrRoom",
        "chkSpeciality", "chkOrganisation", "chkRefHospital", "chkRefDoctor"}

    ''' <summary>
    ''' Each search starts from a freshly opened form. It sets the date range, applies the other
    ''' edits on top and then posts as a click on Search.
    ''' </summary>
    Private Shared Function Search(ByVal fromDate As String, ByVal toDate As String, ByVal ParamArray changes() As String) As PageClient
        Dim page As PageClient = PageClient.Open()
        page.Fields("txtFrmVisit") = fromDate
        page.Fields("txtToVisit") = toDate
        Change(page, changes)
        page.Submit("btnPatientSearch", "Search[Alt+R]")
        Return page
    End Function

    ''' <summary>Each change is "field=value"; an empty value leaves the field out, as an unchecked box.</summary>
    Private Shared Sub Change(ByVal page As PageClient, ByVal changes As IEnumerable(Of String))
        For Each edit In changes
            Dim parts As String() = edit.Split("="c)
            ' Removing the key mimics a browser, which sends nothing for an unchecked box, so
            ' "chkReVisit=" unchecks re-visits.
            If parts(1) = "" Then page.Fields.Remove(parts(0)) Else page.Fields(parts(0)) = parts(1)
        Next
    End Sub

    Private Shared Function PatientIds(ByVal page As PageClient) As String
        ' Skip(1) drops the header row, and cell 1 holds the patient ID after the serial cell,
        ' giving for example "OP940002 OP940003".
        Return String.Join(" ", PageClient.Grid(page.Html, "grdPatients").Skip(1).Select(Function(row) row(1)))
    End Function

    <Fact>
    Public Sub Open_ShowsEachFilterListsRowsAfterSelect()
        ' A seed with no days adds the list rows and a doctor, but no patients or visits.
        Db.Seed(91)
        Dim page As PageClient = PageClient.Open()
        For Each list In {"cmbSalutation=Salutation", "cmbPatientType=Type", "cmbSpeciality=Speciality", "cmbOccupation=Occupation",
                          "cmbOrganization=Organisation", "cmbRefHospital=RefHospital", "cmbRefDcotor=RefDoctor", "cmbDoctor=Doctor"}
            Dim name As String() = list.Split("="c)
            Dim options As List(Of String) = page.Options(name(0))
            ' Each list starts with an empty-valued "--Select--" option, in the "value=text" form
            ' that Options returns.
            Assert.Equal("=--Select--", options(0))
            ' The doctor list is keyed by the doctor code T91D and the others by the shared code
            ' T91A. The text is the seeded name plus the tag, for example "Speciality 91".
            Assert.Contains(If(name(0) = "cmbDoctor", "T91D", "T91A") & "=" & name(1) & " 91", options)
        Next
    End Sub

    <Fact>
    Public Sub Search_ListsExactlyTheVisitsFromTheFromDateToTheToDate()
        ' Visits fall on 9 to 12 January 2092, for OP920001 to OP920004. Searching 10 to 11
        ' January must keep exactly the middle two, which shows that both ends are inclusive.
        Db.Seed(92, 9, 10, 11, 12)
        Dim page As PageClient = Search("10/01/2092", "11/01/2092")
        Dim rows As List(Of String()) = PageClient.Grid(page.Html, "grdPatients")
        Assert.Empty(page.Errors())
        Assert.Equal(3, rows.Count)
        ' These are the default columns for the second patient: serial 1, salutation joined to the
        ' name, age 111, policy "POL" plus the patient number, token 2, then the room and the
        ' referrals.
        Assert.Equal({"1", "OP920002", "Salutation 92. PATIENT 92 2", "10/01/2092", "Dr. Doctor 92", "Female", "111", "POLOP920002",
                      "01/01/2092", "2", "Room 92", "RefHospital 92", "RefDoctor 92"}, rows(1))
        ' Rows follow date order, so the 11 January visit comes second.
        Assert.Equal("OP920003", rows(2)(1))
    End Sub

    <Theory>
    <InlineData("", "11/01/2093", "Please enter a valid from date")>
    <InlineData("10/01/2093", "", "Please enter a valid to date")>
    <InlineData("11/01/2093", "10/01/2093", "Visit from date should be less than visit to date.")>
    <InlineData("10/02/2093", "28/02/2093", "No patient found in given criteria")>
    Public Sub Search_WarnsInsteadOfListing(ByVal fromDate As String, ByVal toDate As String, ByVal warning As String)
        ' Visits on 10 and 11 January exist, so the February range finds nothing only because of
        ' its dates.
        Db.Seed(93, 10, 11)
        Dim page As PageClient = Search(fromDate, toDate)
        ' The page gives exactly one warning and renders no grid; Grid returns no rows when the
        ' table id is absent.
        Assert.Equal({warning}, page.Errors())
        Assert.Empty(PageClient.Grid(page.Html, "grdPatients"))
    End Sub

    <Theory>
    <InlineData("chkReVisit=", "OP940001")>
    <InlineData("chkNewVisit=", "OP940002 OP940003")>
    <InlineData("cmbOccupation=T94A;cmbRefHospital=T94A;cmbRefDcotor=T94A", "OP940001 OP940002")>
    <InlineData("txtPatientID=940002", "OP940002")>
    <InlineData("txtPatientName=patient 94 3", "OP940003")>
    Public Sub Search_NarrowsTheVisitsByTheFilters(ByVal changes As String, ByVal expected As String)
        ' Three patients visit on 10 January. The updates mark OP940002 'R' and OP940003 'F'
        ' without a referring hospital, so the referral filters drop OP940003. The lower-case name
        ' still matches, and a bare serial finds OP940002.
        Db.Seed(94, 10, 10, 10)
        Db.Exec("UPDATE visitdetl SET vsc_first = 'R' WHERE pt_no = 'OP940002'")
        Db.Exec("UPDATE visitdetl SET vsc_first = 'F', vsc_refreqhocode = NULL WHERE pt_no = 'OP940003'")
        ' The semicolon-separated InlineData text becomes several field edits.
        Dim page As PageClient = Search("01/01/2094", "31/01/2094", changes.Split(";"c))
        Assert.Empty(page.Errors())
        Assert.Equal(expected, PatientIds(page))
    End Sub

    <Fact>
    Public Sub Paging_ShowsTheNextRowsAndTakesThePageSizeFromHidHeight()
        Db.Seed(95, Enumerable.Range(1, 12).ToArray())
        Dim page As PageClient = Search("01/01/2095", "31/01/2095")
        ' Twelve visits exceed the default page of ten rows; the count leaves out the header.
        Assert.Equal(10, PageClient.Grid(page.Html, "grdPatients").Count - 1)
        ' "Page$2" is the grid's pager argument, and the second page holds the last two visits.
        page.PostBack("grdPatients", "Page$2")
        Assert.Equal("OP950011 OP950012", PatientIds(page))

        ' A fresh search with hidHeight=5 shows five rows, so the page size comes from that hidden
        ' field.
        page = Search("01/01/2095", "31/01/2095", "hidHeight=5")
        Assert.Equal("OP950001 OP950002 OP950003 OP950004 OP950005", PatientIds(page))
    End Sub

    <Fact>
    Public Sub ColumnPicker_ShowsTheCheckedColumnsAndSearchesAgain()
        Db.Seed(96, 10)
        Dim page As PageClient = Search("01/01/2096", "31/01/2096")
        Change(page, PickerBoxes.Select(Function(box) box & "=on").Concat({"ptAge="}))
        page.PostBack("btnOK")
        Dim rows As List(Of String()) = PageClient.Grid(page.Html, "grdPatients")
        ' The headers follow the picker order without age, after the grid's serial column.
        Assert.Equal({"Sl#", "Patient ID", "Patient Name", "Visit Date", "Doctor Name", "Gender", "Policy#", "Policy Period", "Phone Number",
                      "Mobile", "Email", "Employee ID", "Occupation", "Insurance", "Appointment/Direct", "Token#", "Appointment Time",
                      "Guardian", "Consulting Room", "Speciality", "Organisation", "Ref.Hosp", "Ref.Doctor"}, rows(0))
        Assert.Equal(2, rows.Count)
        ' No empty cell means every chosen column, including the joined lists, is filled from the
        ' seeded rows.
        Assert.DoesNotContain("", rows(1))
    End Sub

    <Fact>
    Public Sub ExportToExcel_SendsEveryMatchingRowAsAnXlsAttachment()
        ' Twelve rows are more than one page of ten, so the export must not be limited to the
        ' visible page.
        Db.Seed(97, Enumerable.Range(1, 12).ToArray())
        Dim page As PageClient = Search("01/01/2097", "31/01/2097")
        page.PostBack("btnExportExcel")
        Assert.Equal("attachment", page.Response.Content.Headers.ContentDisposition.DispositionType)
        Assert.Equal("OUTPatientSearchResult.xls", page.Response.Content.Headers.ContentDisposition.FileName)
        Assert.Equal("application/vnd.ms-excel", page.Response.Content.Headers.ContentType.MediaType)
        ' Grid parses any table with the grid's id, so PatientIds reads the attachment body too.
        Assert.Equal(String.Join(" ", Enumerable.Range(1, 12).Select(Function(i) "OP97" & i.ToString("0000"))), PatientIds(page))
    End Sub

    <Fact>
    Public Sub Clear_EmptiesTheFieldsAndResetsTheLists()
        Db.Seed(98, 10)
        Dim page As PageClient = PageClient.Open()
        ' This sets every text box and list, and unchecks both visit-kind boxes.
        Change(page, {"txtPatientID=1", "txtPatientName=ABC", "txtMobile=2", "txtFrmVisit=01/01/2098", "txtToVisit=31/01/2098", "txtPhone=3",
                      "cmbSalutation=T98A", "cmbOccupation=T98A", "cmbOrganization=T98A", "cmbDoctor=T98D", "cmbPatientType=T98A",
                      "cmbSpeciality=T98A", "cmbRefDcotor=T98A", "cmbRefHospital=T98A", "chkNewVisit=", "chkReVisit="})
        page.PostBack("btnClear")
        For Each field In {"txtPatientID", "txtPatientName", "txtMobile", "txtFrmVisit", "txtToVisit", "txtPhone", "cmbSalutation", "cmbOccupation",
                           "cmbOrganization", "cmbDoctor", "cmbPatientType", "cmbSpeciality", "cmbRefDcotor", "cmbRefHospital"}
            ' An emptied list reads back as its empty-valued "--Select--" option, whether that
            ' option is marked selected or is taken as the first option.
            Assert.Equal("", page.Fields(field))
        Next
        ' Clear checks both visit-kind boxes again, so their value attributes N and R come back.
        Assert.Equal("N", page.Fields("chkNewVisit"))
        Assert.Equal("R", page.Fields("chkReVisit"))
        Assert.Empty(PageClient.Grid(page.Html, "grdPatients"))
    End Sub
End Class
