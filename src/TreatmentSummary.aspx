<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="TreatmentSummary.aspx.vb" Inherits="EMR_TreatmentSummary" %>

    <link href="../css/emr/emr.css?v=9" rel='stylesheet' type='text/css'>

    <script type="text/javascript" src="../scripts/popup/subModal.js" ref="additional"></script>

    <script type="text/javascript" src="../Scripts/emr/treatmentsummary.js?v=30"></script>

    <script type="text/javascript" src="../Scripts/Math/math_trig.js"></script>

    <script type="text/javascript" src="../Scripts/Math/math_Calc_diabetes.js"></script>

    <script src="../scripts/Math/math_body_index.js" type="text/javascript"></script> 

    <script type="text/javascript" src="../Scripts/reports/xlsx.core.min.js"></script>
    <script type="text/javascript" src="../Scripts/reports/jszip.js"></script>

    <script src="../Scripts/reports/report_to_html.js?v=1" type="text/javascript"></script>

    <script src="../Scripts/ip_notes.js" type="text/javascript"></script>

    <script src="../Scripts/reports/report_to_PDF.js" type="text/javascript"></script>

    <script src="../Scripts/reports/pdfmake.min.js" type="text/javascript"></script>

    <script src="../Scripts/reports/vfs_fonts.js" type="text/javascript"></script>

    <script src="../Scripts/TinyMCE/tinymce.min.js" charset="utf-8"></script>

    <script type="text/javascript" src="../scripts/emr/EMR_Columns.js?v=1"></script>

    <script type="text/javascript" src="../Scripts/DropDownBranch.js"></script>

    <script type="text/javascript" src="../Scripts/DropDownCombo.js"></script>

    <script type="text/javascript" src="../Scripts/pager.js?v=1"></script>

    <script type="text/javascript" src="../Scripts/emr/clinical_pathway.js"></script>

    <script type="text/javascript" src="../scripts/emr/ProcedureRegister.js?V=25"></script>

    <link rel="stylesheet" href="../Scripts/emr/emr.css" />

    <link rel="stylesheet" href="../css/DropDownCombo.css" />

    <link rel="stylesheet" href="../css/pager.css" />

    <link rel="stylesheet" href="../css/format/TinyMCE/skin.min.css" />

    <link rel="stylesheet" href="../css/format/TinyMCE/content.min.css" />

    <link rel="stylesheet" href="../css/TreatmentSummary.css?v=15" />

    <link href="../css/ClinicalPathway.css" rel='stylesheet' type='text/css' />

    <link href="../css/OPPrescriptionNew.css?v=6" rel='stylesheet' type='text/css' />

    <link href="../css/ProcedureRegister.css?v=2" rel='stylesheet' type='text/css' />
     <link href="../css/ip_notes.css?v=2" rel='stylesheet' type='text/css' />

    <script type="text/javascript">

        $(document).ready(function () {

            jQuery.ajaxSetup({ cache: false });

            //Date Region

            $("#txtTreatmentFDate").datepicker({
                changeMonth: true,
                changeYear: true
            });

            $("#txtTreatmentTDate").datepicker({
                changeMonth: true,
                changeYear: true
            });

            $('.LGUsrImage').LGImageHelper({
                'width': '100', 'height': '100'
            });

            if ('<%=HttpUtility.JavaScriptStringEncode(Request("Popup"))%>' == "Y") {

                $('#DivRightCloseButton').show();
            }
            else if ('<%=HttpUtility.JavaScriptStringEncode(Request("cModule"))%>' == "PHR") {

                $('#divRelations').css('display', 'none');
            }
            else if ('<%=HttpUtility.JavaScriptStringEncode(Request("checkfalg"))%>' == "true") {
                $('#divRelations').css('display', 'none');
            }
            else {

                RequestUrl = "../AjaxRequest.aspx?ReqType=EMR-LoadTreatment_Sum_Relation&pt_no=" + '<%=HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>' + "&VisitNo=" + '<%=HttpUtility.JavaScriptStringEncode(Request("VisitNo"))%>' + "&DoCode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>';

                $.ajax({
                    url: RequestUrl,
                    success: OnLoadRelationSuccess
                });

            }

            if ('<%=HttpUtility.JavaScriptStringEncode(Request("Page"))%>' == "Dialysis") {
                $('#PGBorder').hide();
            }
            if ('<%=HttpUtility.JavaScriptStringEncode(Request("From"))%>' == "DL") {
                $('.TitleDisplay').hide();
                $('#SummaryDiv').css('margin-top', '10px');
                $("#divTools").css('top', '-20px');
            }

            if ('<%=HttpUtility.JavaScriptStringEncode(Request("CallFrom"))%>' != "") {
                $(".rdoShow").val("Treatment Summary").click();

            } else {
                // If the refresh/load button is pressed then the summary data is only fetched instead of whole data (summary, history, labresutls...)
                if ('<%=HttpUtility.JavaScriptStringEncode(Request("DefaultHistory"))%>' == "false") {

                    LoadTreatSumData('<%=HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("VisitNo"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("MultiVitals"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("DistinctData"))%>');
                }
                else {

                    RequestUrl = "../AjaxRequest.aspx?ReqType=getVisitDateCount&pt_no=" + '<%=HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>' + "&DoCode=" + $('#hdnDocCode', this).val() + "&opn_key=" + $('#hdnVisitKey', this).val() + "&VisitDate=" + $.trim($("#hidTreatmentTDate").val()) + "&From=" + '<%=HttpUtility.JavaScriptStringEncode(Request("From"))%>' + "&EntryFrom=" + '<%=HttpUtility.JavaScriptStringEncode(Request("EntryFrom"))%>' + "&VisitNo=" + $('#hdnVisitSlNo', this).val() + "&MultiVitals=" + '<%=HttpUtility.JavaScriptStringEncode(Request("MultiVitals"))%>' + "&VisitSlNo=" + $('#hdnVisitSlNo', this).val() + "&Cmodule=" + '<%=HttpUtility.JavaScriptStringEncode(Request("Cmodule"))%>' + "&PrescCapital=" + '<%=HttpUtility.JavaScriptStringEncode(Request("PrescCapital"))%>' + "&Type=" + '<%=HttpUtility.JavaScriptStringEncode(Request("Type"))%>' + "&ReqDoCode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>'

                    $.ajax({
                        type: "POST",
                        url: RequestUrl,
                        success: OnSuccessGetVisitCount,
                        coomplete: function () {
                            $("#ImgProgress").hide();
                        },
                        error: function (XMLHttpRequest, textStatus, errorThrown) {
                            $("#ImgProgress").hide();
                            alert(textStatus);
                        }
                    });
                }
            }

            if ('<%=HttpUtility.JavaScriptStringEncode(Request("CModule"))%>' == "CL") {
                RequestUrl = '../EMR/ClinicalPathway.aspx?Vkey=' + '<%= HttpUtility.JavaScriptStringEncode(Request("opn_key"))%>' + '&PtNo=' + '<%= HttpUtility.JavaScriptStringEncode(Request("VisitNo"))%>' + '&PopupOP=N&Seriousness=' + '<%= HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>' + '&AdmitDate=' + '<%= HttpUtility.JavaScriptStringEncode(Request("VisitDate"))%>' + '&ShowPathway=YES&FinalDiag=' + '<%= HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>' + ''
                $.ajax(RequestUrl, {
                    success: function (data) {
                        $("#divTools").prepend(data);

                    }
                });
            } else {
                RequestUrl = '../AjaxRequest.aspx?ReqType=LoadWEigraph&pt_no=' + '<%= HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>' + '&VisitNo=' + '<%= HttpUtility.JavaScriptStringEncode(Request("VisitNo"))%>' + '&DoCode=' + '<%= HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>' + "&Page=Treatment&Module=WE&ViewType=" + '<%= HttpUtility.JavaScriptStringEncode(Request("ViewType"))%>';

                $.ajax(RequestUrl, {
                    success: function (data) {
                        $("#divTools").prepend(data);
                        WEGraph();
                        showVitalGraphDraggable();
                    }
                });

            }

            hideviewVisitdate();


            //************Default calendar visit count highlight for all dept click********
            $("body").on('click', "#chkAllDept", "", function () {
                LoadTreatBoard('<%=HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("VisitNo"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("MultiVitals"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("DistinctData"))%>');
            });

            $(document)
                .on('click', "#imgBtnDoctorIcon, #txtHosSelectedDoctor", function () {
                    LoadTreatBoard('<%=HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("VisitNo"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("MultiVitals"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("DistinctData"))%>');
                });
            $("body").on('click', "#divResetBtn", "", function () {
                $("#txtHosSelectedDoctor").val("");
                LoadTreatBoard('<%=HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("VisitNo"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("MultiVitals"))%>', '<%=HttpUtility.JavaScriptStringEncode(Request("DistinctData"))%>');
            });
            //************Default calendar visit count highlight for all dept click********

            hidechart();


            $('#divTreatmentPacs', '#divRelations').off('click').on('click', function () {

                url = '../EMR/TeatmentSummaryPrint.aspx?Pt_No=' + '<%=HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>' + '&VisitNo=' + '<%=HttpUtility.JavaScriptStringEncode(Request("VisitNo"))%>' + '&DoCode=' + '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>' + "&cmodule=" + '<%=HttpUtility.JavaScriptStringEncode(Request("cmodule"))%>' + "&MultiVitals=" + '<%=HttpUtility.JavaScriptStringEncode(Request("MultiVitals"))%>' + "&OPIP=" + '<%=HttpUtility.JavaScriptStringEncode(Request("OPIP"))%>' + "&NormalPrint=Y&PrintView=Y" + "&PrintOutview=YNR" + "&SpecWiseDoctors=" + '<%=HttpUtility.JavaScriptStringEncode(Request("SpecWiseDoctors"))%>' + "&Oraconn=" + '<%=HttpUtility.JavaScriptStringEncode(Request("Oraconn"))%>';

                window.open(url);
            });

            $("#divRelations", "#divRelatedRecords, #divRevisitDetails").off('click').on('click', function () {

                hidechart();

                cmod = '<%=HttpUtility.JavaScriptStringEncode(Request("Cmodule"))%>';
                if (cmod == "DL") {
                    $("#divTreatMentMenus").find("div").each(function () {

                        if ($(this).hasClass("selected")) {
                            var MenuName = $(this).attr("id");
                            $(this).closest("div .DataHolder ").remove();
                            $("#divPGBorder").find("div#" + MenuName + "Scroll").remove();
                        }
                    });
                }

                if ('<%=HttpUtility.JavaScriptStringEncode(Request("OPIP"))%>' == "IP") {

                    $(this).attr('data-show', 'checked');

                    $("#divRevisitDetails", "#divRelatedRecords").attr('data-slno', '<%=HttpUtility.JavaScriptStringEncode(Request("VisitSlNo"))%>');

                    $("#divRevisitDetails", "#divRelatedRecords").attr('data-doc', $("#hidDoccode", "#divTeatmentHead").text());

                    $("#divRevisitDetails", "#divRelatedRecords").attr('data-dismiss', 'modal').click();


                    $("#divRevisitDetails", "#divRelatedRecords").attr('data-show', 'checked');

                }


                else {

                    $(this).attr('data-show', 'checked');

                    $("#divOpRevisit", "#divRevisitDetails").attr('data-slno', '<%=HttpUtility.JavaScriptStringEncode(Request("VisitSlNo"))%>');

                    $("#divOpRevisit", "#divRevisitDetails").attr('data-doc', $("#hidDoccode", "#divTeatmentHead").text());

                    $("#divOpRevisit", "#divRevisitDetails").attr('data-dismiss', 'modal').click();
                    $("#divOpRevisit", "#divRevisitDetails").attr('data-show', 'checked');

                }
            });
            FetchIpNotes('<%= HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>')
        });

            function OnLoadRelationSuccess(datas) {
                if (datas !== "") {
                    var result = JSON.parse(datas)
                    var divhtml = ""
                    $("#divRelations").find(".dropbox").remove();
                    divhtml += '<div class="dropbox" style="width:400px;overflow-y: scroll;max-height: 200px;border: 1px solid rgb(212,212,212); box-shadow: 1px 1px 3px rgba(0, 0, 0, 0.5);">'
                    $.each(result, function (i, item) {
                        var backcolor = ""
                        if (parseInt(i) % 2 != 0) { backcolor = "#f6f6f6" }
                        var PartialVisitNo = item.PartialVisitNo;
                        divhtml += '<div class="dropdownlist" style="width:380px;margin: 10px 5px 10px 5px;background: ' + backcolor + '">'
                        divhtml += '<div style="font-weight:bold;font-size:13px; height:18px; width:380px; clear:both; padding-left: 13px;">'
                        var HeadDoc = item.HeadDoc;
                        var HeadDoCode = item.HeadDoCode;
                        var FacilityVisitStatus = item.STATUS;
                        if (FacilityVisitStatus != "") {
                            divhtml += '<span style="float:left;padding-left: 2px;padding-right: 3px;">' + HeadDoc + ' ( ' + HeadDoCode + ' )</span><span class="spnStatusCheck18">' + FacilityVisitStatus + '</span>'
                        }
                        else {
                            divhtml += '<span style="float:left;padding-left: 2px;padding-right: 3px;">' + HeadDoc + ' ( ' + HeadDoCode + ' )</span>'
                        }
                       
                        divhtml += '</div>'
                        $.each(item.Items, function (i, item) {
                            var vsno = item.VisitSlNo;
                            var VisitDt = item.VisitDt
                            var Doc = item.Doc;
                            var DoCode = item.DoCode;
                            var OpKey = item.OpKey;
                            var OPIP = item.OPIP;
                            var ReqPt = item.ReqPt;
                            var ReqSlNo = item.ReqSlNo;
                            var AdmitDt = item.AdmitDt;
                            var FacilityVisitStatus = item.STATUS;
                            var ConsultDoc = item.ConsultDoc;
                            var SpecialityName = item.SpecialityName;
                            if (FacilityVisitStatus != "") {
                                divhtml += '<div style="width:380px;" class="dropdownlistitems" data-slno="' + vsno + '" data-dt="' + VisitDt + '" data-docCode="' + DoCode + '" data-doc="' + Doc + '" data-opkey="' + OpKey + '" data-type="' + OPIP + '" data-pt="' + ReqPt + '" data-noteSlno="' + ReqSlNo + '" data-admit="' + AdmitDt + '" data-PartialVisitNo="' + PartialVisitNo + '"><span class="NewMedicationName">' + Doc + '&nbsp(' + DoCode + ')&nbsp' + ConsultDoc + SpecialityName + '</span><span class="spnStatusCheck12">' + FacilityVisitStatus + '</span></li>';
                            }
                            else {
                                divhtml += '<div style="width:380px;" class="dropdownlistitems" data-slno="' + vsno + '" data-dt="' + VisitDt + '" data-docCode="' + DoCode + '" data-doc="' + Doc + '" data-opkey="' + OpKey + '" data-type="' + OPIP + '" data-pt="' + ReqPt + '" data-noteSlno="' + ReqSlNo + '" data-admit="' + AdmitDt + '" data-PartialVisitNo="' + PartialVisitNo + '"><span class="NewMedicationName">' + Doc + '&nbsp(' + DoCode + ')&nbsp' + ConsultDoc + SpecialityName + '</span><span class="spnStatusCheck12">' + FacilityVisitStatus + '</span></li>';
                            }
                        });
                        divhtml += '</div></div>';
                    });
                    divhtml += '</div>'
                    $("#divRelations").append(divhtml);
                }
            }

    </script>

    <div id="DivRightCloseButton" title="Close" onclick="CloseButtonClick();" style="z-index: 999; width: 60px; cursor: pointer; position: fixed; right: 0px; display: none;">
        <span class="spnCloseButton">Close </span>
        <img src="../images/common/popup.gif" />
    </div>


    <div id="divhideLoadtreatmentView">

        <div id="TreatmentIntender">

            <div id="divTeatmentHead" style="background: #2bb2e7; margin-top: 2px; width: 100%; height: 30px; display: block;">
                <div id="divToolDept" style="position: relative; top: 5px; left: 15px; float: left;">

                    <img class="LGUsrImage" src="" align="middle" style="float: left; border: 1px solid gray;" />

                    <div style="float: left; margin-left: 10px">
                        <div style="float: left">
                            <div style="padding-bottom: 1px; padding-top: 1px">
                                <span style="font-size: 15px; font-weight: bold; color: #304F5B; padding-right: 5px;" id='ptName'></span>
                                <span id="lblPatientNo"></span>
                                <span style="font-size: 11px; color: #304F5B; font-weight: bold; padding-left: 5px"><span style="color: #2bb2e7;">(</span><span id="lblAge"></span><span id="lblSex"></span><span style="color: #2bb2e7;">)</span></span>

                                <span style="padding-left: 5px; color: white;" id="spnDate" runat="server"></span> <span id="spnDocCaption" runat="server" style="color: #E0E0E0;font-weight: normal;">Doctor :</span><span style="padding-left: 5px; color:white;" id="spnDoctor" runat="server"></span>
                                <span id="SpnHospitalHead" runat="server" style="font-size: 12px;color: #E0E0E0;font-weight: normal;">Hospital/Clinic:</span>
                                <span style="padding-left: 5px; color: white; font-size: 12px;" id="SpnHospital" runat="server"></span>

                            </div>
                        </div>

                        <div style="float: left; padding-top: 4px;">
                            <div style="background-color: rgb(125, 172, 46); width: 40px; height: 13px; border-radius: 2px; padding: 2px;">
                                <span style="color: White; font-weight: bold; font-size: 10px">OP No  </span>
                                <span style="color: white; font-size: 11px; font-weight: bold" id="lblOpNo"></span>
                            </div>
                        </div>
                        <div style="float: left; padding-top: 4px; padding-left: 4px">
                            <div style="background-color: #E8743B; width: 50px; height: 13px; border-radius: 2px; padding: 2px;">
                                <span style="color: White; font-weight: bold; font-size: 10px">Visit No </span>
                                <span style="color: white; font-size: 11px; font-weight: bold" id="lblVisitNo"></span>
                            </div>
                        </div>
                        <div style="float: left; padding-top: 4px; padding-left: 4px">

                            <div style="background-color: rgb(0, 178, 142); width: 45px; height: 13px; border-radius: 2px; padding: 2px;">

                                <span style="color: White; font-weight: bold; font-size: 10px">Visit Dt </span>

                                <span style="color: white; font-size: 11px; font-weight: bold" id="lblAdmitDate"></span>

                            </div>

                        </div>

                    </div>

                </div>

                <div id="DivAdditionalInfo" style="height: 30px; float: left; position: relative; top: 5px;">
                </div>

                <input type="hidden" id="hidTreatmentFDate" runat="server" />
                <input type="hidden" id="hidTreatmentTDate" runat="server" />
                <input type="hidden" id="hidOpnKey" runat="server" />
                <input type="hidden" id="hidVisitSlNo" runat="server" />
                <input type="hidden" id="hidmhcode" runat="server" />
                <input type="hidden" id="hdnPrintRights" runat="server" />
                <input type="hidden" id="hdnMultiVitals" runat="server" />
                <input type="hidden" id="hdnShowConsultdiv" runat="server" />
                <input type="hidden" id="hdnMoreDetails" runat="server" />
                <input type="hidden" id="hdnDataHideCon" runat="server" />
            </div>

            <div id="divToolHead" runat="server" style="height: 22px; margin-top: 8px; box-shadow: 1px 1px 1px 0px #d6d2d2;">
                <span style="font-size: 14px; font-weight: bold; float: left; padding-top: 2px; padding-left: 3px; color: #332c2c;">Treatment Board</span>
                <span id="spnDSCount" runat="server"></span>
                <span style="font-size: 14px; font-weight: bold; float: left; padding-top: 2px; padding-left: 3px; color: #332c2c;">Such As</span>
                <div id="divTreatmentPacs" runat="server" style="float: right; margin-right: 3px;">
            </div>
            <div id="divRelations" class="NewButton pulse" style="padding: 3px; display: none;
                color: black; float: right; margin-right: 3px;">
                Merged Records
            </div>
        </div>

            <div id="divViewVisitDates" runat="server" class="LGShadow LGBorder" style="overflow-y: auto;position:absolute;top:61px;">
        </div>

            <div id="divViewVisitDatesHistory" runat="server" class="LGShadow LGBorder" style="overflow-y: auto;position:absolute;top:61px;display:none;">
        </div>


            <input type="hidden" id="hdnDocSelEnable" runat="server" />
            <input type="hidden" id="hdnHideLabresults" runat="server" />
            <input type="hidden" id="hdnDefaultHistory" runat="server" />
            <input type="hidden" id="hdnHistoryAllDept" runat="server" />
            <input type="hidden" id="hdnShowSummary" runat="server" />
            <input type="hidden" id="hdnShowHistory" runat="server" />
            <input type="hidden" id="hdnShowIpnotes" runat="server" />
            
            <input type="hidden" id="hdnShowDS" runat="server" />
        </div>


    </div>


    <div class="BGsummary" id="SummaryDiv">
    </div>

    <div id="divTreatmentBoardView" class="BGdiv timesheet-grid" style="display: none; margin-top: 20px;
        overflow: auto;">
        <div id="divRevisitDetails" data-toggle="modal" data-target="#md-FromIp" data-pt="" data-slno="" data-doc="" data-dt="" data-type="IP" style="float: left; background: #fff; padding: 3px; margin-top: 4px; cursor: pointer; font: 13px Segoe UI; color: #4c4c4c; border-radius: 3px; margin-right: 1px; margin-left: 5px;">
            Revisit Patient
            <img src="/images/Rightmenu/revisit_patient.png" style="width: 22px; height: 22px; float: right;" />
        </div>
        <div id="divOpRevisit" data-toggle="modal" data-target="#md-FromOp" data-pt="" data-slno="" data-doc="" data-dt="" data-type="OP" style="float: left; background: #fff; padding: 3px; margin-top: 4px; cursor: pointer; font: 13px Segoe UI; color: #4c4c4c; border-radius: 3px; margin-right: 1px; margin-left: 5px;">
            Revisit Patient
            <img src="/images/Rightmenu/revisit_patient.png" style="width: 22px; height: 22px; float: right;" />
        </div>
    </div>

    <div id="divLab" style="display: none" class="TreatmentBoardNotes BGsummary">
        <div style="float: left; margin-top: 1px; width: 44%; margin-left: 5px;">
            <div class="TreatmentDate">
                <div class="txtCenter">
                    <span id="spnLabDay" class="spnTreatmentDay"></span>
                    <span id="spnLabMonth" class="spnTreatmentMonth"></span>
                    <span id="spnLabYear" class="spnTreatmentYear"></span>
                </div>
            </div>

            <div id="divLabResults" style="margin-top: 20px;" data-view="All">	
            </div>

        </div>

        <div style="margin-top: -336px; float: left; display: none" class="NewButton" id="labResults">
            Laboratory summary
        </div>

        <div id="divEventLogDoc" style="float: right; height: 315px; width: 50%; display: none">

            <iframe id="iFUrlDocDetail" src="" width="94%"  scrolling="no" frameborder="0" height="345"></iframe>

        </div>

    </div>

    <input type="hidden" id="hdnDocClicked" value="0" />

     <input id="hdnDefaultComboOTSlNo" type="hidden" data-otslno="" data-procdesc="" />

    <%-- MIS GRAPH START--%>

    <div id="MIS_GRAPH" data-datavalue="MIS_GRAPH" style="display: none; height: 265px; border: 1px solid #eee; width: 340px; background: #FFF; border: 1px solid #ccc; -webkit-box-shadow: 0 0 5px rgba(0, 0, 0, 0.3); -moz-box-shadow: 0 0 5px rgba(0, 0, 0, 0.3); box-shadow: 0 0 5px rgba(0, 0, 0, 0.3); position: absolute; top: 1px; left: 0px; cursor: pointer">
        <table style="margin-top: 280px; height: 50px; width: 200px; margin-left: 60px; margin-top: 50px; position: absolute; text-align: center; font-size: 16px; font-weight: bold; color: red; z-index: 5" id="NoGraph">
            <tr>
                <td style="width: 90%">No graph Data's Found</td>
            </tr>
        </table>
        <div id="chartcontainer1" style="margin-top: 10px">
        </div>
        <div style="margin-left: 270px; margin-top: -190px; position: relative; float: left; cursor: pointer">
            <img id="LoadMIS" src="../images/emr/review_of_systems/MIS_Graph.png" title="Graph" onclick="LoadMISGraph();" width="18" height="18" style="float: left; height: 18px; margin-left: 32px; border: 1px solid #ccc; cursor: pointer" />
        </div>
    </div>

    <!-- MIS GRAPH END -->

    <div id="WEGRAPH" data-datavalue="MIS_GRAPH" style="display: none; height: 265px; border: 1px solid #eee; width: 340px; background: #FFF; border: 1px solid #ccc; -webkit-box-shadow: 0 0 5px rgba(0, 0, 0, 0.3); -moz-box-shadow: 0 0 5px rgba(0, 0, 0, 0.3); box-shadow: 0 0 5px rgba(0, 0, 0, 0.3); position: absolute; top: 1px; left: 0px; cursor: pointer">
        <table style="margin-top: 280px; height: 50px; width: 200px; margin-left: 60px; margin-top: 50px; position: absolute; text-align: center; font-size: 16px; font-weight: bold; color: red; z-index: 5" id="NoGraph">
            <tr>
                <td style="width: 90%">No graph Data's Found</td>
            </tr>
        </table>
        <div id="chartcontainer2" style="margin-top: 10px">
        </div>
        <div style="margin-left: 270px; margin-top: -190px; position: relative; float: left; cursor: pointer">
            <img id="WEGraphimg" src="../images/emr/review_of_systems/MIS_Graph.png" title="Graph" onclick="OpenWEgraph();" width="18" height="18" style="float: left; height: 18px; margin-left: 32px; border: 1px solid #ccc; cursor: pointer" />
        </div>
    </div>

    <div id="divRelatedRecords" data-toggle="modal" data-target="#md-FromIp" data-pt="" data-slno="" data-doc="" data-dt="" data-type="IP" style="display: none">
    </div>

    <div id="md-ItemIP" class="modal fade" role="dialog">
        <div class="modal-dialog" style="height: 547; width: 450px; top: 4%; left: 16%;">
            <!-- Modal content-->
            <div class="modal-content" style="padding: 0%;">
            </div>
        </div>
    </div>


    <div id="waitLoadRecords" style="display: none" />

    <div id="waitLoadRelations" style="display: none" />


    <div id="waitLoadlabResults" style="display: none" />

    <style>
        .viewSingleShadow {
            -webkit-box-shadow: rgba(0, 0, 0, 0.2) 0 4px 2.5px -1.5px;
            -moz-box-shadow: rgba(0, 0, 0, 0.2) 0 4px 2.5px -1.5px;
            box-shadow: rgba(0, 0, 0, 0.1) 0 8px 4px 0;
            padding: 3px 3px 50px 3px;
        }
    </style>
    <!--Onclick Load Revisit Details Popup To Op -->
    <div id="md-FromOp" class="modal fade" role="dialog">
        <div class="modal-dialog shadow" style="margin-left: 989px; margin-top: 20px; width: 340px;">
            <!-- Modal content-->
            <div class="modal-content">
                <div id="frm_opdetails" class="modal-body viewSingleShadow">
                </div>
            </div>
        </div>
    </div>
    <!--Onclick Load Revisit Details Popup To IP -->
    <div id="md-FromIp" class="modal fade" role="dialog">
        <div class="modal-dialog shadow" style="margin-left: 989px; margin-top: 20px; width: 340px;">
            <!-- Modal content-->
            <div class="modal-content" id="frm_ipdetails">
            </div>
        </div>
    </div>

    <!--Onclick Load Patient Additional Information Popup -->

    <div id="md-editioninfo" class="modal fade" role="dialog">
        <div class="modal-dialog">
            <!-- Modal content-->
            <div class="modal-content" style="width: 380px; height: 500px;">
                <div id="divedition" class="modal-body">
                </div>
                <div class="modal-footer">
                    <button type="button" class="btn btn-default" data-dismiss="modal">Close</button>
                </div>
            </div>
        </div>
    </div>

    <div id="divLoad"/>
