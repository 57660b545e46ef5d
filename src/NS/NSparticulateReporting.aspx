<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="NSparticulateReporting.aspx.vb" Inherits="NS_NSparticulateReporting" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head>
    <title>Particulate Reporting</title>
    
    <script type="text/javascript"  language="javascript">
            try {
                var modulename = 'NSparticulateReporting.aspx';
                document.title = 'Particulate Reporting';
                var Cmodule = '<%=HttpUtility.JavaScriptStringEncode(Request("Cmodule"))%>';
                var VstIpNo;
                var ptno;
                var ipnslno;
                VstIpNo = '<%=HttpUtility.JavaScriptStringEncode(Request("IpNo"))%>';
                ptno = '<%=HttpUtility.JavaScriptStringEncode(Request("Pt_No"))%>'; 
            }
            catch (e) {
                alert(e.Message)
            }
         


    </script>
    
     <script language="javascript" type="text/javascript">
        try {

            var mybasePath = top.basepath
            var gJsVerion = top.gJsVerion;
            document.write("<scr" + "ipt type='text/javascript' src='" + mybasePath + "/Script/common.js?ver=" + gJsVerion + "'></scr" + "ipt>");
        }
        catch (e) {
            alert(e.message);
        }
        
     </script>

    <script language="javascript" type="text/javascript">

    document.write("<scr" + "ipt type='text/javascript' src='" + top.basepath + "/jquery/jquery-ui/jquery-ui.js?ver=" + gJsVerion + "'></scr" + "ipt>");
    document.write("<scr" + "ipt type='text/javascript' src='" + top.basepath + "/Script/Theme1/QueryStringdecode.js?ver=" + gJsVerion + "'></scr" + "ipt>")

</script> 

     <link  rel="stylesheet" href="../Theme2/CSS/IPReasonReporting.css" type="text/css" media="screen" charset="utf-8"/>
      <link href="../Theme2/CSS/IPReasonReportingPrint.css" rel="stylesheet" type="text/css" media="print" />
                        <STYLE type="text/css">
