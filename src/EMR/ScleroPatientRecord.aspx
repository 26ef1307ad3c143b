<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="ScleroPatientRecord.aspx.vb"
    Inherits="EMR_ScleroPatientRecord" EnableEventValidation="true" %>

<!DOCTYPE html>
<html>
<head>
    <title>Scleropatient</title>
    <meta name="vs_defaultClientScript" content="JavaScript" />
    <meta name="vs_targetSchema" content="http://schemas.microsoft.com/intellisense/ie5" />
    <script type="text/javascript" src="../Data/Jquery/jquery.js"></script>
    <script type="text/javascript" src="../Data/Jquery/jquery-ui.min.js"></script>
    <link href="Style.css" rel="stylesheet" type="text/css" />
    <link href="datepicker/datepicker.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript" src="datepicker/Datepicker.js"></script>
    <link href="datepicker/Datepicker.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript" src="../Data/Jquery/Pager.js"></script>
    <link href="../Data/Jquery/common.css" rel="stylesheet" type="text/css" />
    <link href="../Data/Jquery/base.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript" src="../Data/Jquery/tableHeadFixer.js"></script>
    <style type="text/css"></style>
    <script src="../Data/Javascript/ScleroPatientRecord.js" type="text/javascript"></script>
</head>
<body onload="checkHistory();checkComplain();checkReport();checkBlood();Visit('<%=HttpUtility.HtmlAttributeEncode(HttpUtility.JavaScriptStringEncode(Request("VisitDate")))%>');Calltype('<%=HttpUtility.HtmlAttributeEncode(HttpUtility.JavaScriptStringEncode(Request("CallFrom")))%>')">
    <form id="form1" runat="server">
        <asp:ScriptManager ID="ScriptManager1" runat="server">
        </asp:ScriptManager>
        <asp:UpdateProgress ID="updateProgress1" runat="server">
            <ProgressTemplate>
                <div class="divLoadStatus" style="top: 40px">
                    Working...Please Wait...
                </div>
            </ProgressTemplate>
        </asp:UpdateProgress>
           <div id="CallingPage" style="display: none; z-index: 20000;">
            <iframe id="CallingPageDiv" style="width: 700px; height: 600px; border: 0px; display: none; z-index: 200000;"></iframe>
        </div>
          <asp:UpdatePanel ID="updatepnl1" runat="server">
            <ContentTemplate>
                <div id="divPatientRecord" class="flowContent">
                    <table class="tblPatient PaddedTable">
                        <tr>
                                <td class="tblPatientLabel" style="width: 100px;">
                                    Patient ID:
                                </td>
                                <td>
                                    <input type="text" id="txtPatient" style="width:40%;" runat="server" /></td>
                                       <td class="tblPatientLabel">Patient Name:</td>
                                    <td>
                                   
                                        <input type="text" id="txtPatientName" runat="server" readonly />
                                    </td>
                                       <td class="tblPatientLabel">Age/Gender</td>
                                    <td>
                                        
                                        <input type="text" id="txtAgeGender" runat="server" readonly />
                                </td>
                                <td class="tblPatientLabel">Mobile No.</td>
                                <td>
                                   <input type="text" id="txtMobileNo" runat="server" readonly />
                                </td>
                                 <td class="tblPatientLabel">Address</td>
                                <td >
                                   <input type="text" id="txtAddress" style="width:85%;" runat="server" readonly />
                                </td>
                            </tr>
                            <tr>
                              <td>Weight(kg)</td>
                                <td colspan="3">
                                   <input type="text" id="txtWeight" runat="server" title="Enter Weight" style="width: 37%;"
                                        maxlength="7" onkeypress="return numDotOnly(event)" />
                                </td>
                                 <td style="text-align: right;">Height(cm)</td>
                                <td>
                                    <input type="text" id="txtHeight" runat="server" title="Enter Height" style="width: 37%;"
                                        maxlength="7" onkeypress="return numDotOnly(event)" />
                                </td>
                                <td style="text-align: right;">BMI ( kg/m<sup>2</sup>)
                                </td>
                                <td>
                                    <input type="text" id="txtBMI" runat="server" readonly="readonly" style="width: 37%;" />
                                </td>
                                <td colspan="4" style="text-align: right; font-weight: bold; font-size: 14px;">
                                    <div id="divVisitNumber">
                                    </div>
                                </td>
                            </tr>
                            <tr>
                                <td>Occupation
                                </td>
                                <td colspan="3">
                                    <input type="text" id="txtOccupation" runat="server" title="Enter Occupation" style="width: 96%;"
                                        maxlength="100" />
                                </td>
                                   <td style="text-align: right;">O.P Date</td>
                                <td>
                                    <input type="text" id="txtOPDate" runat="server" class="textdate" title="Enter OP Date"
                                        style="width: 60%;" />
                                </td>
                                <td style="text-align: right;">DOA</td>
                                <td>
                                    <input type="text" id="txtDOA" runat="server" class="textdate" title="Enter Date of Admission"
                                        style="width: 60%;" />
                                </td>
                                <td style="text-align: right;">DOD
                                </td>
                                <td>
                                    <input type="text" id="txtDOD" runat="server" class="textdate" title="Enter Date of Discharge"
                                        style="width: 60%;" />
                                </td>
                            </tr>
                            <tr class="PaddedTable">
                                <td class="tdCaption">History
                                </td>
                                <td colspan="7">
                                    <asp:CheckBoxList ID="chkHistory" runat="server" RepeatDirection="Horizontal" CssClass="chkHistory">
                                        <asp:ListItem Value="DM">DM</asp:ListItem>
                                        <asp:ListItem Value="HT">HT</asp:ListItem>
                                        <asp:ListItem Value="IHD">IHD</asp:ListItem>
                                        <asp:ListItem Value="CVA">CVA</asp:ListItem>
                                        <asp:ListItem Value="CLD">CLD</asp:ListItem>
                                        <asp:ListItem Value="CRD">CRD</asp:ListItem>
                                        <asp:ListItem Value="AST">Asthma</asp:ListItem>
                                        <asp:ListItem Value="ALR">Allergy to drugs</asp:ListItem>
                                         <asp:ListItem Value="OTH">Others</asp:ListItem>
                                    </asp:CheckBoxList>
                                </td>
                            </tr>
                            <tr class="PaddedTable">
                                <td class="tdCaption">Left Complaints
                                </td>
                                <td colspan="2">
                                    <asp:CheckBoxList ID="chkLeftComplaints" runat="server" RepeatDirection="Horizontal"
                                        CssClass="chkHistory">
                                        <asp:ListItem Value="LLP">Leg Pain</asp:ListItem>
                                        <asp:ListItem Value="LBL">Bleeding</asp:ListItem>
                                        <asp:ListItem Value="LOED">LL oedema</asp:ListItem>
                                        <asp:ListItem Value="LITC">Itching</asp:ListItem>
                                        <asp:ListItem Value="LPIG">Pigmentation</asp:ListItem>
                                        <asp:ListItem Value="LULC">Ulceration</asp:ListItem>
                                        <asp:ListItem Value="LCEL">Celluttis</asp:ListItem>
                                    </asp:CheckBoxList>
                                </td>
                            </tr>
                            <tr class="PaddedTable">
                                <td class="tdCaption">Right Complaints
                                </td>
                                <td colspan="2">
                                    <asp:CheckBoxList ID="chkRightComplaints" runat="server" RepeatDirection="Horizontal"
                                        CssClass="chkHistory">
                                        <asp:ListItem Value="RLP">Leg Pain</asp:ListItem>
                                        <asp:ListItem Value="RBL">Bleeding</asp:ListItem>
                                        <asp:ListItem Value="ROED">LL oedema</asp:ListItem>
                                        <asp:ListItem Value="RITC">Itching</asp:ListItem>
                                        <asp:ListItem Value="RPIG">Pigmentation</asp:ListItem>
                                        <asp:ListItem Value="RULC">Ulceration</asp:ListItem>
                                        <asp:ListItem Value="RCEL">Celluttis</asp:ListItem>
                                    </asp:CheckBoxList>
                                </td>
                                <td class="tdCaption">Gynae/Obs/GenBack/<br />General Surgery
                                </td>
                                <td>
                                    <asp:RadioButtonList ID="rbtlGenBack" runat="server" RepeatDirection="Horizontal">
                                        <asp:ListItem Value="Y">Yes</asp:ListItem>
                                        <asp:ListItem Selected="True" Value="N">No</asp:ListItem>
                                    </asp:RadioButtonList>
                                </td>
                                <td colspan="4">
                                    <asp:CheckBoxList ID="chkGenBack" runat="server" RepeatDirection="Horizontal" CssClass="chkHistory classGenBack"
                                        Enabled="false">
                                        <asp:ListItem Value="FR">Father</asp:ListItem>
                                        <asp:ListItem Value="MR">Mother</asp:ListItem>
                                        <asp:ListItem Value="BR">Brother</asp:ListItem>
                                        <asp:ListItem Value="SR">Sister</asp:ListItem>
                                        <asp:ListItem Value="SN">Son</asp:ListItem>
                                        <asp:ListItem Value="DA">Daughter</asp:ListItem>
                                    </asp:CheckBoxList>
                                </td>
                            </tr>
                            <tr class="PaddedTable">
                                <td class="tdCaption">CEAP
                                </td>
                                <td colspan="3">
                                    <label>
                                        Lt.</label>
                                    <input type="text" id="txtLtCEAP" style="width: 88%;" runat="server" maxlength="20" />
                                </td>
                                <td colspan="3">
                                    <label>Rt.</label>
                                    <input type="text" id="txtRtCEAP" style="width: 45%;" runat="server" maxlength="20" />
                                </td>
                                <td class="tdCaption">BP
                                </td>
                                <td colspan="3">
                                    <input type="text" id="txtBP" runat="server" style="width: 60%;" maxlength="15" />
                                </td>
                                <td class="tdCaption">Blood
                                </td>
                                <td colspan="3">
                                    <asp:CheckBoxList ID="chkBlood" runat="server" RepeatDirection="Horizontal" CssClass="chkHistory"
                                        RepeatColumns="5">
                                        <asp:ListItem Value="RT">Routine</asp:ListItem>
                                        <asp:ListItem Value="RBS">RBS</asp:ListItem>
                                        <asp:ListItem Value="HBA">HbA1C</asp:ListItem>
                                        <asp:ListItem Value="HIV">HIV</asp:ListItem>
                                        <asp:ListItem Value="BLU">Blood Urea</asp:ListItem>
                                        <asp:ListItem Value="SR">Serum</asp:ListItem>
                                        <asp:ListItem Value="CRT">Creatinine</asp:ListItem>
                                        <asp:ListItem Value="LFT">LFT</asp:ListItem>
                                        <asp:ListItem Value="HBSA">HbsAg</asp:ListItem>
                                        <asp:ListItem Value="VDRL">VDRL</asp:ListItem>
                                    </asp:CheckBoxList>
                                </td>
                                <td style="text-align: right; font-weight: bold;" colspan="2">
                                    Color Doppler
                                    <input type="checkbox" id="chkColorDoppler" runat="server" />
                                </td>
                                <td colspan="2" >
                                    <label>Lt.</label>
                                    <input type="text" id="txtLColorDoppler" style="width: 88%;" disabled="true" runat="server"
                                        maxlength="15" />
                                </td>
                                <td colspan="2">
                                    <label>Rt.</label>
                                    <input type="text" id="txtRColorDoppler" style="width: 70%;" disabled="true" runat="server"
                                        maxlength="15" />
                                </td>
                                <td class="tdCaption">
                                    <label>ECG</label>
                                       <input type="text" id="txtECG" style="width: 80%;" runat="server" maxlength="200" />
                                </td>
                                <td>
                                    <input type="text" id="txtTherapyOn" runat="server" class="textdate" style="width: 62%;" />
                                </td>
                               
                                 <td style="text-align: center; font-weight: bold;">Leg</td>
                                <td>
                                    <input type="checkbox" id="chkLeftLeg" runat="server" class="chkLeg" />
                                    <label for="chkLeftLeg" style="font-weight: bold;">Left</label>
                                    <input type="checkbox" id="chkRightLeg" runat="server" class="chkLeg" />
                                    <label for="chkRightLeg" style="font-weight: bold;">Right</label>
                                </td>
                                <td style="text-align: right; width: 60px"> Proc.On</td>
                                <td style="padding-left:8px;">
                                    <input type="text" id="txtLProcOn" runat="server" class="textdate" style="width: 62%;" /></td>
                                <td colspan="3">
                                    <input type="text" id="txtLProcNo" runat="server" style="width: 25%;" maxlength="10" />
                                </td>
                            
                               <td  style="text-align: right; width: 60px">Proc.On</td>
                                <td style="padding-left:8px;">
                                    <input type="text" id="txtRProcOn" runat="server" class="textdate" style="width: 62%;" /></td>
                                <td colspan="3">
                                    <input type="text" id="txtRProcNo" runat="server" style="width: 25%;" maxlength="10" />
                                </td>
                            </tr>
                            <tr class="PaddedTable">
                                <td class="tdCaption">Procedure To
                                </td>
                                <td colspan="7">
                                    <asp:CheckBoxList ID="chkprocedureto" runat="server" RepeatDirection="Horizontal"
                                        CssClass="chkHistory">
                                        <asp:ListItem Value="LL">Left Leg</asp:ListItem>
                                        <asp:ListItem Value="RL">Right Leg</asp:ListItem>
                                        <asp:ListItem Value="REL">Residual Left</asp:ListItem>
                                        <asp:ListItem Value="RER">Residual Right</asp:ListItem>
                                    </asp:CheckBoxList>
                                </td>
                            </tr>
                            <tr>
                                <td>
                                </td>
                                <td colspan="3">
                                </td>
                                <td colspan="2" style="text-align: right">
                                </td>
                                <td colspan="3" style="text-align: right">
                                </td>
                            </tr>
                            <tr class="PaddedTable">
                                <td class="tdCaption">Remarks
                                </td>
                                <td colspan="7">
                                     <textarea id="txtRemarks" style="width: 84%;" runat="server" maxlength="950"  ></textarea>
                                </td>
                            </tr>
                            <tr class="PaddedTable">
                                <td style="font-weight: bold; width: 10%;">1. Drug
                                </td>
                                <td colspan="3">
                                    <input type="checkbox" id="chkPOL" runat="server" class="chkDrug" />
                                    <label for="chkPOL" style="font-weight: bold;">POL</label>
                                    <input type="checkbox" id="chkSTS" runat="server" class="chkDrug" />
                                    <label for="chkSTS" style="font-weight: bold;">STS</label>
                                </td>
                                <td colspan="2" style="text-align: right; font-weight: bold;">
                                    <label for="text-align: right">
                                        Skin Reaction</label>
                                </td>
                                <td colspan="3">
                                    <input type="checkbox" id="chkSkinNeg" runat="server" class="chkskin" />
                                    <label for="chkSkinNeg" style="font-weight: bold;">-</label>
                                    <input type="checkbox" id="chkSkinPos" runat="server" class="chkskin" />
                                    <label for="chkSkinPos" style="font-weight: bold;">+</label>
                                </td>
                            </tr>
                            <tr class="PaddedTable">
                                <td style="font-weight: bold; width: 10%;">2. Fondoparinux 2.5MG
                                </td>
                                <td colspan="3">
                                    <input type="checkbox" id="chkfondoY" runat="server" class="chkfondo" />
                                    <label for="chkfondoY" style="font-weight: bold;">Yes</label>
                                    <input type="checkbox" id="chkfondoN" runat="server" class="chkfondo" />
                                    <label for="chkfondoN" style="font-weight: bold;">No</label>
                                </td>
                                <td colspan="2" style="text-align: right; font-weight: bold; width: 20%;">
                                    <label for="text-align: right">
                                        If not, Why..?</label>
                                </td>
                                <td colspan="3" class="PaddedColumn">
                                    <asp:CheckBoxList ID="chkAdverse" runat="server" RepeatDirection="Horizontal" CssClass="chkHistory">
                                        <asp:ListItem Value="IMM">Immediate</asp:ListItem>
                                        <asp:ListItem Value="DEL">Delayed</asp:ListItem>
                                        <asp:ListItem Value="ALL">Allergy</asp:ListItem>
                                        <asp:ListItem Value="HYS">HyperSensitivity</asp:ListItem>
                                    </asp:CheckBoxList>
                                </td>
                            </tr>
                            <tr class="PaddedTable">
                                <td class="tdCaption">Consultations
                                </td>
                                <td colspan="7">
                                     <textarea id="txtConsultations" style="width: 84%;" runat="server" maxlength="3500"></textarea>
                                </td>
                            </tr>
                            <tr class="PaddedTable">
                                <td class="tdCaption">Notes
                                </td>
                                <td colspan="7">
                                     <textarea id="txtNotes" style="width: 84%;" runat="server" maxlength="2800"></textarea>
                                </td>
                            </tr>
                            <tr class="PaddedTable">
                                <td class="tdCaption">Previous Surgeries
                                </td>
                                <td colspan="7">
                                     <textarea id="txtPrevSurgeries" style="width: 84%;" runat="server" maxlength="2800"></textarea>
                                </td>
                            </tr>
                            <tr class="PaddedTable">
                                <td class="tdCaption">Referred
                                </td>
                                <td colspan="7">
                                     <textarea id="txtReferred"  style="width: 84%;" runat="server" maxlength="90"></textarea>
                                </td>
                            </tr>
                            <tr class="PaddedTable">
                                <td colspan="2">RGCB<input type="text" id="txtRGCB" runat="server"
                                    maxlength="10" />
                                </td>
                       
                                <td colspan="4"  style="text-align: right;">
                                   <label for="text-align: right">Class</label>
                                    <input type="text" id="txtClass" class="textdate" style="width: 33%;margin-left:37px;" runat="server" />
                                </td>
                            </tr>
                        </table>
                        <br />
                        <table id="tblProg" class="tbData" style="height:30px;">
                            <colgroup>
                                <col style="width: 40px" />
                                <col />
                                <col />
                                <col />
                                <col style="width: 60px" />
                                <col style="width: 60px" />
                            </colgroup>
                            <thead>
                                <tr class="PaddedTable">
                                    <td style="color: #FFFFFF; font-weight: bold;" align="left">Sl.No
                                    </td>
                                    <td style="color: #FFFFFF; font-weight: bold;" align="left">Date
                                    </td>
                                     <td style="color: #FFFFFF; font-weight: bold;" align="left">Remarks
                                    </td>
                                     <td style="color: #FFFFFF; font-weight: bold;" align="left">Investigation
                                    </td>
                                    <td style="color: #FFFFFF; font-weight: bold;" align="center">Edit
                                    </td>
                                    <td style="color: #FFFFFF; font-weight: bold;" align="center">Remove
                                    </td>
                                </tr>
                            </thead>
                        </table>
                           <div id="DivFollowup" class="LGBorder Scrollable"      style="margin-top: 4px; background-color: white; padding: 4px;  width: 99%;
                            height: 85px">
                            <div style="width: 98%;">
                            <table id="tblFollowup" class="tbData">
                                <colgroup>
                                    <col style="width: 40px" />
                                    <col />
                                    <col />
                                    <col />
                                <col style="width: 60px" />
                                <col style="width: 60px" />
                              
                                </colgroup>
                                <tbody>
                                
                                    <asp:Repeater ID="rptFollowup" runat="server">
                                        <HeaderTemplate>
                                        </HeaderTemplate>
                                        <ItemTemplate>
                                <tr class="TableData">
                                    <td align="center">
                                        <%#Container.ItemIndex + 1%>
                                        <input type="hidden" id="hidItemSlno" runat="server" value='<%#Container.ItemIndex + 1%>' />
                                       <input type="hidden" id="hidIsRemoved" runat="server" value='<%#Container.DataItem("IsRemoved")%>' />
                                       
                                    </td>
                                    <td>
                                        <%#CType(Container.DataItem("FollowupDate"), DateTime).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)%>
                                        <input type="hidden" id="hidDate" runat="server" value='<%#CType(Container.DataItem("FollowupDate"), DateTime).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)%>' />
                                    </td>
                                     <td>
                                        <%#HttpUtility.HtmlEncode(Container.DataItem("Remarks"))%>
                                        <input type="hidden" id="hidRemarks" runat="server" value='<%#Container.DataItem("Remarks")%>' />
                                    </td>
                                     <td>
                                        <%#HttpUtility.HtmlEncode(Container.DataItem("Investigation"))%>
                                        <input type="hidden" id="hidInvgst" runat="server" value='<%#Container.DataItem("Investigation")%>' />
                                    </td>
                                   <td align="center">
                                        <asp:ImageButton ImageUrl="../Img/Edit.png" CommandName="EditItem" ToolTip="Edit Item"
                                            Style="padding: 2px; cursor: pointer; margin-top: 0px;" runat="server" CssClass="NewButton"
                                            ID="imgEdit" CommandArgument='<%#Container.DataItem("SlNo")%>' />
                                  </td>
                                   <td align="center">
                                       <asp:ImageButton ImageUrl="../Img/cross_close.png" CommandName="DeleteItem" ToolTip="Delete Item"
                                            Style="padding: 2px; cursor: pointer; margin-top: 0px;" runat="server" CssClass="NewButton"
                                            ID="imgDelete" CommandArgument='<%#Container.DataItem("SlNo")%>' />
                                   </td>
                                </tr>
                            </ItemTemplate>
                            <FooterTemplate>
                                <tr>
                                    <td></td>
                                    <td>
                                        <input type="text" id="txtDate" runat="server" pasteable="true" style="width: 90%"
                                            value="" class="textdate Mandatory" />
                                      
                                    </td>
                                    <td>
                                        <input type="text" id="txtFollowRemarks" runat="server" pasteable="true"
                                            style="width: 98%" value="" maxlength="480" />
                                    </td>
                                     <td>
                                        <input type="text" id="txtInvgst" runat="server" pasteable="true"
                                            style="width: 98%" value="" maxlength="90" />
                                    </td>
                                    <td align="center">
                                        <input type="hidden" id="hidFootItemSlno" runat="server" />
                                        <asp:ImageButton ID="imgAdd" ToolTip="Add Item" TabIndex="8" runat="server" ImageUrl="../Img/OK.png"
                                            CssClass="NewButton" Style="padding: 2px" CommandName="AddRow" />
                                    </td>
                                    <td align="center">
                                        <asp:ImageButton ID="imgclear" ToolTip="Clear Item" runat="server" ImageUrl="../Img/cross_close.png"
                                            CssClass="NewButton" Style="padding: 2px; cursor: pointer;" />
                                    </td>
                                </tr>
                                </tbody> </table>
                                   
                            </FooterTemplate>
                        </asp:Repeater>
                    </div>
                  
 <div id="div1" class="LGBorder LGShadow" style="width:98%;position: absolute; left: 0px; background-color: #E4E3E3;  padding: 10px; text-align: right; height: 25px; bottom: -1px;">
      <input id="btnClear" type="button" value="Clear" class="NewButton" runat="server"
                style="width:100px;" />
  
       <input id="btnNew" type="button" value="New Course" class="NewButton" runat="server"
                style="width:100px;" />
                        <input id="btSave" type="button" value="Save[Alt+S]" class="NewButton" runat="server"
                style="width:100px;" />
       <input id="btnPrint" type="button" value="Print" disabled="true" class="NewButton" runat="server"
                style="width:100px;" />
         <input id="btnClose" type="button" value="Close" class="NewButton" runat="server"
                style="width:100px;" />
     <input type="hidden" id="hidNewCourse" runat="server" />
     <input type="hidden" id="hidCourseNo" runat="server" />
       <input type="hidden" id="hidPatientNo" runat="server" />
      <input type="hidden" id="hidDoCode" runat="server" />
       <input id="btnhide" type="button" value="" style="display:none" runat="server" />
       
</div>
              
            </ContentTemplate>
            
        </asp:UpdatePanel>
     
    </form>
</body>
</html>
