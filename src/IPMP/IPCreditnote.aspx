                                                <asp:Repeater ID="rptsurgBottom" runat="server">
                                                    <HeaderTemplate>
                                                        <table id="tblsurgBottom" class="table">
                                                    </HeaderTemplate>
                                                    <ItemTemplate>
                                                        <body>
                                                            <tr class='<%#If(Convert.ToString(Eval("crdrflag")).Equals("DR"), "click debitColor", "click creditColor")%>'>
                                                                <au class="select-checkbox"></au>
                                                                <td data-class="expand">
                                                                    <input id="hidsurgbtmCRDRID" runat="server" type="hidden" value='<%#Convert.ToString(Eval("crdrid"))%>' class=" Dlbl rptlabel" />
                                                                    <input id="hidsurgbtmmastID" runat="server" type="hidden" value='<%#Convert.ToString(Eval("mastid"))%>' class=" Dlbl rptlabel" />
                                                                    <asp:TextBox ID="rptsurgbtmtxtproc" runat="server" title="Click to open" placeholder="" Text='<%#Convert.ToString(Eval("procname"))%>'
                                                                        onclick="callsurgbtmItem(this);" class="txtreadonly Dtxt " Style="width: 94%" autocomplete="off"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmtxtCRDR" runat="server" title="Click to add/edit" placeholder="" Text='<%#Convert.ToString(Eval("crdrflag"))%>'
                                                                        class="txtreadonly Dtxt " Style="width: 4%" autocomplete="off"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmserialno" runat="server" Text='<%#Convert.ToString(Eval("serialno"))%>' title="Serial No" placeholder=""
                                                                        class="txtreadonly Dtxt " Style="width: 4%" autocomplete="off"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmcode" runat="server" type="hidden" hidden placeholder="" Text='<%#Convert.ToString(Eval("proccd"))%>'
                                                                        class="txtreadonly Dtxt " Style="width: 0%" autocomplete="off"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmtxtqty" runat="server" placeholder="QTY" Text='<%#Convert.ToString(Eval("qty"))%>'
                                                                        class="txtreadonly Dtxt " Style="width: 4%" autocomplete="off"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmtxtValue" runat="server" title="Price of HSN Code" placeholder="Value" CssClass=""
                                                                        class="txtreadonly  Dtxt " Text='<%#Convert.ToString(Eval("value"))%>' Style="width: 5.35%; text-align: right" autocomplete="off"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmdiscamt" runat="server" Text='<%#Convert.ToString(Eval("discamnt"))%>' title="Disc Amount" placeholder="DISC"
                                                                        class="txtreadonly Dtxt " Style="width: 4.35%; text-align: right" autocomplete="off"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmnetamount" title="Net Amount" runat="server" type="text" placeholder="NET AMOUNT" Text='<%#Convert.ToString(Eval("netamount"))%>'
                                                                        class="txtreadonly Dtxt " Style="width: 5.5%; text-align: right" autocomplete="off"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmcopay" Text='<%#Convert.ToString(Eval("copay"))%>' runat="server" title="CoPay Value" placeholder="COPAY"
                                                                        class="txtreadonly Dtxt " Style="width:4.5%; text-align: right" autocomplete="off" onkeypress="return isNumberCoPay(event,this)"></asp:TextBox>

                                                                    <asp:TextBox ID="rptsurgbtmCGSTPER" Text='<%#Convert.ToString(Eval("cgstper"))%>' runat="server" title="CGST" placeholder="CGST"
                                                                        class="txtreadonly Dtxt displayTax" Style="width: 3% ;text-align: right" autocomplete="off"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmCGSTVAL" runat="server" title="CGST Value" placeholder="CGSTVAL" Text='<%#Convert.ToString(Eval("cgstval"))%>'
                                                                        class="txtreadonly Dtxt displayTax" Style="width:4.5%; text-align: right" autocomplete="off"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmSGSTPER" runat="server" title="SGST" placeholder="SGST"  Text='<%#Convert.ToString(Eval("sgstper"))%>'
                                                                        class="txtreadonly Dtxt displayTax" Style="width: 3% ;text-align: right" autocomplete="off"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmsgstVal" runat="server" title="SGST Value" placeholder="SGSTVAL" Text='<%#Convert.ToString(Eval("sgstval"))%>'
                                                                        class="txtreadonly Dtxt displayTax" Style="width:4.6%; text-align: right" autocomplete="off" ></asp:TextBox>

                                                                    <asp:TextBox ID="rptsurgbtmCGSTPERCH" runat="server" title="CGST %" placeholder="CGST"  Text='<%#Convert.ToString(Eval("cgstch"))%>'
                                                                        class="txtreadonly Dtxt displayTax" Style="display:none;width: 3% ;text-align: right" autocomplete="off" onkeypress="return isNumberCGSTinPer(event,this)"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmCGSTVALCH" runat="server" title="CGSTCH Value" placeholder="CGSTCHVAL" Text='<%#Convert.ToString(Eval("cgstchval"))%>'
                                                                        class="txtreadonly Dtxt displayTax" Style="display:none;width: 4.5%; text-align: right" autocomplete="off"></asp:TextBox>

                                                                     <asp:TextBox ID="rptsurgbtmCGSTPERCR" runat="server" title="CGST %" placeholder="CGST"  Text='<%#Convert.ToString(Eval("cgstcr"))%>'
                                                                        class="txtreadonly Dtxt displayTax" Style="display:none;width: 3% ;text-align: right" autocomplete="off" onkeypress="return isNumberCGSTinPer(event,this)"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmCGSTVALCR" runat="server" title="CGSTCR Value" placeholder="CGSTCRVAL" Text='<%#Convert.ToString(Eval("cgstcrval"))%>'
                                                                        class="txtreadonly Dtxt displayTax" Style="display:none;width: 4.5%; text-align: right" autocomplete="off"></asp:TextBox>

                                                                    <asp:TextBox ID="rptsurgbtmSGSTPERCH" Text='<%#Convert.ToString(Eval("sgstch"))%>' runat="server" title="SGST%" placeholder="SGST"
                                                                        class="txtreadonly Dtxt displayTax" Style="display:none;width: 3% ;text-align: right" autocomplete="off" onkeypress="return isNumberCGSTinPer(event,this)"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmSGSTVALCH" Text='<%#Convert.ToString(Eval("sgstchval"))%>' runat="server" title="SGST Value" placeholder="SGSTVAL"
                                                                        class="txtreadonly Dtxt displayTax" Style="display:none;width:4.5%; text-align: right" autocomplete="off"></asp:TextBox>

                                                                     <asp:TextBox ID="rptsurgbtmSGSTPERCR" Text='<%#Convert.ToString(Eval("sgstcr"))%>' runat="server" title="SGST%" placeholder="SGST"
                                                                        class="txtreadonly Dtxt displayTax" Style="display:none;width: 3% ;text-align: right" autocomplete="off" onkeypress="return isNumberCGSTinPer(event,this)"></asp:TextBox>
                                                                    <asp:TextBox ID="rptsurgbtmSGSTVALCR" Text='<%#Convert.ToString(Eval("sgstcrval"))%>' runat="server" title="SGST Value" placeholder="SGSTVAL"
                                                                        class="txtreadonly Dtxt displayTax" Style="display:none;width:4.5%; text-align: right" autocomplete="off" onkeypress="return isNumberinAMT(event,this)"></asp:TextBox>
                                                                    <input src="<%=ResolveUrl("~/images/Grid/IncreaseRow.png") %>" id="rptsurg" class="" type="image" style="width: 3.5%;" runat="server"
                                                                        onclick='addRowSerialNoRowItem(this);' tabindex="-1" />
                                                                    <input id="hidProcCgst" runat="server" type="hidden" value='<%#Convert.ToString(Eval("cgst"))%>' class=" Dlbl rptlabel" />
                                                                    <input type="hidden" readonly="readonly" id="hidProcCgstCH" runat="server" value='<%#Container.DataItem("cgstch")%>' class="Dlbl rptlabel" />
                                                                    <input type="hidden" readonly="readonly" id="hidProcCgstCR" runat="server" value='<%#Container.DataItem("cgstcr")%>' class="Dlbl rptlabel" />
                                                                    <input type="hidden" readonly="readonly" id="hidProcSgst" runat="server" value='<%#Container.DataItem("sgst")%>' class="Dlbl rptlabel" />
                                                                    <input type="hidden" readonly="readonly" id="hidProcSgstCH" runat="server" value='<%#Container.DataItem("sgstch")%>' class="Dlbl rptlabel" />
                                                                    <input type="hidden" readonly="readonly" id="hidProcSgstCR" runat="server" value='<%#Container.DataItem("sgstcr")%>' class="Dlbl rptlabel" />
                                                                </td>
                                                            </tr>
                                                        </body>
                                                    </ItemTemplate>
                                                    <FooterTemplate>
                                        </table>
                                    </FooterTemplate>
                                                </asp:Repeater>

                                                <input id="surgbtmTOTDSC" runat="server" type="text" placeholder="" value="0" class=" Dtxt" style="width: 7%; text-align: right" autocomplete="off" readonly="readonly" onkeypress="return false;" />
                                                <input id="surgbtmTOTNETAMNT" runat="server" type="text" placeholder="" value="0" class=" Dtxt" style="width: 7%; text-align: right" autocomplete="off" readonly="readonly" onkeypress="return false;" />
                                                <input id="surgbtmTOTCOPAY" runat="server" type="text" placeholder="" value="0" class=" Dtxt" style="width: 7%; text-align: right" autocomplete="off" readonly="readonly" onkeypress="return false;" />
                                                <input id="txtsurgbtmTotTax" runat="server" type="text" placeholder="" value="0" class=" Dtxt displayTax" style="width: 7%; text-align: right" autocomplete="off" readonly="readonly" onkeypress="return false;" />
                                                <input id="hidsurgbtmTotTaxCH" runat="server" type="hidden" placeholder="" value="0" class=" Dtxt " style="width: 7%; text-align: right" autocomplete="off" readonly="readonly" onkeypress="return false;" />
                                                <input id="hidsurgbtmTotTaxCR" runat="server" type="hidden" title="Total tax amount" placeholder="" value="0" class="txtreadonly Dtxt " style="width: 7%; text-align: right" autocomplete="off" readonly="readonly" onkeypress="return false;" />
                                                <input id="hidProcCgstSum" runat="server" type="hidden" placeholder="" value="0" class=" Dtxt " style="width: 7%; text-align: right" autocomplete="off" readonly="readonly" onkeypress="return false;" />
                                                <input id="hidProcCgstCHSum" runat="server" type="hidden" placeholder="" value="0" class=" Dtxt " style="width: 7%; text-align: right" autocomplete="off" readonly="readonly" onkeypress="return false;" />
                                                <input id="hidProcCgstCRSum" runat="server" type="hidden" placeholder="" value="0" class=" Dtxt " style="width: 7%; text-align: right" autocomplete="off" readonly="readonly" onkeypress="return false;" />
                                                <input id="hidProcSgstSum" runat="server" type="hidden" placeholder="" value="0" class=" Dtxt " style="width: 7%; text-align: right" autocomplete="off" readonly="readonly" onkeypress="return false;" />
                                                <input id="hidProcSgstCHSum" runat="server" type="hidden" placeholder="" value="0" class=" Dtxt " style="width: 7%; text-align: right" autocomplete="off" readonly="readonly" onkeypress="return false;" />
                                                <input id="hidProcSgstCRSum" runat="server" type="hidden" placeholder="" value="0" class=" Dtxt " style="width: 7%; text-align: right" autocomplete="off" readonly="readonly" onkeypress="return false;" />
