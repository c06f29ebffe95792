Imports System.Data
Imports System.Linq
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Partial Class BloodBank_REorPendingScreening
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Runs on every request, but only the first load fills the page. It binds the lists, sets the
    ''' default technician and copies query-string values into fields. When rack code, rack name and
    ''' bag code all arrive, it looks up that bag and passes its details to the client script.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If (Not Page.IsPostBack) Then
            ' Runs before the query-string values are applied, so the checkbox lists, today's date
            ' and the hemoglobin limits are in place first.
            InitializeInfo()

            Dim dtTechnician As New DataTable
            Dim blo As New BloodBankBLL
            ' Only the first row for the session user code is used. If no row comes back, the
            ' technician fields stay blank and validateData rejects the save until a technician is
            ' entered.
            dtTechnician = blo.GetDefaultLabTechnician(Trim(Session("UserCode")))
            If dtTechnician.Rows.Count > 0 Then
                txtTechnician.Value = Trim(dtTechnician.Rows(0)("LTC_DESC"))
                ' The default name is kept in data-Name so that clear() can put it back after a
                ' save.
                txtTechnician.Attributes.Add("data-Name", Trim(dtTechnician.Rows(0)("LTC_DESC")))
                hidTechnician.Value = Trim(dtTechnician.Rows(0)("LT_CODE"))
            End If

            ' The category is set twice: on the server, and by a ready-time script that targets
            ' the element id DRPcategory. JavaScriptStringEncode keeps quotes or backslashes in
            ' the value from ending the single-quoted literal.
            If Len(Request("ScreenType")) > 0 Then
                RunScript("$('#DRPcategory').val('" & HttpUtility.JavaScriptStringEncode(Request("ScreenType")) & "');", True)
                DRPcategory.SelectedValue = Request("ScreenType")
            End If


            Dim rackCode As String = ""
            Dim rackname As String = ""
            Dim bagCode As String = ""
            ' The rack code goes only to the hidden hidRackNo and the rack name only to the
            ' visible txtRackNo, both on the client. The local variables carry the values to the
            ' bag lookup below.
            If Len(Request("rackCode")) > 0 Then
                RunScript("$('#hidRackNo').val('" & HttpUtility.JavaScriptStringEncode(Request("rackCode")) & "');", True)
                rackCode = Request("rackCode")
            End If

            If Len(Request("rackname")) > 0 Then
                RunScript("$('#txtRackNo').val('" & HttpUtility.JavaScriptStringEncode(Request("rackname")) & "');", True)
                rackname = Request("rackname")
            End If

            If Len(Request("BagCode")) > 0 Then
                RunScript("$('#txtBagNO').val('" & HttpUtility.JavaScriptStringEncode(Request("BagCode")) & "');", True)
                RunScript("$('#hidBagNo').val('" & HttpUtility.JavaScriptStringEncode(Request("BagCode")) & "');", True)
                bagCode = Request("BagCode")
            End If

            Dim dtBag As New DataTable
            Dim dtScreenings As New DataTable
            Dim objBB As New BloodBankBLL
            ' The lookup needs all three values. If any is missing, dtBag stays a new empty table
            ' and the block below is skipped. For example, with rackCode and rackname given but no
            ' BagCode, nothing is looked up.
            If Len(rackCode) > 0 And Len(rackname) > 0 And Len(bagCode) > 0 Then
                ' The category filter is the value just set from ScreenType. If ScreenType was
                ' absent, it is whatever the dropdown holds by default.
                dtBag = objBB.RePendingScreeingBags(rackCode, DRPcategory.SelectedValue, "", Trim(Session("HoCode")), bagCode, "", "", "", "", "", "")
            End If

            If dtBag.Rows.Count > 0 Then
                Dim lastBagSummary As String = "Not Available"
                ' The count covers every returned row, but the date comes from row 0 only. That is
                ' the last screening only if the query returns rows newest first.
                dtScreenings = objBB.LastbagSummary(bagCode, Trim(Session("HoCode")))
                If dtScreenings.Rows.Count > 0 Then
                    lastBagSummary = "Total Screening(s) : " & dtScreenings.Rows.Count.ToString & "<br><br>" & "Last Screen Date : " & dtScreenings.Rows(0)("LastSCreenDate").ToString
                End If
                ' DBNull is tested first because comparing it to "H" would throw. Hold is
                ' pre-checked only when the status is exactly "H".
                If Not IsDBNull(dtBag.Rows(0)("ISSUESTATUS")) Then
                    If dtBag.Rows(0)("ISSUESTATUS") = "H" Then
                        chkHold.Checked = True
                        txtHoldReason.Value = dtBag.Rows(0)("BCSD_REMARKS").ToString
                    End If
                End If

                ' The first bag row's fields are passed in a fixed order that InsertScreeingBags
                ' must match. Every field is encoded except lastBagSummary, which carries its own
                ' <br> markup.
                RunScript("InsertScreeingBags('" & HttpUtility.JavaScriptStringEncode(dtBag.Rows(0)("BagNo").ToString) & "','" & _
                          HttpUtility.JavaScriptStringEncode(dtBag.Rows(0)("SegmentNo").ToString) & "','" & HttpUtility.JavaScriptStringEncode(dtBag.Rows(0)("LotNo").ToString) & "','" & HttpUtility.JavaScriptStringEncode(dtBag.Rows(0)("BloodGroupCode").ToString) & "', '" & _
                          HttpUtility.JavaScriptStringEncode(dtBag.Rows(0)("BloodGroupName").ToString) & "','" & HttpUtility.JavaScriptStringEncode(dtBag.Rows(0)("BloodVolume").ToString) & "','" & HttpUtility.JavaScriptStringEncode(dtBag.Rows(0)("ComponentCode").ToString) & "','" & _
                          HttpUtility.JavaScriptStringEncode(dtBag.Rows(0)("ComponetTypeCode").ToString) & "', '" & HttpUtility.JavaScriptStringEncode(dtBag.Rows(0)("ComponentName").ToString) & "', '" & HttpUtility.JavaScriptStringEncode(dtBag.Rows(0)("ExpiryDate").ToString) & "', '" & lastBagSummary & "');", True)

            End If

        End If
        ' Sits outside the IsPostBack check, so client setup runs after every postback as well as
        ' the first load.
        RunScript("mustDoFunctions();", True)
    End Sub

