Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP

    Public Class emr_treatmentsummary_aspx
        Inherits Global.EMR_TreatmentSummary

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/EMR/TreatmentSummary.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/EMR/TreatmentSummary.aspx"
                dependencies(1) = "~/EMR/TreatmentSummary.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlspnDate() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.spnDate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding-left: 5px; color: white;")
            ctrl.ID = "spnDate"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlspnDocCaption() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.spnDocCaption = ctrl
            ctrl.ID = "spnDocCaption"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: #E0E0E0;font-weight: normal;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("Doctor :"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlspnDoctor() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.spnDoctor = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding-left: 5px; color:white;")
            ctrl.ID = "spnDoctor"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpnHospitalHead() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.SpnHospitalHead = ctrl
            ctrl.ID = "SpnHospitalHead"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-size: 12px;color: #E0E0E0;font-weight: normal;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("Hospital/Clinic:"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpnHospital() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.SpnHospital = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding-left: 5px; color: white; font-size: 12px;")
            ctrl.ID = "SpnHospital"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidTreatmentFDate() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hidTreatmentFDate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidTreatmentFDate"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidTreatmentTDate() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hidTreatmentTDate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidTreatmentTDate"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidOpnKey() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hidOpnKey = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidOpnKey"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidVisitSlNo() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hidVisitSlNo = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidVisitSlNo"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidmhcode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hidmhcode = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidmhcode"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnPrintRights() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnPrintRights = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPrintRights"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnMultiVitals() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnMultiVitals = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMultiVitals"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnShowConsultdiv() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnShowConsultdiv = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnShowConsultdiv"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnMoreDetails() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnMoreDetails = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMoreDetails"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnDataHideCon() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnDataHideCon = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDataHideCon"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlspnDSCount() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.spnDSCount = ctrl
            ctrl.ID = "spnDSCount"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivTreatmentPacs() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.divTreatmentPacs = ctrl
            ctrl.ID = "divTreatmentPacs"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: right; margin-right: 3px;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivToolHead() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.divToolHead = ctrl
            ctrl.ID = "divToolHead"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 22px; margin-top: 8px; box-shadow: 1px 1px 1px 0px #d6d2d2;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 1101, True))
            Dim spnDSCountCtrl As HtmlGenericControl = Me.__BuildControlspnDSCount()
            parser.AddParsedSubObject(spnDSCountCtrl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1101, 328, True))
            Dim divTreatmentPacsCtrl As HtmlGenericControl = Me.__BuildControldivTreatmentPacs()
            parser.AddParsedSubObject(divTreatmentPacsCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""divRelations"" class=""NewButton pulse"" style=""padding: 3px; display: none;" & vbCrLf & "                color: black; float: right; margin-right: 3px;"">" & vbCrLf & "                Merged Records" & vbCrLf & "            </div>" & vbCrLf & "        "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivViewVisitDates() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.divViewVisitDates = ctrl
            ctrl.ID = "divViewVisitDates"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGShadow LGBorder")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "overflow-y: auto;position:absolute;top:61px;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivViewVisitDatesHistory() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.divViewVisitDatesHistory = ctrl
            ctrl.ID = "divViewVisitDatesHistory"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGShadow LGBorder")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "overflow-y: auto;position:absolute;top:61px;display:none;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnDocSelEnable() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnDocSelEnable = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDocSelEnable"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnHideLabresults() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnHideLabresults = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnHideLabresults"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnDefaultHistory() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnDefaultHistory = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDefaultHistory"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnHistoryAllDept() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnHistoryAllDept = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnHistoryAllDept"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnShowSummary() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnShowSummary = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnShowSummary"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnShowHistory() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnShowHistory = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnShowHistory"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnShowIpnotes() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnShowIpnotes = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnShowIpnotes"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnShowDS() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnShowDS = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnShowDS"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As emr_treatmentsummary_aspx)
            Me.InitializeCulture()
            Dim spnDateCtrl As HtmlGenericControl = Me.__BuildControlspnDate()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(spnDateCtrl)
            Dim spnDocCaptionCtrl As HtmlGenericControl = Me.__BuildControlspnDocCaption()
            parser.AddParsedSubObject(spnDocCaptionCtrl)
            Dim spnDoctorCtrl As HtmlGenericControl = Me.__BuildControlspnDoctor()
            parser.AddParsedSubObject(spnDoctorCtrl)
            Dim spnHospitalHeadCtrl As HtmlGenericControl = Me.__BuildControlSpnHospitalHead()
            parser.AddParsedSubObject(spnHospitalHeadCtrl)
            Dim spnHospitalCtrl As HtmlGenericControl = Me.__BuildControlSpnHospital()
            parser.AddParsedSubObject(spnHospitalCtrl)
            Dim hidTreatmentFDateCtrl As HtmlInputHidden = Me.__BuildControlhidTreatmentFDate()
            parser.AddParsedSubObject(hidTreatmentFDateCtrl)
            Dim hidTreatmentTDateCtrl As HtmlInputHidden = Me.__BuildControlhidTreatmentTDate()
            parser.AddParsedSubObject(hidTreatmentTDateCtrl)
            Dim hidOpnKeyCtrl As HtmlInputHidden = Me.__BuildControlhidOpnKey()
            parser.AddParsedSubObject(hidOpnKeyCtrl)
            Dim hidVisitSlNoCtrl As HtmlInputHidden = Me.__BuildControlhidVisitSlNo()
            parser.AddParsedSubObject(hidVisitSlNoCtrl)
            Dim hidmhcodeCtrl As HtmlInputHidden = Me.__BuildControlhidmhcode()
            parser.AddParsedSubObject(hidmhcodeCtrl)
            Dim hdnPrintRightsCtrl As HtmlInputHidden = Me.__BuildControlhdnPrintRights()
            parser.AddParsedSubObject(hdnPrintRightsCtrl)
            Dim hdnMultiVitalsCtrl As HtmlInputHidden = Me.__BuildControlhdnMultiVitals()
            parser.AddParsedSubObject(hdnMultiVitalsCtrl)
            Dim hdnShowConsultdivCtrl As HtmlInputHidden = Me.__BuildControlhdnShowConsultdiv()
            parser.AddParsedSubObject(hdnShowConsultdivCtrl)
            Dim hdnMoreDetailsCtrl As HtmlInputHidden = Me.__BuildControlhdnMoreDetails()
            parser.AddParsedSubObject(hdnMoreDetailsCtrl)
            Dim hdnDataHideConCtrl As HtmlInputHidden = Me.__BuildControlhdnDataHideCon()
            parser.AddParsedSubObject(hdnDataHideConCtrl)
            Dim divToolHeadCtrl As HtmlGenericControl = Me.__BuildControldivToolHead()
            parser.AddParsedSubObject(divToolHeadCtrl)
            Dim divViewVisitDatesCtrl As HtmlGenericControl = Me.__BuildControldivViewVisitDates()
            parser.AddParsedSubObject(divViewVisitDatesCtrl)
            Dim divViewVisitDatesHistoryCtrl As HtmlGenericControl = Me.__BuildControldivViewVisitDatesHistory()
            parser.AddParsedSubObject(divViewVisitDatesHistoryCtrl)
            Dim hdnDocSelEnableCtrl As HtmlInputHidden = Me.__BuildControlhdnDocSelEnable()
            parser.AddParsedSubObject(hdnDocSelEnableCtrl)
            Dim hdnHideLabresultsCtrl As HtmlInputHidden = Me.__BuildControlhdnHideLabresults()
            parser.AddParsedSubObject(hdnHideLabresultsCtrl)
            Dim hdnDefaultHistoryCtrl As HtmlInputHidden = Me.__BuildControlhdnDefaultHistory()
            parser.AddParsedSubObject(hdnDefaultHistoryCtrl)
            Dim hdnHistoryAllDeptCtrl As HtmlInputHidden = Me.__BuildControlhdnHistoryAllDept()
            parser.AddParsedSubObject(hdnHistoryAllDeptCtrl)
            Dim hdnShowSummaryCtrl As HtmlInputHidden = Me.__BuildControlhdnShowSummary()
            parser.AddParsedSubObject(hdnShowSummaryCtrl)
            Dim hdnShowHistoryCtrl As HtmlInputHidden = Me.__BuildControlhdnShowHistory()
            parser.AddParsedSubObject(hdnShowHistoryCtrl)
            Dim hdnShowIpnotesCtrl As HtmlInputHidden = Me.__BuildControlhdnShowIpnotes()
            parser.AddParsedSubObject(hdnShowIpnotesCtrl)
            Dim hdnShowDSCtrl As HtmlInputHidden = Me.__BuildControlhdnShowDS()
            parser.AddParsedSubObject(hdnShowDSCtrl)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.WriteUTF8ResourceString(__w, 1429, 10467, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Popup")))
            __w.Write("' == ""Y"") {" & vbCrLf & vbCrLf & "                $('#DivRightCloseButton').show();" & vbCrLf & "            }" & vbCrLf & "            else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("cModule")))
            Me.WriteUTF8ResourceString(__w, 11896, 907, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("checkfalg")))
            __w.Write("' == ""true"") {" & vbCrLf & "                $('#divRelations').css('display', 'none');" & vbCrLf & "            }" & vbCrLf & "            else {" & vbCrLf & "                RequestUrl = ""../AjaxRequest.aspx?ReqType=EMR-LoadTreatment_Sum_Relation&pt_no="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            Me.WriteUTF8ResourceString(__w, 12803, 836, False)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("';" & vbCrLf & "            //            if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OPIP")))
            Me.WriteUTF8ResourceString(__w, 13639, 2782, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Page")))
            __w.Write("' == ""Dialysis"") {" & vbCrLf & "                $('#PGBorder').hide();" & vbCrLf & "            }" & vbCrLf & "            if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("From")))
            __w.Write("' == ""DL"") {" & vbCrLf & "                $('.TitleDisplay').hide();" & vbCrLf & "                $('#SummaryDiv').css('margin-top', '10px');" & vbCrLf & "                $(""#divTools"").css('top', '-20px');" & vbCrLf & "            }" & vbCrLf & vbCrLf & "            if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("CallFrom")))
            Me.WriteUTF8ResourceString(__w, 16421, 1354, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DefaultHistory")))
            Me.WriteUTF8ResourceString(__w, 17775, 428, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("MultiVitals")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DistinctData")))
            Me.WriteUTF8ResourceString(__w, 18203, 2238, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 20441, 663, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&DoCode="" + $('#hdnDocCode', this).val() + ""&opn_key="" + $('#hdnVisitKey', this).val() + ""&VisitDate="" + $.trim($(""#hidTreatmentTDate"").val()) + ""&From="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("From")))
            __w.Write("' + ""&EntryFrom="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("EntryFrom")))
            __w.Write("' + ""&VisitNo="" + $('#hdnVisitSlNo', this).val() + ""&MultiVitals="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("MultiVitals")))
            __w.Write("' + ""&VisitSlNo="" + $('#hdnVisitSlNo', this).val() + ""&Cmodule="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Cmodule")))
            __w.Write("' + ""&PrescCapital="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("PrescCapital")))
            __w.Write("' + ""&Type="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Type")))
            __w.Write("' + ""&ReqDoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 21104, 1751, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("CModule")))
            Me.WriteUTF8ResourceString(__w, 22855, 647, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&VisitNo="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + ""&VisitDate="" + $.trim($(""#hidTreatmentTDate"").val()) + ""&Page=Treatment&Fdate="" + $(""#hidTreatmentFDate"").val() + ""&Tdate="" + $(""#hidTreatmentTDate"").val() + ""&Module=WE&ViewType="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("ViewType")))
            Me.WriteUTF8ResourceString(__w, 23502, 403, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("CModule")))
            Me.WriteUTF8ResourceString(__w, 23905, 590, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&VisitNo="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + ""&VisitDate="" + $.trim($(""#hidTreatmentTDate"").val()) + ""&Page=Treatment&Fdate="" + $(""#hidTreatmentFDate"").val() + ""&Tdate="" + $(""#hidTreatmentTDate"").val() + ""&From=TREATMENT"" + ""&OraConn="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OraConn")))
            __w.Write("' + ""&AllResult="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("AllResult")))
            Me.WriteUTF8ResourceString(__w, 24495, 442, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("CModule")))
            Me.WriteUTF8ResourceString(__w, 24937, 3644, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("EntryFrom")))
            __w.Write("') == ""CA"" || ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("EntryFrom")))
            __w.Write("') == ""CD"") {" & vbCrLf & "                    url = '../EMR/TeatmentSummaryPrint.aspx?Pt_No=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + '&VisitNo=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + '&DoCode=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + '&VisitDate=' + $(""#hidTreatmentTDate"").val() + '&Tdate=' + $(""#hidTreatmentTDate"").val() + '&Fdate=' + $(""#hidTreatmentFDate"").val() + ""&opn_key="" + $(""#hidOpnKey"").val() + ""&MhCode="" + $(""#hidmhcode"").val() + ""&SpecWiseDoctors="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("SpecWiseDoctors")))
            __w.Write("' + ""&Type="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Type")))
            __w.Write("';" & vbCrLf & "                }" & vbCrLf & "                else {" & vbCrLf & "                    url = '../EMR/TeatmentSummaryPrint.aspx?Pt_No=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + '&VisitNo=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + '&DoCode=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 28581, 277, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("MultiVitals")))
            __w.Write("' + ""&SpecWiseDoctors="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("SpecWiseDoctors")))
            __w.Write("' + ""&Type="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Type")))
            Me.WriteUTF8ResourceString(__w, 28858, 1898, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("docode")))
            __w.Write("' + '&Popup=Y&Summary=Y';" & vbCrLf & "                if (('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("reqFrom")))
            Me.WriteUTF8ResourceString(__w, 30756, 3564, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Pt_No")))
            Me.WriteUTF8ResourceString(__w, 34320, 2438, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 36758, 1686, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("MultiVitals")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DistinctData")))
            __w.Write("');" & vbCrLf & "            });" & vbCrLf & "            $('body').on('click', '#chkAllDept', '', function () {" & vbCrLf & "                LoadTreatBoard('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("MultiVitals")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DistinctData")))
            Me.WriteUTF8ResourceString(__w, 38444, 432, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("MultiVitals")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DistinctData")))
            Me.WriteUTF8ResourceString(__w, 38876, 611, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("MultiVitals")))
            Me.WriteUTF8ResourceString(__w, 39487, 569, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DistinctData")))
            Me.WriteUTF8ResourceString(__w, 40056, 279, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("', '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("MultiVitals")))
            Me.WriteUTF8ResourceString(__w, 40335, 307, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + '&VisitNo=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + '&DoCode=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 40642, 277, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("MultiVitals")))
            __w.Write("' + ""&NormalPrint=Y&PopupOP=Y"" + ""&SpecWiseDoctors="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("SpecWiseDoctors")))
            __w.Write("' + ""&Oraconn="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Oraconn")))
            Me.WriteUTF8ResourceString(__w, 40919, 1370, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + '&VisitNo=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + '&DoCode=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 42289, 277, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("MultiVitals")))
            __w.Write("' + ""&NormalPrint=Y&PopupOP=Y"" + ""&SpecWiseDoctors="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("SpecWiseDoctors")))
            __w.Write("' + ""&Oraconn="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Oraconn")))
            Me.WriteUTF8ResourceString(__w, 42566, 3589, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            Me.WriteUTF8ResourceString(__w, 46155, 4002, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&VisitNo="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + ""&VisitDate="" + $('#hidTreatmentTDate').val() + ""&Page=Treatment&Module=WE&ViewType="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("ViewType")))
            Me.WriteUTF8ResourceString(__w, 50157, 443, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&VisitNo="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + ""&VisitDate="" + $('#hidTreatmentTDate').val() + ""&Page=Treatment&Fdate="" + $(""#hidTreatmentFDate"").val() + ""&Tdate="" + $(""#hidTreatmentTDate"").val() + ""&From=TREATMENT"" + ""&OraConn="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OraConn")))
            __w.Write("' + ""&AllResult="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("AllResult")))
            Me.WriteUTF8ResourceString(__w, 50600, 2203, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&DoCode="" + $('#hdnDocCode', '#divViewVisitDates:first').val() + ""&opn_key="" + $('#hdnVisitKey', '#divViewVisitDates:first').val() + ""&VisitDate="" + $('#hidTreatmentTDate').val() + ""&From="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("From")))
            __w.Write("' + ""&EntryFrom="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("EntryFrom")))
            __w.Write("' + ""&VisitNo="" + $('#hdnVisitSlNo', '#divViewVisitDates:first').val() + ""&MultiVitals="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("MultiVitals")))
            __w.Write("' + ""&VisitSlNo="" + $('#hdnVisitSlNo', '#divViewVisitDates:first').val() + ""&Cmodule="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Cmodule")))
            __w.Write("' + ""&PrescCapital="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("PrescCapital")))
            __w.Write("' + ""&Type="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Type")))
            __w.Write("' + ""&ReqDoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 52803, 1975, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&VisitNo="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + ""&VisitDate="" + $('#hidTreatmentTDate').val() + ""&Page=Treatment&Fdate="" + $(""#hidTreatmentFDate"").val() + ""&Tdate="" + $(""#hidTreatmentTDate"").val() + ""&Module=WE&ViewType="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("ViewType")))
            Me.WriteUTF8ResourceString(__w, 54778, 528, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&VisitNo="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + ""&VisitDate="" + $('#hidTreatmentTDate').val() + ""&Page=Treatment&Fdate="" + $(""#hidTreatmentFDate"").val() + ""&Tdate="" + $(""#hidTreatmentTDate"").val() + ""&From=TREATMENT"" + ""&OraConn="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OraConn")))
            __w.Write("' + ""&AllResult="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("AllResult")))
            Me.WriteUTF8ResourceString(__w, 55306, 1219, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&DoCode="" + docode + ""&opn_key="" + opnkey + ""&VisitDate="" + visitdate + ""&From="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("From")))
            __w.Write("' + ""&EntryFrom="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("EntryFrom")))
            __w.Write("' + ""&VisitNo="" + VisitNo + ""&MultiVitals="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("MultiVitals")))
            __w.Write("' + ""&VisitSlNo="" + VisitNo + ""&Cmodule="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Cmodule")))
            __w.Write("' + ""&PrescCapital="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("PrescCapital")))
            __w.Write("' + ""&Type="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Type")))
            __w.Write("';" & vbCrLf & "                } else {" & vbCrLf & "                    RequestUrl = ""../AjaxRequest.aspx?ReqType=Treatment_Summary&pt_no="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&DoCode="" + docode + ""&opn_key="" + opnkey + ""&IpNo="" + VisitNo + ""&Mode="" + 'IP' + ""&IpDate="" + visitdate + ""&AdmitDate="" + visitdate + ""&CvSlno="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("CvSlno")))
            __w.Write("' + ""&TrSlno="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("TrSlno")))
            __w.Write("' + ""&PrescCapital="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("PrescCapital")))
            Me.WriteUTF8ResourceString(__w, 56525, 2555, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&VisitNo="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + ""&VisitDate="" + $('#hidTreatmentTDate').val() + ""&Page=Treatment&Fdate="" + $(""#hidTreatmentFDate"").val() + ""&Tdate="" + $(""#hidTreatmentTDate"").val() + ""&Module=WE&ViewType="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("ViewType")))
            Me.WriteUTF8ResourceString(__w, 59080, 422, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&VisitNo="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + ""&VisitDate="" + $('#hidTreatmentTDate').val() + ""&Page=Treatment&Fdate="" + $(""#hidTreatmentFDate"").val() + ""&Tdate="" + $(""#hidTreatmentTDate"").val() + ""&From=TREATMENT"" + ""&OraConn="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OraConn")))
            __w.Write("' + ""&AllResult="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("AllResult")))
            Me.WriteUTF8ResourceString(__w, 59502, 2300, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("PrescCapital")))
            Me.WriteUTF8ResourceString(__w, 61802, 24102, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&VisitNo="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + ""&Page=Treatment&Fdate="" + data.d[""DateFrom""] + ""&Tdate="" + data.d[""DateTo""] + ""&Module=WE&ViewType="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("ViewType")))
            Me.WriteUTF8ResourceString(__w, 85904, 1672, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + ""&OPIP=OP"" + ""&VisitNo="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + ""&CallFrom=EMR"" + ""&Visitdate="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitDate")))
            Me.WriteUTF8ResourceString(__w, 87576, 1090, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("EntryFrom")))
            __w.Write("') == ""CA"" || ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("EntryFrom")))
            __w.Write("') == ""CD"") {" & vbCrLf & "                url = '../EMR/TeatmentSummaryPrint.aspx?Pt_No=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + '&VisitNo=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + '&DoCode=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 88666, 265, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("SpecWiseDoctors")))
            __w.Write("' + ""&Type="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Type")))
            __w.Write("';" & vbCrLf & "            }" & vbCrLf & "            else {" & vbCrLf & "                url = '../EMR/TeatmentSummaryPrint.aspx?Pt_No=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + '&VisitNo=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + '&DoCode=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 88931, 277, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("MultiVitals")))
            __w.Write("' + ""&NormalPrint=Y&Popup=Y"" + ""&SpecWiseDoctors="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("SpecWiseDoctors")))
            __w.Write("' + ""&Type="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Type")))
            Me.WriteUTF8ResourceString(__w, 89208, 4596, True)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(" ")
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "                ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "                ")
            parameterContainer.Controls(4).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 93804, 939, True)
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(10).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write(vbCrLf & "             ")
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write(vbCrLf & "             ")
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(14).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 94743, 405, True)
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(vbCrLf & "        ")
            parameterContainer.Controls(16).RenderControl(__w)
            __w.Write(vbCrLf & "         ")
            parameterContainer.Controls(17).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 95148, 1780, True)
            parameterContainer.Controls(18).RenderControl(__w)
            __w.Write(vbCrLf & "        ")
            parameterContainer.Controls(19).RenderControl(__w)
            __w.Write(vbCrLf & "        ")
            parameterContainer.Controls(20).RenderControl(__w)
            __w.Write(vbCrLf & "        ")
            parameterContainer.Controls(21).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "        ")
            parameterContainer.Controls(22).RenderControl(__w)
            __w.Write(vbCrLf & "        ")
            parameterContainer.Controls(23).RenderControl(__w)
            __w.Write(vbCrLf & "        ")
            parameterContainer.Controls(24).RenderControl(__w)
            __w.Write(vbCrLf & "        ")
            parameterContainer.Controls(25).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 96928, 1277, True)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 189024646
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
