<%@ Page Language="vb" EnableEventValidation="false" AutoEventWireup="false" CodeFile="IP_ipcreditnote.aspx.vb" Inherits="IP_IPCreditNote" MasterPageFile="~/Site.master"  Title="IP Credit Note"%>

<%@ MasterType VirtualPath="~/Site.master" %>

<%@ Register Assembly="AjaxControlToolkit" Namespace="AjaxControlToolkit" TagPrefix="cc1" %>
<%@ Register TagPrefix="CR" Namespace="CoreFunctions" %>

<asp:Content ID="cntIPcreditnote" runat="server" ContentPlaceHolderID="MainContent">
    <script language="javascript" type="text/javascript" src="../js/jquery.1.9.1.js"></script>

    <div id="SysMsg"></div>

    <!-- header -->
    <div style="display:none">
    <table width="100%" border="0" cellpadding="0" cellspacing="0">
        <tr>
            <td style="width: 70%; padding-left: 2px; text-align: left; padding-top: 5px; border-style: none">
                <asp:TextBox ID="TextBox3" runat="server" MaxLength="70" Visible="False" Width="460px"></asp:TextBox>
                <asp:RadioButton ID="radSearchcriteria" runat="server" SkinID="MyRadioButton" OnCheckedChanged="radSearchcriteria_CheckedChanged" Visible="False" ToolTip="Credit Note Details Based On Search Criteria" AutoPostBack="True" />
            </td>
            <td style="text-align: left; padding-top: 5px; border-style: none;">
                <asp:TextBox ID="txtcreditnote" class="screenname" placeholder="Credit Note Details" runat="server" TabIndex="1" OnTextChanged="txtcnfrom_TextChanged" AutoPostBack="false" Enabled="true" ReadOnly="true" position="relative" Top="-30px"></asp:TextBox>
                <asp:RadioButton ID="radNoRange" runat="server" Text="No Range" GroupName="Range" SkinID="MyRadioButton" Visible="False" Width="58px" OnCheckedChanged="radNoRange_CheckedChanged" AutoPostBack="True" />
                <asp:RadioButton ID="radRange" runat="server" Text="Range" GroupName="Range" SkinID="MyRadioButton" Checked="true" Width="90px" OnCheckedChanged="radRange_CheckedChanged" AutoPostBack="True" />
                From
                <asp:TextBox ID="txtcnfrom" MaxLength="8" Width="90px" Font-Names="Calibri" Visible="true" TabIndex="7" runat="server" OnTextChanged="txtcnfrom_TextChanged"></asp:TextBox>
                To
                <asp:TextBox ID="txtcnto" MaxLength="8" Width="90px" Font-Names="Calibri" TabIndex="8" runat="server" OnTextChanged="txtcnto_TextChanged"></asp:TextBox>
                &nbsp;
                <asp:ImageButton ID="btnlist" SkinID="ListImageButton" TabIndex="9" runat="server" OnClick="btnlist_Click" ImageUrl="~/img/list.png" />
                &nbsp;
                <asp:ImageButton ID="btnsearch" SkinID="FindImageButton" TabIndex="10" OnClick="btnsearch_Click" runat="server" />
                <asp:ComboBox ID="cmbAll" TabIndex="11" Width="100px" runat="server" Height="150px" OnSelectedIndexChanged="cmbAll_SelectedIndexChanged" AutoPostBack="True" ToolTip="Search with Credit Note, Patient, Billing" Visible="False">
                <asp:ListItem Selected="True" Value="AllType">All</asp:ListItem>
                <asp:ListItem Value="Active">CN</asp:ListItem>
                <asp:ListItem Value="Inactive">Patient</asp:ListItem>
                <asp:ListItem Value="SpecialityName">Billing</asp:ListItem>
            </asp:ComboBox>
            </td>
            <td style="width: 30%; text-align: right; padding-top: 5px; border-style: none">
                <asp:ImageButton ID="btnadd" SkinID="btnAdd_Save" runat="server" OnClick="btnadd_Click" Enabled="true" TabIndex="11" ToolTip="New" />
                <asp:ImageButton ID="btnedit" SkinID="btnEdit_Save" runat="server" Enabled="true" OnClick="btnedit_Click" TabIndex="12" ToolTip="Modify" />
                <asp:ImageButton ID="btnclose" SkinID="CloseImageButton" CausesValidation="false" TabIndex="20" OnClick="btnclose_Click" runat="server" ToolTip="Close" />
            </td>
        </tr>
    </table>
    <%--Bill--%>
    <table width="100%" border="0" cellpadding="0" cellspacing="0">
        <tr>
            <td style="width: 100%; border-style: none">
                <div style="width: 100%; background-color: #cff9c6; height: 5px">
                </div>
            </td>
        </tr>
    </table>
    </div>
    <div class="conhead" style="text-align: center;">
        <table width="100%" border="0" cellpadding="0" cellspacing="0">
            <tr>
                <td style="width: 3%">Credit Note From</td>
                <td style="width: 3%">
                    <asp:TextBox ID="txtgenCnfrom" runat="server" MaxLength="30" Width="100%" Visible="True" Font-Names="Calibri" Font-Bold="True" Text="" placeholder="Credit Note From" ReadOnly="true"></asp:TextBox></td>
                <td style="width: 2%"></td>
                <td style="width: 3%">Credit Note To</td>
                <td style="width: 3%">
                    <asp:TextBox ID="txtgenCnto" runat="server" Font-Names="Calibri" placeholder="Credit Note TO" ReadOnly="true" Width="100%" Visible="True" Font-Bold="True" Text=""></asp:TextBox></td>
                <td style="width: 2%"></td>
                <td style="width: 2%">
                    <asp:Label ID="lblRefund" runat="server" Text="Refund" Visible="False"></asp:Label></td>
                <td style="width: 7%">
                        <asp:CheckBox ID="chkRefund" Width="23px" Visible="False" Height="20px" runat="server" SkinID="MyCheckBox" Enabled="False" />
                    </td>
                <td style="width: 3%">
                    <asp:ImageButton ID="btnFindIp" ImageAlign="Middle" SkinID="FindImageButton" runat="server" ToolTip="Find IP Bill" OnClick="btnFindIp_Click" /></td>
                <td style="width: 5%">
                    <asp:TextBox ID="FindipCn" runat="server" placeholder="Iptmp Credit Note From" ReadOnly="true" Height="15px" Width="120px" BorderWidth="1px" Visible="true" /></td>
                <td style="width: 2%"></td>
                <td style="width: 3%">
                    <asp:TextBox ID="FindipCnto" runat="server" placeholder="Iptmp Credit Note TO" ReadOnly="true" Height="15px" Width="120px" BorderWidth="1px" Visible="true" /></td>
                <td style="width: 20%"></td>
                <td style="width: 5%"></td>
                <td style="width: 15%"></td>
                <td style="width: 26%"></td>


            </tr>
        </table>
    </div>
    <div id="divTabContent" style="position: relative;">
        <div class="TabContents">
            <cc1:tabcontainer id="cntrlsTab" runat="server" activetabindex="0" width="100%">
                <cc1:tabpanel runat="server" headertext="Credit Note" id="TabPanel4" width="100%">
                    <ContentTemplate>
                        <input type="hidden" id="hidProcSgstCRSum" runat="server" placeholder="" value="0" class=" Dtxt " autocomplete="off" style="width: 7%; text-align: right" readonly="readonly" onkeypress="return false;" />
                        <table id="tbltabledisplay" border="0" cellpadding="0" cellspacing="0" style="width: 100% !important">
                            <thead class="theadScroll" style="display: block; position: relative; width: 100%">
                                <tr>
                                    <th class="theadscroll" style="width: 3%">Sl.No
                                    </th>
                                    <th class="theadscroll" id="genbillPCOe" style="text-align: left;">Description
                                    </th>
                                    <th class="theadscroll">PKg Cost
                                    </th>
                                    <th class="theadscroll" title="Hourly rate for Nursing Services">Hourly
                                    </th>
                                    <th class="theadscroll" style="width: 7%" id="genbillThCancelQty">T.Qty
                                    </th>
                                    <th class="theadscroll" style="width: 6%" id="genbillThQty">Qty
                                    </th>
                                    <th class="theadscroll" style="width: 6%">Rate
                                    </th>
                                    <th class="theadscroll" style="width: 5%">GDiscount
                                    </th>
                                    <th class="theadscroll" style="width: 5%">Tax
                                    </th>
                                    <th class="theadscroll" style="width: 6%">Tariff
                                    </th>
                                    <th class="theadscroll" style="width: 4%">DType
                                    </th>
                                    <th class="theadscroll" style="width: 5%">DValue
                                    </th>
                                    <th class="theadscroll" style="width: 8%">Net
                                    </th>
                                </tr>
                            </thead>
                            <tbody id="genbillBodyScroll" style="height: 200px; overflow: auto; display: block">
                                <asp:Repeater ID="repgenbill" runat="server">
                                    <ItemTemplate>
                                        <body>
                                            <tr>
                                                <td style="width: 3%;" colspan='<%# Container.DataItem("cspan")%>'>
                                                    <input type="text" readonly="readonly" id="genbilltblSLNO" class="rptlabel" style="text-align: left; <%# Container.DataItem("HStyle")%>" value='<%# Container.DataItem("Slno")%>' />
                                                    <input type="hidden" id="genbilltblCATG" runat="server" value='<%# Container.DataItem("Category")%>' />
                                                    <input type="hidden" id="genbilltblsln" runat="server" value='<%# Container.DataItem("Slno")%>' />
                                                    <input type="hidden" id="genbillBMCCNT" runat="server" value='<%# Container.DataItem("bmc_cnt")%>' />
                                                </td>
                                                <td style="width: 16%; display: <%# Container.DataItem("display")%>">
                                                    <input type="text" style="text-align: left;" readonly="readonly" id="genbilltblPRCD" class="rptlabel" runat="server" title='<%# Container.DataItem("Procedures")%>' value='<%# Container.DataItem("Procedures")%>' />
                                                    <input type="hidden" id="genbilltblCATGcode" runat="server" value='<%# Container.DataItem("Categorycode")%>' />
                                                    <input type="hidden" id="genbilltblPDcode" runat="server" value='<%# Container.DataItem("pdcode")%>' />
                                                    <input type="hidden" id="genbilltblmslno" runat="server" value='<%# Container.DataItem("mslno")%>' />
                                                    <input type="hidden" id="genbilltblrpcscheme" runat="server" value='<%# Container.DataItem("rpcscheme")%>' />
                                                    <img alt="" src="../img/insurance.png" style="float: right;" id="imgGenBillInsurance" runat="server" visible='<%# IIf(Container.DataItem("rpcscheme").ToString() = "Y", "true", "false")%>' />
                                                </td>
                                                <td style="width: 5%; text-align: right; display: <%# Container.DataItem("display")%>">
                                                    <input type="text" readonly="readonly" id="genbilltblHRLY" class="rptlabel decimalPoint" runat="server" value='<%# Container.DataItem("RefQty")%>' />
                                                </td>
                                                <td style="width: 5%; text-align: right; display: <%# Container.DataItem("display")%>">
                                                    <input type="text" readonly="readonly" id="genbilltblQTY" class="rptlabel decimalPoint" runat="server" value='<%# Container.DataItem("BalQty")%>' />
                                                </td>
                                                <td style="width: 6%; text-align: right; display: <%# Container.DataItem("display")%>">
                                                    <input type="text" readonly="readonly" id="genbilltblRATE" class="Dlbl rptlabel decimalPoint" runat="server" value='<%# Container.DataItem("Rate")%>' />
                                                </td>
                                                <td style="width: 5%; text-align: right; display: <%# Container.DataItem("display")%>">
                                                    <input type="text" readonly="readonly" id="genbilltblGDIS" class="rptlabel decimalPoint" value='<%# Eval("Gross_Disc") %>' />
                                                </td>
                                                <td style="width: 6%; text-align: right; display: <%# Eval("display")%>">
                                                    <input type="text" readonly="readonly" id="genbilltbltaxSUM" class="Dlbl rptlabel decimalPoint" value='<%# Eval("tax_sum") %>' />
                                                </td>
                                                <td style="width: 7%; display: <%# Eval("display")%>">
                                                    <asp:TextBox ID="GenBillTariff" CssClass="rptlabel" ReadOnly="true" runat="server"
                                                        Text='<%#Container.DataItem("Compositions")%>' title='<%#Container.DataItem("Compositions")%>'></asp:TextBox>
                                                    <img alt="t" src="../Img/warning_2.png" title='<%#Container.DataItem("Compositions")%>' style="vertical-align: top; display: <%# IIf(Container.DataItem("tariffid").ToString()="7", "", "none" )%>; cursor: pointer"
                                                        onclick="return disptariff(this,'<%#Container.DataItem("tariffid")%>');" title='<%# Container.DataItem("Slno")%>'
                                                        />

                                                </td>
                                                <td style="width: 6%; text-align: right; display: <%# Eval("display")%>">
                                                    <select name="genbilltblDTYPE" id="genbilltblDTYPE" class="rptlabel" style="width: 100%">
                                                        <option value="AMT" <%# Eval("dtype") %> disabled="disabled">AMT</option>
                                                        <option value="PER" <%# Eval("dtype") %> disabled="disabled">PER</option>
                                                    </select>
                                                </td>
                                                <td style="width: 5%; text-align: right; display: <%# Eval("display")%>">
                                                    <input type="text" readonly="readonly" id="genbilltblDisVal" class="rptlabel decimalPoint" value='<%# Eval("dvalue") %>' />
                                                </td>
                                                <td style="width: 8%; text-align: right; display: <%# Eval("display")%>">
                                                    <input type="text" readonly="readonly" id="genbilltblNAMT" class="Dlbl rptlabel" value='<%# Eval("Net") %>' />
                                                    <asp:HiddenField runat="server" ID="HiddenField2" />
                                                    <asp:HiddenField runat="server" ID="HiddenField4" />
                                                </td>
                                            </tr>
                                    </ItemTemplate>
                                </asp:Repeater>
                            </tbody>
                            <tfoot style="display: block; position: relative; width: 100%">
                                <tr>
                                    <td colspan="14" class="theadlight" style="text-align: right; width: 100%"></td>
                                </tr>
                            </tfoot>
                        </table>
                    </ContentTemplate>
                </cc1:tabpanel>
            </cc1:tabcontainer>
        </div>
    </div>
</asp:Content>
