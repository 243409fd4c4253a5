<%@ Page Language="VB" AutoEventWireup="false" CodeFile="RadiologyReportReturn.aspx.vb" Inherits="Radiology_RadiologyReportReturn" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title></title>
    <link rel="shortcut icon" href="../Img/favicon.ico" />
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../css/NSStyle.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript" src="../jqueryui/js/jquery-1.9.0.js"></script>
    <script type="text/javascript" src="../jqueryui/js/jquery-ui-1.10.0.custom.js"></script>
    <script type="text/javascript" src="../js/RadiologyReportReturn.js"></script>
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" />
    <link type="text/css" href="../css/basic.css" rel="stylesheet" media="screen" />
    <link type="text/css" rel="Stylesheet" href="../CSS/bluestyle.css" />
    <link href="../CSS/StyleForms.css" type="text/css" rel="stylesheet" />
    <script language="javascript" type="text/javascript">
        var blnShift = false, blnAlert = false;
        $(document).ready(function () {
            $(document).on('keydown', function (evt) {
                if (evt.keyCode == 16)
                    blnShift = true;
                if (evt.keyCode == 18)
                    blnAlert = true;
                if (evt.keyCode == 82 && blnAlert == true)//r
                    $("#<%=btnrefresh.ClientID%>").click();
                if (evt.keyCode == 67 && blnAlert == true)//c
                    $("#btnClear").click();
               
            })
              .on('keyup', function (evt) {
                  if (evt.keyCode == 16)
                      blnShift = false;
                  if (evt.keyCode == 18)
                      blnAlert = false;
              });

            $('input').keypress(function (e) {
                if (e.keyCode == 13) {
                    e.keyCode = 9;
                }

            });
        }); 

        $(document).ready(function () {
            document.getElementById("txtSearchType").focus();
            $("#txtSearchType").autocomplete({
                minLength: 0,
                autofocus: true,
                source: function (request, response) {
                    $.ajax({
                        url: "../general/Intensive.aspx?param=searchBrnch",
                        dataType: "json",
                        data: {
                            term: request.term
                        },
                        success: function (data) {
                            response($.map(data, function (item) {
                                return {
                                    value: item.value,
                                    label: item.value,
                                    val: item.val
                                }
                            }))
                        }
                    });
                },
                select: function (event, ui) {
                    $("#txtSearchType").val(ui.item.label);
                    $("#hidSearchType").val(ui.item.val);
                }
            })
        })
    </script>
