<%@ import namespace="System.Web.Services" %>
<%@ page enableEventValidation="true" language="VB" autoeventwireup="false" CodeFile="EmpanelledDischarge.aspx.vb" Inherits="EMR_EmpanelledDischarge" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <meta http-equiv="Content-Type" content="text/html; charset=utf-8" />
    <title>Progress Notes</title>
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" />
    <link href="../CSS/jquery.datetimepicker.css" rel="stylesheet" type="text/css" />
    <script src="../Scripts/jquery.min.js" type="text/javascript"></script>
    <script src="../Scripts/jquery-ui.min.js" type="text/javascript"></script>
    <script src="../Scripts/jquery-ui-timepicker-addon.min.js" type="text/javascript"></script>
    <script src="../Scripts/php-date-formatter.min.js" type="text/javascript"></script>
    <script src="../Scripts/jquery.mousewheel.min.js" type="text/javascript"></script>
    <script src="../Scripts/jquery.datetimepicker.min.js" type="text/javascript"></script>
    <script type="text/javascript">
    $(function () {

        admitstatus = '<%=HttpUtility.JavaScriptStringEncode(Request("admitstatus"))%>'
        if (admitstatus == "Y") {
            ClearData();

        }
        else {
            $("#divDischarge").hide();
        }

        $('#TxtDate').val('<%=System.DateTime.Now.ToString("dd/MM/yyyy hh:mm tt")%>');

        $('#TxtDate').datetimepicker({
            format: 'd/m/Y h:i A',
            timepicker: true,
            minDate: '<%=HttpUtility.JavaScriptStringEncode(If(Request("AdmitDate"), "").split(" ")(0).trim)%>',
            formatDate: 'd/m/Y',
            maxDate: '<%=System.DateTime.Now.ToString("dd/MM/yyyy",  System.Globalization.CultureInfo.InvariantCulture)%>',
            step: 10

        });
        $("#TxtDate").keypress(function () {
            return false;
        });

        // The discharge goes to the page method, not through a postback.
        $("#btSave").removeAttr("onclick").click(Discharge);
        $(document).keydown(function (e) {
            if (e.altKey && e.which == 83) {
                $("#btSave:visible").click();
                return false;
            }
        });

    });


    function pageLoad() {
        $(".AutoCompleteBox").autocomplete({
            minLength: 2,
            source: function (x, y) {
                sCurWord = x.term;
                        if ($(this).attr("id") != undefined) {
                            RequestUrl = "../AjaxRequest.aspx?ReqType=EMR-GetDoctor&Word=" + escape(sCurWord) + "&DoCode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>' + "&ctrlId=" + $(this).attr("id");
                        }
                        else {
                            RequestUrl = "../AjaxRequest.aspx?ReqType=EMR-GetDoctor&Word=" + escape(sCurWord) + "&DoCode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>';
                        }
                $.ajax({
                    url: RequestUrl,
                    dataType: "json",
                    success: y,
                    error: function () { y([]); }
                });
            },
            select: function (event, ui) {
                $("#" + this.id).attr('code', ui.item.code);
            }
        });
    }

    function GetDischargeData() {
        var paramData = {};
        paramData.PtNo = '<%=HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>'
        paramData.EacSlno = '<%=HttpUtility.JavaScriptStringEncode(Request("extslno"))%>'
        paramData.Visitno = '<%=HttpUtility.JavaScriptStringEncode(Request("Visitno"))%>'
        paramData.DocCode = '<%=HttpUtility.JavaScriptStringEncode(Request("docode"))%>'
        return paramData;
    }

    function ClearData() {
        $("#TxtRemarks").val("");
        $("#divDischarge").show();
    }

    function Discharge() {
        $("#divSaveMessage, #divErrorMessage").hide();
        if ($.trim($("#TxtDate").val()) == "") {
            $("#divErrorMessage").text("Date is mandatory").show();
            return;
        }
        var paramData = GetDischargeData();
        paramData.Status = 'Y';
        paramData.Remarks = $("#TxtRemarks").val();
        paramData.ProgresDate = $("#TxtDate").val();
        $.ajax({
            type: "POST",
            url: "EmpanelledDischarge.aspx/EmpanelledDischarge",
            data: JSON.stringify({ paramData: paramData }),
            contentType: "application/json; charset=utf-8",
            dataType: "json",
            success: function (r) {
                if (r.d) { $("#divSaveMessage").show(); }
                else { $("#divErrorMessage").text("Discharge failed").show(); }
            },
            error: function () { $("#divErrorMessage").text("Discharge failed").show(); }
        });
    }

    </script>
    <style>
        body > header {
            display: none;
        }

        #divDischarge {
            display: block;
            padding: 5px;
            min-height: 200px;
            margin: 5px 20px 5px 5px;
        }

        #BodyHolder {
            margin-left: 0px;
        }

        .ProgressImg {
            cursor: pointer;
            height: 20px;
            width: 20px;
            margin-right: 2px;
        }

        .ShowBorder {
            border: 1px solid #0096FF;
            padding: 1px;
        }


        .ProgressTable tr:hover {
            background-color: #e1ffe1;
        }

        textarea {
            outline: 0;
            overflow-y: auto;
            resize: none;
        }

        table {
            border-collapse: collapse;
            border-spacing: 0;
        }

        .AutoClass td:last-child {
            color: #888;
            font-style: italic;
            font-size: 11px;
        }

        .NoClass td:last-child {
            color: Black;
            font-style: normal;
            font-size: 11px;
        }
    </style>




