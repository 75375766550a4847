#Region "References"
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web.Services
Imports Newtonsoft.Json
Imports iTEXTSHARP.text
Imports iTEXTSHARP.text.pdf
Imports System.Drawing.Color
Imports System.Drawing
Imports System.Web.UI
Imports System.Web


#End Region

Partial Class IP_IPCreditNote

    Inherits System.Web.UI.Page

#Region "Generate refund bill button click"

    ''' <summary>
    ''' Handles the generate-refund click by turning every refund quantity or rate entered in the
    ''' seven section repeaters into rows of the shared firstdt table. It then folds those rows into
    ''' one summary row per category code, binds the summary to rptcrdetails, and fills the page's
    ''' total, tax, patient-payable and credit fields. Everything is read from the posted controls.
    ''' If no section line has a non-zero refund, it shows a warning and stops before touching the
    ''' totals.
    ''' </summary>
    Protected Sub GenBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Running serial number shared by all seven section loops, so Slno in firstdt keeps
        ' counting across sections instead of restarting at 1 for each one.
        Dim cnt As Integer
        cnt = 1
        ' firstdt is a class-level table that is rebuilt from nothing on every click. Clearing
        ' columns and rows before re-adding the schema means a second click neither throws on
        ' duplicate column names nor keeps the previous click's lines.
        firstdt.Columns.Clear()
        firstdt.Rows.Clear()
        firstdt.Columns.Add("Slno")
        firstdt.Columns.Add("Category")
        firstdt.Columns.Add("CategoryCode")

        firstdt.Columns.Add("Grossamnt")
        firstdt.Columns.Add("discount")
        firstdt.Columns.Add("netamnt")
        firstdt.Columns.Add("PD_CODE")
        firstdt.Columns.Add("RIC_HOUR")
        firstdt.Columns.Add("RMC_OCCUPBY")
        firstdt.Columns.Add("RT_CODE")
        firstdt.Columns.Add("RIN_COPAYMENT")
        firstdt.Columns.Add("RIN_COPAYMENTPER")
        firstdt.Columns.Add("RIN_DISPER")
        firstdt.Columns.Add("RIN_MODULESLNO")
        firstdt.Columns.Add("RIN_QTY")
        firstdt.Columns.Add("RIN_UNIT")
        firstdt.Columns.Add("RIN_RATE")
        firstdt.Columns.Add("RIN_SL")
        firstdt.Columns.Add("rictype")
        firstdt.Columns.Add("rpcscheme")
        firstdt.Columns.Add("RID_ACTUALRATE")
        firstdt.Columns.Add("srdocode")
        firstdt.Columns.Add("srcode")
        firstdt.Columns.Add("Balance")
        firstdt.Columns.Add("BMCCNT")
        firstdt.Columns.Add("ITC_DOCNO")
        firstdt.Columns.Add("ITC_DOCTYPE")
        firstdt.Columns.Add("ITC_SLNO")
        firstdt.Columns.Add("VS_CODE")
        firstdt.Columns.Add("SR_FEE")
        firstdt.Columns.Add("taxdesc")
        firstdt.Columns.Add("taxcode")
        firstdt.Columns.Add("taxper")
        firstdt.Columns.Add("tottax")
        firstdt.Columns.Add("tottaxch")
        firstdt.Columns.Add("tottaxcr")
        firstdt.Columns.Add("cgst")
        firstdt.Columns.Add("cgstch")
        firstdt.Columns.Add("cgstcr")
        firstdt.Columns.Add("sgst")
        firstdt.Columns.Add("sgstch")
        firstdt.Columns.Add("sgstcr")
        firstdt.Columns.Add("splitper")

        ' Room rent section. A room line becomes a credit-note row only when its refund-quantity
        ' box is non-empty and not zero.
        For v As Integer = 0 To rptroomrent.Items.Count - 1
            ' The raw text of the refund quantity is kept as a string so it can be tested for
            ' empty before any numeric conversion.
            Dim roomrentrefqty As String = DirectCast(rptroomrent.Items(v).FindControl("roomrenttxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value
            If roomrentrefqty <> "" Then
                ' A quantity typed as 0 or 0.00 is also ignored. Only non-zero refunds add rows
                ' and advance cnt.
                If Convert.ToDouble(roomrentrefqty) <> 0 Then
                    Dim dtrow As DataRow
                    dtrow = firstdt.NewRow()

                    dtrow("Slno") = cnt
                    ' Room rent reads its category from a visible text box on the same repeater
                    ' item. The services and visit sections take theirs from a preceding header
                    ' item instead.
                    dtrow("Category") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttblCATG"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("CategoryCode") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttblCATGcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("PD_CODE") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttblPDcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("RIN_QTY") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    ' The gross refund is the refund rate times the refund quantity. The rate text
                    ' is multiplied by a Double through late-bound conversion, so the rate box
                    ' must hold a number. For example, rate 1500 and quantity 2 store "3000".
                    dtrow("Grossamnt") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value * Convert.ToDouble(DirectCast(rptroomrent.Items(v).FindControl("roomrenttxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value)
                    dtrow("discount") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttblDISC"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("netamnt") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttblREFNET"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    ' Occupancy is reduced to a one-letter code: "P" when the occupied-by box
                    ' reads exactly "Patient", and "B" for any other text, including empty.
                    dtrow("RMC_OCCUPBY") = IIf(DirectCast(rptroomrent.Items(v).FindControl("roomrenttblOCBY"), System.Web.UI.HtmlControls.HtmlInputText).Value = "Patient", "P", "B")
                    dtrow("RT_CODE") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttblRTcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("RIN_COPAYMENT") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttblCOPAY"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_DISPER") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttblDISP"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_MODULESLNO") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttblmslno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    ' RIN_UNIT is filled from the same refund-quantity box as RIN_QTY, so both
                    ' columns carry the same value for room rows. The later sections follow the
                    ' same pattern.
                    dtrow("RIN_UNIT") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_RATE") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("rpcscheme") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttblrpcscheme"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    ' VB's And binds tighter than Or, so this reads as (line scheme is "N" and the
                    ' page has a scheme) or (the page has no scheme). With no scheme on the page,
                    ' every refunded line counts as non-insured, whatever its own scheme flag
                    ' says.
                    If (DirectCast(rptroomrent.Items(v).FindControl("roomrenttblrpcscheme"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = "N") And txtscheme.Value.Trim() <> "" Or txtscheme.Value.Trim() = "" Then
                        ' Adds the line's refund net to the class-level noinsured_amount. That
                        ' running total later drives the patient-payable and credit split. The net
                        ' text is converted implicitly, so a blank net box here would throw.
                        noinsured_amount = noinsured_amount + DirectCast(rptroomrent.Items(v).FindControl("roomrenttblREFNET"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    End If
                    ' For room rows RIN_SL comes from a visible serial-number text box. Other
                    ' sections use a hidden field or the category field.
                    dtrow("RIN_SL") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttblSLNO"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    ' rictype records which section produced the row: ROM for room rent, SVR
                    ' services, IPV visits, BIL general bill, PHY pharmacy, and SUG for both
                    ' surgery sections.
                    dtrow("rictype") = "ROM"
                    dtrow("RID_ACTUALRATE") = DirectCast(rptroomrent.Items(v).FindControl("roomrenttblRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value

                    ' Room rows carry no visit code and use the fixed fee type "DT". Only surgery
                    ' rows take a different fee type further down.
                    dtrow("VS_CODE") = ""
                    dtrow("SR_FEE") = "DT"

                    dtrow("taxdesc") = DirectCast(rptroomrent.Items(v).FindControl("txtRoomTaxdesc"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("taxcode") = DirectCast(rptroomrent.Items(v).FindControl("hidRoomTaxCode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("taxper") = DirectCast(rptroomrent.Items(v).FindControl("hidRoomTaxper"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("tottax") = DirectCast(rptroomrent.Items(v).FindControl("txtRoomTottax"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("tottaxch") = DirectCast(rptroomrent.Items(v).FindControl("hidRoomTotTaxCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("tottaxcr") = DirectCast(rptroomrent.Items(v).FindControl("hidroomTotTaxCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgst") = DirectCast(rptroomrent.Items(v).FindControl("hidRoomCgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstch") = DirectCast(rptroomrent.Items(v).FindControl("hidRoomCgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstcr") = DirectCast(rptroomrent.Items(v).FindControl("hidRoomCgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgst") = DirectCast(rptroomrent.Items(v).FindControl("hidRoomSgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgstch") = DirectCast(rptroomrent.Items(v).FindControl("hidRoomSgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgstcr") = DirectCast(rptroomrent.Items(v).FindControl("hidRoomSgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("splitper") = DirectCast(rptroomrent.Items(v).FindControl("hidRoomSplitPer"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    ' The row joins firstdt only after every column is set. Rows for skipped lines
                    ' are never created, so they cannot leave partial entries behind.
                    firstdt.Rows.Add(dtrow)
                    cnt = cnt + 1
                End If
            End If
        Next

        ' Services and visits are laid out as a category header item followed by its detail items.
        ' lastcatgname keeps the header's name so the detail rows that follow can be labelled with
        ' it.
        Dim lastcatgname As String
        lastcatgname = ""
        ' Services section. Each item is either a header (empty refund quantity) or a detail line
        ' that may carry a refund.
        For k As Integer = 0 To rptservices.Items.Count - 1
            Dim servicesrefqty As String = DirectCast(rptservices.Items(k).FindControl("servicestxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value
            ' An empty refund quantity marks a header item. Unlike room rent, the item is not
            ' simply skipped: it updates the current category name instead.
            If servicesrefqty = "" Then
                ' Remembers this header's category for all later detail items until the next
                ' header appears. A detail line before any header gets an empty category name.
                lastcatgname = DirectCast(rptservices.Items(k).FindControl("servicestblCATG"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
            Else

                ' Detail lines with a zero refund quantity are skipped without changing
                ' lastcatgname.
                If Convert.ToDouble(servicesrefqty) <> 0 Then
                    Dim dtrow As DataRow
                    dtrow = firstdt.NewRow()
                    dtrow("Slno") = cnt
                    ' The display category is the last header seen, not a field on this item.
                    ' CategoryCode, however, comes from the item itself, and the summary groups by
                    ' that code.
                    dtrow("Category") = lastcatgname
                    dtrow("CategoryCode") = DirectCast(rptservices.Items(k).FindControl("servicestblCATGcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("PD_CODE") = DirectCast(rptservices.Items(k).FindControl("servicestblPDcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    ' Gross is refund rate times refund quantity. For example, rate 250 and
                    ' quantity 3 give 750.
                    dtrow("Grossamnt") = DirectCast(rptservices.Items(k).FindControl("servicestxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value * Convert.ToDouble(DirectCast(rptservices.Items(k).FindControl("servicestxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value)
                    dtrow("discount") = DirectCast(rptservices.Items(k).FindControl("servicestblDISC"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("netamnt") = DirectCast(rptservices.Items(k).FindControl("servicestblREFNET"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    ' Only services rows (and the surgery procedure rows below) fill RIC_HOUR.
                    ' Room rent leaves it unset.
                    dtrow("RIC_HOUR") = DirectCast(rptservices.Items(k).FindControl("servicestblhourly"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("RIN_COPAYMENT") = DirectCast(rptservices.Items(k).FindControl("servicestblCOPAY"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_DISPER") = DirectCast(rptservices.Items(k).FindControl("servicestblDISP"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_MODULESLNO") = DirectCast(rptservices.Items(k).FindControl("servicestblmslno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("RIN_QTY") = DirectCast(rptservices.Items(k).FindControl("servicestxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_UNIT") = DirectCast(rptservices.Items(k).FindControl("servicestxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_RATE") = DirectCast(rptservices.Items(k).FindControl("servicestxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("rpcscheme") = DirectCast(rptservices.Items(k).FindControl("servicestblrpcscheme"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    If (DirectCast(rptservices.Items(k).FindControl("servicestblrpcscheme"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = "N") And txtscheme.Value.Trim() <> "" Or txtscheme.Value.Trim() = "" Then
                        noinsured_amount = noinsured_amount + DirectCast(rptservices.Items(k).FindControl("servicestblREFNET"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    End If
                    ' For services, RIN_SL is set from the item's own servicestblCATG hidden
                    ' field, the same control that supplies the category name on header items.
                    dtrow("RIN_SL") = DirectCast(rptservices.Items(k).FindControl("servicestblCATG"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    ' Every section except room rent hard-codes the occupancy code to "P".
                    dtrow("RMC_OCCUPBY") = "P"
                    dtrow("rictype") = "SVR"
                    dtrow("RID_ACTUALRATE") = DirectCast(rptservices.Items(k).FindControl("servicestblRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("VS_CODE") = ""
                    dtrow("SR_FEE") = "DT"

                    dtrow("taxdesc") = DirectCast(rptservices.Items(k).FindControl("txtServiceTax"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("taxcode") = DirectCast(rptservices.Items(k).FindControl("hidServiceTaxCode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("taxper") = DirectCast(rptservices.Items(k).FindControl("hidServiceTaxPer"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("tottax") = DirectCast(rptservices.Items(k).FindControl("txtServiceTotTax"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("tottaxch") = DirectCast(rptservices.Items(k).FindControl("hidServiceTotTaxCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("tottaxcr") = DirectCast(rptservices.Items(k).FindControl("hidServiceTotTaxCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgst") = DirectCast(rptservices.Items(k).FindControl("hidServiceCgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstch") = DirectCast(rptservices.Items(k).FindControl("hidServiceCgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstcr") = DirectCast(rptservices.Items(k).FindControl("hidServiceCgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgst") = DirectCast(rptservices.Items(k).FindControl("hidServiceSgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgstch") = DirectCast(rptservices.Items(k).FindControl("hidServiceSgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgstcr") = DirectCast(rptservices.Items(k).FindControl("hidServiceSgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("splitper") = DirectCast(rptservices.Items(k).FindControl("hidServiceSplitPer"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    firstdt.Rows.Add(dtrow)
                    cnt = cnt + 1
                End If
            End If
        Next

        ' Visit section. It uses the same header/detail layout as services, with its own
        ' remembered category name.
        Dim lastvscatgname As String
        lastvscatgname = ""
        For x As Integer = 0 To rptvisit.Items.Count - 1
            Dim visitrefqty As String = DirectCast(rptvisit.Items(x).FindControl("visittxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value
            ' An empty visit refund quantity marks a header item whose category labels the visit
            ' lines that follow.
            If visitrefqty = "" Then
                lastvscatgname = DirectCast(rptvisit.Items(x).FindControl("visitblCATG"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
            Else
                If Convert.ToDouble(visitrefqty) <> 0 Then
                    Dim dtrow As DataRow
                    dtrow = firstdt.NewRow()

                    dtrow("Slno") = cnt
                    ' Visit rows are labelled with the most recent header's category. A detail
                    ' item before the first header gets an empty name.
                    dtrow("Category") = lastvscatgname
                    dtrow("CategoryCode") = DirectCast(rptvisit.Items(x).FindControl("visitblCATGcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("PD_CODE") = DirectCast(rptvisit.Items(x).FindControl("visitblPDcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("Grossamnt") = DirectCast(rptvisit.Items(x).FindControl("visittxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value * Convert.ToDouble(DirectCast(rptvisit.Items(x).FindControl("visittxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value)
                    dtrow("discount") = DirectCast(rptvisit.Items(x).FindControl("visittblDISC"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("netamnt") = DirectCast(rptvisit.Items(x).FindControl("visittblREFNET"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_COPAYMENT") = DirectCast(rptvisit.Items(x).FindControl("visittblCOPAY"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_DISPER") = DirectCast(rptvisit.Items(x).FindControl("visitblDISP"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_MODULESLNO") = DirectCast(rptvisit.Items(x).FindControl("visitblmslno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("RIN_QTY") = DirectCast(rptvisit.Items(x).FindControl("visittxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_UNIT") = DirectCast(rptvisit.Items(x).FindControl("visittxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_RATE") = DirectCast(rptvisit.Items(x).FindControl("visittxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("rpcscheme") = DirectCast(rptvisit.Items(x).FindControl("visitblrpcscheme"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    If (DirectCast(rptvisit.Items(x).FindControl("visitblrpcscheme"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = "N") And txtscheme.Value.Trim() <> "" Or txtscheme.Value.Trim() = "" Then
                        noinsured_amount = noinsured_amount + DirectCast(rptvisit.Items(x).FindControl("visittblREFNET"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    End If
                    ' As with services, the visit RIN_SL comes from the item's category hidden
                    ' field.
                    dtrow("RIN_SL") = DirectCast(rptvisit.Items(x).FindControl("visitblCATG"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("RMC_OCCUPBY") = "P"
                    dtrow("rictype") = "IPV"
                    dtrow("RID_ACTUALRATE") = DirectCast(rptvisit.Items(x).FindControl("visitblRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    ' Visit rows are the only rows that carry a VS_CODE, taken from the item's
                    ' hidden visit-code field. Every other section stores an empty string.
                    dtrow("VS_CODE") = DirectCast(rptvisit.Items(x).FindControl("visitblvscode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("SR_FEE") = "DT"

                    dtrow("taxdesc") = DirectCast(rptvisit.Items(x).FindControl("txtVisitTax"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("taxcode") = DirectCast(rptvisit.Items(x).FindControl("hidVisitTaxCode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("taxper") = DirectCast(rptvisit.Items(x).FindControl("hidVisitTaxPer"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("tottax") = DirectCast(rptvisit.Items(x).FindControl("txtVisitTotTax"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("tottaxch") = DirectCast(rptvisit.Items(x).FindControl("hidVisitTotTaxCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("tottaxcr") = DirectCast(rptvisit.Items(x).FindControl("hidVisitTotTaxCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgst") = DirectCast(rptvisit.Items(x).FindControl("hidVisitCgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstch") = DirectCast(rptvisit.Items(x).FindControl("hidVisitCgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstcr") = DirectCast(rptvisit.Items(x).FindControl("hidVisitCgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgst") = DirectCast(rptvisit.Items(x).FindControl("hidVisitSgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgstch") = DirectCast(rptvisit.Items(x).FindControl("hidVisitSgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgstcr") = DirectCast(rptvisit.Items(x).FindControl("hidVisitSgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("splitper") = DirectCast(rptvisit.Items(x).FindControl("hidVisitSplitPer"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    firstdt.Rows.Add(dtrow)
                    cnt = cnt + 1
                End If
            End If
        Next

        ' General bill section. Blank refund quantities are skipped outright, with no header
        ' tracking.
        For t As Integer = 0 To rptgeneralbill.Items.Count - 1
            Dim genbillrefqty As String = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value
            If genbillrefqty = "" Then
                Continue For
            Else
                If Convert.ToDouble(genbillrefqty) <> 0 Then
                    Dim dtrow As DataRow
                    dtrow = firstdt.NewRow()

                    dtrow("Slno") = cnt
                    ' General bill lines carry their own category in a hidden field rather than
                    ' relying on a preceding header item.
                    dtrow("Category") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltblCATG"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("CategoryCode") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltblCATGcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("PD_CODE") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltblPDcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value

                    dtrow("Grossamnt") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value * Convert.ToDouble(DirectCast(rptgeneralbill.Items(t).FindControl("genbilltxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value)
                    dtrow("discount") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltblDISC"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("netamnt") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltblREFNET"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_COPAYMENT") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltblCOPAY"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_DISPER") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltblDISP"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_MODULESLNO") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltblmslno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("RIN_QTY") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_UNIT") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltxtREFQ"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_RATE") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("rpcscheme") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltblrpcscheme"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    If (DirectCast(rptgeneralbill.Items(t).FindControl("genbilltblrpcscheme"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = "N") And txtscheme.Value.Trim() <> "" Or txtscheme.Value.Trim() = "" Then
                        noinsured_amount = noinsured_amount + DirectCast(rptgeneralbill.Items(t).FindControl("genbilltblREFNET"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    End If
                    ' RIN_SL for general bill rows comes from a dedicated hidden serial field.
                    dtrow("RIN_SL") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltblsln"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    ' BMCCNT is filled only by general bill rows (from genbillBMCCNT) and pharmacy
                    ' rows (from hidphyitcslno). Other sections leave it unset.
                    dtrow("BMCCNT") = DirectCast(rptgeneralbill.Items(t).FindControl("genbillBMCCNT"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("RMC_OCCUPBY") = "P"
                    dtrow("rictype") = "BIL"
                    dtrow("RID_ACTUALRATE") = DirectCast(rptgeneralbill.Items(t).FindControl("genbilltblRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("VS_CODE") = ""
                    dtrow("SR_FEE") = "DT"

                    dtrow("taxdesc") = DirectCast(rptgeneralbill.Items(t).FindControl("txtLBTax"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("taxcode") = DirectCast(rptgeneralbill.Items(t).FindControl("hidLBTaxcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value

                    dtrow("taxper") = DirectCast(rptgeneralbill.Items(t).FindControl("hidLBTaxper"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("tottax") = DirectCast(rptgeneralbill.Items(t).FindControl("txtLBTottax"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("tottaxch") = DirectCast(rptgeneralbill.Items(t).FindControl("hidLBTotTaxCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value

                    dtrow("tottaxcr") = DirectCast(rptgeneralbill.Items(t).FindControl("hidLBTotTaxCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value

                    dtrow("cgst") = DirectCast(rptgeneralbill.Items(t).FindControl("hidLBCgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstch") = DirectCast(rptgeneralbill.Items(t).FindControl("hidLBCgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstcr") = DirectCast(rptgeneralbill.Items(t).FindControl("hidLBCgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgst") = DirectCast(rptgeneralbill.Items(t).FindControl("hidLBSgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgstch") = DirectCast(rptgeneralbill.Items(t).FindControl("hidLBSgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgstcr") = DirectCast(rptgeneralbill.Items(t).FindControl("hidLBSgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("splitper") = DirectCast(rptgeneralbill.Items(t).FindControl("hidLBSplitPer"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    firstdt.Rows.Add(dtrow)
                    cnt = cnt + 1
                End If
            End If
        Next


        ' Pharmacy section. Unlike the sections above, a line is included based on its refund
        ' rate, not a refund quantity.
        For x As Integer = 0 To rptpharmacy.Items.Count - 1
            ' Pharmacy lines have no refund-quantity box in this code. The refund-rate text
            ' decides whether the line is refunded at all.
            Dim pharmrefrate As String = DirectCast(rptpharmacy.Items(x).FindControl("pharmttxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
            If pharmrefrate = "" Then
                Continue For
            Else
                ' A pharmacy line counts only when its refund rate is non-empty and non-zero.
                If Convert.ToDouble(pharmrefrate) <> 0 Then
                    Dim dtrow As DataRow
                    dtrow = firstdt.NewRow()
                    dtrow("Slno") = cnt
                    ' The pharmacy category text comes from the pharmtblPRCD box, so each pharmacy
                    ' row is labelled by that field rather than by a section header.
                    dtrow("Category") = DirectCast(rptpharmacy.Items(x).FindControl("pharmtblPRCD"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("CategoryCode") = DirectCast(rptpharmacy.Items(x).FindControl("pharmtblCATGcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("PD_CODE") = DirectCast(rptpharmacy.Items(x).FindControl("pharmtblPDcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value

                    ' Pharmacy gross is the item's full quantity times the refund rate. For
                    ' example, quantity 10 at refund rate 4.5 gives 45.
                    dtrow("Grossamnt") = Convert.ToDouble(DirectCast(rptpharmacy.Items(x).FindControl("pharmtblQTY"), System.Web.UI.HtmlControls.HtmlInputText).Value) * DirectCast(rptpharmacy.Items(x).FindControl("pharmttxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value

                    dtrow("discount") = DirectCast(rptpharmacy.Items(x).FindControl("pharmtblDISC"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("netamnt") = DirectCast(rptpharmacy.Items(x).FindControl("pharmtblREFNET"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_COPAYMENT") = DirectCast(rptpharmacy.Items(x).FindControl("pharmtblCOPAY"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_DISPER") = DirectCast(rptpharmacy.Items(x).FindControl("pharmtblDISP"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_MODULESLNO") = DirectCast(rptpharmacy.Items(x).FindControl("pharmtblmslno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("RIN_QTY") = DirectCast(rptpharmacy.Items(x).FindControl("pharmtblQTY"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_UNIT") = DirectCast(rptpharmacy.Items(x).FindControl("pharmtblQTY"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_RATE") = DirectCast(rptpharmacy.Items(x).FindControl("pharmttxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("rpcscheme") = DirectCast(rptpharmacy.Items(x).FindControl("pharmtblrpcscheme"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    If (DirectCast(rptpharmacy.Items(x).FindControl("pharmtblrpcscheme"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = "N") And txtscheme.Value.Trim() <> "" Or txtscheme.Value.Trim() = "" Then
                        noinsured_amount = noinsured_amount + DirectCast(rptpharmacy.Items(x).FindControl("pharmtblREFNET"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    End If
                    ' For pharmacy, BMCCNT holds the value from hidphyitcslno, and ITC_DOCNO and
                    ' ITC_DOCTYPE (set just below) hold the matching document number and type.
                    ' These three columns are filled only for pharmacy rows.
                    dtrow("BMCCNT") = DirectCast(rptpharmacy.Items(x).FindControl("hidphyitcslno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("RMC_OCCUPBY") = "P"
                    ' Pharmacy rows set no RIN_SL or splitper, so those columns stay empty for PHY
                    ' rows.
                    dtrow("rictype") = "PHY"
                    dtrow("RID_ACTUALRATE") = DirectCast(rptpharmacy.Items(x).FindControl("pharmtblRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("ITC_DOCNO") = DirectCast(rptpharmacy.Items(x).FindControl("hidphyitcdocno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("ITC_DOCTYPE") = DirectCast(rptpharmacy.Items(x).FindControl("hidphyitcdoctype"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("VS_CODE") = ""
                    dtrow("SR_FEE") = "DT"


                    dtrow("taxdesc") = DirectCast(rptpharmacy.Items(x).FindControl("txtPharmTax"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("taxcode") = DirectCast(rptpharmacy.Items(x).FindControl("hidPharmTaxcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("taxper") = DirectCast(rptpharmacy.Items(x).FindControl("hidPharmTaxper"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("tottax") = DirectCast(rptpharmacy.Items(x).FindControl("txtPharmTotTax"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("tottaxch") = DirectCast(rptpharmacy.Items(x).FindControl("hidPharmTotTaxCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("tottaxcr") = DirectCast(rptpharmacy.Items(x).FindControl("hidPharmTotTaxCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgst") = DirectCast(rptpharmacy.Items(x).FindControl("hidPharmCgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstch") = DirectCast(rptpharmacy.Items(x).FindControl("hidPharmCgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstcr") = DirectCast(rptpharmacy.Items(x).FindControl("hidPharmCgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgst") = DirectCast(rptpharmacy.Items(x).FindControl("hidPharmSgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgstch") = DirectCast(rptpharmacy.Items(x).FindControl("hidpharmSgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgstcr") = DirectCast(rptpharmacy.Items(x).FindControl("hidPharmSgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    firstdt.Rows.Add(dtrow)
                    cnt = cnt + 1
                End If
            End If
        Next

        ' Surgery section, upper repeater. Inclusion is decided by the refund rate alone.
        For t As Integer = 0 To rptsurgTop.Items.Count - 1
            ' The surgery refund rate acts both as the inclusion test and, further down, as the
            ' whole gross amount for the row.
            Dim surgeryrefrate As String = DirectCast(rptsurgTop.Items(t).FindControl("surgerytxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
            If surgeryrefrate = "" Then
                Continue For
            Else
                If Convert.ToDouble(surgeryrefrate) <> 0 Then
                    Dim dtrow As DataRow
                    dtrow = firstdt.NewRow()

                    dtrow("Slno") = cnt
                    ' Surgery rows take the category from a text box on the item and the code from
                    ' a hidden field. The summary groups them with any other rows that share that
                    ' code.
                    dtrow("Category") = DirectCast(rptsurgTop.Items(t).FindControl("surgeryCATG"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("CategoryCode") = DirectCast(rptsurgTop.Items(t).FindControl("surgeryCATGCODE"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    ' Surgery rows have no product code, so PD_CODE is stored as an empty string.
                    dtrow("PD_CODE") = ""
                    ' Gross is the refund rate itself, not rate times quantity, because each
                    ' surgery line is treated as a single unit. For example, a refund rate of
                    ' 12000 gives gross 12000.
                    dtrow("Grossamnt") = DirectCast(rptsurgTop.Items(t).FindControl("surgerytxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("discount") = DirectCast(rptsurgTop.Items(t).FindControl("surgeryDISC"), System.Web.UI.HtmlControls.HtmlInputText).Value

                    dtrow("netamnt") = DirectCast(rptsurgTop.Items(t).FindControl("surgeryREFNET"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIC_HOUR") = ""
                    dtrow("RIN_COPAYMENT") = DirectCast(rptsurgTop.Items(t).FindControl("surgeryCOPAY"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_DISPER") = DirectCast(rptsurgTop.Items(t).FindControl("surgeryDISP"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_MODULESLNO") = DirectCast(rptsurgTop.Items(t).FindControl("surgerymoduleslno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    ' Quantity and unit are fixed at "1" to match the single-unit gross above.
                    dtrow("RIN_QTY") = "1"
                    dtrow("RIN_UNIT") = "1"
                    dtrow("RIN_RATE") = DirectCast(rptsurgTop.Items(t).FindControl("surgerytxtREFRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    ' The scheme flag for surgery rows comes from hidSurgeryScheme. It feeds both
                    ' the rpcscheme column and the non-insured test on the next line.
                    dtrow("rpcscheme") = DirectCast(rptsurgTop.Items(t).FindControl("hidSurgeryScheme"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    If (DirectCast(rptsurgTop.Items(t).FindControl("hidSurgeryScheme"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = "N") And txtscheme.Value.Trim() <> "" Or txtscheme.Value.Trim() = "" Then
                        noinsured_amount = noinsured_amount + DirectCast(rptsurgTop.Items(t).FindControl("surgeryREFNET"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    End If
                    dtrow("RIN_SL") = DirectCast(rptsurgTop.Items(t).FindControl("surgeryslno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("RMC_OCCUPBY") = "P"
                    dtrow("rictype") = "SUG"
                    dtrow("RID_ACTUALRATE") = DirectCast(rptsurgTop.Items(t).FindControl("surgeryRATE"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    ' Only upper-repeater surgery rows carry srdocode. The lower surgery rows set
                    ' srcode but not srdocode.
                    dtrow("srdocode") = DirectCast(rptsurgTop.Items(t).FindControl("surgeryDOCODE"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("srcode") = DirectCast(rptsurgTop.Items(t).FindControl("surgerysrcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("VS_CODE") = ""
                    ' The fee type for surgery rows comes from a per-item hidden field instead of
                    ' the fixed "DT" used elsewhere.
                    dtrow("SR_FEE") = DirectCast(rptsurgTop.Items(t).FindControl("surgerysrfee"), System.Web.UI.HtmlControls.HtmlInputHidden).Value

                    dtrow("taxdesc") = DirectCast(rptsurgTop.Items(t).FindControl("txtSurgeryTax"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("taxcode") = DirectCast(rptsurgTop.Items(t).FindControl("hidSurgeryTaxCode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("taxper") = DirectCast(rptsurgTop.Items(t).FindControl("hidSurgeryTaxPer"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("tottax") = DirectCast(rptsurgTop.Items(t).FindControl("txtSurgeryTotTax"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("tottaxch") = DirectCast(rptsurgTop.Items(t).FindControl("hidSurgeryTotTaxCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("tottaxcr") = DirectCast(rptsurgTop.Items(t).FindControl("hidSurgeryTotTaxCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgst") = DirectCast(rptsurgTop.Items(t).FindControl("hidSurgeryCgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstch") = DirectCast(rptsurgTop.Items(t).FindControl("hidSurgeryCgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstcr") = DirectCast(rptsurgTop.Items(t).FindControl("hidSurgeryCgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgst") = DirectCast(rptsurgTop.Items(t).FindControl("hidSurgerySgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgstch") = DirectCast(rptsurgTop.Items(t).FindControl("hidSurgerySgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgstcr") = DirectCast(rptsurgTop.Items(t).FindControl("hidSurgerySgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("splitper") = DirectCast(rptsurgTop.Items(t).FindControl("hidSurgerySplitPer"), System.Web.UI.HtmlControls.HtmlInputHidden).Value

                    firstdt.Rows.Add(dtrow)

                    cnt = cnt + 1
                End If

            End If
        Next

        ' Surgery section, lower repeater. These lines are included by refund quantity and priced
        ' as quantity times rate.
        For t As Integer = 0 To rptsurgBottom.Items.Count - 1
            Dim surgerybotrefqty As String = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybuttxtrefqty"), System.Web.UI.HtmlControls.HtmlInputText).Value
            If surgerybotrefqty = "" Then
                Continue For
            Else
                If Convert.ToDouble(surgerybotrefqty) <> 0 Then
                    Dim dtrow As DataRow
                    dtrow = firstdt.NewRow()
                    dtrow("Slno") = cnt
                    ' The display category is the procedure text. CategoryCode and PD_CODE are
                    ' both taken from surgerybotPDCODE, so in the summary these rows group by that
                    ' procedure code.
                    dtrow("Category") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybutPROC"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("CategoryCode") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybotPDCODE"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("PD_CODE") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybotPDCODE"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    ' Both operands are converted explicitly. For example, quantity 2 at refund
                    ' rate 800 stores 1600.
                    dtrow("Grossamnt") = Convert.ToDouble(DirectCast(rptsurgBottom.Items(t).FindControl("surgerybuttxtrefqty"), System.Web.UI.HtmlControls.HtmlInputText).Value) * Convert.ToDouble(DirectCast(rptsurgBottom.Items(t).FindControl("surgerybotrefrate"), System.Web.UI.HtmlControls.HtmlInputText).Value)
                    dtrow("discount") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybotdiscount"), System.Web.UI.HtmlControls.HtmlInputText).Value

                    dtrow("netamnt") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybotrefnetamnt"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    ' RIC_HOUR comes from a visible hour box on the lower surgery item.
                    dtrow("RIC_HOUR") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybothour"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_COPAYMENT") = DirectCast(rptsurgBottom.Items(t).FindControl("sugerybotcop"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_DISPER") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybotdisp"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_MODULESLNO") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybotsrslno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("RIN_QTY") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybuttxtrefqty"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("RIN_UNIT") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybuttxtrefqty"), System.Web.UI.HtmlControls.HtmlInputText).Value

                    dtrow("RIN_RATE") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybotrefrate"), System.Web.UI.HtmlControls.HtmlInputText).Value

                    dtrow("rpcscheme") = DirectCast(rptsurgBottom.Items(t).FindControl("SURGBOTMRPCSCHEME"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    If (DirectCast(rptsurgBottom.Items(t).FindControl("SURGBOTMRPCSCHEME"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = "N") And txtscheme.Value.Trim() <> "" Or txtscheme.Value.Trim() = "" Then
                        noinsured_amount = noinsured_amount + DirectCast(rptsurgBottom.Items(t).FindControl("surgerybotrefnetamnt"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    End If

                    dtrow("RIN_SL") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybotslno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("RMC_OCCUPBY") = "P"
                    dtrow("rictype") = "SUG"
                    dtrow("RID_ACTUALRATE") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybotrate"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    ' Balance is filled only for lower surgery rows. It is carried in firstdt but
                    ' not copied to the summary table.
                    dtrow("Balance") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybotbal"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("srcode") = DirectCast(rptsurgBottom.Items(t).FindControl("surgerybotsrcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("VS_CODE") = ""
                    ' Lower surgery rows use the fixed fee type "OT", unlike the upper surgery
                    ' rows that read theirs per item.
                    dtrow("SR_FEE") = "OT"
                    dtrow("taxdesc") = DirectCast(rptsurgBottom.Items(t).FindControl("txtproctaxdesc"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("taxcode") = DirectCast(rptsurgBottom.Items(t).FindControl("hidproctaxcode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("taxper") = DirectCast(rptsurgBottom.Items(t).FindControl("txtproctaxper"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("tottax") = DirectCast(rptsurgBottom.Items(t).FindControl("txtproctottax"), System.Web.UI.HtmlControls.HtmlInputText).Value
                    dtrow("tottaxch") = DirectCast(rptsurgBottom.Items(t).FindControl("hidproctottaxch"), System.Web.UI.HtmlControls.HtmlInputHidden).Value

                    dtrow("tottaxcr") = DirectCast(rptsurgBottom.Items(t).FindControl("hidproctottaxcr"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgst") = DirectCast(rptsurgBottom.Items(t).FindControl("hidProcCgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstch") = DirectCast(rptsurgBottom.Items(t).FindControl("hidProcCgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("cgstcr") = DirectCast(rptsurgBottom.Items(t).FindControl("hidProcCgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgst") = DirectCast(rptsurgBottom.Items(t).FindControl("hidProcSgst"), System.Web.UI.HtmlControls.HtmlInputHidden).Value

                    dtrow("sgstch") = DirectCast(rptsurgBottom.Items(t).FindControl("hidProcSgstCH"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("sgstcr") = DirectCast(rptsurgBottom.Items(t).FindControl("hidProcSgstCR"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                    dtrow("splitper") = DirectCast(rptsurgBottom.Items(t).FindControl("hidProcSplitPer"), System.Web.UI.HtmlControls.HtmlInputHidden).Value

                    firstdt.Rows.Add(dtrow)
                    cnt = cnt + 1
                End If
            End If
        Next
        ' Summary table bound to the credit-note detail repeater. It holds one row per distinct
        ' CategoryCode, with amounts and tax components summed over that code's firstdt rows.
        Dim dt As DataTable = New DataTable()
        dt.Columns.Add("Slno")
        dt.Columns.Add("Category")
        dt.Columns.Add("CategoryCode")
        dt.Columns.Add("Grossamnt")
        dt.Columns.Add("discount")
        dt.Columns.Add("netamnt")

        dt.Columns.Add("RIN_RATE")

        dt.Columns.Add("tottax")
        dt.Columns.Add("tottaxch")
        dt.Columns.Add("tottaxcr")
        dt.Columns.Add("cgst")
        dt.Columns.Add("cgstch")
        dt.Columns.Add("cgstcr")
        dt.Columns.Add("sgst")
        dt.Columns.Add("sgstch")
        dt.Columns.Add("sgstcr")

        ' Serial number for summary rows. It is separate from cnt because summary rows are counted
        ' per category, not per line.
        Dim slno As Integer
        slno = 1

        ' Tax-charge total of rows whose scheme flag is not "N", summed across all categories. The
        ' payable and top-up figures below subtract or add it.
        Dim insuredtottaxch_amount As Decimal
        insuredtottaxch_amount = 0

        Dim distinctcatg As DataTable

        ' ToTable with distinct = True returns one row per unique CategoryCode, in the order each
        ' code first appears in firstdt. Rows whose code is empty share a single group.
        distinctcatg = firstdt.DefaultView.ToTable(True, "CategoryCode")

        ' No refund rows means no distinct codes. The user is warned and the method exits before
        ' any repeater binding or total calculation.
        If distinctcatg.Rows.Count > 0 Then


            ' For each distinct code, the inner loop scans all of firstdt, so the work grows with
            ' categories times rows.
            For c As Integer = 0 To distinctcatg.Rows.Count - 1
                ' All accumulators are reset for each category, so each summary row only reflects
                ' its own code's lines.
                Dim sumgrosstotal As Decimal = 0
                Dim sumdiscounttotal As Decimal = 0
                Dim sumnettotal As Decimal = 0

                Dim sumtottaxtotal As Decimal = 0
                Dim sumtottaxchtotal As Decimal = 0
                Dim sumtottaxcrtotal As Decimal = 0

                Dim sumcgsttotal As Decimal = 0
                Dim sumcgstchtotal As Decimal = 0
                Dim sumcgstcrtotal As Decimal = 0

                Dim sumsgsttotal As Decimal = 0
                Dim sumsgstchtotal As Decimal = 0
                Dim sumsgstcrtotal As Decimal = 0

                Dim categoryname As String
                Dim categorycode As String

                categoryname = ""

                categorycode = ""
                ' A row belongs to the current group when its CategoryCode text equals the
                ' distinct code text exactly.
                For d As Integer = 0 To firstdt.Rows.Count - 1
                    If firstdt.Rows(d).Item("CategoryCode").ToString() = distinctcatg.Rows(c).Item("CategoryCode").ToString() Then

                        ' Gross, discount and net are summed as Decimal from the stored strings. A
                        ' blank discount or net on any included row would make Convert.ToDecimal
                        ' throw here.
                        sumgrosstotal = sumgrosstotal + Convert.ToDecimal(firstdt.Rows(d).Item("Grossamnt").ToString())
                        sumdiscounttotal = sumdiscounttotal + Convert.ToDecimal(firstdt.Rows(d).Item("discount").ToString())
                        sumnettotal = sumnettotal + Convert.ToDecimal(firstdt.Rows(d).Item("netamnt").ToString())
                        sumtottaxtotal = sumtottaxtotal + Convert.ToDouble(firstdt.Rows(d).Item("tottax").ToString())
                        sumtottaxchtotal = sumtottaxchtotal + Convert.ToDouble(firstdt.Rows(d).Item("tottaxch").ToString())
                        sumtottaxcrtotal = sumtottaxcrtotal + Convert.ToDouble(firstdt.Rows(d).Item("tottaxcr").ToString())

                        sumcgsttotal = sumcgsttotal + Convert.ToDouble(firstdt.Rows(d).Item("cgst").ToString())
                        sumcgstchtotal = sumcgstchtotal + Convert.ToDouble(firstdt.Rows(d).Item("cgstch").ToString())
                        sumcgstcrtotal = sumcgstcrtotal + Convert.ToDouble(firstdt.Rows(d).Item("cgstcr").ToString())

                        sumsgsttotal = sumsgsttotal + Convert.ToDouble(firstdt.Rows(d).Item("sgst").ToString())
                        sumsgstchtotal = sumsgstchtotal + Convert.ToDouble(firstdt.Rows(d).Item("sgstch").ToString())
                        sumsgstcrtotal = sumsgstcrtotal + Convert.ToDouble(firstdt.Rows(d).Item("sgstcr").ToString())
                        ' Overwritten on every match, so the summary shows the category name of
                        ' the last matching row. Rows sharing a code but labelled differently
                        ' collapse to that last name.
                        categoryname = firstdt.Rows(d).Item("Category").ToString()
                        ' Any flag other than "N", including an empty one, counts the row's tax
                        ' charge as insured.
                        If (firstdt.Rows(d).Item("rpcscheme").ToString() <> "N") Then
                            insuredtottaxch_amount = insuredtottaxch_amount + Convert.ToDouble(firstdt.Rows(d).Item("tottaxch").ToString())

                        End If
                        ' Set from the matched row so the summary keeps the code. It always equals
                        ' the distinct code being processed.
                        categorycode = firstdt.Rows(d).Item("CategoryCode").ToString()
                    End If
                Next

                ' Exactly one summary row is added per distinct code, even if all its amounts are
                ' zero.
                Dim dtrow As DataRow
                dtrow = dt.NewRow()

                dtrow("Slno") = slno
                dtrow("Category") = categoryname
                dtrow("CategoryCode") = categorycode
                ' TriState.False turns off digit grouping, so gross is written without thousands
                ' separators and stays parseable later.
                dtrow("Grossamnt") = FormatNumber(sumgrosstotal, decimalcount, , , TriState.False)
                ' Discount and net are stored as raw Decimal sums without FormatNumber, so their
                ' decimal places depend on the inputs rather than on decimalcount.
                dtrow("discount") = sumdiscounttotal
                dtrow("netamnt") = sumnettotal
                ' These FormatNumber calls use default digit grouping, which can insert thousands
                ' separators depending on regional settings. For example, 12345.6 with
                ' decimalcount 2 may become "12,345.60".
                dtrow("tottax") = FormatNumber(sumtottaxtotal, decimalcount)
                dtrow("tottaxch") = FormatNumber(sumtottaxchtotal, decimalcount)
                dtrow("tottaxcr") = FormatNumber(sumtottaxcrtotal, decimalcount)
                dtrow("cgst") = FormatNumber(sumcgsttotal, decimalcount)
                dtrow("cgstch") = FormatNumber(sumcgstchtotal, decimalcount)
                dtrow("cgstcr") = FormatNumber(sumcgstcrtotal, decimalcount)
                dtrow("sgst") = FormatNumber(sumsgsttotal, decimalcount)
                dtrow("sgstch") = FormatNumber(sumsgstchtotal, decimalcount)
                dtrow("sgstcr") = FormatNumber(sumsgstcrtotal, decimalcount)
                dt.Rows.Add(dtrow)
                slno = slno + 1

            Next
        Else
            ' Shows a client-side warning through the page script helper and returns. The repeater
            ' keeps whatever it last showed, and no totals are recomputed.
            _genFun.RunScript(Me, " ShowError('Warning', 'No refund data found to generate');", True)
            Exit Sub
        End If

        ' Binds the per-category summary for display. Line-level detail stays only in firstdt.
        rptcrdetails.DataSource = dt
        rptcrdetails.DataBind()

        ' Total co-payment is the sum of the seven section co-pay totals, rounded to decimalcount
        ' places. Each section total must hold numeric text, or Convert.ToDecimal throws.
        txtcopaymnt.Value = Math.Round(Convert.ToDecimal(roomrentTOTCOPAY.Value) + Convert.ToDecimal(servicesTOTCOPAY.Value) + Convert.ToDecimal(visitTOTCOPAY.Value) + Convert.ToDecimal(surgtopTOTCOPAY.Value) + Convert.ToDecimal(surgbtmTOTCOPAY.Value) + Convert.ToDecimal(generalTOTCOPAY.Value) + Convert.ToDecimal(pharmTOTCOPAY.Value), decimalcount)

        ' Total discount across all seven sections, computed from the same section totals that
        ' feed txtdiscnt below.
        MainTOTDSC.Value = Math.Round(Convert.ToDecimal(roomrentTOTDSC.Value) + Convert.ToDecimal(servicesTOTDSC.Value) + Convert.ToDecimal(visitTOTDSC.Value) + Convert.ToDecimal(surgtopTOTDSC.Value) + Convert.ToDecimal(surgbtmTOTDSC.Value) + Convert.ToDecimal(generalTOTDSC.Value) + Convert.ToDecimal(pharmTOTDSC.Value), decimalcount)

        ' Total refund net across the seven sections. The credit amount for insured credit notes
        ' is derived from this value.
        MainTOTNETAMNT.Value = Math.Round(Convert.ToDecimal(roomrentTOTNETAMNT.Value) + Convert.ToDecimal(servicesTOTNETAMNT.Value) + Convert.ToDecimal(visitTOTNETAMNT.Value) + Convert.ToDecimal(surgtopTOTNETAMNT.Value) + Convert.ToDecimal(surgbtmTOTNETAMNT.Value) + Convert.ToDecimal(generalTOTNETAMNT.Value) + Convert.ToDecimal(pharmTOTNETAMNT.Value), decimalcount)

        ' Gross is rebuilt as discount plus net rather than summed from section gross values. For
        ' example, discount 50 and net 950 give gross 1000.
        MainTOTGROSS.Value = Math.Round(Convert.ToDecimal(MainTOTDSC.Value) + Convert.ToDecimal(MainTOTNETAMNT.Value), decimalcount)
        ' Total tax is the sum of seven section tax totals. The procedure section contributes
        ' through txtsurgbtmTotTax and the upper surgery section through txtSurgeryTotTaxSum.
        txtMainTotTax.Value = Math.Round(Convert.ToDecimal(txtRoomTotTaxSum.Value) + Convert.ToDecimal(txtServicetaxsum.Value) + Convert.ToDecimal(txtVisitTotTaxSum.Value) + Convert.ToDecimal(txtLBTaxSum.Value) + Convert.ToDecimal(txtxPharmTotTaxSum.Value) + Convert.ToDecimal(txtSurgeryTotTaxSum.Value) + Convert.ToDecimal(txtsurgbtmTotTax.Value), decimalcount)

        ' The "CH" tax totals sum into the charge-side figure that is added to the patient-payable
        ' amount. The "CR" totals on the next line feed the credit amount.
        hidMainTotTaxCH.Value = Math.Round(Convert.ToDecimal(hidRoomTotTaxCHSum.Value) + Convert.ToDecimal(hidServicetaxCHsum.Value) + Convert.ToDecimal(hidVisitTotTaxCHSum.Value) + Convert.ToDecimal(hidLBTaxCHSum.Value) + Convert.ToDecimal(hidPharmTotTaxCHSum.Value) + Convert.ToDecimal(hidsurgbtmTotTaxCH.Value) + Convert.ToDecimal(hidSurgeryTotTaxCHSum.Value), decimalcount)
        hidMainTotTaxCR.Value = Math.Round(Convert.ToDecimal(hidRoomTotTaxCRSum.Value) + Convert.ToDecimal(hidServiceTaxCRsum.Value) + Convert.ToDecimal(hidVisitTotTaxCRSum.Value) + Convert.ToDecimal(hidLBTaxCRSum.Value) + Convert.ToDecimal(hidPharmTotTaxCRSum.Value) + Convert.ToDecimal(hidsurgbtmTotTaxCR.Value) + Convert.ToDecimal(hidSurgeryTotTaxCRSum.Value), decimalcount)
        ' CGST and SGST totals, each with its CH and CR split, are summed the same way across all
        ' seven sections, with the procedure section supplying the hidProc values.
        hidMainCgst.Value = Math.Round(Convert.ToDecimal(hidRoomTotCgst.Value) + Convert.ToDecimal(hidServiceCgstSum.Value) + Convert.ToDecimal(hidVisitCgstSum.Value) + Convert.ToDecimal(hidLBCgstSum.Value) + Convert.ToDecimal(hidPharmCgstSum.Value) + Convert.ToDecimal(hidSurgeryCgstSum.Value) + Convert.ToDecimal(hidProcCgstSum.Value), decimalcount)
        hidMainCgstCH.Value = Math.Round(Convert.ToDecimal(hidRoomTotCgstCH.Value) + Convert.ToDecimal(hidServiceCgstCHSum.Value) + Convert.ToDecimal(hidVisitCgstCHSum.Value) + Convert.ToDecimal(hidLBCgstCHSum.Value) + Convert.ToDecimal(hidPharmCgstCHSum.Value) + Convert.ToDecimal(hidSurgeryCgstCHSum.Value) + Convert.ToDecimal(hidProcCgstCHSum.Value), decimalcount)
        hidMainCgstCR.Value = Math.Round(Convert.ToDecimal(hidRoomTotCgstCR.Value) + Convert.ToDecimal(hidServiceCgstCRSum.Value) + Convert.ToDecimal(hidVisitCgstCRSum.Value) + Convert.ToDecimal(hidLBCgstCRSum.Value) + Convert.ToDecimal(hidPharmCgstCRSum.Value) + Convert.ToDecimal(hidSurgeryCgstCRSum.Value) + Convert.ToDecimal(hidProcCgstCRSum.Value), decimalcount)
        hidMainSgst.Value = Math.Round(Convert.ToDecimal(hidRoomTotSgst.Value) + Convert.ToDecimal(hidServiceSgstSum.Value) + Convert.ToDecimal(hidVisitSgstSum.Value) + Convert.ToDecimal(hidLBSgstSum.Value) + Convert.ToDecimal(hidPharmSgstSum.Value) + Convert.ToDecimal(hidSurgerySgstSum.Value) + Convert.ToDecimal(hidProcSgstSum.Value), decimalcount)
        hidMainSgstCH.Value = Math.Round(Convert.ToDecimal(hidRoomTotSgstCH.Value) + Convert.ToDecimal(hidServiceSgstCHSum.Value) + Convert.ToDecimal(hidVisitSgstCHSum.Value) + Convert.ToDecimal(hidLBSgstCHSum.Value) + Convert.ToDecimal(hidPharmSgstCHSum.Value) + Convert.ToDecimal(hidSurgerySgstCHSum.Value) + Convert.ToDecimal(hidProcSgstCHSum.Value), decimalcount)
        hidMainSgstCR.Value = Math.Round(Convert.ToDecimal(hidRoomTotSgstCR.Value) + Convert.ToDecimal(hidServiceSgstCRSum.Value) + Convert.ToDecimal(hidVisitSgstCRSum.Value) + Convert.ToDecimal(hidLBSgstCRSum.Value) + Convert.ToDecimal(hidPharmSgstCRSum.Value) + Convert.ToDecimal(hidSurgerySgstCRSum.Value) + Convert.ToDecimal(hidProcSgstCRSum.Value), decimalcount)
        ' txtdiscnt repeats the MainTOTDSC calculation from the same section totals, so the two
        ' fields always agree after a click.
        txtdiscnt.Value = Math.Round(Convert.ToDecimal(roomrentTOTDSC.Value) + Convert.ToDecimal(servicesTOTDSC.Value) + Convert.ToDecimal(visitTOTDSC.Value) + Convert.ToDecimal(surgtopTOTDSC.Value) + Convert.ToDecimal(surgbtmTOTDSC.Value) + Convert.ToDecimal(generalTOTDSC.Value) + Convert.ToDecimal(pharmTOTDSC.Value), decimalcount)


        txtnetamnt.Value = Math.Round(Convert.ToDecimal(roomrentTOTNETAMNT.Value) + Convert.ToDecimal(servicesTOTNETAMNT.Value) + Convert.ToDecimal(visitTOTNETAMNT.Value) + Convert.ToDecimal(surgtopTOTNETAMNT.Value) + Convert.ToDecimal(surgbtmTOTNETAMNT.Value) + Convert.ToDecimal(generalTOTNETAMNT.Value) + Convert.ToDecimal(pharmTOTNETAMNT.Value), decimalcount)
        ' Shown gross is discount plus net, matching MainTOTGROSS.
        txtgramnt.Value = Math.Round(Convert.ToDecimal(MainTOTDSC.Value) + Convert.ToDecimal(MainTOTNETAMNT.Value), decimalcount)

        ' Reformats total tax without digit grouping so the Val call in the uninsured credit
        ' branch reads the whole number.
        txtTotTax.Value = FormatNumber(txtMainTotTax.Value, decimalcount, , , TriState.False)
        ' The split between patient payable and credit amount depends on the bill type (Credit or
        ' Cash), on whether the admission has an insurance entry (hidinsslno), and on whether a
        ' top-up insurance entry exists (hidTopInsslno).
        If txttype.Value = "Credit" Then
            ' Credit bill with insurance: the non-insured part and co-payment fall to the patient,
            ' and the rest becomes insurer credit.
            If hidinsslno.Value <> "" Then

                ' Without a top-up entry, the patient pays the non-insured amount, the co-payment
                ' and the full charge-side tax.
                If hidTopInsslno.Value = "" Then
                    ' For example, non-insured 200, co-pay 100 and main tax CH 12 give a patient
                    ' payable of 312.
                    txtpatpay.Value = Convert.ToDouble(noinsured_amount + Convert.ToDecimal(txtcopaymnt.Value)) + CDbl(FormatNumber(hidMainTotTaxCH.Value, decimalcount))
                Else
                    ' With a top-up entry, co-payment is left out here (it moves to txtTopupamt
                    ' below), and the tax charge of insured rows is taken off. For example,
                    ' non-insured 200, tax CH 12 and insured tax CH 8 give 204.
                    txtpatpay.Value = Convert.ToDouble(noinsured_amount) + CDbl(FormatNumber(hidMainTotTaxCH.Value, decimalcount)) - Convert.ToDouble(insuredtottaxch_amount)
                End If


                ' Credit is net minus non-insured minus co-pay, plus credit-side tax. For example,
                ' net 1000, non-insured 200, co-pay 100 and tax CR 18 give 718.
                txtcramnt.Value = Math.Round((Convert.ToDouble(Convert.ToDecimal(MainTOTNETAMNT.Value) - noinsured_amount - Convert.ToDecimal(txtcopaymnt.Value)) + CDbl(FormatNumber(hidMainTotTaxCR.Value, decimalcount))), decimalcount)

                ' The non-insured total is shown without digit grouping.
                txtnoninsured.Value = FormatNumber(noinsured_amount, decimalcount, , , TriState.False)
            Else
                ' Credit bill without insurance: nothing falls to the patient, and the whole net
                ' plus tax becomes credit.
                txtpatpay.Value = 0
                ' Val reads the leading numeric part of each string. Both values are written
                ' without grouping above, so the full numbers are used. For example, net 950 and
                ' tax 45 give 995.
                txtcramnt.Value = FormatNumber(Val(txtnetamnt.Value) + Val(txtTotTax.Value), decimalcount, , , TriState.False)
                txtnoninsured.Value = FormatNumber(0, decimalcount, , , TriState.False)
            End If
        ElseIf txttype.Value = "Cash" Then
            ' Cash bill: the patient pays the non-insured total plus charge-side tax, less the
            ' insured rows' tax charge, using the same formula as the top-up credit case.
            txtpatpay.Value = Convert.ToDouble(noinsured_amount) + CDbl(FormatNumber(hidMainTotTaxCH.Value, decimalcount)) - Convert.ToDouble(insuredtottaxch_amount)
            ' On a cash bill the co-payment and credit amounts are zeroed. A top-up entry
            ' therefore shows a top-up amount of 0 further down.
            txtcopaymnt.Value = FormatNumber(0, decimalcount, , , TriState.False)
            txtcramnt.Value = FormatNumber(0, decimalcount, , , TriState.False)
            txtnoninsured.Value = FormatNumber(noinsured_amount, decimalcount, , , TriState.False)
        End If

        ' The popup's payable and cash fields start from the computed patient payable.
        txtpatpayPOP.Value = txtpatpay.Value
        txtcashPOP.Value = txtpatpay.Value

        ' The payment type follows the bill type: "R" for Credit and "C" for Cash. Any other value
        ' leaves the dropdown as it was.
        If txttype.Value = "Credit" Then
            cmbpaytype.Value = "R"
        ElseIf txttype.Value = "Cash" Then
            cmbpaytype.Value = "C"
        End If
        ' When an insurance entry exists, the payment type is locked to the value just chosen.
        ' Otherwise the user may change it.
        If hidinsslno.Value <> "" Then
            cmbpaytype.Disabled = True
        Else
            cmbpaytype.Disabled = False
        End If

        ' The top-up fields are filled only when a top-up insurance entry exists.
        If hidTopInsslno.Value <> "" Then
            ' The top-up amount is the co-payment, which for Cash bills has already been set to 0
            ' above.
            txtTopupamt.Value = txtcopaymnt.Value
            ' Top-up credit is the co-payment plus the insured rows' tax charge. For example,
            ' co-pay 100 and insured tax CH 8 give 108.
            txtTopupCredit.Value = CDbl(txtcopaymnt.Value) + Convert.ToDouble(insuredtottaxch_amount)
        End If
        ' The script dims the credit-note search button and blocks clicks on it, so the search
        ' cannot be triggered again over the generated note.
        _genFun.RunScript(Me, " $('#btnsearchcreditnote').css({'pointer-events':'none','opacity':'0.5'});", True)
        ' Client calls queued after generation, in the order registered here. They run in the
        ' browser once the refreshed page loads.
        _genFun.RunScript(Me, "Tabsettings();", True)
        _genFun.RunScript(Me, "adjustHeight();", True)
        _genFun.RunScript(Me, "setPageNation();", True)
        _genFun.RunScript(Me, "converttodaecimal();", True)
        _genFun.RunScript(Me, "showfirsttab();", True)

    End Sub


#End Region

End Class
