Namespace Cylaza.Mediware.CAS.Domain

    ' The lines of a discharge bill, one member per grid. Each line comes with what saved,
    ' uncancelled credit notes have refunded on it so far: the sums of the iprefunditem rows that
    ' point back at the line (by ric_type and rin_moduleslno, see schema.sql) and whose note
    ' (iprefundmast) is not cancelled. A save therefore lowers the balance the next load shows, a
    ' fully refunded line drops out of the grid and a cancel gives the amount back.
    Partial Public Class IPcreditnoteBLL

        ''' <summary>Sums of the live (saved, not cancelled) refund lines that match a bill line:
        ''' columns net and qty of the lateral row f.</summary>
        Private Shared Function Refunded(ricType As String, dmcExpr As String, match As String) As String
            Return " left join lateral (select coalesce(sum(l.rin_netamt), 0) as net, coalesce(sum(l.rin_qty), 0) as qty " &
                "from iprefunditem l join iprefundmast rm on rm.ric_slno = l.ric_slno " &
                "where rm.ric_cancel <> 'C' and l.ric_type = '" & ricType & "' and l.dmc_slno = " & dmcExpr &
                " and " & match & ") f on true "
        End Function

        ''' <summary>Joins of a bill line to its bill, hospital, insurance record and tax.</summary>
        Private Shared Function BillContext(dmcExpr As String, lineAlias As String) As String
            Return " join disbillmast d on d.dmc_slno = " & dmcExpr &
                " join hospital h on h.mh_code = d.mh_code" &
                " left join patinsurance pi on pi.ins_slno = d.ins_slno" &
                " left join taxmaster t on t.tx_code = " & lineAlias & ".tx_code "
        End Function

        ''' <summary>The co-pay percentage of a line: the insurance record's, when the scheme
        ''' covers the line.</summary>
        Private Shared Function Copay(lineAlias As String) As String
            Return "(case when " & lineAlias & ".rpc_scheme = 'Y' then coalesce(pi.pin_copayper, 0) else 0 end)"
        End Function

        ''' <summary>The tax columns read from the tables, and what AddTax works the amounts from.</summary>
        Private Shared Function TaxSelect(lineAlias As String, grossExpr As String, netExpr As String) As String
            Return ", h.mhc_taxonnet as taxonnet, t.tx_code as taxcode, t.txc_desc as taxdesc, " &
                "t.txn_per as taxper, t.txn_splitper as splitper, h.mhc_decimal as tax_decimals, " &
                grossExpr & " as tax_gross, " & netExpr & " as tax_net, " &
                lineAlias & ".rpc_scheme as tax_scheme, " & Copay(lineAlias) & " as tax_copayper "
        End Function

        ''' <summary>
        ''' Works out the tax of each line with a tax code: TOTTAX is taxper percent of the net
        ''' (taxonnet Y) or of the gross; the patient bears it all on a line the scheme does not
        ''' cover, else the co-pay share (TOTTAXCH), the insurer the rest (TOTTAXCR); splitper
        ''' percent of each is CGST, the rest SGST. Lines without tax keep these columns null.
        ''' </summary>
        Private Shared Sub AddTax(table As DataTable, withActTax As Boolean)
            Dim names() As String = {"tottax", "tottaxch", "tottaxcr", "cgst", "cgstch", "cgstcr", "sgst", "sgstch", "sgstcr"}
            For Each name As String In names
                table.Columns.Add(name, GetType(Decimal))
            Next
            If withActTax Then table.Columns.Add("acttax", GetType(Decimal))
            For Each row As DataRow In table.Rows
                If IsDBNull(row("taxper")) Then Continue For
                Dim places As Integer = Convert.ToInt32(row("tax_decimals"))
                Dim base As Decimal = Convert.ToDecimal(If(Convert.ToString(row("taxonnet")) = "Y", row("tax_net"), row("tax_gross")))
                Dim split As Decimal = If(IsDBNull(row("splitper")), 0D, Convert.ToDecimal(row("splitper")))
                Dim total As Decimal = Math.Round(base * Convert.ToDecimal(row("taxper")) / 100D, places, MidpointRounding.AwayFromZero)
                Dim patient As Decimal = total
                If Convert.ToString(row("tax_scheme")) = "Y" Then
                    patient = Math.Round(total * Convert.ToDecimal(row("tax_copayper")) / 100D, places, MidpointRounding.AwayFromZero)
                End If
                Dim cgst As Decimal = Math.Round(total * split / 100D, places, MidpointRounding.AwayFromZero)
                Dim cgstPatient As Decimal = Math.Round(patient * split / 100D, places, MidpointRounding.AwayFromZero)
                row("tottax") = total
                row("tottaxch") = patient
                row("tottaxcr") = total - patient
                row("cgst") = cgst
                row("cgstch") = cgstPatient
                row("cgstcr") = cgst - cgstPatient
                row("sgst") = total - cgst
                row("sgstch") = patient - cgstPatient
                row("sgstcr") = (total - cgst) - (patient - cgstPatient)
                If withActTax Then row("acttax") = total
            Next
            For Each name As String In {"tax_decimals", "tax_gross", "tax_net", "tax_scheme", "tax_copayper"}
                table.Columns.Remove(name)
            Next
        End Sub

        Private Shared Function Lines(sql As String, withActTax As Boolean, ParamArray args() As Object) As DataTable
            Dim table As DataTable = CasDb.Query(sql, args)
            AddTax(table, withActTax)
            Return table
        End Function

        ''' <summary>Room rent lines; RDN_REFNETAMT is what credit notes refunded on each.</summary>
        Public Function FetchRoomRentDetails(dmcSlno As String) As DataTable
            Return Lines(
                "select r.rm_slno, r.dmc_slno, r.pc_code, c.pc_desc, r.rt_code, r.rmc_occupby, r.rdn_days, r.rdn_amount, " &
                "r.rdn_disper, r.rdn_disamt, f.net as rdn_refnetamt, f.qty as rdn_refqty, r.rpc_scheme, " &
                Copay("r") & " as copayper" &
                TaxSelect("r", "r.rdn_days * r.rdn_amount", "r.rdn_days * r.rdn_amount - r.rdn_disamt") &
                "from roomrent r join proccategory c on c.pc_code = r.pc_code" &
                BillContext("r.dmc_slno", "r") &
                Refunded("ROM", "r.dmc_slno", "l.rin_moduleslno = r.rm_slno") &
                "where r.dmc_slno = @dmc order by r.rm_slno",
                True, "dmc", dmcSlno)
        End Function

        ''' <summary>Service lines; SVN_REFNETAMT is what credit notes refunded on each.</summary>
        Public Function FetchServicesDetails(dmcSlno As String) As DataTable
            Return Lines(
                "select s.sv_slno, s.dmc_slno, s.pd_code, p.pdc_desc, p.pdc_hour, p.pc_code, c.pc_desc, " &
                "s.svn_qty, s.svn_rate, s.svn_disper, s.svn_disamt, f.net as svn_refnetamt, f.qty as svn_refqty, " &
                "s.rpc_scheme, " & Copay("s") & " as ip_copaymentper" &
                TaxSelect("s", "s.svn_qty * s.svn_rate", "s.svn_qty * s.svn_rate - s.svn_disamt") &
                "from servicebill s join procedure p on p.pd_code = s.pd_code " &
                "join proccategory c on c.pc_code = p.pc_code" &
                BillContext("s.dmc_slno", "s") &
                Refunded("SVR", "s.dmc_slno", "l.rin_moduleslno = s.sv_slno") &
                "where s.dmc_slno = @dmc order by s.sv_slno",
                False, "dmc", dmcSlno)
        End Function

        ''' <summary>Service lines with the quantity (SVN_REFQTY) and amount (SVN_REFNETAMT)
        ''' credit notes refunded on each.</summary>
        Public Function FetchServicesDetailSearch(dmcSlno As String) As DataTable
            Return FetchServicesDetails(dmcSlno)
        End Function

        ''' <summary>Doctor visits; VSN_REFNETAMT is what credit notes refunded on each.</summary>
        Public Function FetchVisitDetails(dmcSlno As String) As DataTable
            Return Lines(
                "select v.vs_slno, v.dmc_slno, v.do_code, o.doc_name as docname, v.vs_code, vt.vsc_desc, " &
                "v.vsn_rate, v.vsn_disper, v.vsn_disamt, f.net as vsn_refnetamt, f.qty as vsn_refqty, v.rpc_scheme, " &
                Copay("v") & " as vsn_copaymentper" &
                TaxSelect("v", "v.vsn_rate", "v.vsn_rate - v.vsn_disamt") &
                "from visitbill v join doctor o on o.do_code = v.do_code " &
                "join visittype vt on vt.vs_code = v.vs_code" &
                BillContext("v.dmc_slno", "v") &
                Refunded("IPV", "v.dmc_slno", "l.rin_moduleslno = v.vs_slno") &
                "where v.dmc_slno = @dmc order by v.vs_slno",
                False, "dmc", dmcSlno)
        End Function

        ''' <summary>Doctor visits with what credit notes refunded on each.</summary>
        Public Function FetchVisitDetailsSearch(dmcSlno As String) As DataTable
            Return FetchVisitDetails(dmcSlno)
        End Function

        ''' <summary>Pharmacy issue lines; BMN_IPCRNOTEAMT is what credit notes refunded on each
        ''' (BDN_RETQTY and BDN_RETLOS are what was returned to the pharmacy).</summary>
        Public Function FetchPharmDetails(dmcSlno As String) As DataTable
            Return Lines(
                "select ph.bmc_slno, ph.itc_slno, ph.dmc_slno, ph.itc_docno, ph.itc_doctype, ph.it_code, it.itc_desc, " &
                "it.itc_breakable, it.itn_breakqty, ph.bdn_qty, ph.bdn_loose, ph.bdn_retqty, ph.bdn_retlos, ph.rate, " &
                "ph.bmn_disper, ph.bmn_disamt, f.net as bmn_ipcrnoteamt, f.qty as bmn_refqty, ph.rpc_scheme, " &
                Copay("ph") & " as rpn_copaymentper" &
                TaxSelect("ph", "ph.bdn_qty * ph.rate", "ph.bdn_qty * ph.rate - ph.bmn_disamt") &
                "from pharmbill ph join item it on it.it_code = ph.it_code" &
                BillContext("ph.dmc_slno", "ph") &
                Refunded("PHY", "ph.dmc_slno", "l.rin_moduleslno = ph.bmc_slno and l.bmc_cnt = ph.itc_slno") &
                "where ph.dmc_slno = @dmc order by ph.bmc_slno, ph.itc_slno",
                False, "dmc", dmcSlno)
        End Function

        ''' <summary>
        ''' General bill lines, by bill. REFQTY is the quantity credit notes refunded on a line and
        ''' BMN_IPCRNOTEAMT the refunded amount beyond the net value of that quantity, so that the
        ''' grid's balance, (quantity - REFQTY) * rate - discount - BMN_IPCRNOTEAMT, is the line's
        ''' net amount less all that was refunded.
        ''' </summary>
        Public Function FetchGenbillDetails(dmcSlno As String) As DataTable
            Return Lines(
                "select b.bmc_slno, b.dmc_slno, b.bm_no, b.bmd_date, g.bmc_cnt, g.pd_code, p.pdc_desc, p.pc_code, c.pc_desc, " &
                "g.pdn_qty, g.pdn_rate, g.bmn_disper, g.bmn_disamt, g.bmn_deductper, f.qty as refqty, " &
                "f.net - round(f.qty * (g.pdn_qty * g.pdn_rate - g.bmn_disamt) / nullif(g.pdn_qty, 0), h.mhc_decimal) as bmn_ipcrnoteamt, " &
                "f.net as bmn_refnetamt, g.rpc_scheme, " & Copay("g") & " as rpn_copaymentper" &
                TaxSelect("g", "g.pdn_qty * g.pdn_rate", "g.pdn_qty * g.pdn_rate - g.bmn_disamt") &
                "from billdetl g join billmast b on b.bmc_slno = g.bmc_slno " &
                "join procedure p on p.pd_code = g.pd_code join proccategory c on c.pc_code = p.pc_code" &
                BillContext("b.dmc_slno", "g") &
                Refunded("BIL", "b.dmc_slno", "l.rin_moduleslno = g.bmc_slno and l.bmc_cnt = g.bmc_cnt") &
                "where b.dmc_slno = @dmc order by b.bm_no, b.bmc_slno, g.bmc_cnt",
                False, "dmc", dmcSlno)
        End Function

        ''' <summary>Doctors' fees of the bill's surgeries (srcdesc names the surgery).</summary>
        Public Function FetchSurgeryDetailstop(dmcSlno As String) As DataTable
            Return Lines(
                "select m.sr_slno as srslno, m.dmc_slno, m.sr_code as srcode, m.src_desc as srcdesc, sf.sr_fee, " &
                "sf.do_code as docode, o.doc_name as docname, sf.pc_code as pccode, c.pc_desc as pccdesc, " &
                "sf.srn_amount as amt, sf.srn_discount as dis, sf.rpc_scheme as rpcscheme, " &
                Copay("sf") & " as copayer" &
                TaxSelect("sf", "sf.srn_amount", "sf.srn_amount - sf.srn_discount") &
                "from surgeryfee sf join surgerymast m on m.sr_slno = sf.sr_slno " &
                "join doctor o on o.do_code = sf.do_code join proccategory c on c.pc_code = sf.pc_code" &
                BillContext("m.dmc_slno", "sf") &
                "where m.dmc_slno = @dmc order by m.sr_slno, sf.pc_code desc, sf.do_code",
                False, "dmc", dmcSlno)
        End Function

        ''' <summary>
        ''' What credit notes refunded on the surgery fees of a category (pcCode) of the bill;
        ''' doCode, when not "", narrows it to one doctor's fees.
        ''' </summary>
        Public Function FetchSurgeryRATEDetailstop(pcCode As String, dmcSlno As String, doCode As String) As Double
            Dim value As Object = CasDb.Scalar(
                "select coalesce(sum(l.rin_netamt), 0) from iprefunditem l " &
                "join iprefundmast rm on rm.ric_slno = l.ric_slno " &
                "where rm.ric_cancel <> 'C' and l.ric_type = 'SUG' and coalesce(l.sr_fee, '') <> 'OT' " &
                "and l.pc_code = @pc and l.dmc_slno = @dmc and (@do = '' or l.do_code = @do)",
                "pc", pcCode, "dmc", dmcSlno, "do", If(doCode, ""))
            Return Convert.ToDouble(value)
        End Function

        ''' <summary>Procedures of a surgery; PDN_AMOUNT is the billed net, SON_REFUND what credit
        ''' notes refunded on it. Empty for "" or an unknown surgery.</summary>
        Public Function FetchSurgeryDetailsBottom(srSlno As String) As DataTable
            Return Lines(
                "select s.sr_slno, m.dmc_slno, m.sr_code as srcode, s.pd_code, p.pdc_desc, p.pdc_hour as pdn_hourrate, " &
                "s.srn_qty, s.srn_rate, s.srn_discount, s.srn_qty * s.srn_rate - s.srn_discount as pdn_amount, " &
                "f.net as son_refund, f.qty as son_refqty, s.rpc_scheme, " & Copay("s") & " as rpn_copaymentper" &
                TaxSelect("s", "s.srn_qty * s.srn_rate", "s.srn_qty * s.srn_rate - s.srn_discount") &
                "from surgeryproc s join surgerymast m on m.sr_slno = s.sr_slno " &
                "join procedure p on p.pd_code = s.pd_code" &
                BillContext("m.dmc_slno", "s") &
                Refunded("SUG", "m.dmc_slno", "l.rin_moduleslno = s.sr_slno and l.pd_code = s.pd_code and l.sr_fee = 'OT'") &
                "where s.sr_slno = @sr order by s.pd_code",
                False, "sr", srSlno)
        End Function

    End Class

End Namespace