#Region "Methods"
    ''' <summary>
    ''' Binds the infection checklist through a DataView sorted by name. Items are cleared first so
    ''' a rebind after a save does not duplicate entries.
    ''' </summary>
    Public Sub loadBloodInfections()
        Dim bloodbank As BloodBankBLL = New BloodBankBLL
        Dim dtRecord As DataTable = New DataTable
        Dim dvBloodInfection As DataView = New DataView
        dtRecord = bloodbank.GetBloodInfections()

        dvBloodInfection = dtRecord.DefaultView
        dvBloodInfection.Sort = "BIC_Name asc"
        ChkInfections.Items.Clear()
        ChkInfections.DataSource = dvBloodInfection

        ChkInfections.DataTextField = "BIC_Name"
        ChkInfections.DataValueField = "BIC_Code"
        ChkInfections.DataBind()
    End Sub
    ''' <summary>
    ''' Same pattern as loadBloodInfections, for the back/front type checklist.
    ''' </summary>
    Public Sub loadBloodBackFrontTypes()
        Dim bloodbank As BloodBankBLL = New BloodBankBLL
        Dim dtRecord As DataTable = New DataTable
        Dim dvbloodback As DataView = New DataView
        dtRecord = bloodbank.GetBloodBackFrontTypes()

        dvbloodback = dtRecord.DefaultView
        dvbloodback.Sort = "BBFD_name asc"
        chkBackFrontTypes.Items.Clear()
        chkBackFrontTypes.DataSource = dvbloodback

        chkBackFrontTypes.DataTextField = "BBFD_name"
        chkBackFrontTypes.DataValueField = "BBFD_code"
        chkBackFrontTypes.DataBind()
    End Sub
    ''' <summary>
    ''' Called on first load and again after a successful save. Any exception is logged and
    ''' swallowed, so the page still renders with whatever was bound before the failure.
    ''' </summary>
    Public Sub InitializeInfo()
        Try
            Dim gen As New GenFunction
            loadBloodBackFrontTypes()
            loadBloodInfections()
            ' Uses the same dd/MM/yyyy pattern that btnRegistration later parses with
            ' ConvertToDate.
            txtScreeningDate.Value = gen.GetDateString(Now.Date, "dd/MM/yyyy")
            setHemoValues()

        Catch ex As Exception
            Dim gen As New GenFunction
            gen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub
    Public Sub clear()
        ' "0" is the placeholder category, which validateData rejects until another is chosen.
        DRPcategory.SelectedValue = "0"
        txtRackNo.Value = ""
        txtBagNO.Value = ""
        txtSegmentNo.Value = ""
        txtLotNumber.Value = ""
        txtBloodGroup.Value = ""
        txtBloodVolume.Value = ""
        txtBloodComponent.Value = ""
        txtExpiryDate.Value = ""
        txtHemoglobin.Value = ""
        txtReason.Value = ""
        chkBackFrontTypes.ClearSelection()
        ChkInfections.ClearSelection()
        chkScreeningOkay.Checked = False
        chkScreeningNotOkay.Checked = False
        chkHold.Checked = False
        txtHoldReason.Value = ""
        ' Restores the default technician name stored by Page_Load rather than blanking the field.
        txtTechnician.Value = txtTechnician.Attributes("data-Name")
        txtScreeningDate.Value = ""
        DRPcategory.Focus()
        txtRemarks.Value = ""
        ' Passing True shows "Not Available" in the history no matter which bag was last loaded.
        GetPreviousScreeningHistory(True)
    End Sub
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            ' Wrapped scripts wait for the DOM to be ready. Unwrapped ones run as soon as their
            ' block is parsed.
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ' ScriptManager keeps one block per type and key, so the key joins the current second with
        ' a Rnd value. This lets several calls in one request each register their script.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & CType(Rnd(1500), String), Script, True)
    End Sub
    ''' <summary>
    ''' Copies the hemoglobin and related limits from the first row into hidden fields for
    ''' client-side checks. If there are no rows, the fields keep their values; errors are only
    ''' logged.
    ''' </summary>
    Public Sub setHemoValues()
        Try
            Dim objBB As New BloodBankBLL
            Dim dtHemo As New DataTable
            dtHemo = objBB.GetHemoUpperLowerLimit()
            If dtHemo.Rows.Count > 0 Then

                hidHemoLowerLimit.Value = dtHemo.Rows(0)("HemoLowerLimit")
                hidHemoUpperLimit.Value = dtHemo.Rows(0)("HemoUpperLimit")
                hidMW45TO55BV.Value = dtHemo.Rows(0)("MW45TO55BV")
                hidMWABOVE55BV.Value = dtHemo.Rows(0)("MWABOVE55BV")
                hidFWABOVE45BV.Value = dtHemo.Rows(0)("FWABOVE45BV")

            End If

        Catch ex As Exception
            Dim gen As New GenFunction
            gen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub


    ''' <summary>
    ''' The save follows this order: validate fields, require a status, parse the date, map the
    ''' status, insert, then reset the form on success.
    ''' </summary>
    Protected Sub btnRegistration_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegistration.ServerClick
        ' validateData returns True when it finds a problem, so True here means stop.
        If validateData() = True Then Exit Sub
        Try
            ' The warning appears only when none of the three status boxes is checked.
            If chkScreeningNotOkay.Checked = False Then
                If chkScreeningOkay.Checked = False Then
                    If chkHold.Checked = False Then
                        RunScript("ShowError('Warning','Please Select a Screening Status');", False)
                        Exit Sub
                    End If
                End If
            End If

            Dim screeningDto As New BloodBankReScreeningDto
            Dim pendingScreeningBll As New BloodBankBLL
            Dim gen As New GenFunction

            screeningDto.BagNo = hidBagNo.Value.Trim

            Dim screeningDate As New DateTime
            ' A date that fails to parse ends the handler before anything is written.
            If gen.ConvertToDate(txtScreeningDate.Value.Trim, screeningDate, "dd/MM/yyyy") = False Then
                RunScript("ShowError('Warning','Invalid Screening Date ');", False)
                Exit Sub
            Else
                screeningDto.ScreenDate = screeningDate
            End If
            ' If several boxes are checked, the first match wins in this order: Okay gives "Y",
            ' Not Okay gives "U", Hold gives "H". For example, Okay plus Hold saves "Y" with no
            ' remarks, and the hold reason is dropped.
            If chkScreeningOkay.Checked = True Then
                screeningDto.ScreenedStatus = "Y"
                screeningDto.Remarks = Nothing

            ElseIf chkScreeningNotOkay.Checked = True Then
                screeningDto.ScreenedStatus = "U"
                ' The remark stamps today's date, not the screening date. A screening dated
                ' yesterday but saved today therefore carries today's date in its remark.
                screeningDto.Remarks = "Bag Marked as unuseful on " & gen.GetDateString(Now.Date, "dd/MM/yyyy") & ", Reason : " & txtReason.Value.Trim
            ElseIf chkHold.Checked = True Then
                screeningDto.ScreenedStatus = "H"
                screeningDto.Remarks = "Bag Marked as hold on " & gen.GetDateString(Now.Date, "dd/MM/yyyy") & ", Reason : " & txtHoldReason.Value.Trim
            End If

            screeningDto.User = Session("UserCode")

            RunScript("$('#btnRegistration').attr('disabled', 'disabled');", True)

            ' On success, clear() empties the form and InitializeInfo then rebinds the lists and
            ' resets the date to today. On failure, the form keeps its values so the user can
            ' retry.
            If pendingScreeningBll.InsertReScreeningInfo(screeningDto, "", Trim(Session("HoCode"))) = True Then
                RunScript("ShowSuccess();" & "$('#btnRegistration').removeAttr('disabled');", False)
                clear()
                InitializeInfo()
            Else
                RunScript("ShowError('Warning','Sorry, Unable to save...Something went wrong ');", False)
                RunScript("$('#btnRegistration').removeAttr('disabled');", True)
            End If

        Catch ex As Exception
            Dim gen As New GenFunction
            gen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Warning','Sorry, Unable to save...Something went wrong ');", False)
            RunScript("$('#btnRegistration').removeAttr('disabled');", True)
        End Try
    End Sub
    ''' <summary>
    ''' Checks stop at the first failure, which shows one warning, focuses that control and returns
    ''' True. The order is category, rack, bag, hemoglobin, reasons, technician, date.
    ''' </summary>
    Public Function validateData() As Boolean
        Dim gen As New GenFunction
        Try
            Dim flag As Boolean = False
            If DRPcategory.SelectedValue = "0" Then
                RunScript("ShowError('Warning','Please select category');", False)
                DRPcategory.Focus()
                flag = True
                Return flag
            End If
            If txtRackNo.Value = "" Then
                RunScript("ShowError('Warning','Please select Rack#');", False)
                flag = True
                txtRackNo.Focus()
                Return flag
            End If
            If txtBagNO.Value = "" Then
                RunScript("ShowError('Warning',' Please select Bag#');", False)
                txtBagNO.Focus()
                flag = True
                Return flag
            End If

            ' Val reads the leading numeric part, so blank or non-numeric input becomes 0 and is
            ' rejected. For example, "12.5g" gives 12.5 and passes.
            If Val(txtHemoglobin.Value) <= 0 Then
                RunScript("ShowError('Warning',' Please enter Hemoglobin level');", False)
                ' Re-runs the client reason and setup functions so the page reflects the missing
                ' value after the postback.
                gen.RunScript(Me, "setNotRecommendAutoReason();mustDoFunctions();", True)
                txtHemoglobin.Focus()
                flag = True
                Return flag
            End If

            ' A reason is required only for the status that uses it: txtReason for Not Okay,
            ' txtHoldReason for Hold.
            If chkScreeningNotOkay.Checked And txtReason.Value.Trim.Length <= 0 Then
                RunScript("ShowError('Warning','Reason cannot be blank if screening failed');", False)
                gen.RunScript(Me, "$('#txtReason').removeAttr('disabled');", True)
                txtReason.Focus()
                flag = True
                Return flag
            End If

            If chkHold.Checked And txtHoldReason.Value.Trim.Length <= 0 Then
                RunScript("ShowError('Warning','Reason cannot be blank if screening hold');", False)
                gen.RunScript(Me, "$('#txtHoldReason').removeAttr('disabled');", True)
                txtHoldReason.Focus()
                flag = True
                Return flag
            End If

            If txtTechnician.Value.Trim.Length <= 0 Then
                RunScript("ShowError('Warning',' Please select any Lab Technican');", False)
                txtTechnician.Focus()
                flag = True
                Return flag
            End If

            If txtScreeningDate.Value.Trim.Length <= 0 Then
                RunScript("ShowError('Warning',' Please enter Screening Date');", False)
                txtScreeningDate.Focus()
                flag = True
                Return flag
            End If
            Return flag
        Catch ex As Exception
            RunScript("ShowError('Warning','Something went wrong');", False)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Builds the history list as HTML and writes it into tblTdScreeningHistoryData. The query runs
    ''' even when clearVal is True, but its rows are then ignored.
    ''' </summary>
    Public Sub GetPreviousScreeningHistory(Optional ByVal clearVal As Boolean = False)


        Dim objscreeningbll As New BloodBankBLL
        Dim resultHTML As New System.Text.StringBuilder
        Dim dataHTML As String = ""
        Try
            Dim dt As DataTable = objscreeningbll.GetReScreeningHistory(txtBagNO.Value)
            If (clearVal = False) Then
                If dt.Rows.Count > 0 Then
                    resultHTML.AppendLine("<Ul>")
                End If
                For Each dr As DataRow In dt.Rows
                    ' Each row gives a "Screened On" item, plus a Remarks item when remarks are
                    ' present; remarks are HTML-encoded. For example, two rows with one remark
                    ' give three items in one list. A null date makes CDate throw, the catch logs
                    ' it and the previous InnerHtml stays.
                    resultHTML.AppendLine("<li><label>Screened On:</label><label>" & New GenFunction().GetDateString(CDate(dr("BBRS_SCREENDATE")), "dd/MM/yyyy") & "</label></li>")
                    If Not IsDBNull(dr("BBRS_REMARKS")) Then
                        resultHTML.AppendLine("<li><label>Remarks:</label><label>" & HttpUtility.HtmlEncode(dr("BBRS_REMARKS").ToString()) & "</label></li>")
                    End If
                Next
                If dt.Rows.Count > 0 Then
                    resultHTML.AppendLine("</Ul>")
                End If
                ' With zero rows, the output is replaced by a single "Not Available" item.
                If dt.Rows.Count <= 0 Then
                    resultHTML.Clear()
                    resultHTML.AppendLine("<Ul>")
                    resultHTML.AppendLine("<li><label>Not Available</label></li>")
                    resultHTML.AppendLine("</Ul>")
                End If
            Else
                resultHTML.AppendLine("<Ul>")
                resultHTML.AppendLine("<li><label>Not Available</label></li>")
                resultHTML.AppendLine("</Ul>")
            End If

            tblTdScreeningHistoryData.InnerHtml = resultHTML.ToString
        Catch ex As Exception
            Dim gen As New GenFunction
            gen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub
    ''' <summary>
    ''' A trimmed empty bag number shows "Not Available". Otherwise the history for the current bag
    ''' number is loaded.
    ''' </summary>
    Protected Sub hidGetScreeningHistory_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles hidGetScreeningHistory.ServerClick
        If (txtBagNO.Value.Trim.Length > 0) Then
            GetPreviousScreeningHistory()
        Else
            GetPreviousScreeningHistory(True)
        End If
    End Sub


#End Region




End Class
