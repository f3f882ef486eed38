<%@ Page Language="VB" AutoEventWireup="false" CodeFile="ERDoctorsNotes.aspx.vb" Inherits="EMR_ERDoctorsNotes" %>

<%@ Import Namespace="System.Web.UI" %>

<!DOCTYPE html>
<head id="head" runat="server">
    <title>ER Dotors Notes</title>
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" />
   <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/jquery.datetimepicker.css" rel="stylesheet" type="text/css" />
    <style type="text/css">
        .style5 {
            width: 99%;
        }
        .style6 {
            width: 56px;
        }
        .style7 {
            width: 47px;
        }
    </style>
    <script src="../jqueryui/jquery-1.9.0.js"></script>    
    <script src="../jqueryui/jquery.blockUI.js"></script>
     <script src="../jqueryui/jquery-ui-1.10.0.custom.js"></script> 
    <script src="../Scripts/jquery.datetimepicker.js"></script>
    <script type="text/javascript">
        function month() {
            $(document).ready(function () {
                $("#txtdateofsleep").datepicker({
                    changeMonth: true,
                    changeYear: true,
                    showOn: 'both',
                    buttonImage: 'Themes/cal.png',
                    buttonImageOnly: true,
                    dateFormat: 'MM-yy',

                    onClose: function (dateText, obj) {
                        var month = $("#ui-datepicker-div .ui-datepicker-month :selected").val();
                        var year = $("#ui-datepicker-div .ui-datepicker-year :selected").val();
                        $(this).datepicker('setDate', new Date(year, month, 1));
                        var tdate;
                        tdate = new Date(year, month, 1);
                        var mm = tdate.getMonth();
                        var dd = tdate.getDate();

                        document.getElementById('divPrd').innerText = tdate.getFullYear() + "/" + (mm > 8 ? (mm + 1) : ('0' + (mm + 1))) + "/" + (dd >= 8 ? dd : ('0' + dd));
                    }
                });
            });
        }
        $(document).ready(function () {
            $('.date-pick').datetimepicker({
                format: 'Y-m-d',
                step: '1',
                timepicker: false
            });
            $('.date-pick2').datetimepicker({
                format: 'Y/m/d ',
                step: '1',
                timepicker: false
            });
            $('.time-pick').datetimepicker({

                datepicker: false,
                format: 'H:i',
                step: '30'
            });
            $('.time-pick2').datetimepicker({
                format: 'H:i',
                datepicker: false,
                step: '30'
            });

        });
        function ClientEditable(formEditable) {
            if (formEditable == false) {
                $('.class1 *').prop('disabled', true);

            }
            else if (formEditable == true) {
                $('.class1 *').prop('disabled', false);
            }
        }
    </script>
    <script src="../Scripts/Common.js" type="text/javascript"></script>
    <script type="text/javascript">
        function SetmeterParentwin(PatCode, OpName, OpDate, OpTime) {
            window.open("../EMR/ERObservationSheet.aspx?PatCode=" + PatCode + "&OpName=" + OpName + "&OpDate=" + OpDate + "&OpTime=" + OpTime + "&Mode=View", '_blank', "toolbar=0,location=0,menubar=0,scrollbars=1", false);
               
        }
    </script> 
    <script type="text/javascript">
        function openPrint() {
            if (document.getElementById("hidOpnKey").value != "") {
                var ifrm = document.createElement("IFRAME");
                ifrm.setAttribute("src", "../Emrdoctorsnote/ERDoctorsNoteReport.aspx?OP_REG_NO=" + '<%=HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>' + '&VisitNo=' + '<%=HttpUtility.JavaScriptStringEncode(Request("VisitNo"))%>' + '&DoCode=' + '<%=HttpUtility.JavaScriptStringEncode(Request("Docode"))%>' + '&VisitDate=' + '<%=HttpUtility.JavaScriptStringEncode(Request("VisitDate"))%>');
                ifrm.style.width = "1030px";
                ifrm.style.height = "675px";
                document.body.appendChild(ifrm);
                blockcontent();

            }
        }
        function OpenProgressNotes()
        {
            
        }
        
    </script>
</head>


