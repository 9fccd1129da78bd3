Imports Cylaza.Sysatro.CAS.Domain
Imports System.IO
Imports System.Data
Imports System.Web
Imports System.Web.UI

Partial Class FrontDesk_DoctorsList
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' One GenFunction instance shared by every handler on the page, used to queue client scripts
    ''' and to write log entries.
    ''' </summary>
    Private _genFunction As New GenFunction
    ''' <summary>
    ''' Submit button click event for serching doctor
    ''' </summary>
    Protected Sub btnDoctorSearch_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDoctorSearch.Click
        ' A search needs at least one criterion; VB's And does not short-circuit, so all three
        ' controls are trimmed and checked even when the first one already has a value.
        If cmbSpeciality.Value.Trim.Length = 0 And txtDocName.Value.Trim.Length = 0 And cmbDepartment.SelectedValue.Trim.Length = 0 Then
            _genFunction.RunScript(Me, "ShowError('Warning','Please enter atleast one criteria');", False)
            _genFunction.RunScript(Me, "  $('#SearchListGridDiv').hide();$('#divdemmy').hide();", False)
            txtDocName.Focus()
        Else
            ' A new search starts on the first page instead of keeping the page index from the
            ' previous result set.
            Me.grdDoctorsSearch.PageIndex = 0
            Call DoctorSearch()
        End If
    End Sub

    ''' <summary>
    ''' Close button clicking
    ''' </summary>
    Protected Sub btnexit_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.ServerClick
        _genFunction.RunScript(Me, "$('#SearchListGridDiv').hide();", True)
        Me.grdDoctorsSearch.DataSource = Nothing
        Me.grdDoctorsSearch.DataBind()
        Me.txtDocName.Value = ""
        ' Index 0 is the "--Select--" placeholder inserted at load, whose empty value means no
        ' filter.
        Me.cmbDepartment.SelectedIndex = 0
        Me.cmbSpeciality.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Showing messages using javascript
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        ' An empty message clears and hides the message div; otherwise the div shows the text, and
        ' when bAutoHide is set it fades out after 6000 ms.
        Dim sScriptMsg As String = IIf(sMessage = "", "$('#divMessage').html('').hide();",
                    "$('#divMessage').html('" & sMessage & "');$('#divMessage').show();" &
                        IIf(bAutoHide, "$('#divMessage').delay(6000).fadeOut('slow');", ""))
        ' The script key combines the time to the second with a random number, so several calls in
        ' one request get distinct keys and each script block is registered.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(500)), sScriptMsg, True)
    End Sub

    ''' <summary>
    ''' Searching doctors based on given criterias
    ''' </summary>
    Private Sub DoctorSearch()
        Dim docBll As New DoctorBLL
        ' Each optional criterion adds a clause ending in " AND ", and the trailing connector is
        ' stripped after all clauses are added.
        Dim whereString As String = ""
        Dim dt As New DataTable
        Dim genfuncObj As New GenFunction
        Dim objPatBll As New PatientBLL
        Try
            If txtDocName.Value.Trim.Length > 0 Then
                ' The name is uppercased, its single quotes are doubled and it is wrapped in % for
                ' a substring match, so O'Brien becomes " DOC_NAME LIKE '%O''BRIEN%' AND ".
                whereString += " DOC_NAME LIKE '%" & Me.txtDocName.Value.Trim.ToUpper().Replace("'", "''") & "%' AND "
            End If

            If Me.cmbDepartment.SelectedValue.Trim.Length > 0 Then
                whereString += "  B.DP_CODE = '" & Me.cmbDepartment.SelectedValue.Trim.Replace("'", "''") & "' AND "
            End If
            If Me.cmbSpeciality.Value.Trim.Length > 0 Then
                whereString += " A.SP_CODE = '" & Me.cmbSpeciality.Value.Trim.Replace("'", "''") & "' AND "
            End If
            ' Trimming removes the final space, so the string ends in " AND". For example, "
            ' A.SP_CODE = 'X' AND " becomes "A.SP_CODE = 'X' AND", and removing its last 4
            ' characters leaves "A.SP_CODE = 'X'".
            whereString = whereString.Trim
            If Strings.Right(whereString.ToUpper, 4) = " AND" Then
                whereString = whereString.Substring(0, (whereString.Length - 4))
            ElseIf Strings.Right(whereString.ToUpper, 3) = " OR" Then
                whereString = whereString.Substring(0, (whereString.Length - 3))
            End If
            Dim newColumn As New DataColumn
            ' The criteria are read from the form controls on every call, so paging and export
            ' repeat the search with whatever the form currently holds.
            dt = docBll.GetDatatable(whereString, "", "", "")
            ' A Nothing result is handled before Rows is read. It clears both grids and warns the
            ' user, just like the zero-row case below.
            If IsNothing(dt) Then
                Me.grdDoctorsSearch.DataSource = Nothing
                Me.grdDoctorsSearch.DataBind()
                grdDocSearchDummy.DataSource = Nothing
                grdDocSearchDummy.DataBind()
                _genFunction.RunScript(Me, "$('#PatientSearch').show();$('#divdemmy').hide();", True)
                _genFunction.RunScript(Me, "$('#SearchListGridDiv').hide();", True)
                _genFunction.RunScript(Me, "ShowError('Warning','No doctors found in given criteria');", False)
                Exit Sub
            End If
            If dt.Rows.Count = 0 Then
                Me.grdDoctorsSearch.DataSource = Nothing
                Me.grdDoctorsSearch.DataBind()
                grdDocSearchDummy.DataSource = Nothing
                grdDocSearchDummy.DataBind()
                _genFunction.RunScript(Me, "$('#PatientSearch').show();$('#divdemmy').hide();", True)
                _genFunction.RunScript(Me, "$('#SearchListGridDiv').hide();", True)
                _genFunction.RunScript(Me, "ShowError('Warning','No doctors found in given criteria');", False)
            Else
                ' hidHeight holds a row count set on the client. Val gives 0 for text that is not
                ' numeric, and CInt rounds, so "12.7" becomes 13. The page size is only overridden
                ' when the value is above 1.
                Dim nNoOfRows As Integer = CInt(Val(Me.hidHeight.Value))
                If (nNoOfRows > 1) Then
                    Me.grdDoctorsSearch.PageSize = nNoOfRows
                End If
                Me.grdDoctorsSearch.DataSource = dt
                Me.grdDoctorsSearch.DataBind()

                ' The second grid is bound to the same table as the main grid.
                grdDocSearchDummy.DataSource = dt
                grdDocSearchDummy.DataBind()
                _genFunction.RunScript(Me, "$('#SearchListGridDiv').show();$('#divdemmy').show();", True)
            End If
        Catch ex As Exception
            ' Exceptions are logged with the method name and the request URL, and the user sees a
            ' generic warning.
            dt.Dispose()
            genfuncObj.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            genfuncObj.RunScript(Me, "ShowError('Warning','Failed to search doctors');", False)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing search form
    ''' </summary>
    Protected Sub btnClear_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.ServerClick
        ' Clears the form like the exit handler does, and also empties the second grid, returns
        ' focus to the name box and fades out the patient info panel.
        _genFunction.RunScript(Me, "$('#SearchListGridDiv').hide();$('#divdemmy').hide();", True)
        Me.grdDocSearchDummy.DataSource = Nothing
        Me.grdDocSearchDummy.DataBind()

        Me.grdDoctorsSearch.DataSource = Nothing
        Me.grdDoctorsSearch.DataBind()
        Me.txtDocName.Value = ""
        Me.cmbDepartment.SelectedIndex = 0
        Me.cmbSpeciality.SelectedIndex = 0
        Me.txtDocName.Focus()
        _genFunction.RunScript(Me, " $('#DivPatInfo').fadeOut(1000);", False)
    End Sub

    ''' <summary>
    ''' Browsing page load
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        ' The lists are loaded only on the first request; on postbacks their items come back from
        ' view state.
        If Not IsPostBack Then
            Me.txtDocName.Focus()
            Dim salBll As New SalutationBLL
            Dim setBll As New SettingsBLL
            Dim patientHistoryObj As New PatientHistoryBLL
            Dim docBll As New DoctorBLL
            Dim SpBll As New SpecialityBLL
            Dim Item As New System.Web.UI.WebControls.ListItem("--Select--", "")
            Dim dt As New DataTable
            dt = setBll.GetDoctorDepartment()
            If Not IsNothing(dt) Then
                If dt.Rows.Count > 0 Then
                    ' Only departments with status 'Y' are kept. If none have that status, the
                    ' full unfiltered table is bound.
                    If dt.Select("DPC_STATUS='Y'").Count > 0 Then
                        dt = dt.Select("DPC_STATUS='Y'").CopyToDataTable
                    End If
                End If
            End If
            Me.cmbDepartment.DataSource = dt
            Me.cmbDepartment.DataTextField = "DPC_DESC"
            Me.cmbDepartment.DataValueField = "DP_CODE"
            Me.cmbDepartment.DataBind()
            ' The placeholder is inserted after DataBind, because binding replaces the items; its
            ' empty value counts as no department.
            Me.cmbDepartment.Items.Insert(0, Item)

            Me.ViewState("Departments") = dt

            dt = SpBll.RetrieveAsDt
            ' The speciality table is kept in view state so ChangeSpeciality can filter it on
            ' later postbacks without fetching it again.
            Me.ViewState("Specialities") = dt

            ' No department is selected yet, so the first call binds every speciality.
            ChangeSpeciality()

        End If
    End Sub

    ''' <summary>
    ''' Page Index Changing
    ''' </summary>
    Protected Sub grdDoctorsSearch_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdDoctorsSearch.PageIndexChanging

        ' The grid's data is not kept between requests, so the search runs again for the new page
        ' index.
        Me.grdDoctorsSearch.PageIndex = e.NewPageIndex
        DoctorSearch()

    End Sub

    ''' <summary>
    ''' Exporting to excel
    ''' </summary>
    Protected Sub btnExportExcel_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportExcel.ServerClick
        Try
            Response.Clear()
            Response.Buffer = True
            ' The grid's rendered HTML is sent as a downloaded .xls attachment, in place of the
            ' normal page.
            Response.AddHeader("content-disposition", "attachment;filename=DoctorSearchResult.xls")
            Response.Charset = ""
            Response.ContentType = "application/vnd.ms-excel"
            Dim sw As New StringWriter()
            Dim hw As New HtmlTextWriter(sw)
            ' Paging is turned off before the rebind so that every matching row is rendered, not
            ' just the current page.
            grdDoctorsSearch.AllowPaging = False
            DoctorSearch()

            ' Rendering a grid outside a server form normally throws; the
            ' VerifyRenderingInServerForm override below removes that check.
            grdDoctorsSearch.RenderControl(hw)
            Response.Output.Write(sw.ToString())
            Response.Flush()
            ' Suppressing content and completing the request stops the page's own markup from
            ' being written after the grid HTML.
            Response.SuppressContent = True
            HttpContext.Current.ApplicationInstance.CompleteRequest()
        Catch ex As Exception
            Response.ClearHeaders()
            Response.Clear()
            _genFunction.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFunction.RunScript(Me, "ShowError('Warning','Failed to export doctors');", False)
        End Try
    End Sub

    ''' <summary>
    ''' This empty override disables the base check that a control is rendered inside a server form,
    ''' which the export's RenderControl call depends on.
    ''' </summary>
    Public Overrides Sub VerifyRenderingInServerForm(control As Control)
    End Sub

    ''' <summary>
    ''' Changing speciality when changing department
    ''' </summary>
    Private Sub ChangeSpeciality()
        Try
            Dim Item As New System.Web.UI.WebControls.ListItem("--Select--", "")
            Dim allSpecialities As New DataTable
            Dim filterSpecialities As New DataTable
            Dim filterString As String

            ' The table comes from view state filled in Page_Load. If it is missing, the Select
            ' call throws, and the exception is logged and not shown to the user.
            allSpecialities = Me.ViewState("Specialities")
            filterSpecialities = New DataTable
            filterString = Me.cmbDepartment.SelectedValue.Trim

            If filterString.Length > 0 Then
                ' The selected department code goes into a DataTable filter expression. When no
                ' speciality matches it, filterSpecialities stays an empty table, so the list
                ' shows only the placeholder.
                If allSpecialities.Select("DP_CODE='" & filterString & "'").Count > 0 Then
                    filterSpecialities = allSpecialities.Select("DP_CODE='" & filterString & "'").CopyToDataTable
                End If
            Else
                ' With no department selected, the full cached table is used as it is.
                filterSpecialities = allSpecialities
            End If

            If filterSpecialities.Rows.Count > 0 Then
                Me.cmbSpeciality.DataSource = filterSpecialities
                ' The list shows SpName and takes SpCode as its value; DoctorSearch puts that
                ' value into the A.SP_CODE clause.
                Me.cmbSpeciality.DataTextField = "SpName"
                Me.cmbSpeciality.DataValueField = "SpCode"
                Me.cmbSpeciality.DataBind()
            Else
                Me.cmbSpeciality.DataSource = New DataTable
                Me.cmbSpeciality.DataBind()
            End If

            ' The placeholder goes in after binding, because DataBind replaces all existing items.
            cmbSpeciality.Items.Insert(0, Item)
        Catch ex As Exception
            _genFunction.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Department changing
    ''' </summary>
    Protected Sub cmbDepartment_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDepartment.SelectedIndexChanged
        ' The speciality list is rebuilt from the cached table, narrowed to the newly selected
        ' department.
        ChangeSpeciality()
    End Sub

End Class
