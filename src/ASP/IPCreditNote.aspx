<%@ Page Language="VB" EnableEventValidation="false" AutoEventWireup="false" Inherits="IP_IPCreditNote" CodeFile="IPCreditNote.aspx.vb" %>

<%@ Register Src="~/UserControls/DiagnosisSearch.ascx" TagPrefix="uc1" TagName="DiagnosisSearch" %>
<%@ Register Src="~/UserControls/Header.ascx" TagPrefix="uc1" TagName="Header" %>
<%@ Register Src="~/UserControls/PatientInfo.ascx" TagPrefix="uc1" TagName="PatientInfo" %>
<%@ Register Src="~/UserControls/Footer.ascx" TagPrefix="uc1" TagName="Footer" %>
<%@ Register Src="~/UserControls/OPVisits.ascx" TagPrefix="uc1" TagName="OPVisits" %>
<%@ Register Src="~/UserControls/OPEpisodeVisits.ascx" TagPrefix="uc1" TagName="OPEpisodeVisits" %>
<%@ Register Src="~/UserControls/TooltipControl.ascx" TagPrefix="uc1" TagName="TooltipControl" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <script src="../Scripts/jquery-3.6.0.js" type="text/javascript"></script>
    <script src="../Scripts/jquery-ui.js" type="text/javascript"></script>
    <title></title>
    <style type="text/css">
        .listhead .gridHdr
        {
            background-color: #9abbef;
        }
        .gridHdr th
        {
            border-left: none;
            padding-left: 2px;
            text-align: left;
        }
        .autosuggest
        {
            float: left;
            padding-left: 14px;
        }
        .autosuggest ul
        {
            background-color: #ffffff;
            display: none;
            list-style: none;
            margin: 0px;
            padding: 0px;
            position: absolute;
            width: 180px;
        }
        .autosuggest ul li:focus
        {
            outline: none;
        }
        .autosuggest ul li.label
        {
            font-weight: bold;
        }
        .autosuggest ul li
        {
            padding: 5px;
        }
        .autosuggest ul li.activehover
        {
            background-color: #eeeeff;
        }
        .set-width
        {
            width: 10%;
        }
        .advSearchPnl
        {
            height: 18px;
            float: left;
            width: 8%;
        }
        .set-width a, .set-width-small a
        {
            margin: 0px;
            float: left;
        }
        .watermarked
        {
            color: gray;
            text-align: left;
        }
    </style>

    <link href="css/stylenew.css" rel="Stylesheet" />
</head>