.form_maincontainer {width:100%;display:inline-block;}
</STYLE>

    <script language="javascript" type="text/javascript">
        try {
            var CallingModule = '<%=HttpUtility.JavaScriptStringEncode(Request("Cmodule"))%>';
            var ReportModule = '<%=HttpUtility.JavaScriptStringEncode(Request("Cmodule"))%>';
            var DefaultTimeStarted = '<%=DateTime.Now.ToString("dd/MM/yyyy hh:mm tt", System.Globalization.CultureInfo.InvariantCulture)%>';
            var DefaultTimeNoticed = '<%=DateTime.Now.ToString("dd/MM/yyyy hh:mm tt", System.Globalization.CultureInfo.InvariantCulture)%>';
            var DefaultReceiptDate = '<%=DateTime.Now.ToString("dd/MM/yyyy hh:mm tt", System.Globalization.CultureInfo.InvariantCulture)%>';
        }
        catch (e) {
            alert(e.message);
        }
    </script>

    <script language="javascript" type="text/javascript">
        function pageLoad() {
            $('#txttimestarted:enabled').val(function (i, v) { return v || DefaultTimeStarted; });
            $('#txttimenoticed:enabled').val(function (i, v) { return v || DefaultTimeNoticed; });
            $('#txtreceiptdate:enabled').val(function (i, v) { return v || DefaultReceiptDate; });
            if ($('#chkmedaddedYes').is(':checked:enabled')) {
                $('#txtmedicinename').prop('disabled', false);
            }
            $('#hdnitcode').val($('#txtmedicinename').val());
            DrawDatetimePicker();
        }

        function callPageMethod(name, paramData, done) {
            $.ajax({ type: 'POST', url: modulename + '/' + name, contentType: 'application/json; charset=utf-8', dataType: 'json',
                data: JSON.stringify({ paramData: paramData }) }).done(function (r) { done(r.d); });
        }

        var rowBeforeList;
        $(document).on('change', '#txttimestarted, #txttimenoticed', function () {
            callPageMethod('checkdate', { start: $('#txttimestarted').val(), end: $('#txttimenoticed').val() }, function (d) {
                if (d == 'False') {
                    ShowError('Warning', 'Time particles noticed is before the time infusion started');
                    $('#txttimenoticed').val('');
                }
            });
        }).on('change', '#chkmedaddedYes, #chkmedaddesNo', function () {
            var yes = $('#chkmedaddedYes').is(':checked');
            $('#txtmedicinename').prop('disabled', !yes);
            if (!yes) {
                $('#txtmedicinename, #hdnitcode').val('');
            }
        }).on('input', '#txtmedicinename', function () {
            $('#hdnitcode').val($(this).val());
        }).on('click', '#ViewButton', function () {
            callPageMethod('loadprevious', { ptno: $('#hdnptno').val(), ipno: $('#hdnipno').val() }, function (d) {
                rowBeforeList = $('#hdnselectedrow').val();
                $('#Tab td:first').html(d);
                $('#divprev').show();
            });
        }).on('click', '#tblprevious tbody tr', function () {
            $(this).addClass('selected').siblings().removeClass('selected');
            $('#hdnselectedrow').val($(this).find('input[id=hidipnslno]').val());
        }).on('click', '#btnSOk', function () {
            if ($('#tblprevious tr.selected').length == 0) {
                ShowError('Warning', 'Select a report');
                return;
            }
            $('#divprev').hide();
            $('#btnload').click();
        }).on('click', '#btnSclose', function () {
            $('#hdnselectedrow').val(rowBeforeList);
            $('#divprev').hide();
        }).on('click', '#btnprint', function () {
            window.print();
        });
    </script>
   
