Imports System.Reflection.MethodBase
Imports System.Web.HttpContext
Imports System.IO
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Class FrontDesk_Default
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' One helper instance shared by every handler on the page. Each handler uses it to queue
    ''' client script, parse the visit dates and write the log file.
    ''' </summary>
    Dim _genFun As New GenFunction
    ''' <summary>
    ''' Checks the visit date range before any query runs. Both boxes must be filled, and once
    ''' parsed as dd/MM/yyyy the to-date must not be earlier than the from-date; for example, from
    ''' 10/03/2024 with to 05/03/2024 is rejected. Each failure focuses the box at fault and leaves
    ''' without searching.
    ''' </summary>
    Protected Sub btnPatientSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPatientSearch.Click

        ' calender() is queued before the early exits below, so the client date pickers are set up
        ' again even when validation fails.
        _genFun.RunScript(Me, "calender();", True)
        Dim FromTime As DateTime = New DateTime
        Dim ToTime As New DateTime
        If txtFrmVisit.Value = "" Then
            txtFrmVisit.Focus()
            _genFun.RunScript(Me, "ShowError('Warning','Please enter a valid from date ');", False)
            Exit Sub
        ElseIf txtToVisit.Value = "" Then
            txtToVisit.Focus()
            _genFun.RunScript(Me, "ShowError('Warning','Please enter a valid to date ');", False)

            Exit Sub
        End If
        ' FromTime and ToTime are passed in to receive the parsed dates. The return value is not
        ' checked here; OpPatientSearch parses the same boxes again and does check it.
        _genFun.ConvertToDate(txtFrmVisit.Value, FromTime, "dd/MM/yyyy")
        _genFun.ConvertToDate(txtToVisit.Value, ToTime, "dd/MM/yyyy")
        If (ToTime < FromTime) Then
            txtToVisit.Focus()
            _genFun.RunScript(Me, "ShowError('Warning','Visit from date should be less than visit to date.');", False)
            Exit Sub
        End If
        ' Starts a new search on the first page, so results never open on a page index left over
        ' from earlier results.
        grdPatients.PageIndex = 0
        _genFun.RunScript(Me, "$('#ui-datepicker-div').hide();", True)
        OpPatientSearch()
    End Sub
    ''' <summary>
    ''' Builds jQuery for the divMessage element. Empty text clears and hides it. Otherwise the text
    ''' is set as its HTML and shown, and when bAutoHide is set it fades out after a 6000 ms delay.
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        Dim sMsg As String = String.Empty
        If sMessage = "" Then
            sMsg = "$('#divMessage').html('').hide();"
        Else
            ' sMessage goes straight into a single-quoted script literal, so callers must pass
            ' text with no unescaped single quote or the generated script will not parse.
            sMsg = "$('#divMessage').html('" & sMessage & "');"
            sMsg = sMsg & "$('#divMessage').show();"
            If bAutoHide Then
                sMsg = sMsg & "$('#divMessage').delay(6000).fadeOut('slow');"
            End If
        End If
        ' The registration key joins a timestamp accurate to the second with the next Rnd value.
        ' This makes it unlikely that two blocks registered in the same second share a key and one
        ' is skipped.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(500), sMsg, True)
    End Sub
    ''' <summary>
    ''' Core search behind the search button, paging, the column chooser and the export. It builds a
    ''' WHERE fragment from the filled-in filters, fetches rows for the date range and doctor
    ''' through OutPatientBLL, binds them to both grids and switches panels by script. Rows are
    ''' fetched again on every call, so callers set PageIndex or AllowPaging before calling.
    ''' </summary>
    Private Sub OpPatientSearch()
        Dim opbo As New OutPatientBLL
        Dim doctorid As String = ""
        Dim sql As String = ""
        Dim dtSearchResult As DataTable = New DataTable
        Dim result As Boolean
        Dim fromdate As DateTime
        Dim todat As DateTime

        ' result stays True only when both dates parse. For example, a valid from-date with an
        ' empty to-date gives False, and the check after the fragment is built stops the search.
        result = _genFun.ConvertToDate(txtFrmVisit.Value, fromdate, "dd/MM/yyyy")
        result = _genFun.ConvertToDate(txtToVisit.Value, todat, "dd/MM/yyyy") And result

        ' The doctor goes to GetOutPatientFDList as its own argument, not into the sql fragment.
        ' It is an empty string when the placeholder entry is selected.
        doctorid = cmbDoctor.Value

        ' Each filled filter appends "column op value AND ". Empty boxes and placeholder
        ' selections, whose value is "", add nothing.
        Try
            If txtPatientID.Value.Trim.Length > 0 Then

                Dim ptNumberBO As New PatientBLL
                ' The entered id is normalised by PatientNumberConvert. The result is written back
                ' to the server control and also pushed to the browser field, so the user sees the
                ' value actually searched.
                txtPatientID.Value = ptNumberBO.PatientNumberConvert(txtPatientID.Value.Trim())
                _genFun.RunScript(Me, "$('#txtPatientID').val('" + txtPatientID.Value + "')", False)
                ' Doubling single quotes keeps the value inside the SQL string literal; for
                ' example, O'NEIL becomes O''NEIL.
                sql = sql & " patient.PT_NO= '" & txtPatientID.Value.Trim().Replace("'", "''") & "' AND "
            End If
            If txtPatientName.Value.Trim.Length > 0 Then

                ' Names are upper-cased and matched as a substring, so "smith" becomes LIKE
                ' '%SMITH%'.
                sql = sql & " patient.PTC_PTNAME LIKE '%" & txtPatientName.Value.Trim.ToUpper.Replace("'", "''") & "%' AND "

            End If

            If txtPhone.Value.Trim().Length > 0 Then
                ' Unlike the other text filters, phone and mobile drop single quotes entirely
                ' instead of doubling them.
                sql = sql & " patient.PTC_LOPHONE LIKE '%" & txtPhone.Value.Trim().ToUpper.Replace("'", "") & "%' AND "
            End If

            If cmbSalutation.Value.Trim.Length > 0 Then

                sql = sql & " patient.SA_CODE = '" & cmbSalutation.Value.Trim.Replace("'", "''") & "' AND "
            End If

            If txtMobile.Value.Trim.Length > 0 Then

                sql = sql & " patient.PTC_MOBILE LIKE '%" & txtMobile.Value.Trim.Replace("'", "") & "%' AND "
            End If


            If cmbPatientType.Value.Trim.Length > 0 Then
                sql = sql & "  patient.PTC_TYPE = '" & cmbPatientType.Value.Trim.Replace("'", "''") & "' AND "

            End If
            ' When both boxes are checked, or neither, no visit-type clause is added. With only
            ' one checked, rows are limited to code 'N' (new visit box) or to codes 'F' and 'R'
            ' (revisit box).
            If chkNewVisit.Checked = "True" And chkReVisit.Checked = "True" Then

            ElseIf chkNewVisit.Checked = "True" Then
                sql = sql & "  visitdetl.vsc_first in('N') AND "

            ElseIf chkReVisit.Checked = "True" Then
                sql = sql & "  visitdetl.vsc_first  in( 'F', 'R') AND "

            End If

            If cmbSpeciality.Value.Trim.Length > 0 Then
                sql = sql & "  doctor.SP_CODE = '" & cmbSpeciality.Value.Trim.Replace("'", "''") & "' AND "

            End If

            If cmbOrganization.Value.Trim.Length > 0 Then
                sql = sql & "  patient.OR_CODE = '" & cmbOrganization.Value.Trim.Replace("'", "''") & "' AND "

            End If

            If cmbOccupation.Value.Trim.Length > 0 Then
                sql = sql & " patient.OC_CODE = '" & cmbOccupation.Value.Trim.Replace("'", "''") & "' AND "
            End If
            If cmbRefHospital.Value.Trim.Length > 0 Then
                sql = sql & " VISITDETL.VSC_REFREQHOCODE = '" & cmbRefHospital.Value.Trim.Replace("'", "''") & "' AND "
            End If
            If cmbRefDcotor.Value.Trim.Length > 0 Then
                sql = sql & " VISITDETL.VSC_REFREQDOCODE = '" & cmbRefDcotor.Value.Trim.Replace("'", "''") & "' AND "
            End If

            ' Removes the trailing connector. For example, " a = '1' AND " is trimmed to "a = '1'
            ' AND", then its last four characters are cut to leave "a = '1'". With no filters
            ' filled, sql stays empty and neither branch matches.
            sql = sql.Trim
            If Microsoft.VisualBasic.Right(sql.ToUpper, 4) = " AND" Then
                sql = sql.Substring(0, sql.Length - 4)
            ElseIf Microsoft.VisualBasic.Right(sql.ToUpper, 3) = " OR" Then
                sql = sql.Substring(0, sql.Length - 3)
            End If

            ' Date failure is checked only here, after the fragment is built. Both grids are
            ' emptied so rows from an earlier search do not stay on screen.
            If Not result Then
                SearchListDiv.Visible = True
                btnDiv.Visible = False
                _genFun.RunScript(Me, "ShowError('Warning','Give atleast from date and to date criteria');", False)
                grdPatients.DataSource = Nothing
                grdPatients.DataBind()
                grddummypsearch.DataSource = Nothing
                grddummypsearch.DataBind()
                Exit Sub
            End If


            ' A null table and a table with zero rows are handled the same way: both grids are
            ' cleared, the button bar is hidden, the search panel is shown again and a warning is
            ' raised.
            dtSearchResult = opbo.GetOutPatientFDList(fromdate, todat, sql, doctorid)
            If IsNothing(dtSearchResult) Then
                grdPatients.DataSource = Nothing
                grdPatients.DataBind()
                grddummypsearch.DataSource = Nothing
                grddummypsearch.DataBind()
                btnDiv.Visible = False

                _genFun.RunScript(Me, "$('#PatientSearch').show();$('#divBtns').show();$('#ColumnDiv').hide();", True)
                _genFun.RunScript(Me, "$('#SearchListDiv').hide();", True)
                _genFun.RunScript(Me, "ShowError('Warning','No patient found in given criteria');", False)
                Exit Sub
            Else
                If dtSearchResult.Rows.Count = 0 Then
                    grdPatients.DataSource = Nothing
                    grdPatients.DataBind()
                    grddummypsearch.DataSource = Nothing
                    grddummypsearch.DataBind()
                    btnDiv.Visible = False
                    _genFun.RunScript(Me, "$('#PatientSearch').show();$('#divBtns').show();$('#ColumnDiv').hide();", True)
                    _genFun.RunScript(Me, "$('#SearchListDiv').hide();", True)

                    _genFun.RunScript(Me, "ShowError('Warning','No patient found in given criteria');", False)
                    Exit Sub
                End If
            End If
            ' hidHeight is filled on the client. Val reads its leading number, so "15" sets a page
            ' size of 15. Empty or non-numeric text gives 0, and a value of 1 is also ignored; in
            ' those cases the grid keeps its current PageSize.
            If Val(hidHeight.Value) > 1 Then
                grdPatients.PageSize = CInt(Val(hidHeight.Value))
            End If
            grdPatients.DataSource = dtSearchResult
            grdPatients.DataBind()

            ' grddummypsearch gets the same table as grdPatients. The paging handler keeps both
            ' grids on the same page index.
            grddummypsearch.DataSource = dtSearchResult
            grddummypsearch.DataBind()
            btnDiv.Visible = True
            ' Clear stays disabled while results are shown; btnClear_ServerClick enables it again.
            btnClear.Disabled = True

            _genFun.RunScript(Me, "$('#PatientSearch').hide();   $('#divBtns').hide();$('#ColumnDiv').hide();$('#divdemmy').show();  $('#imgViewSearch').show();", True)
            _genFun.RunScript(Me, "$('#SearchListDiv').show();", True)
            Exit Sub
        Catch ex As Exception
            ' The exception is not rethrown. It is logged with the method name and raw URL, and
            ' the user sees only a generic warning.
            dtSearchResult.Dispose()
            _genFun.AddToLogFile("Method : " & GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','Failed to search op visits');", False)
            Exit Sub
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Returns the page to its starting search state. It hides results, empties both grids and
    ''' blanks the text boxes. Each dropdown goes to index 0, the empty-valued placeholder added in
    ''' Page_Load. Both visit boxes are checked, so no visit-type filter applies.
    ''' </summary>
    Protected Sub btnClear_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.ServerClick
        _genFun.RunScript(Me, "$('#SearchListDiv').hide();$('#divdemmy').hide();", True)
        grddummypsearch.DataSource = Nothing
        grddummypsearch.DataBind()
        grdPatients.DataSource = Nothing
        grdPatients.DataBind()

        txtPatientID.Value = ""
        txtPatientName.Value = ""
        txtMobile.Value = ""
        txtFrmVisit.Value = ""
        txtToVisit.Value = ""
        txtPhone.Value = ""
        cmbSalutation.SelectedIndex = 0
        cmbOccupation.SelectedIndex = 0
        cmbOrganization.SelectedIndex = 0
        cmbDoctor.SelectedIndex = 0
        cmbPatientType.SelectedIndex = 0
        cmbSpeciality.SelectedIndex = 0
        chkReVisit.Checked = True
        chkNewVisit.Checked = True
        cmbRefDcotor.SelectedIndex = 0
        cmbRefHospital.SelectedIndex = 0
        _genFun.RunScript(Me, "calender();", True)
        txtPatientID.Focus()
        btnClear.Disabled = False
        _genFun.RunScript(Me, " $('#DivPatInfo').fadeOut(1000);", False)
        Exit Sub
    End Sub

    ''' <summary>
    ''' On the first request, each filter dropdown is filled from its business object and given a
    ''' "--Select--" entry with an empty value at index 0. That empty value is what OpPatientSearch
    ''' treats as no filter. Postbacks skip this loading, so the lists must carry over from the
    ''' first render.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Not IsPostBack Then
            txtPatientID.Focus()
            _genFun.RunScript(Me, "$('#imgViewSearch').hide();", True)

            Dim dt As DataTable
            Dim dtOrganisation As DataTable
            Dim dtOccupation As DataTable
            Dim dtpationtype As DataTable
            Dim doctorbo As DoctorBLL
            Dim ophistroyBO As PatientHistoryBLL
            Dim registrationBO As RegistrationBLL

            Dim salutationBO As New SalutationBLL
            Dim settingbo As New SettingsBLL
            ophistroyBO = New PatientHistoryBLL
            doctorbo = New DoctorBLL
            Dim specialityBO As New SpecialityBLL
            registrationBO = New RegistrationBLL
            ' This one ListItem instance is inserted into every dropdown below. Its "" value makes
            ' the matching filter in OpPatientSearch add no clause.
            Dim oListItem As New ListItem("--Select--", "")

            dt = salutationBO.RetrieveAsDt()
            cmbSalutation.DataSource = dt
            cmbSalutation.DataTextField = "SaAlias"
            cmbSalutation.DataValueField = "SaCode"
            cmbSalutation.DataBind()
            cmbSalutation.Items.Insert(0, oListItem)


            dtOrganisation = settingbo.GetOrganisation("")
            cmbOrganization.DataSource = dtOrganisation
            cmbOrganization.DataTextField = "Organisation"
            cmbOrganization.DataValueField = "OrganisationCode"
            cmbOrganization.DataBind()
            cmbOrganization.Items.Insert(0, oListItem)

            dtOccupation = ophistroyBO.GetOccupations("")
            cmbOccupation.DataSource = dtOccupation
            cmbOccupation.DataTextField = "OccupationName"
            cmbOccupation.DataValueField = "OccupationCode"
            cmbOccupation.DataBind()
            cmbOccupation.Items.Insert(0, oListItem)

            dtpationtype = settingbo.Getpatienttype("", "")
            cmbPatientType.DataSource = dtpationtype
            cmbPatientType.DataTextField = "PTC_DESC"
            cmbPatientType.DataValueField = "PTC_TYPE"
            cmbPatientType.DataBind()
            cmbPatientType.Items.Insert(0, oListItem)

            ' dtpationtype and dtOccupation are reused for unrelated tables. Each table is bound
            ' before the variable is reassigned, so every list gets its own data.
            dtpationtype = doctorbo.GetDatatable("", "", "", "")
            cmbDoctor.DataSource = dtpationtype
            cmbDoctor.DataTextField = "DocName"
            cmbDoctor.DataValueField = "DoCode"
            cmbDoctor.DataBind()
            cmbDoctor.Items.Insert(0, oListItem)

            dtOccupation = specialityBO.RetrieveAsDt()
            cmbSpeciality.DataSource = dtOccupation
            cmbSpeciality.DataTextField = "SpName"
            cmbSpeciality.DataValueField = "SpCode"
            cmbSpeciality.DataBind()
            cmbSpeciality.Items.Insert(0, oListItem)

            dtpationtype = registrationBO.Getrefhospital("")

            cmbRefHospital.DataSource = dtpationtype
            cmbRefHospital.DataTextField = "RHC_DESC"
            cmbRefHospital.DataValueField = "RH_CODE"
            cmbRefHospital.DataBind()
            cmbRefHospital.Items.Insert(0, oListItem)


            dtpationtype = registrationBO.GetrefDoctor("", "", "")
            cmbRefDcotor.DataSource = dtpationtype
            cmbRefDcotor.DataTextField = "DOC_NAME"
            cmbRefDcotor.DataValueField = "DO_CODE"
            cmbRefDcotor.DataBind()
            cmbRefDcotor.Items.Insert(0, oListItem)
            _genFun.RunScript(Me, "calender();", True)
        End If
        ' Runs on every request, postbacks included. On the first load, calender() is therefore
        ' queued twice, once by the call above as well.
        _genFun.RunScript(Me, "calender();", True)
    End Sub

    ''' <summary>
    ''' Rows are not kept between requests, so paging reruns the full search. Both grids get the new
    ''' index first, so the rebinding shows the same page in each.
    ''' </summary>
    Protected Sub grdPatients_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) Handles grdPatients.PageIndexChanging
        grdPatients.PageIndex = e.NewPageIndex
        grddummypsearch.PageIndex = e.NewPageIndex
        OpPatientSearch()
    End Sub

    ''' <summary>
    ''' Applies the column chooser. Each check box shows or hides one grdPatients column, indices 1
    ''' to 23 in order (ptid is 1, chkRefDoctor is 23); column 0 is never changed. Failures are only
    ''' logged, with no message to the user.
    ''' </summary>
    Protected Sub btnOK_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.ServerClick
        Try



            If (ptid.Checked = True) Then
                grdPatients.Columns(1).Visible = True
            Else
                grdPatients.Columns(1).Visible = False
            End If
            If (ptName.Checked = True) Then
                grdPatients.Columns(2).Visible = True
            Else
                grdPatients.Columns(2).Visible = False
            End If
            If (ptvisitDate.Checked = True) Then
                grdPatients.Columns(3).Visible = True
            Else
                grdPatients.Columns(3).Visible = False
            End If
            If (ptDoctor.Checked = True) Then
                grdPatients.Columns(4).Visible = True
            Else
                grdPatients.Columns(4).Visible = False
            End If
            If (ptGender.Checked = True) Then
                grdPatients.Columns(5).Visible = True
            Else
                grdPatients.Columns(5).Visible = False
            End If
            If (ptAge.Checked = True) Then
                grdPatients.Columns(6).Visible = True
            Else
                grdPatients.Columns(6).Visible = False
            End If
            If (ptPolicy.Checked = True) Then
                grdPatients.Columns(7).Visible = True
            Else
                grdPatients.Columns(7).Visible = False
            End If
            If (ptPoPeriod.Checked = True) Then
                grdPatients.Columns(8).Visible = True
            Else
                grdPatients.Columns(8).Visible = False
            End If
            If (ptPhone.Checked = True) Then
                grdPatients.Columns(9).Visible = True
            Else
                grdPatients.Columns(9).Visible = False
            End If
            If (ptMobile.Checked = True) Then
                grdPatients.Columns(10).Visible = True
            Else
                grdPatients.Columns(10).Visible = False
            End If
            If (ptEmail.Checked = True) Then
                grdPatients.Columns(11).Visible = True
            Else
                grdPatients.Columns(11).Visible = False
            End If
            If (ptEId.Checked = True) Then
                grdPatients.Columns(12).Visible = True
            Else
                grdPatients.Columns(12).Visible = False
            End If
            If (ptOccu.Checked = True) Then
                grdPatients.Columns(13).Visible = True
            Else
                grdPatients.Columns(13).Visible = False
            End If
            If (ptInsur.Checked = True) Then
                grdPatients.Columns(14).Visible = True
            Else
                grdPatients.Columns(14).Visible = False
            End If
            If (ptAORD.Checked = True) Then
                grdPatients.Columns(15).Visible = True
            Else
                grdPatients.Columns(15).Visible = False
            End If
            If (ptToken.Checked = True) Then
                grdPatients.Columns(16).Visible = True
            Else
                grdPatients.Columns(16).Visible = False
            End If
            If (ptApTime.Checked = True) Then
                grdPatients.Columns(17).Visible = True
            Else
                grdPatients.Columns(17).Visible = False
            End If
            If (chkGuardian.Checked = True) Then
                grdPatients.Columns(18).Visible = True
            Else
                grdPatients.Columns(18).Visible = False
            End If
            If (chkDrRoom.Checked = True) Then
                grdPatients.Columns(19).Visible = True
            Else
                grdPatients.Columns(19).Visible = False
            End If
            If (chkSpeciality.Checked = True) Then
                grdPatients.Columns(20).Visible = True
            Else
                grdPatients.Columns(20).Visible = False
            End If
            If (chkOrganisation.Checked = True) Then
                grdPatients.Columns(21).Visible = True
            Else
                grdPatients.Columns(21).Visible = False
            End If
            If (chkRefHospital.Checked = True) Then
                grdPatients.Columns(22).Visible = True
            Else
                grdPatients.Columns(22).Visible = False
            End If
            If (chkRefDoctor.Checked = True) Then
                grdPatients.Columns(23).Visible = True
            Else
                grdPatients.Columns(23).Visible = False
            End If

            ' Clears any message shown, then runs the search again so the grid is bound with the
            ' new column set.
            ShowMessage("", True)
            OpPatientSearch()




        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Sends grdPatients to the browser as an Excel download. The response is cleared and given
    ''' attachment headers, paging is turned off so the search binds every matching row on one page,
    ''' and the grid is restyled and rendered as HTML into the response.
    ''' </summary>
    Protected Sub btnExportExcel_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnExportExcel.ServerClick

        Try
            Response.Clear()
            Response.Buffer = True
            Response.AddHeader("content-disposition", "attachment;filename=OUTPatientSearchResult.xls")
            Response.Charset = ""
            Response.ContentType = "application/vnd.ms-excel"
            Dim sw As New StringWriter()
            Dim hw As New HtmlTextWriter(sw)
            ' Must come before OpPatientSearch, because binding happens there; with paging still
            ' on, only the current page of rows would be written.
            grdPatients.AllowPaging = False

            OpPatientSearch()

            grdPatients.AlternatingRowStyle.BackColor = Drawing.Color.White
            grdPatients.AlternatingRowStyle.BorderStyle = WebControls.BorderStyle.Solid
            grdPatients.AlternatingRowStyle.BorderColor = System.Drawing.Color.FromName("#CCC")
            grdPatients.RowStyle.BorderStyle = WebControls.BorderStyle.Solid
            grdPatients.RowStyle.BorderColor = System.Drawing.Color.FromName("#CCC")
            grdPatients.EditRowStyle.BackColor = System.Drawing.Color.FromName("#2461BF")
            grdPatients.FooterStyle.BackColor = System.Drawing.Color.FromName("#5A9DC5")
            grdPatients.FooterStyle.Font.Bold = True
            grdPatients.FooterStyle.ForeColor = System.Drawing.Color.White

            grdPatients.HeaderStyle.BackColor = System.Drawing.Color.FromName("#5A9DC5")
            grdPatients.HeaderStyle.Font.Bold = True
            grdPatients.HeaderStyle.ForeColor = System.Drawing.Color.White

            grdPatients.PagerStyle.BackColor = System.Drawing.Color.FromName("#2461BF")
            grdPatients.PagerStyle.HorizontalAlign = HorizontalAlign.Center
            grdPatients.PagerStyle.ForeColor = System.Drawing.Color.White
            grdPatients.RowStyle.BackColor = System.Drawing.Color.FromName("#EFF3FB")

            ' Renders the grid outside the page's normal render pass. The empty
            ' VerifyRenderingInServerForm override below stops ASP.NET from rejecting a control
            ' rendered outside a server form.
            grdPatients.RenderControl(hw)
            Response.Output.Write(sw.ToString())
            Response.Flush()
            ' Response.End finishes the request by raising ThreadAbortException. The empty catch
            ' below absorbs it, so a successful export is not logged as an error.
            Response.End()
        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception

            _genFun.AddToLogFile("Method : " & GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' An empty body turns off the page's check that server controls render inside a runat=server
    ''' form, and the export rendering relies on this.
    ''' </summary>
    Public Overrides Sub VerifyRenderingInServerForm(ByVal control As Control)
    End Sub

End Class
