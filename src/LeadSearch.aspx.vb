' Searches lead records by patient number, patient name, lead date and enquiry source, and shows
' the matches in a paged grid. Each request first loads hospital settings in Page_Load. The search
' button and the grid's paging event both lead to SearchLead, which builds a SQL filter string
' from the filled fields and passes it to the lead business layer. Clear empties the inputs and
' the grid, and client-side warnings, date setup and focus are queued through RunScript.
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Globalization
Imports System.Data
Public Class LeadSearch
    Inherits System.Web.UI.Page
    Dim _Criteria As New Criteria()
    Dim decimalCount As Integer
    Dim _HospitalDto As New HospitalDto
    Dim _HospitalBll As New HospitalBLL
    Dim _genFun As New GenFunction

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _genFun.CheckSession()
        ' Takes the first hospital returned for an empty criteria object; an empty result would
        ' fail here on every request.
        _HospitalDto = _HospitalBll.Retrieve(_Criteria)(0)
        decimalCount = _HospitalDto.HospitalDecimal
        If IsPostBack = False Then
            txtPatientID.Focus()
        End If
    End Sub

    Protected Sub btnClear_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.ServerClick
        txtPatientID.Value = ""
        txtLeaddate.Value = ""
        txtPatientName.Value = ""
        grdPatients.DataSource = Nothing
        grdPatients.DataBind()
        RunScript("dateload(); $('#txtPatientID').focus();")
    End Sub

    Private Sub RunScript(ByVal Script As String)
        ' The key joins the current second with a random number, so two scripts queued in the same
        ' request, as in the no-criteria branch, get distinct keys and both register.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), (DateTime.Now.ToString("yyyyMMddHHmmss") + CStr(Rnd(1500))), Script, True)
    End Sub

    Protected Sub btnPatientSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPatientSearch.Click
        ' A new search starts on page one, since the old index may exceed the new result's page
        ' count.
        grdPatients.PageIndex = 0
        SearchLead()
    End Sub

    Private Sub SearchLead()
        Dim Leadmang As New LeadManagementBLL
        Dim _PatBll As New PatientBLL
        Dim strCriteria As String = ""
        Dim Leaddate As DateTime
        ' Picking only an enquiry source other than "0" also passes this check, leaving just the
        ' hospital filter.
        If txtPatientID.Value.Trim <> "" Or txtPatientName.Value.Trim <> "" Or txtLeaddate.Value <> "" Or cmbEnqFr.SelectedValue <> "0" Then
            ' Every search is limited to the session's hospital code; a missing code becomes an
            ' empty string.
            strCriteria = " MKLEAD.LDC_MHCODE ='" & IIf(Session("HoCode") <> Nothing, Session("HoCode"), "") & "'"
            ' The patient number filters LDC_PTNO for source "P" and ENC_REFPTNO for "O"; for any
            ' other source it is ignored. The normalized number is written back to the textbox.
            If txtPatientID.Value.Trim <> "" And cmbEnqFr.SelectedValue = "P" Then
                Dim ptNo = _PatBll.PatientNumberConvert(txtPatientID.Value.Trim())
                txtPatientID.Value = ptNo
                strCriteria &= " and MKLEAD.LDC_PTNO = '" & ptNo.Replace("'", "''") & "'"
            End If

            If txtPatientID.Value.Trim <> "" And cmbEnqFr.SelectedValue = "O" Then
                Dim ptNo = _PatBll.PatientNumberConvert(txtPatientID.Value.Trim())
                txtPatientID.Value = ptNo
                strCriteria &= " and MKLEAD.ENC_REFPTNO = '" & ptNo.Replace("'", "''") & "'"
            End If


            If txtPatientName.Value.Trim <> "" Then
                ' Case-insensitive substring match on the trimmed name, with single quotes
                ' doubled.
                strCriteria &= " and  lower(trim(MKLEAD.LDC_PTNAME)) like '%" & txtPatientName.Value.Trim.ToLower.Replace("'", "''") & "%'"
            End If

            If txtLeaddate.Value <> "" Then
                ' An unparseable date shows a warning and stops before querying, leaving the grid
                ' as it was.
                If _genFun.ConvertToDate(txtLeaddate.Value, Leaddate, "dd/MM/yyyy") = False Then
                    RunScript("ShowError('Warning','Enter valid Lead date ')")
                    txtLeaddate.Focus()
                    Exit Sub
                Else
                    ' The two bounds span the whole day, from 00:00:00 to 23:59:59 of the entered
                    ' date.
                    strCriteria &= " and MKLEAD.LDD_DATE between to_date('" & Leaddate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " 00:00:00',  'dd/MM/yyyy hh24:mi:ss')"
                    strCriteria &= " and to_date('" & Leaddate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " 23:59:59',  'dd/MM/yyyy hh24:mi:ss')  "
                End If
            End If

            Dim LeadDT As DataTable = Leadmang.LeadeSearch(strCriteria)

            If LeadDT.Rows.Count > 0 Then
                ' A client-supplied page size is used only when it is greater than 1.
                If Val(hidHeight.Value) > 1 Then
                    grdPatients.PageSize = Val(hidHeight.Value)
                End If
                grdPatients.DataSource = LeadDT
                grdPatients.DataBind()
            Else
                grdPatients.DataSource = Nothing
                grdPatients.DataBind()
                RunScript("ShowError('Warning','Could not find such Lead')")
                txtPatientID.Focus()
            End If

            RunScript("dateload();")
        Else
            grdPatients.DataSource = Nothing
            grdPatients.DataBind()
            RunScript("ShowError('Warning','Please enter at least one criteria')")
            RunScript("dateload(); $('#txtPatientID').focus();")
            Exit Sub
        End If
    End Sub

    Protected Sub grdPatients_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdPatients.PageIndexChanging
        ' Paging re-runs the full query with the current inputs, because the result is not kept
        ' between postbacks.
        grdPatients.PageIndex = e.NewPageIndex
        SearchLead()
    End Sub

    Protected Sub grdPatients_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles grdPatients.RowDataBound

    End Sub

End Class
