''' <summary>
''' What the page's script (src/App_Data/IPCreditNote.view: grids, calcRow, gridTotals) does in
''' the browser before Generate, Save and Cancel: it works out each row's discount, refund net,
''' co-pay and tax fields from the refund the user typed, and every grid's totals. The server
''' only reads these fields, so a test fills them the same way.
''' </summary>
Public Module RefundScript

    ''' <summary>
    ''' Control names of one grid. Row fields are resolved per item through Screen.Cell, while
    ''' TaxOnNet is read as a page-level field. Qty and Actual are Nothing for grids without such a
    ''' column.
    ''' </summary>
    Public Class Grid
        Public Rpt, Qty, Rate, Actual, DisP, Disc, Net, Copay, CopayPer, Scheme, TaxPer, Split, TaxOnNet As String
        ''' <summary>
        ''' The field a user types into. When it is disabled the row is a saved one, and CalcRow
        ''' leaves its figures as rendered.
        ''' </summary>
        Public Edit As String
        ''' <summary>
        ''' True only for the lower surgery grid, whose rate is recopied from the actual rate on
        ''' every recalculation.
        ''' </summary>
        Public RateFromActual As Boolean
        ''' <summary>
        ''' Nine ids in a fixed order: the total tax, the co-pay share and the remainder; then the
        ''' split part of each; then the rest of each. CalcRow's taxes array uses the same order.
        ''' </summary>
        Public Tax() As String
        ''' <summary>
        ''' Twelve ids: discount, net and co-pay totals, then one per Tax id. They match CalcRow's
        ''' figures position by position, and RecalcAll sums them that way.
        ''' </summary>
        Public Totals() As String
    End Class

    Private Function Define(rpt As String, edit As String, qty As String, rate As String, actual As String, disp As String, disc As String,
                            net As String, copay As String, copayPer As String, scheme As String, taxPer As String, split As String,
                            taxOnNet As String, tax As String, totals As String, Optional rateFromActual As Boolean = False) As Grid
        ' tax and totals arrive as space-separated lists and are split into arrays here.
        Return New Grid With {.Rpt = rpt, .Edit = edit, .Qty = qty, .Rate = rate, .Actual = actual, .DisP = disp, .Disc = disc, .Net = net,
            .Copay = copay, .CopayPer = copayPer, .Scheme = scheme, .TaxPer = taxPer, .Split = split, .TaxOnNet = taxOnNet,
            .Tax = tax.Split(" "c), .Totals = totals.Split(" "c), .RateFromActual = rateFromActual}
    End Function

    ''' <summary>The script's "grids" table.</summary>
    Public ReadOnly Grids() As Grid = {
        Define("rptroomrent", "roomrenttxtREFQ", "roomrenttxtREFQ", "roomrenttxtREFRATE", "roomrenttblRATE", "roomrenttblDISP", "roomrenttblDISC",
               "roomrenttblREFNET", "roomrenttblCOPAY", "hidroomrenttblcopayperc", "roomrenttblrpcscheme", "hidRoomTaxper", "hidRoomSplitPer", "hidRoomTaxOnNet",
               "txtRoomTottax hidRoomTotTaxCH hidroomTotTaxCR hidRoomCgst hidRoomCgstCH hidRoomCgstCR hidRoomSgst hidRoomSgstCH hidRoomSgstCR",
               "roomrentTOTDSC roomrentTOTNETAMNT roomrentTOTCOPAY txtRoomTotTaxSum hidRoomTotTaxCHSum hidRoomTotTaxCRSum hidRoomTotCgst hidRoomTotCgstCH hidRoomTotCgstCR hidRoomTotSgst hidRoomTotSgstCH hidRoomTotSgstCR"),
        Define("rptservices", "servicestxtREFQ", "servicestxtREFQ", "servicestxtREFRATE", "servicestblRATE", "servicestblDISP", "servicestblDISC",
               "servicestblREFNET", "servicestblCOPAY", "hidservicecopayperc", "servicestblrpcscheme", "hidServiceTaxPer", "hidServiceSplitPer", "hidServiceTaxOnNet",
               "txtServiceTotTax hidServiceTotTaxCH hidServiceTotTaxCR hidServiceCgst hidServiceCgstCH hidServiceCgstCR hidServiceSgst hidServiceSgstCH hidServiceSgstCR",
               "servicesTOTDSC servicesTOTNETAMNT servicesTOTCOPAY txtServicetaxsum hidServicetaxCHsum hidServiceTaxCRsum hidServiceCgstSum hidServiceCgstCHSum hidServiceCgstCRSum hidServiceSgstSum hidServiceSgstCHSum hidServiceSgstCRSum"),
        Define("rptvisit", "visittxtREFQ", "visittxtREFQ", "visittxtREFRATE", "visitblRATE", "visitblDISP", "visittblDISC",
               "visittblREFNET", "visittblCOPAY", "hidvisitcopayperc", "visitblrpcscheme", "hidVisitTaxPer", "hidVisitSplitPer", "hidVisitTaxOnNet",
               "txtVisitTotTax hidVisitTotTaxCH hidVisitTotTaxCR hidVisitCgst hidVisitCgstCH hidVisitCgstCR hidVisitSgst hidVisitSgstCH hidVisitSgstCR",
               "visitTOTDSC visitTOTNETAMNT visitTOTCOPAY txtVisitTotTaxSum hidVisitTotTaxCHSum hidVisitTotTaxCRSum hidVisitCgstSum hidVisitCgstCHSum hidVisitCgstCRSum hidVisitSgstSum hidVisitSgstCHSum hidVisitSgstCRSum"),
        Define("rptsurgTop", "surgerytxtREFRATE", Nothing, "surgerytxtREFRATE", Nothing, "surgeryDISP", "surgeryDISC",
               "surgeryREFNET", "surgeryCOPAY", "hidsurcopayper", "hidSurgeryScheme", "hidSurgeryTaxPer", "hidSurgerySplitPer", "hidSurgTopTaxOnNet",
               "txtSurgeryTotTax hidSurgeryTotTaxCH hidSurgeryTotTaxCR hidSurgeryCgst hidSurgeryCgstCH hidSurgeryCgstCR hidSurgerySgst hidSurgerySgstCH hidSurgerySgstCR",
               "surgtopTOTDSC surgtopTOTNETAMNT surgtopTOTCOPAY txtSurgeryTotTaxSum hidSurgeryTotTaxCHSum hidSurgeryTotTaxCRSum hidSurgeryCgstSum hidSurgeryCgstCHSum hidSurgeryCgstCRSum hidSurgerySgstSum hidSurgerySgstCHSum hidSurgerySgstCRSum"),
        Define("rptsurgBottom", "surgerybuttxtrefqty", "surgerybuttxtrefqty", "surgerybotrefrate", "surgerybotrate", "surgerybotdisp", "surgerybotdiscount",
               "surgerybotrefnetamnt", "sugerybotcop", "surgerybotcopayper", "SURGBOTMRPCSCHEME", "txtproctaxper", "hidProcSplitPer", "hidSurgBottomTaxOnNet",
               "txtproctottax hidproctottaxch hidproctottaxcr hidProcCgst hidProcCgstCH hidProcCgstCR hidProcSgst hidProcSgstCH hidProcSgstCR",
               "surgbtmTOTDSC surgbtmTOTNETAMNT surgbtmTOTCOPAY txtsurgbtmTotTax hidsurgbtmTotTaxCH hidsurgbtmTotTaxCR hidProcCgstSum hidProcCgstCHSum hidProcCgstCRSum hidProcSgstSum hidProcSgstCHSum hidProcSgstCRSum",
               rateFromActual:=True),
        Define("rptgeneralbill", "genbilltxtREFQ", "genbilltxtREFQ", "genbilltxtREFRATE", "genbilltblRATE", "genbilltblDISP", "genbilltblDISC",
               "genbilltblREFNET", "genbilltblCOPAY", "hidbillcopayperc", "genbilltblrpcscheme", "hidLBTaxper", "hidLBSplitPer", "hidLBTaxOnNet",
               "txtLBTottax hidLBTotTaxCH hidLBTotTaxCR hidLBCgst hidLBCgstCH hidLBCgstCR hidLBSgst hidLBSgstCH hidLBSgstCR",
               "generalTOTDSC generalTOTNETAMNT generalTOTCOPAY txtLBTaxSum hidLBTaxCHSum hidLBTaxCRSum hidLBCgstSum hidLBCgstCHSum hidLBCgstCRSum hidLBSgstSum hidLBSgstCHSum hidLBSgstCRSum"),
        Define("rptpharmacy", "pharmttxtREFRATE", "pharmtblQTY", "pharmttxtREFRATE", Nothing, "pharmtblDISP", "pharmtblDISC",
               "pharmtblREFNET", "pharmtblCOPAY", "hidphycopayperc", "pharmtblrpcscheme", "hidPharmTaxper", "hidPharmSplitPer", "hidPharmTaxOnNet",
               "txtPharmTotTax hidPharmTotTaxCH hidPharmTotTaxCR hidPharmCgst hidPharmCgstCH hidPharmCgstCR hidPharmSgst hidpharmSgstCH hidPharmSgstCR",
               "pharmTOTDSC pharmTOTNETAMNT pharmTOTCOPAY txtxPharmTotTaxSum hidPharmTotTaxCHSum hidPharmTotTaxCRSum hidPharmCgstSum hidPharmCgstCHSum hidPharmCgstCRSum hidPharmSgstSum hidPharmSgstCHSum hidPharmSgstCRSum")}

    Public Function GridOf(rpt As String) As Grid
        ' Single throws when no grid, or more than one, has that repeater name.
        Return Grids.Single(Function(g) g.Rpt = rpt)
    End Function

    ''' <summary>The user types a refund into a row (qty and/or rate: Nothing leaves a field as is),
    ''' then the script recomputes all rows and totals.</summary>
    Public Sub Refund(page As Screen, rpt As String, item As Integer, Optional qty As String = Nothing, Optional rate As String = Nothing)
        Dim grid As Grid = GridOf(rpt)
        ' A grid without a qty column receives the typed qty in its Edit field instead.
        If qty IsNot Nothing Then page.SetValue(Screen.Cell(rpt, item, If(grid.Qty, grid.Edit)), qty)
        ' For the lower surgery grid, the rate typed here is overwritten by RecalcAll from the
        ' actual rate.
        If rate IsNot Nothing Then page.SetValue(Screen.Cell(rpt, item, grid.Rate), rate)
        ' Every row and every grid is recomputed, not just the edited row, as the page script
        ' does.
        RecalcAll(page)
    End Sub

    ''' <summary>The script's recalcAll: every row of every grid, then every grid's totals.</summary>
    Public Sub RecalcAll(page As Screen)
        For Each grid As Grid In Grids
            ' One running sum per total; a grid with no data rows ends with every total set to
            ' zero.
            Dim sums(grid.Totals.Length - 1) As Decimal
            For Each item As Integer In page.Items(grid.Rpt)
                Dim figures() As Decimal = CalcRow(page, grid, item)
                ' Header rows return Nothing and add nothing to the sums.
                If figures Is Nothing Then Continue For
                For k As Integer = 0 To sums.Length - 1
                    sums(k) += figures(k)
                Next
            Next
            For k As Integer = 0 To sums.Length - 1
                ' Totals are overwritten outright, never added to what the page held.
                page.SetValue(grid.Totals(k), Fixed(sums(k)))
            Next
        Next
    End Sub

    ''' <summary>The script's calcRow: Nothing for a header row; a saved (disabled) row keeps its figures.</summary>
    Private Function CalcRow(page As Screen, grid As Grid, item As Integer) As Decimal()
        ' Maps a control id to its posted name in this row; Nothing stays Nothing for columns the
        ' grid lacks.
        Dim cell As Func(Of String, String) = Function(id) If(id Is Nothing, Nothing, Screen.Cell(grid.Rpt, item, id))
        ' A row with an empty discount cell counts as a header.
        If page.Value(cell(grid.Disc)) = "" Then Return Nothing
        If Not page.Field(cell(grid.Edit)).Disabled Then
            ' Copies the actual rate into the rate field before gross is computed, so a typed rate
            ' does not survive here.
            If grid.RateFromActual Then page.SetValue(cell(grid.Rate), Fixed(Num(page.Value(cell(grid.Actual)))))
            ' With no qty column (the upper surgery grid), the quantity is 1 and gross equals the
            ' rate.
            Dim qty As Decimal = If(grid.Qty Is Nothing, 1D, Num(page.Value(cell(grid.Qty))))
            Dim gross As Decimal = qty * Num(page.Value(cell(grid.Rate)))
            Dim discPer As Decimal = Num(page.Value(cell(grid.DisP)))
            ' Co-pay applies only when the bill has an insurance record and the row's scheme flag
            ' is "Y"; otherwise copayPer is 0.
            Dim insured As Boolean = page.Value("hidinsslno") <> "" AndAlso page.Value(cell(grid.Scheme)) = "Y"
            Dim copayPer As Decimal = If(insured, Num(page.Value(cell(grid.CopayPer))), 0D)
            Dim discount, copay As Decimal
            ' Gross 1000, discount 10%, co-pay 20%: with "D", co-pay is 200 and discount 80, so
            ' net is 920; otherwise discount is 100 and co-pay 180, so net is 900.
            If page.Value("hfcopabased") = "D" Then
                copay = gross * copayPer / 100
                discount = (gross - copay) * discPer / 100
            Else
                discount = gross * discPer / 100
                copay = (gross - discount) * copayPer / 100
            End If
            ' Net is gross less discount only; co-pay is a share of it and is not subtracted.
            Dim net As Decimal = gross - discount
            ' The tax base is the net when the grid's page-level flag is "Y", otherwise the gross.
            Dim base As Decimal = If(page.Value(grid.TaxOnNet) = "Y", net, gross)
            Dim tax As Decimal = base * Num(page.Value(cell(grid.TaxPer))) / 100
            ' For an insured row, the co-pay share of tax follows co-pay over net: tax 90, net 900
            ' and co-pay 180 give 18 and 72. A zero net gives 0 rather than dividing by zero, and
            ' an uninsured row keeps all tax in the co-pay share.
            Dim taxCh As Decimal = If(insured, If(net > 0, tax * copay / net, 0D), tax)
            Dim taxCr As Decimal = tax - taxCh
            ' The split percent divides each tax in two: with 50, a tax of 90 becomes 45 and 45.
            Dim split As Decimal = Num(page.Value(cell(grid.Split))) / 100
            Dim taxes() As Decimal = {tax, taxCh, taxCr, tax * split, taxCh * split, taxCr * split, tax * (1 - split), taxCh * (1 - split), taxCr * (1 - split)}
            ' Written only for editable rows; saved rows keep their rendered figures.
            page.SetValue(cell(grid.Disc), Fixed(discount))
            page.SetValue(cell(grid.Net), Fixed(net))
            page.SetValue(cell(grid.Copay), Fixed(copay))
            For i As Integer = 0 To grid.Tax.Length - 1
                page.SetValue(cell(grid.Tax(i)), Fixed(taxes(i)))
            Next
        End If
        ' Figures are read back from the cells, so totals add what each row shows, saved rows
        ' included.
        Dim figures As New List(Of Decimal) From {Num(page.Value(cell(grid.Disc))), Num(page.Value(cell(grid.Net))), Num(page.Value(cell(grid.Copay)))}
        figures.AddRange(grid.Tax.Select(Function(id) Num(page.Value(cell(id)))))
        Return figures.ToArray()
    End Function

    ''' <summary>The script's num(): a number, or 0 for text that is none.</summary>
    Private Function Num(text As String) As Decimal
        Dim value As Decimal
        ' Commas are stripped because Float allows no group separators, so "1,234.50" reads as
        ' 1234.50. Nothing or non-numeric text yields 0.
        If Decimal.TryParse(If(text, "").Replace(",", ""), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, value) Then Return value
        Return 0D
    End Function

End Module