<body>
    <form id="form2" runat="server">
        <script type="text/javascript" language="javascript">
            $(document).ready(function () {

                $(".moveNext").keydown(function (e) {
                    if (e.keyCode == 13) {
                        $(this).closest("td").next('td').next("td").find("div .moveNext").find("input").focus();
                    }
                });

                var obj = $(".moveNextCol");
                $(obj).keydown(function (e) {
                    if (e.keyCode == 13) {
                        $(this).closest("td").next('td').next("td").find("div .moveNext").find("input").focus();
                        return false;
                    }
                });

                $(document).on('blur', '.DisableText', function () {
                    $(this).val('');
                });
            });        
        </script>
        <script type="text/javascript">
            var act = '<%= ddlSelected%>';
        </script>
        <uc1:Header runat="server" ID="Header" />

        <div class="page">
             <div id="MAIN" style="float: left; width: 100%">
            <div style="float: left; width: 20%; height: 100%" >
                <label class="set-width-small">
                    <asp:Button ID="sBtn" ToolTip="Quick Search" Width="50" runat="server" CssClass="Propbtn"
                        Text="..." OnClientClick="return false" /></span>
                </label>
            </div>
            <div style="float: left; width: 80%; height: 100%">
                <uc1:PatientInfo runat="server" ID="PatientInfo" Visible="false" />
            </div>
                 </div>
            <div id="MAIN" style="float: left; width: 100%">
                <div style="float: left; width: 57%; height: 100%" >
                    <label class="set-width-small">
                        <asp:Button ID="Button2" ToolTip="Quick Search" Width="50" runat="server" CssClass="Propbtn"
                            Text="..." OnClientClick="return false" /></span>
                    </label>
                </div>
                <div id="Div1" style="float: left; width: 35%; height: 100%">
                        <uc1:PatientInfo runat="server" ID="PatientInfo2" />
                </div>
            </div>


              <div class="clear">
            </div>
             <div class="content">
            <div width="100%">
                <div class="divcolumn" style="float: left; width: 1250px; height: 150px;">
                        <body>
                            <asp:Label CssClass="lblError" ID="lblErrMsg" runat="server" Width="100%" Height="12px"></asp:Label>
                            <asp:Label CssClass="Lbltext" ID="lblValMsg" runat="server" Width="100%" Height="75px"></asp:Label>
                            <asp:HiddenField ID="hidTxnIP" runat="server" Value="1" />
                        </body>
               
                </div>
            </div>         
        </div>
               <div style="padding: 5px;height:400px">
             <div class="divcolumn" style="float: left; width: 725px;height:397px;overflow-x: auto;overflow-y: auto;  border: 1px solid #ccc; ">
                                 <asp:Repeater ID="rptpharmacy" runat="server">
                                     <HeaderTemplate>
                                        <table id="tblpharmacy" style="width: 80%; height: 7px; margin-top: 5px;  ">
                                        <tr class="listhead">
                                                            <th scope="col" style="width: 40%">Item Name
                                                            </th>
                                                            <th scope="col" style="width: 9%">
                                                                 BatchCode
                                                            </th>
                                                            <th scope="col" style="width: 9%">
                                                                 ExpDate
                                                            </th>                                                            
                                                             <th scope="col" style="width: 12%">
                                                                 CreditNoteNo
                                                            </th>
                                                              <th scope="col" style="width: 12%">
                                                                 CRNotedate
                                                            </th>
                                                              <th scope="col" style="width: 8%" >Qty
                                                            </th>
                                                             <th scope="col" style="width: 8%" >cRate 
                                                            </th>
                                                              <th scope="col" style="width: 8%" >Rate</th>
                                                          
                                                        </tr>
                                     </HeaderTemplate>
                                       <ItemTemplate>
                                         <body>
                                            <tr>
                                                          <td scope="col" style="width: 40%;" class="lblIPItemPH">
                                                            <asp:Label ID="lblPhItemName" runat="server" Text='<%# Eval("itname") %>'></asp:Label>
                                                              <asp:HiddenField ID="hidItemcode" runat="server" Value='<%# Bind("Itcode") %>' />
                                                              <asp:HiddenField ID="hidEmpcode" runat="server" Value='<%# Bind("Empcode") %>' />
                                                              <asp:HiddenField ID="hidFromDate" runat="server" Value='<%# Bind("Pldate") %>' />
                                                              <asp:HiddenField ID="hidToDate" runat="server" Value='<%# Bind("CreditNoteDate") %>' />
                                                                 </td>
                                                            <td scope="col" style="width: 9%">
                                                                    <asp:Label ID="Label1" runat="server" Text='<%# Eval("Batchcode") %>'></asp:Label>
                                                              </td>
                                                                <td scope="col" style="width: 9%">
                                                                    <asp:Label ID="Label2" runat="server" Text='<%# Eval("ExpDate") %>'></asp:Label>
                                                             </td>
                                                                <td scope="col" style="width: 12%">
                                                                    <asp:Label ID="lblCrNoteNo" runat="server" Text='<%# Eval("creditNoteNo") %>'></asp:Label>
                                                             </td>
                                                                <td scope="col" style="width: 12%">
                                                                    <asp:Label ID="Label3" runat="server" Text='<%# Eval("CreditNoteDate") %>'></asp:Label>
                                                             </td>
                                                               <td scope="col" style="width: 8%" >
                                                                    <asp:TextBox ID="txtQty" runat="server" Width="auto" Text='<%# Eval("Qty") %>' Style="text-align: right; background-color: #eff1f4"
                                                                        class=" Dtxt decimalQty moveNext" onchange="return calcRowCR(this); " autocomplete="off" onkeydown=" return NumCheckQty(event,this);" MaxLength="7"></asp:TextBox>
                                                            </td>
                                                              <td scope="col" style="width: 8%" >
                                                                    <asp:Label ID="Label4" runat="server" Text='<%# Eval("Crate") %>'></asp:Label>
                                                                 <asp:HiddenField ID="hidCrate" runat="server" Value='<%# Eval("Crate") %>' />
                                                             </td>
                                                                 <td scope="col" style="width: 8%" >
                                                                    <asp:Label ID="Label41" runat="server" Text='<%# Eval("Rate") %>'></asp:Label>
                                                                                      
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidPharmVatcr" class="Dlbl rptlabel" value='<%# Container.DataItem("Vatcr") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidpharmVatch" class="Dlbl rptlabel" value='<%# Container.DataItem("Vatch") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidPharmTaxCr" class="Dlbl rptlabel" value='<%# Container.DataItem("vatamtcr") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidpharmTaxch" class="Dlbl rptlabel" value='<%# Container.DataItem("vatamtch") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidPharmConversionf1" class="Dlbl rptlabel" value='<%# Container.DataItem("Convf1") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidPharmConversionf2" class="Dlbl rptlabel" value='<%# Container.DataItem("Convf2") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidPharmConversionFac" class="Dlbl rptlabel" value='<%# Container.DataItem("ConvFac") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidPharmrawRate" class="Dlbl rptlabel" value='<%# Container.DataItem("rawRate") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidpharmChRate" class="Dlbl rptlabel" value='<%# Container.DataItem("Chrate") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidPharmCrNetAmntCR" class="Dlbl rptlabel" value='<%# Container.DataItem("netFyCR") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidPharmCrNetAmntCH" class="Dlbl rptlabel" value='<%# Container.DataItem("netFyCH") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidPharmDiscPer" class="Dlbl rptlabel" value='<%# Container.DataItem("discPer") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidpharmDiscValue" class="Dlbl rptlabel" value='<%# Container.DataItem("DiscValue") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidpharmCgstCH" class="Dlbl rptlabel" value='<%# Container.DataItem("cgstch") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidPharmCgstCR" class="Dlbl rptlabel" value='<%# Container.DataItem("cgstcr") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidPharmSgst" class="Dlbl rptlabel" value='<%# Container.DataItem("sgst") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidpharmSgstCH" class="Dlbl rptlabel" value='<%# Container.DataItem("sgstch") %>' />
                                                    <input type="hidden" runat="server" readonly="readonly" id="hidPharmSgstCR" class="Dlbl rptlabel" value='<%# Container.DataItem("sgstcr") %>' />
                                                </td>
                                            </tr>
                                        </body>
                                    </ItemTemplate>
                                     <FooterTemplate>
                                        </table>
                                    </FooterTemplate>
                                 </asp:Repeater>
                 </div> 
                </div>
                      <div class="divcolumn" style="float: left; width: 140px;height:350px;height: 622px; overflow-y: scroll; margin-top: 5px; border: 0px solid #ccc; background-color: #f2f2f2;">
                               <table id="tblPharmTotamount" style="width: 140px;">
                                <tr>
                                <td style="border:none;width:95%" >
                                     <asp:Label ID="Label15" class="lbl" Text="TOTAL DISCOUNT " runat="server" 
                                        Width="100%"></asp:Label>
                                </td>
                                </tr>
                                <tr>
                                <td style="border:none;width:95%">
                                     <asp:Label ID="Label16" class="lbl" Text="TOTAL NET AMOUNT " runat="server" 
                                        Width="100%"></asp:Label>
                                </td>
                                </tr>
                                <tr>
                                <td style="border:none;width:95%">
                                     <asp:Label ID="Label17" class="lbl" Text="TOTAL Tax" runat="server" 
                                        Width="100%"></asp:Label>
                                </td>
                                </tr>
                                    <tr>
                                <td style="border:none;width:95%">
                                     <asp:Label ID="Label18" class="lbl" Text="Total CGST SUM " runat="server" 
                                        Width="100%"></asp:Label>
                                </td>
                                </tr>
                                    <tr>
                                <td style="border:none;width:95%">
                                     <asp:Label ID="Label19" class="lbl" Text="Total SGST SUM " runat="server" 
                                        Width="100%"></asp:Label>
                                </td>
                                </tr>
                                <tr>
                                <td style="border:none;width:95%">
                                     <asp:Label ID="Label20" class="lbl" Text="TOTAL COPAY RECEIVED " runat="server" 
                                        Width="100%"></asp:Label>
                                </td>
                                </tr>
                                   
                                    </table>
                              <table id="Table2" style="width: 140px;">
                                 <tr>
                                <td style="border:none;width:97%">
                                     <asp:TextBox ID="TextBox25" runat="server" ClientIDMode ="Static" 
                                         Style="text-align: right; width: 100%" autocomplete="off"  
                                         Text="0" MaxLength="16" class="Dtxt decimalQty" 
                                         onkeypress="return false;"></asp:TextBox>
                                </td>
                                </tr>
                                        <tr>
                                <td style="border:none;width:97%">
                                     <asp:TextBox ID="TextBox26" runat="server" ClientIDMode ="Static" 
                                         Style="text-align: right; width: 100%" autocomplete="off"  
                                         Text="0" MaxLength="16" class="Dtxt decimalQty" 
                                         onkeypress="return false;"></asp:TextBox>
                                </td>
                                </tr>
                                        <tr>
                                <td style="border:none;width:97%">
                                     <asp:TextBox ID="TextBox27" runat="server" ClientIDMode ="Static" 
                                         Style="text-align: right; width: 100%" autocomplete="off"  
                                         Text="0" MaxLength="16" class="Dtxt decimalQty" 
                                         onkeypress="return false;"></asp:TextBox>
                                </td>
                                </tr>
                                        <tr>
                                <td style="border:none;width:97%">
                                     <asp:TextBox ID="TextBox50" runat="server" ClientIDMode ="Static" 
                                         Style="text-align: right; width: 100%" autocomplete="off"  
                                         Text="0" MaxLength="16" class="Dtxt decimalQty" 
                                         onkeypress="return false;"></asp:TextBox>
                                </td>
                                </tr>
                                        <tr>
                                <td style="border:none;width:97%">
                                     <asp:TextBox ID="TextBox51" runat="server" ClientIDMode ="Static" 
                                         Style="text-align: right; width: 100%" autocomplete="off"  
                                         Text="0" MaxLength="16" class="Dtxt decimalQty" 
                                         onkeypress="return false;"></asp:TextBox>
                                </td>
                                </tr>
                                        <tr>
                                <td style="border:none;width:97%">
                                     <asp:TextBox ID="TextBox52" runat="server" ClientIDMode ="Static" 
                                         Style="text-align: right; width: 100%" autocomplete="off"  
                                         Text="0" MaxLength="16" class="Dtxt decimalQty" 
                                         onkeypress="return false;"></asp:TextBox>
                                </td>
                                </tr>
                                    </table>
                                     <table id="Table3" style="width: 140px;">
                                        <input type="text" runat="server" id="pharmTOTDSC" placeholder="" value="0" class=" Dtxt decimalPoint"
                                            style="width: 7%; text-align: right" autocomplete="off" readonly="readonly" onkeypress="return false;" />
                                        <input type="text" runat="server" id="pharmTOTNETAMNT" placeholder="" value="0" class=" Dtxt decimalPoint"
                                            autocomplete="off" style="width: 7%; text-align: right" readonly="readonly" onkeypress="return false;" />
                                        <input type="text" runat="server" id="pharmTOTCOPAY" placeholder="" value="0" class=" Dtxt decimalPoint"
                                            autocomplete="off" style="width: 7%; text-align: right" readonly="readonly" onkeypress="return false;" />
                                        <input type="text" runat="server" id="txtxPharmTotTaxSum" placeholder="" value="0" class=" Dtxt displayTax"
                                            autocomplete="off" style="width: 7%; text-align: right" readonly="readonly" onkeypress="return false;" />
                                        <input type="hidden" runat="server" id="hidPharmTotTaxCHSum" placeholder="" value="0" class=" Dtxt "
                                            autocomplete="off" style="width: 7%; text-align: right" readonly="readonly" onkeypress="return false;" />
                                        <input type="hidden" runat="server" id="hidPharmTotTaxCRSum" placeholder="" value="0" class=" Dtxt "
                                            autocomplete="off" style="width: 7%; text-align: right" readonly="readonly" onkeypress="return false;" />
                                        <input type="hidden" runat="server" id="hidPharmCgstSum" placeholder="" value="0" class=" Dtxt "
                                            autocomplete="off" style="width: 7%; text-align: right" readonly="readonly" onkeypress="return false;" />
                                        <input type="hidden" runat="server" id="hidPharmCgstCHSum" placeholder="" value="0" class=" Dtxt "
                                            autocomplete="off" style="width: 7%; text-align: right" readonly="readonly" onkeypress="return false;" />
                                        <input type="hidden" runat="server" id="hidPharmCgstCRSum" placeholder="" value="0" class=" Dtxt "
                                            autocomplete="off" style="width: 7%; text-align: right" readonly="readonly" onkeypress="return false;" />
                                        <input type="hidden" runat="server" id="hidPharmSgstSum" placeholder="" value="0" class=" Dtxt "
                                            autocomplete="off" style="width: 7%; text-align: right" readonly="readonly" onkeypress="return false;" />
                                      
                                     </table>
                    </div> 
                </div>
             <uc1:Footer runat="server" ID="Footer" />
        </div>
    
              </div>
    </form>
    <script type="text/javascript">
               var act = '<%= ddlSelected%>';
         
               $(document).ready(function () {
                   
                       $(document).on('blur', '.DisableText', function () {
                           $(this).val('');
                       });
                   
               });

    </script>
    <script type="text/javascript">
        $(document).ready(function () {
            /* For Select on keypress Enter Key*/
            $('select').keydown(function (e) {
                if (e.keyCode == 13) {
                    e.preventDefault();
                    var newIdx = this.selectedIndex + 1;
                    if (newIdx < this.options.length) {
                        $(this).val(this.options[newIdx].value);
                        this.selectedIndex + 1;
                        $(this).focus();
                    }
                }
            });
        });
    
    </script>
</body>
</html>