</head>
<body  style="font-family:Verdana">
    <form id="formparticulatereporting" runat="server">

        <asp:ScriptManager ID="ScriptManager1" runat="server"></asp:ScriptManager>
        <div class="header">
    
         
                <asp:UpdatePanel ID="Upd2" runat="server">
                      <Triggers>
                <asp:AsyncPostBackTrigger ControlID="btSave" EventName="Click"></asp:AsyncPostBackTrigger>
            </Triggers>
                    <ContentTemplate>
                     <input type="button" id="btnload" runat="server" style="display:none;" />
                    

                    <div id="DivPatinfo" runat="server" style="width:100%;box-sizing: border-box; background-color:rgb(240,240,240);color:black;padding:10px;" class="LGBorder">
                             
                                  
                                   <div id="divLbl_pId" runat="server" style="font-weight:bold;"></div>
                                </td>
                                <td>Patient Name
                                </td>
                                <td>
                                    <div id="divLbl_PatientName" runat="server" style="font-weight:bold;"></div>
                                </td>


                                <td>Doctor
                                </td>
                                <td>
                                    <div id="divLbl_Doctor_Name" runat="server" style="font-weight:bold;"></div>
                                </td>

                                 <td >IP_No
                                </td>
                                <td >
                                  <div id="divLbl_IpNo" runat="server" style="font-weight:bold;"></div>
                                </td>
                                <td>Admission Date
                                </td>
                                <td>
                                    <div id="divLbl_AdmitDate" runat="server" style="font-weight:bold;"></div>
                                </td>

                                <td>Nursing Station
                                </td>
                                <td>
                                    <div id="divLbl_NursingStation" runat="server" style="font-weight:bold;">
                                        General Ward
                                    </div>
                                </td>

                        </tr>

                        <tr >
                                  <td >Room Type
                                </td>
                                <td >
                                  <div id="divLbl_RoomType" runat="server" style="font-weight:bold;"></div>
                                </td>

                                <td>Room
                                </td>
                                <td>
                                    <div id="Div_Room" runat="server" style="font-weight:bold;"></div>
                                </td>
                                <td>Bed
                                </td>
                                <td>
                                    <div id="divLbl_BedNo" runat="server" style="font-weight:bold;"></div>

                                </td>

                            </tr>

                        </table>
                        <input type="hidden" id="hdnBedCode" runat="server"/>
                    </div>


                    <div class="Clear">
                        <input type="hidden" id="hdnpagestate" runat="server" />
                        <input type="hidden" id="hdnipno" runat="server" />
                        <input type="hidden" id="hdnitcode" runat="server" />
                        <input type="hidden" id="hdnptno" runat="server" />
                        <input type="hidden" id="hdnselectedrow" runat="server"/>
                        <input type="hidden" id="hdnstatus" runat="server"/>
                        <input type="hidden" id="hdnnsuscode" runat="server" />
                        <table align="center" width="98%" style="text-align: left;" class="fixed_header">
                            <tr class="nssection">
                               
                                <td style="width: 18%">Solution Name</td>
                                <td style="width: 20%">
                                    <input type="text" id="txtsolutionname" runat="server" class="Mandatory" maxlength="40"/></td>
                                <td style="width: 20%">Batch No</td>
                                <td style="width: 22%">
                                    <input type="text" id="txtbatchno" runat="server" maxlength="40"/></td>
                                <td>Company Name</td>
                                <td>
                                    <input type="text" id="txtcompany" runat="server" maxlength="40" /></td>
                            </tr>
                           

                              <tr class="nssection">
                                <td >Medicine Added</td>
                                <td >
                                   <input type = "radio" name = "med" id="chkmedaddedYes" runat="server"/><label id="lblchkyes" runat="server">&nbsp;&nbsp; Yes&nbsp;&nbsp; </label>
                                    &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;
                            <input type = "radio" name = "med" id="chkmedaddesNo" runat="server" checked="true"/><label id="lblchkNo" runat="server">&nbsp; No</label>
                                </td>
                                <td>Name of the Medicine</td>
                                <td>
                                    <input type="text" id="txtmedicinename" runat="server" class="Mandatory" disabled = "disabled" /></td>
                            </tr>


                             <tr class="nssection">
                                <td >Time infusion started</td>
                                <td >
                                    <input type="text" id="txttimestarted" runat="server" class="Mandatory" onclick="DrawDatetimePicker();" readonly="readonly"/></td>
                                <td>Time particles noticed</td>
                                <td>
                                    <input type="text"  id="txttimenoticed" runat="server" class="Mandatory" readonly="readonly"/></td>
                             </tr>
                             
                            <tr class="nssection">
                                <td >Name of the person who started infusion</td>
                                <td >
                                    <input type="text" id="txtstartedperson" runat="server" maxlength="40"/></td>
                                <td>Name of the person who noticed particles</td>
                                <td>
                                    <input type="text" id="txtnoticedperson" runat="server" maxlength="40"/></td>

                            </tr>
                             <tr class="nssection">
                                <td colspan="2">
                                    <input type = "checkbox" id="chkdiscontinue" runat="server" name="actiontaken"  value = "1" /><label id="lbldiscontinue">&nbsp; Discontinue I/v solution</label>
                                </td>
                                <td>
                                    <input type = "checkbox" id="chksealbottle" runat="server" name="actiontaken0" style=""  value = "1" /><label id="lblsealbottle">&nbsp; Seal the bottle</label>
                                </td>
                                <td>
                                    <input type = "checkbox" id="chksendbottle" runat="server" name="actiontaken1" style="" value = "1" /><label id="lblsendbottle">&nbsp; Send the bottle/set/form to the nursing office</label>
                                </td>
                                <td colspan="2">

                                    <input id="chkinform" runat="server" style="" name="actiontaken2" type = "checkbox" value = "1" /><label id="lblinform">&nbsp; Inform the supervisor(If condition is very severe)</label>
                                </td>
                            </tr>
                            <tr class="pharmacy">
                                <td style="width: 18%">Physician / Nurse received person</td>
                                <td style="width: 20%">
                                    <input type="text" id="txtphyrecvperson" runat="server" class="Mandatory" maxlength="40"/></td>
                                <td style="width: 13%">Date and time of receipt</td>
                                <td style="width: 20%">
                                    <input type="text" id="txtreceiptdate" runat="server" class="Mandatory" readonly="readonly"/></td>
                                <td style="width: 15%">Supervisor informed</td>
                                <td style="width: 15%">
                                    <input type="checkbox" id="chksupervisorinformyes" runat="server" /><label id="lblsupervisoryes" runat="server">&nbsp; Yes&nbsp;</label>

                                    <input type="checkbox" id="chksupervisorinformno" runat="server" checked="true"/><label id="lblsupervisorno" runat="server">&nbsp; No</label></td>
                            </tr>
                            <tr class="pharmacy">
                                <td style="width: 18%">Action taken</td>
                                <td style="width: 20%">
                                    <textarea id="txtactiontaken" runat="server" cols="5" maxlength="500" name="txtrefremark" rows="5" style="width: 80%; max-width: 100%; resize: none; max-height: 150px; margin-right: 2%;"></textarea></td>
                                <td style="width: 13%">Final report</td>
                                <td style="width: 20%">
                                    <textarea id="txtfinalreport" runat="server" cols="5" maxlength="500" name="txtrefremark0" rows="5" style="width: 80%; max-width: 100%; resize: none; max-height: 150px; margin-right: 2%;"></textarea></td>
                                <td style="width: 15%">Inform the nursing office</td>
                                <td style="width: 15%">
                                    <textarea id="txtinofrmns" runat="server" cols="5" maxlength="500" name="txtrefremark1" rows="5" style="width: 80%; max-width: 100%; resize: none; max-height: 150px; margin-right: 2%;"></textarea></td>
                            </tr>
                        </table>
                    </div>
                    <asp:UpdateProgress ID="divLoadMessage" runat="server">
                        <ProgressTemplate>
                        </ProgressTemplate>
                    </asp:UpdateProgress>

                    <div id="divprev" runat="server" class="LGBorder " style="display:none;z-index:1000; padding:4px;border-radius:6px;position:absolute;top:39px; left:2%;width:96%;box-sizing:border-box">
                                                    
                            <table style="width:100%" id="Tab">
                                <tbody>
                                    <tr>
                                        <td style="">
          
                                            
                                        </td>
                                      </tr>
                                 </tbody>
                            </table>
                            
                            
                            
                            <input type="button" id="btnSOk"  class="NewButton" value="OK" style="width:100px" runat="server"/>
                            <input type="button" id="btnSclose"  class="NewButton" value="Close" style="width:100px" runat="server"/>
                        </div>
                        <div class="Clear"></div>
                   
                        <div style="width:100%">                    
                        <input type="button" id="btnnew" runat="server" value="New" class="NewButton" style="width:100px;display:none;"/>
                        <input type="button" id="btnprint" runat="server" accesskey="P" value="Print[Alt + P]" class="NewButton"  style="width:100px;display:none;"/>
                        <input type="button" id="btncancel"  runat="server" value="Cancel"  class="NewButton" style="width:100px;display:none;"/>
                        <input type="button" id="ViewButton" runat="server" value="View Previous" class="NewButton" style="width:100px;"/>
                        <asp:Button ID="btSave" runat="server" Text="Save[Alt + S]" class="NewButton" Style="width:100px; margin-right:20px;" />
                        <asp:Button ID="MsgButton" runat="server" Text=""  class="NewButton" Style="width:100px;display:none" />
                    </div>
            </ContentTemplate>
                </asp:UpdatePanel>

    </form>
</body>
</html>