</head>
<body>
<form id="ProgressNote" runat="server">
    <input type="hidden" id="hidTxtPrepearedCode" runat="server" />
  
    <input type="hidden" id="hdnIrnSlno" runat="server" />
    <input type="hidden" id="hdnOpnKey" runat="server" />
    <input type="hidden" id="hdndischarged" runat="server" />
    &nbsp;&nbsp;&nbsp;
            <div id="divErrorMessage" style="">
               </div>
                    <div id="divSaveMessage" style="">
        Data saved successfully</div>
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
    <asp:UpdateProgress ID="divLoadMessage" runat="server">
        <ProgressTemplate>
        <div class="divLoadStatus" style="top:40px">Working...Please Wait...</div>
        </ProgressTemplate>
    </asp:UpdateProgress>

    <div id="divLoadStatus" class="divLoadStatus" style="display:none;top:40px">            
                RRefreshing....</div>
                <asp:UpdatePanel runat="server" ID="Update1">
   
    <ContentTemplate>
    <div ID="SummaryDiv" runat="server" style="width: 100%; padding: 2px !important;box-sizing:border-box;margin-top:16px">
        <fieldset style="margin: 15px 0px 15px 4px;width:100%;">
            <legend style="font-weight: 700; color: slategrey;font-size:16px;">Empanelled</legend>
            <div ID="DivCarePlanIP" runat="server" style="margin-left: 20px;">
     <table style="width:100%;float:right;margin-top:10px">
             <tr>
                <td style="font-weight:bold" >Date</td>
                <td>
                <input type="text" class='ForDisable Jumpfocus Mandatory' id="TxtDate" runat="server" style="width:130px" />
                <td style="font-style:italic;font-weight:bold">   (Note:Default only 10 minutes increment is allowed)</td>
                    </td>
            </tr>
          
            <tr>
                <td style="font-weight:bold">Remarks</td>
                <td colspan="2" >
                    <textarea name="TxtRemarks" ID="TxtRemarks" runat="server" class ="Jumpfocus ForDisable " maxlength="1000" style="height: 105px;width:85%;max-height: 105px;resize:none"></textarea></td>
            </tr>
          
        </table>
        <input type="hidden" id="hidProgSlno" runat="server" value="" />
    </div>
    </div>
    <div id="divDischarge" style="display:block;">
    <input type="button" ID="btSave" Class="NewButton" runat="server" style="margin-right:40px" value="Discharge [Alt+S]" />
    </div>
    </ContentTemplate>
    <Triggers>
    <asp:AsyncPostBackTrigger ControlID="btSave" />
    </Triggers>
    </asp:UpdatePanel>
</form>
</body>
</html>
