Imports Cylaza.Sysatro.CAS.Domain
Imports Cylaza.Sysatro.CAS.Core
Imports System.Web
Imports System.Web.UI
Imports Cylaza.Sysatro.CAS.SqlDataLayer

''' <summary>
''' Code-behind for the treatment summary page. On first load it fills hidden fields from the
''' doctor's settings and the query string, builds the previous-visit table, and renders the PACS
''' link. It recomputes the print right on every request.
''' </summary>
Public Class EMR_TreatmentSummary
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' CheckSession runs before any other work on every request. The settings, visit list and PACS
    ''' link are built only on the first load. Postbacks keep them through the hidden fields and the
    ''' controls' state. The print right is reset and checked again on every request.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim objGen As GenFunction = New GenFunction()
        objGen.CheckSession()
        If IsPostBack = False Then
            ' Query-string values are copied into hidden fields so client script can read them
            ' after load and across postbacks.
            hdnShowConsultdiv.Value = Request("ShowConsultdiv")
            hdnMoreDetails.Value = Request("MoreDetails")
            LoadPreviousVisits()
            CallPacsLink()
            Dim objsetbll As SettingsBLL = New SettingsBLL()
            Dim objDocsetDto As DoctorSettingsDto = New DoctorSettingsDto()
            ' Settings are looked up by the DoCode query value. LoadPreviousVisits fetches the
            ' same settings again on its own, so both must stay keyed on DoCode.
            objDocsetDto = objsetbll.GetDoctorSettings(Request("DoCode"))
            ' GenFunction.RunScript queues AddSelectClass for the client, and hdnDocSelEnable
            ' records Y or N for later client-side checks.
            If objDocsetDto.EnableTextSelection = True Then
                objGen.RunScript(Me, "AddSelectClass();", True)
                hdnDocSelEnable.Value = "Y"
            Else
                hdnDocSelEnable.Value = "N"
            End If

            ' These doctor settings are only passed through to client script as hidden-field text.
            ' Nothing on the server side branches on them.
            hdnHideLabresults.Value = objDocsetDto.HideLabresultsInSummary
            hdnDefaultHistory.Value = objDocsetDto.DefaultHistoryDisplay
            hdnHistoryAllDept.Value = objDocsetDto.HistoryAllDepartment
            hdnShowSummary.Value = objDocsetDto.ShowSummaryinTS
            hdnShowHistory.Value = objDocsetDto.ShowHistoryinTS
            hdnShowIpnotes.Value = objDocsetDto.ShowIpNotesinTS
            hdnShowDS.Value = objDocsetDto.ShowDischargeSummaryinTS
            ' The tools area starts hidden. LoadSpecificRights runs after this and registers a
            ' script that shows it again when the print right is found.
            RunScript("$('#divTools').hide();", False)

            Dim objDis As DischargeSummaryBLL = New DischargeSummaryBLL()
            Dim dt As DataTable = New DataTable()
            ' The badge shows how many previous discharges came back. With zero rows the span is
            ' hidden instead of showing 0.
            dt = objDis.GetPreviousDischarges(Request("Pt_No"), Request("DoCode"))
            If dt.Rows.Count > 0 Then
                spnDSCount.InnerText = dt.Rows.Count
            Else
                spnDSCount.Visible = False
            End If
        End If
        ' Cleared before LoadSpecificRights, which clears it again. If the right check fails or
        ' throws, the value stays 0.
        hdnPrintRights.Value = 0
        LoadSpecificRights()
    End Sub
    ''' <summary>
    ''' Fills the header spans and divViewVisitDates from the patient's visits for this doctor. Row
    ''' 0 is treated as the current visit throughout: header date, selected row, hidOpnKey, and the
    ''' to-date of the result range. Any exception is logged and the page continues with whatever
    ''' was already set.
    ''' </summary>
    Private Sub LoadPreviousVisits()
        Dim objOp As OpConsultBLL = New OpConsultBLL()
        Dim Objdbfunction As ClassDbFunctions = New ClassDbFunctions()
        Dim dt As DataTable = New DataTable()
        Dim strHTML As String = ""
        Dim objhos As HospitalBLL = New HospitalBLL()
        Dim dt2 As DataTable = New DataTable()
        Dim objDocsetDto As DoctorSettingsDto = New DoctorSettingsDto()
        Dim objsetbll As SettingsBLL = New SettingsBLL()
        ' Stays "N" only until the doctor setting replaces it. The value is passed to GetOpVisits
        ' as its last argument.
        Dim AppliedTo As String = "N"
        Dim dtHideDataCon As DataTable = New DataTable()
        Dim StrHideDC As String = "N"
        Try

            objDocsetDto = objsetbll.GetDoctorSettings(Request("DoCode"))
            AppliedTo = objDocsetDto.UnhideVisitAndPres
            dt = objOp.GetOpVisits(Request("pt_no"), Request("DoCode"), 0L, AppliedTo)
            ' The hospital list is used only for its row count. The hospital label and column
            ' appear only when more than one hospital exists.
            dt2 = objhos.RetrieveAsDt()
            ' With no visits nothing below runs. The spans keep their markup content, the visit
            ' div stays unfilled, and the hidden date fields stay unset.
            If dt.Rows.Count = 0 Then
                Return
            End If

            spnDate.InnerText = Objdbfunction.GetDateString(dt.Rows(0).Item("VISITDATE"), "dd/MM/yyyy")
            ' An empty label setting falls back to "Dr:".
            If objDocsetDto.DefaultDocLabel.Length > 0 Then
                spnDocCaption.InnerText = objDocsetDto.DefaultDocLabel
            Else
                spnDocCaption.InnerText = "Dr:"
            End If
            spnDoctor.InnerText = dt.Rows(0).Item("SalutAlieas") & " " & dt.Rows(0).Item("DOCTOR")
            If Not IsDBNull(dt.Rows(0).Item("Speciality")) Then
                spnDoctor.InnerText = spnDoctor.InnerText & ", " & dt.Rows(0).Item("Speciality")
            End If

            ' The IP branch and the other branch apply the same rule. With one hospital or fewer,
            ' both the label and the value are hidden. With more than one, only the label is
            ' hidden when row 0 has no hospital description.
            If Request("OPIP") = "IP" Then
                If dt2.Rows.Count > 1 Then
                    If Not IsDBNull(dt.Rows(0).Item("MHC_DESC")) Then
                        SpnHospital.InnerText = dt.Rows(0).Item("MHC_DESC")
                    Else
                        SpnHospitalHead.Visible = False
                    End If
                Else

                    SpnHospitalHead.Visible = False
                    SpnHospital.Visible = False
                End If

            Else
                If dt2.Rows.Count > 1 Then
                    If Not IsDBNull(dt.Rows(0).Item("MHC_DESC")) Then
                        SpnHospital.InnerText = dt.Rows(0).Item("MHC_DESC")
                    Else
                        SpnHospitalHead.Visible = False
                    End If
                Else

                    SpnHospitalHead.Visible = False
                    SpnHospital.Visible = False
                End If

            End If
            ' The whole visit table is built as one string and assigned to the div at the end. An
            ' exception midway leaves the div unchanged.
            strHTML = "<div id='DivCloseVisitdet' style='cursor:pointer;position: absolute; right: 6px;border: 1px solid #8e8888; padding: 1px;width: 20px;"
            strHTML += "margin:1px;height: 20px;'><img src='../img/boxclose.png' alt='' class='TemplateClose'></div>"
            strHTML += "<table style='width:100%; border:none;' cellspacing='0' cellpadding='5'>"

            strHTML += "<tr style='background: rgb(88, 88, 88);color: White;' class='DatelistHead'>"


            strHTML += "<td style='border-bottom: 1px solid white;width:20%;'>Consult Date</td>"

            strHTML += "<td style='border-bottom: 1px solid white;'>Doctor Name</td>"
            ' The header cell follows the same hospital-count rule as the per-row cells below. A
            ' row whose MHC_DESC is null gets no hospital cell, so it has one cell fewer than the
            ' header.
            If Request("OPIP") = "IP" Then
                If dt2.Rows.Count > 1 Then
                    strHTML += "<td style='border-bottom: 1px solid white;'>Hospital/Clinic</td>"
                End If

            Else
                If dt2.Rows.Count > 1 Then
                    strHTML += "<td style='border-bottom: 1px solid white;'>Hospital/Clinic</td>"
                End If

            End If
            strHTML += "</tr>"
            For iVisits As Integer = 0 To dt.Rows.Count - 1
                ' The first row is marked selected, and its OPN_KEY seeds hidOpnKey, so the page
                ' opens on that visit.
                If iVisits = 0 Then
                    strHTML += "<tr class='ClsSelectedDate'>"
                    hidOpnKey.Value = dt.Rows(iVisits).Item("OPN_KEY")
                Else
                    strHTML += "<tr>"
                End If

                ' Client script finds each row's visit key, serial number, doctor code and
                ' hospital code in these hidden inputs.
                strHTML = strHTML & "<td>" & Objdbfunction.GetDateString(dt.Rows(iVisits).Item("VISITDATE"), "dd/MM/yyyy") & " <input type='hidden' id='hdnVisitKey' value='" & dt.Rows(iVisits).Item("OPN_KEY") & "'/><input type='hidden' id='hdnVisitSlNo' value='" & dt.Rows(iVisits).Item("VisitSlNo") & "'/> </td>"

                strHTML = strHTML & "<td>" & HttpUtility.HtmlEncode(dt.Rows(iVisits).Item("SalutAlieas") & " " & dt.Rows(iVisits).Item("DOCTOR") & ", " & dt.Rows(iVisits).Item("Speciality")) & "<input type='hidden' id='hdnDocCode' value='" & dt.Rows(iVisits).Item("DoCode") & "' >"
                ' This is one lookup per visit row. Any returned row adds the hdnDataHideCon
                ' marker with value Y; otherwise the input is left out entirely.
                dtHideDataCon = objOp.CheckDoctorHideDataconfidential(dt.Rows(iVisits).Item("DoCode"))
                If dtHideDataCon.Rows.Count > 0 Then
                    strHTML += "<input type='hidden' id='hdnDataHideCon' value='Y' >"
                End If
                strHTML += "</td>"

                If Request("OPIP") = "IP" Then
                    If dt2.Rows.Count > 1 Then
                        If Not IsDBNull(dt.Rows(iVisits).Item("MHC_DESC")) Then
                            strHTML = strHTML & "<td title='Hospital/Clinic'>" & HttpUtility.HtmlEncode(dt.Rows(iVisits).Item("MHC_DESC")) & " <input type='hidden' id='hdnHoCode' value='" & dt.Rows(iVisits).Item("opc_mhcode") & "'/> </td>"
                        End If
                    End If
                Else
                    If dt2.Rows.Count > 1 Then
                        If Not IsDBNull(dt.Rows(iVisits).Item("MHC_DESC")) Then
                            strHTML = strHTML & "<td title='Hospital/Clinic'>" & HttpUtility.HtmlEncode(dt.Rows(iVisits).Item("MHC_DESC")) & " <input type='hidden' id='hdnHoCode' value='" & dt.Rows(iVisits).Item("opc_mhcode") & "'/> </td>"
                        End If

                    End If
                End If
                strHTML += "</tr>"
            Next
            If dt.Rows.Count > 0 Then
                ' The to-date is always row 0's date. The from-date is chosen below.
                hidTreatmentTDate.Value = Objdbfunction.GetDateString(dt.Rows(0).Item("VISITDATE"), "dd/MM/yyyy")
                ' With one visit, the from-date equals the to-date. With two or more, it is row
                ' 1's date, unless ResultViewDays is given and the gap exceeds it. In that case it
                ' is the to-date minus that many days.
                If dt.Rows.Count > 1 Then
                    If Len(Request("ResultViewDays")) > 0 Then
                        Dim dtToDate As Date = dt.Rows(0).Item("VISITDATE")
                        ' Example with ResultViewDays = 30. If row 0 is 20/05 and row 1 is 01/03,
                        ' the gap is 80, so the from-date is 20/04. If row 1 is 05/05 instead, the
                        ' gap is 15, so the from-date is 05/05.
                        Dim lngDateDiff As Long = DateDiff("D", dt.Rows(1).Item("VISITDATE"), dt.Rows(0).Item("VISITDATE"))
                        ' Val returns 0 for text that does not start with a number. In that case
                        ' any positive gap makes the from-date equal to the to-date.
                        If lngDateDiff > Val(Request("ResultViewDays")) Then
                            hidTreatmentFDate.Value = Objdbfunction.GetDateString(dtToDate.AddDays(-Val(Request("ResultViewDays"))), "dd/MM/yyyy")
                        Else
                            hidTreatmentFDate.Value = Objdbfunction.GetDateString(dt.Rows(1).Item("VISITDATE"), "dd/MM/yyyy")
                        End If

                    Else
                        hidTreatmentFDate.Value = Objdbfunction.GetDateString(dt.Rows(1).Item("VISITDATE"), "dd/MM/yyyy")
                    End If
                Else
                    hidTreatmentFDate.Value = Objdbfunction.GetDateString(dt.Rows(0).Item("VISITDATE"), "dd/MM/yyyy")
                End If

            End If
            strHTML += "</table>"
            divViewVisitDates.InnerHtml = strHTML


        Catch ex As Exception
            Dim objGen As GenFunction = New GenFunction()
            ' The log entry records the method name, the message and the request URL. The
            ' exception is not rethrown.
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' With addScriptTag set, the script is wrapped to run on jQuery document ready. Both branches
    ''' pass True so the block gets script tags. The key is built from a timestamp and Rnd so that
    ''' repeated calls register separate blocks.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If (addScriptTag = True) Then
            Script = "$(document).ready(function() {   " & Script & "});"
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
        Else
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
        End If

    End Sub
    ''' <summary>
    ''' Renders the PACS button into divTreatmentPacs when the hospital enables it, and hides the
    ''' div otherwise. It returns False only after logging an exception, and Page_Load ignores the
    ''' result.
    ''' </summary>
    Private Function CallPacsLink() As Boolean
        Dim objsetbll As SettingsBLL = New SettingsBLL()
        Try

            Dim Objdbfunction As ClassDbFunctions = New ClassDbFunctions()
            Dim objHospSet As HospitalSettingsDto = New HospitalSettingsDto()
            Dim strPacsLinkLocal As String = ""
            Dim dtPACSParamDetails As DataTable = New DataTable()

            objHospSet = objsetbll.GetHospitalSettings()
            If objHospSet.EnablePACSButton = True Then
                Dim opAppSettings As New AppSettings
                If opAppSettings.IsPublicNetwork() = True Then
                    ' Only this local settings object is changed, so on a public network the
                    ' public link is used for this page alone.
                    objHospSet.PacsLink = objHospSet.PacsLinkPublic
                End If
                dtPACSParamDetails = objsetbll.GetParamDetailsForPACS()

                ' A missing pt_no makes ToString throw. The catch logs it, returns False, and
                ' leaves the div as in markup.
                Dim strPacsLinkPatno As String = Request("pt_no").ToString().Trim()
                Dim strPatmode As String
                Dim strPatChar As String
                ' An empty link renders nothing but leaves the div visible.
                If objHospSet.PacsLink.Trim.Length > 0 Then

                    If Not (dtPACSParamDetails) Is Nothing Then
                        If dtPACSParamDetails.Rows.Count > 0 Then
                            ' With PatNoValueinPACS set, leading zeros are stripped. "00001234"
                            ' becomes "1234" because the whole value goes through Val. "AB000123"
                            ' keeps its two-character prefix and becomes "AB123".
                            If objHospSet.PatNoValueinPACS Then
                                If Left(strPacsLinkPatno, 2) = "00" Then
                                    strPacsLinkPatno = Val(strPacsLinkPatno)
                                Else
                                    strPacsLinkPatno = Left(strPacsLinkPatno, 2) & Trim(CStr(Val(Mid(Trim(strPacsLinkPatno), 3))))
                                End If
                            Else
                                ' Otherwise the row-0 parameters decide. Mode A keeps 1 character
                                ' plus Val of the last 9, so "A000000456" becomes "A456". Modes D
                                ' and S keep 1 or 2 characters according to the OPC_FIRST length,
                                ' or 2 when OPC_FIRST is null. For example, "AB00000789" becomes
                                ' "AB789". Any other case runs Val on the whole number, which
                                ' gives 0 when it starts with a letter.
                                If Not IsDBNull(dtPACSParamDetails.Rows(0).Item("OPC_CHAR")) Then
                                    strPatChar = dtPACSParamDetails.Rows(0).Item("OPC_CHAR")
                                    If strPatChar = "Y" Then
                                        If Not IsDBNull(dtPACSParamDetails.Rows(0).Item("OPC_PATNOGENMODE")) Then
                                            strPatmode = dtPACSParamDetails.Rows(0).Item("OPC_PATNOGENMODE")
                                            If strPatmode = "A" Then
                                                strPacsLinkPatno = Left(strPacsLinkPatno, 1) & Val(Right(strPacsLinkPatno, 9))
                                            ElseIf strPatmode = "D" Or strPatmode = "S" Then
                                                If Not IsDBNull(dtPACSParamDetails.Rows(0).Item("OPC_FIRST")) Then
                                                    Dim strVal As String = dtPACSParamDetails.Rows(0).Item("OPC_FIRST")
                                                    ' An OPC_FIRST length other than 1 or 2 leaves the
                                                    ' patient number unconverted.
                                                    If (strVal.Length = 1) Then
                                                        strPacsLinkPatno = Left(strPacsLinkPatno, 1) & Val(Right(strPacsLinkPatno, 9))
                                                    ElseIf (strVal.Length = 2) Then
                                                        strPacsLinkPatno = Left(strPacsLinkPatno, 2) & Val(Right(strPacsLinkPatno, 8))
                                                    End If
                                                Else
                                                    strPacsLinkPatno = Left(strPacsLinkPatno, 2) & Val(Right(strPacsLinkPatno, 8))
                                                End If
                                            Else
                                                strPacsLinkPatno = Val(strPacsLinkPatno)
                                            End If
                                        Else
                                            strPacsLinkPatno = Val(strPacsLinkPatno)
                                        End If
                                    Else
                                        strPacsLinkPatno = Val(strPacsLinkPatno)
                                    End If
                                Else
                                    strPacsLinkPatno = Val(strPacsLinkPatno)
                                End If
                            End If
                        End If
                    End If

                    ' Only Format-4 uses the converted number, passed as PatientID along with the
                    ' PACS user name and password. Every other format appends the raw trimmed
                    ' pt_no. The link is attribute-encoded, and it opens in a new tab only when it
                    ' starts with "http", ignoring case.
                    If objHospSet.PacsLinkFormat = "Format-4" Then
                        strPacsLinkLocal = objHospSet.PacsLink & "PatientID=" & strPacsLinkPatno & "&Username=" & objHospSet.PacsUserName & "&Password=" & objHospSet.PacsPassword
                        divTreatmentPacs.InnerHtml = "<a href='" & HttpUtility.HtmlAttributeEncode(strPacsLinkLocal) & "' " & IIf(Left(strPacsLinkLocal, 4).ToLower() = "http", " target='_blank' ", "") & " class='NewButton' style='color: black;text-decoration: none;padding: 4px;'>PACS Result View</a>"
                    Else
                        strPacsLinkLocal = objHospSet.PacsLink + Request("pt_no").ToString().Trim()
                        divTreatmentPacs.InnerHtml = "<a href='" & HttpUtility.HtmlAttributeEncode(strPacsLinkLocal) & "' " & IIf(Left(strPacsLinkLocal, 4).ToLower() = "http", " target='_blank' ", "") & " class='NewButton' style='color: black;text-decoration: none;padding: 4px;'>PACS Result View</a>"
                    End If
                End If
            Else
                divTreatmentPacs.Visible = False
            End If
            Return True
        Catch ex As Exception
            Dim objGen As GenFunction = New GenFunction()
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Looks up the user's menu rights from the session and the Cmodule query value. Finding
    ''' DTTRTSMRYPRINT sets the print flag to 1 and queues a script that shows the tools area.
    ''' </summary>
    Private Function LoadSpecificRights() As Boolean
        Dim objmenubll As MenuBLL = New MenuBLL()
        Dim dtMenu As DataTable = New DataTable()
        Dim objGen As GenFunction = New GenFunction()
        Try
            hdnPrintRights.Value = 0
            dtMenu = objmenubll.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), Request("Cmodule"), "S", "")
            If dtMenu.Rows.Count > 0 Then
                ' Select() with no filter returns every row. A duplicate match only repeats the
                ' same show script and flag value.
                For Each row As DataRow In dtMenu.Select()
                    If (row("CMENU_UNIQUEID") & "" = "DTTRTSMRYPRINT") Then
                        RunScript("$('#divTools').css('display', 'block');", False)
                        hdnPrintRights.Value = 1
                    End If
                Next
            End If
            Return True
        Catch ex As Exception
            ' On failure the print flag stays 0 and the tools area stays hidden by the script
            ' queued earlier.
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function
End Class