<body style="background-color:#F0F1F4">
        <div >
         <%= Server.HtmlDecode(ReadResource(0))%>
    </div>
    <form id="form1" runat="server">
    <div>
        
        <table width="100%">
            <tr>
                <td>
                    <universe:universepanel id="UniversePanel1" runat="server">

            </universe:universepanel>
                </td>
            </tr>

        </table>
        <br />
        <asp:updatepanel id="UpdatePnlHeader" runat="server" updatemode="Conditional">
        <ContentTemplate>
            <table>
                    <tr>
                    <td  class="EMRRegnoDashBrdTDStyle" style="font-size:15px;font-family:Arial;">MRN
                                    <asp:TextBox ID="txtMRN" ForeColor="Black" Enabled="true" runat="server" Font-Bold="true"
                                        Style="width: 75px;" CssClass="EMRRegnoTextboxStyle" BackColor="#FBF8BF"></asp:TextBox>
             
                        &nbsp<asp:CheckBox ID="ChkMLC" Checked="False" Enabled="False" runat="server" Text="MLC" Font-Bold="True" />
                        &nbsp<asp:CheckBox ID="chkSensitive" Checked="False" Enabled="False" runat="server"
                                    Text="Sensitive" Font-Size="9" Font-Names="Arial" Font-Bold="True" />
                    &nbsp<asp:CheckBox ID="chkfreeze" runat="server" Text="Freeze" Font-Bold="False" />
                        &nbsp<input type="checkbox" name="chkDispAllGeneric" id="chkDispAllGeneric" runat="server" checked="checked" />All Generic
                        &nbsp<input type="checkbox" name="chkDispAllMedicine" id="chkDispAllMedicine" runat="server" checked="checked" />All Medicines
                        &nbsp<asp:Image ID="imgTransfer" ToolTip="Transferred Patient" runat="server" Height="16px"
                                    ImageUrl=""  Width="16px" Visible="false" />
                    
                      &nbsp<asp:Label ID="LblLibrary" runat="server" Text="Select Library:" Font-Bold="False" />
                        <asp:DropDownList ID="ddlLib" runat="server" Width="376px">
                        </asp:DropDownList>*<asp:RequiredFieldValidator Enabled="False" ID="rfvddlLib" runat="server" ControlToValidate="ddlLib" Display="None" ErrorMessage="Select Library"
                        CssClass="validator" ValidationGroup="Save" InitialValue="--Select--"></asp:RequiredFieldValidator>
                    </td>
                    </tr>
                    </table>
            <table id="Table5" border="1"  cellspacing="0" cellpadding="0" style="background-color:white;">
                <tr>
                    <td >
                       <table id="Table2" cellspacing="2" cellpadding="0" style="background-color:white;">
                <tr>
                    <td class="EMRDashBrdTDStyle" style="font-family:Arial">
                                <div id="divAge" runat="server">
                                </div>
                    </td>
                    <td class="EMRDashBrdTDStyle">
                        <table id="Table3"><tr><td class="EMRDashBrdTDStyle">MP No:
                                    <asp:TextBox ID="txtMP_NO" Enabled="false" runat="server" Font-Bold="true" Style="width: 90px;"
                                        CssClass="EMRRegnoTextboxStyle"></asp:TextBox>
                        </td></tr></table>
                    </td>
                    <td class="EMRDashBrdTDStyle">
                         <table id="Table4"><tr><td class="EMRDashBrdTDStyle">Visit ID:
                                <asp:Label ID="lblVisitID" runat="server" ForeColor="Black" Font-Size="13px" Font-Names="Arial"
                                    Font-Bold="true"></asp:Label></td></tr></table>  
                      </td>
                                
                                  <td class="EMRDashBrdTDStyle">
                                      <asp:DropDownList ID="ddlStatus" CssClass="EMRDropdownStyle" Enabled="False" AutoPostBack="True"
                                  runat="server" Font-Bold="True" ForeColor="DarkGreen">
                                  <asp:ListItem Text="B/H" Value="B/H" Selected="True"></asp:ListItem>
                                  <asp:ListItem Text="Admn" Value="Admn"></asp:ListItem>
                                  <asp:ListItem Text="OP" Value="OP"></asp:ListItem>
                                  <asp:ListItem Text="MLC" Value="MLC"></asp:ListItem>
                                  <asp:ListItem Text="Trans" Value="Trans"></asp:ListItem>
                              </asp:DropDownList>
                                        
                      </td>
                

                  </tr>
                  </table>
              </td></tr>
                    </table>
            <table id="tbl" runat="server" border="1" style="background-color:white" ><tr><td>
            <table id="Table1" cellspacing="1" cellpadding="1">
                <tr style="vertical-align: top;">
                    <td align="left">
                        <asp:LinkButton ID="lnkTemplate" Enabled="false"  Font-Size="13px" Font-Names="Arial" runat="server" >Template</asp:LinkButton>
                    </td>
                    <td style="width: 1px;">
                          <div style="border:solid" >${WO:TX}</div>
                    </td>
                   
                    <td align="left">
                        

                                    <asp:LinkButton ID="lbPreExam" Enabled="true"  Font-Size="13px" Font-Names="Arial" runat="server" >Pre-Examination</asp:LinkButton>

                                </td>
                </tr>
            </table>
                </td></tr></table>
        </ContentTemplate>
            </asp:updatepanel>
        <table>
            <tr>
                <td>
                    <input type="hidden" id="hidOpnKey" runat="server" />
                    <input type="hidden" id="hidMode" runat="server" />
                   
                    <input type="hidden" id="hidDischargePrepared" runat="server" value="N" />
                    <input type="hidden" id="hidPharmacyCode" runat="server" />
                </td>
            </tr>
        </table>
    </div>
    <input type="hidden" id="hdndescdervs" />
    <input type="hidden" id="hdnFromTempview" />
    <input type="hidden" id="hdnTxtTareaValue" />
    <input type="hidden" id="hdnTempHead" />
    <input type="hidden" id="hdnProcessFlg" />
    <input type="hidden" id="hdnIsUpdateFlg" />
    <input type="hidden" id="hdnProcedure" />
    <asp:UpdatePanel ID="updatepanel1" runat="server" UpdateMode="Conditional">
        <ContentTemplate>
                        <asp:ScriptManager ID="ScriptManager1" runat="server">
                       </asp:ScriptManager>
         <script type="text/javascript">
          function noBack() {  window.history.forward();}
          noBack();
          window.onload = noBack;
          window.onpageshow = function (evt) { if (evt.persisted) noBack(); }
          window.onunload = function () { void (0); }
    </script>
            <input type="hidden" id="hdnprid" />
           </ContentTemplate>
     </asp:UpdatePanel>
    <asp:UpdatePanel ID="updatepanel2" runat="server" UpdateMode="Conditional">
        <ContentTemplate>
            
        </ContentTemplate>
    </asp:UpdatePanel>
   
    </form>
    <asp:RequiredFieldValidator ID="rfdoccode" runat="server" ForeColor="red" ValidationGroup="Save" ControlToValidate="ddlLib" FontSize="Larger">*</asp:RequiredFieldValidator>