</head>
<body>
    <form id="form1" runat="server">
    <asp:ScriptManager ID="scripmanager1" runat="server">
    </asp:ScriptManager>
   
         <asp:UpdateProgress ID="divLoadMessage" runat="server">
            <ProgressTemplate>
                <div class="divLoadStatus" style="top:28px">
                    Processing.. Please Wait...</div>
            </ProgressTemplate>
        </asp:UpdateProgress>
    <style type="text/css">
    </style>
    <style type="text/css">
        
    </style>
    <input type="hidden" id="hidSearchType" runat="server" value="B" />
                <input type="hidden" id="hidBackDays" runat="server" />
                 <div id="SummaryDiv" style="width: 100%; padding: 1px !important;box-sizing:border-box;margin-top:36px">
                 <asp:UpdatePanel ID="UpdParameter"  runat="server" style="margin-top:0px !important">
                <ContentTemplate>
                    <tr>
                        <td style="width:15%;text-align:right">
                            <select id="cmbSearchType" runat="server">
                            <option value="B">Bill#</option>
                            <option value="P">Patient ID</option>
                            <option value="N">Patient Name</option>
                            </select>
                        </td>
                        <td style="width:28%">
                        <label id="lblSearchType" runat="server" style="margin-left: 5px;">
                        </label>
                        
                        <input type="text" id="txtSearchType" runat="server" style="margin-left: 5px;" autocomplete="off"
                            class="Mandatory" autofocus="" onkeypress="return NumbersOnly(event);" />
                        </td>
                        <td style="width:40%">
                        <div id="divDate" runat="server" style="position: relative; text-align: left; margin-right: 10px;
                            display: none;">
                            From Date
                            <input type="text" id="txtFromDate" runat="server" placeholder="dd/MM/yyyy" style="width: 75px;" />
                            To Date
                            <input type="text" id="txtToDate" runat="server" placeholder="dd/MM/yyyy" style="width: 75px;" />
                        </div>
                   </td>
                   <td>
                        <input type="button" id="btnrefresh" runat="server" value="Search [Alt+R]" class="NewButton"
                           accesskey="r"  style="" />
                       </td>    
                       <td>
                         <input type="button" id="btnClear" runat="server" style="  " value="Clear [Alt+C]"
                           class="NewButton" accesskey="c" />
                        </td>
                    </tr>
                    <tr>
                        <td colspan="7">
                            <div style="height: 480px; margin-top: 1px; overflow: auto;">
                                <table id="tbReports" frame="box" cellspacing="1" rules="all" border="1" class="tbl_sale_cover">
                                    <asp:Repeater ID="rptReports" runat="server">
                                        <HeaderTemplate>
                                            <thead>
                                                <tr class="table_header_row_fix">
                                                    <th scope="col" style="text-align: center; width: 1%; height: 14px">
                                                        <strong>Sl.No</strong>
                                                    </th>
                                                    <th scope="col" style="text-align: center; width: 5%">
                                                        <strong>Order No</strong>
                                                    </th>
                                                    <th scope="col" style="text-align: center; width: 5%">
                                                        <strong>Bill No</strong>
                                                    </th>
                                                    <th scope="col" style="text-align: center; width: 5%">
                                                        <strong>Date</strong>
                                                    </th>
                                                    <th scope="col" style="text-align: center; width: 5%">
                                                        <strong>PID</strong>
                                                    </th>
                                                    <th scope="col" style="text-align: center; width: 5%">
                                                        <strong>Invest Code</strong>
                                                    </th>
                                                    <th scope="col" style="text-align: center; width: 20%">
                                                        <strong>Patient Name</strong>
                                                    </th>
                                                    <th scope="col" style="text-align: center; width:15%">
                                                        <strong>Investigation</strong>
                                                    </th>
                                                    <th scope="col" style="text-align: center; width: 1%">
                                                        <strong>
                                                            <img src="../Img/Flag.png" /></strong>
                                                    </th>
                                                     <th scope="col" style="text-align: center; width: 10%">
                                                       <strong>Returned By</strong>
                                                    </th>
                                                     <th scope="col" style="text-align: center; width: 10%">
                                                       <strong>Return Date</strong>
                                                    </th>
                                                    <th scope="col" style="text-align: center; width: 2%">
                                                        <strong><span title="Click to select all">
                                          <input type="checkbox" title="Click to select all" class="Checkbox" id="chkAll" runat="server" /></span>
                                            </th>
                                        </tr>
                                    </thead>
                                    <tbody>
                            </HeaderTemplate>
                            <ItemTemplate>
                                <tr >
                                    <td>
                                        <%# Container.ItemIndex + 1 %>
                                        <input type="hidden" id="hdnScanNo" runat="server" value='<%# Container.DataItem("SCAN_NO") %>' />
                                        <input type="hidden" id="hidBmcSlno" runat="server" value='<%# Container.DataItem("BMC_SLNO") %>' />
                                        <input type="hidden" id="hidBmcCnt" runat="server" value='<%# Container.DataItem("BMC_CNT") %>' />
                                        <input type="hidden" id="hidPdCode" runat="server" value='<%# Container.DataItem("PD_CODE") %>' />
                                        <input type="hidden" id="hidPdCodeSub" runat="server" value='<%# Container.DataItem("PD_CODE") %>' />
                                        <input type="hidden" id="hidFlCode" runat="server" value='<%# Container.DataItem("FL_CODE") %>' />
                                        <input type="hidden" id="hidDelTime" runat="server" value='<%# New GenFunction().GetDateString(Container.DataItem("TSD_DELIVERYTIME"), "dd/MM/yyyy hh:mm:ss tt") %>' />
                                    </td>
                                    <td class="OrdrActnce">
                                        <%# Container.DataItem("SRC_RADORDERNO") %>
                                    </td>
                                    <td>
                                        <%# Container.DataItem("BM_NO") %>
                                    </td>
                                    <td>
                                        <%# New GenFunction().GetDateString(Container.DataItem("BMD_DATE"), "dd/MM/yyyy") %>
                                    </td>
                                    <td>
                                        <%# Container.DataItem("PT_NO") %>
                                    </td>
                                    <td>
                                        <%# Container.DataItem("SAC_ALIAS") %>
                                        <%# Container.DataItem("PTC_NAME") %>
                                    </td>
                                    <td>
                                        <%# Container.DataItem("PDC_DESC") %>
                                    </td>
                                    <td style="width:10%">
                                        <%# Container.DataItem("FLC_DESC") %>
                                    </td>
                                    <td style="text-align:center">
                                        <%# Container.DataItem("FLN_USED") %>
                                    </td>
                                    <td>
                                        <%# Container.DataItem("TSC_DELIVEREDTO") %>
                                    </td>
                                    <td>
                                        <%# New GenFunction().GetDateString(Container.DataItem("TSD_DELIVERYTIME"), "dd/MM/yyyy hh:mm tt") %>
                                    </td>
                                    <td align="center">
                                        <input type="checkbox" runat="server" id="chkSelect" onclick="CheckStatus(this);" />
                                    </td>
                                </tr>
                            </ItemTemplate>
                            <FooterTemplate>
                            </tbody>
                                </table>
                            </FooterTemplate>
                            </asp:Repeater>
                        </td>
                    </tr>
                    <input type="button" id="btSave" runat="server" value="Return" class="NewButton"
                    style="width: 100px;" disabled="disabled" />
                </ContentTemplate>
                <Triggers>
                    <asp:AsyncPostBackTrigger ControlID="btSave" EventName="ServerClick" />
                </Triggers>
            </asp:UpdatePanel>
    </div>
    </form>
</body>
</html>
