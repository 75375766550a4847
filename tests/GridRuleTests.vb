Imports System.Globalization

''' <summary>
''' The grid builders' rules (src/IP_IPCreditNote.RoomRentAndServices.aspx.vb, .GeneralBillAndSurgery,
''' .VisitAndPharmacy and .SurgeryProcedures): which bill lines are kept, their net and
''' balance after earlier credit notes, header rows and numbering, with the worked examples of
''' the comments; each seen as the grid a loaded bill shows.
''' </summary>
Public Class GridRuleTests

    ''' <summary>
    ''' Signs in, loads the bill and asserts an empty page message, so a test stops here if loading
    ''' itself reports a problem, before any grid is read.
    ''' </summary>
    Private Shared Function Loaded(bill As Bill) As Screen
        Dim page As Screen = Screen.SignIn()
        LoadBill(page, bill)
        Assert.Equal("", page.Message())
        Return page
    End Function

    ''' <summary>
    ''' Parses each cell text with Amount into Decimal, so grid figures are compared as numbers
    ''' rather than as formatted strings such as "2850.00".
    ''' </summary>
    Private Shared Function Amounts(values As IEnumerable(Of String)) As Decimal()
        Return values.Select(AddressOf Amount).ToArray()
    End Function

    <Fact>
    Public Sub RoomRentKeepsLinesWithABalanceNumbersThemWithoutGapsAndNamesTheOccupant()
        Dim bill As New Bill()
        Dim ward As String = Category("Ward")
        ' Three units at 1000 less a 150 discount give the 2850 net checked below.
        Dim worked As String = bill.AddRoom(ward, 3, 1000, disPer:=5, disAmt:=150)
        Dim used As String = bill.AddRoom(ward, 1, 500)
        Dim bystander As String = bill.AddRoom(ward, 2, 200, occupBy:="B")
        ' The fourth room has no refund, so it keeps its full 300 as both net and balance.
        bill.AddRoom(ward, 1, 300, occupBy:="X")
        bill.AddRefunded("ROM", worked, 850)
        ' This room is refunded in full, so it drops out of the grid and the numbering closes over
        ' it.
        bill.AddRefunded("ROM", used, 500)
        ' A cancelled credit note gives its refund back.
        bill.AddNoteLine(bill.AddNote(cancelled:=True), "ROM", bystander, 400)

        Dim page As Screen = Loaded(bill)

        ' Four rooms are added but only three rows appear, still numbered 1 to 3.
        Assert.Equal({"1", "2", "3"}, page.Column("rptroomrent", "roomrenttblSLNO"))
        Assert.Equal({"Patient", "Bystander", "X"}, page.Column("rptroomrent", "roomrenttblOCBY"))
        ' 3 * 1000 - 150 = 2850 net; with 850 refunded, 2000 is left.
        Assert.Equal({2850D, 400D, 300D}, Amounts(page.Column("rptroomrent", "roomrenttblNETAMNT")))
        Assert.Equal({2000D, 400D, 300D}, Amounts(page.Column("rptroomrent", "roomrenttblBLNC")))
        ' Kept rows start with refund quantity "0" and refund rate "0.00", to be filled in on the
        ' page.
        Assert.Equal({"0", "0", "0"}, page.Column("rptroomrent", "roomrenttxtREFQ"))
        Assert.Equal({"0.00", "0.00", "0.00"}, page.Column("rptroomrent", "roomrenttxtREFRATE"))
    End Sub

    <Fact>
    Public Sub ServicesAreGroupedByCategoryWithAHeaderBeforeTheFirstKeptLineAndNumberedAcrossGroups()
        Dim bill As New Bill()
        Dim lab As String = Category("Laboratory")
        Dim worked As String = bill.AddService(Procedure("Culture", lab), 2, 150, disPer:=10, disAmt:=30)
        ' Nursing's single line is refunded in full, which is why its category never shows.
        Dim nursed As String = bill.AddService(Procedure("Dressing", Category("Nursing")), 1, 100)
        bill.AddService(Procedure("Chest film", Category("X-ray")), 1, 400)
        ' The hourly flag "Y" on this Laboratory line shows as "Yes" in the second Laboratory row.
        bill.AddService(Procedure("Monitoring", lab, hourly:="Y"), 3, 100)
        bill.AddRefunded("SVR", worked, 50)
        bill.AddRefunded("SVR", nursed, 100)

        Dim page As Screen = Loaded(bill)

        ' Nursing's only line is fully refunded, so Nursing gets no header.
        Assert.Equal({"Laboratory", "1", "2", "X-ray", "3"}, page.Column("rptservices", "servicestblCATG"))
        ' Header rows carry no refund inputs, so their cells read empty.
        Assert.Equal({"", "0", "0", "", "0"}, page.Column("rptservices", "servicestxtREFQ"))
        Assert.Equal({"", "No", "Yes", "", "No"}, page.Column("rptservices", "servicestblHRLY"))
        ' 2 * 150 - 30 = 270 net; with 50 refunded, 220 is left.
        Assert.Equal(270D, Amount(page.Value("rptservices$ctl02$servicestblNETAMT")))
        Assert.Equal(220D, Amount(page.Value("rptservices$ctl02$servicestblBLNC")))
        ' The category header rows span 13 cells.
        Assert.Contains("colspan='13'", page.Html)
    End Sub

    <Fact>
    Public Sub VisitsHaveOneHeadingAndOnlyVisitsWithABalanceEachCountedAsOneUnit()
        Dim bill As New Bill()
        Dim doctor As String = Masters.Doctor("Physician")
        ' In visitfunc's keep test this gives 500 − 50 − 100 = 350, which is above zero, so the
        ' visit is listed.
        Dim worked As String = bill.AddVisit(doctor, 500, disPer:=10, disAmt:=50)
        ' 300 − 0 − 300 = 0 is not above zero, so visitfunc skips this visit.
        Dim used As String = bill.AddVisit(doctor, 300)
        bill.AddVisit(doctor, 200)
        bill.AddRefunded("IPV", worked, 100)
        bill.AddRefunded("IPV", used, 300)

        Dim page As Screen = Loaded(bill)

        ' The heading row holds the category text in Slno, and the two kept visits are numbered 1
        ' and 2 behind it.
        Assert.Equal({"Visit Charges", "1", "2"}, page.Column("rptvisit", "visitblCATG"))
        ' The heading row has no quantity, and every listed visit reads "1".
        Assert.Equal({"", "1", "1"}, page.Column("rptvisit", "visitblQTY"))
        ' Rate 500, discount 50, refunded 100: 350 is left.
        Assert.Equal({450D, 200D}, Amounts(page.Column("rptvisit", "visitblNETAMT").Skip(1)))
        ' The untouched 200 visit keeps its whole net as balance.
        Assert.Equal({350D, 200D}, Amounts(page.Column("rptvisit", "visitblBLNC").Skip(1)))
    End Sub

    <Fact>
    Public Sub PharmacyListsLinesNotFullyCreditedShowsTheOpenQuantityAndValuesLooseUnits()
        Dim bill As New Bill()
        ' Four issued with one returned leaves an open quantity of 3, so the net is 3 × 50 = 150,
        ' and the balance after the 40 credit is 110.
        Dim partly As String = bill.AddPharmacy("Tablets", 4, 50, returnedQty:=1D)
        ' Both units are returned, but pharmfunc's keep test uses gross quantity: 2 × 100 − 0 − 0
        ' > 0.
        bill.AddPharmacy("Drops", 2, 100, returnedQty:=2D)
        ' 80 − 80 = 0 fails pharmfunc's keep test, so Gloves is not listed.
        Dim credited As String = bill.AddPharmacy("Gloves", 1, 80)
        ' BDN_lOOSE above zero sends this line through the loose-unit branch of pharmfunc.
        bill.AddPharmacy("Strip", 1, 100, disPer:=5, disAmt:=5, loose:=3, breakQty:=10)
        ' count ties each credit to its own pharmacy line on the shared pharmacy bill.
        bill.AddRefunded("PHY", bill.PharmacyBill, 40, count:=partly)
        bill.AddRefunded("PHY", bill.PharmacyBill, 80, count:=credited)

        Dim page As Screen = Loaded(bill)

        ' Returns are not part of the keep test: "Drops", all returned, is still listed.
        Assert.Equal({"Pharmacy", "1", "2", "3"}, page.Column("rptpharmacy", "pharmtblCATG"))
        ' Issued minus returned: 4 − 1 = 3, 2 − 2 = 0, and 1 for the strip.
        Assert.Equal({"", "3", "0", "1"}, page.Column("rptpharmacy", "pharmtblQTY"))
        ' Strip: 100 - 5 for the strip, plus 3 loose units at 100 / 10 less 5% (30 - 1.5 = 28.5).
        Assert.Equal({150D, 0D, 123.5D}, Amounts(page.Column("rptpharmacy", "pharmtblNETAMT").Skip(1)))
        ' 150 − 40 = 110, and lines with no credit keep their full net as balance.
        Assert.Equal({110D, 0D, 123.5D}, Amounts(page.Column("rptpharmacy", "pharmtblBLNC").Skip(1)))
    End Sub

    <Fact>
    Public Sub GeneralBillsHaveAHeaderPerBillWithItemsLeftAndNumberingAcrossBills()
        Dim bill As New Bill()
        Dim lab As String = Category("Laboratory")
        Dim test As String = Procedure("Lipid profile", lab)
        ' Three general bills are used so that the test can check one bill that loses all of its
        ' lines.
        Dim first As String = "A" & bill.Id, spent As String = "B" & bill.Id, last As String = "C" & bill.Id
        Dim worked As String = bill.AddGeneral(first, bill.BillDate.AddDays(-2), test, 5, 100, disPer:=10, disAmt:=30)
        ' This line is refunded in full, so bill A keeps only its first line.
        Dim used As String = bill.AddGeneral(first, bill.BillDate.AddDays(-2), test, 1, 100)
        ' This is bill B's only line, and it is refunded in full, so bill B gets no header at all.
        Dim usedUp As String = bill.AddGeneral(spent, bill.BillDate.AddDays(-1), test, 2, 50)
        bill.AddGeneral(last, bill.BillDate, test, 1, 400)
        ' 2 of 5 refunded for 238: 188 for the quantity (2 * 470 / 5) and 50 more.
        bill.AddRefunded("BIL", bill.GeneralBill(first), 238, qty:=2, count:=worked)
        bill.AddRefunded("BIL", bill.GeneralBill(first), 100, qty:=1, count:=used)
        bill.AddRefunded("BIL", bill.GeneralBill(spent), 100, qty:=2, count:=usedUp)

        Dim page As Screen = Loaded(bill)

        Dim day As Func(Of Date, String) = Function(d) d.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        ' Each header reads "Bill# : number On dd/MM/yyyy" and appears only for a bill that has
        ' kept lines, while item numbering runs on across bills.
        Assert.Equal({"Bill# : " & first & " On " & day(bill.BillDate.AddDays(-2)), "1", "Bill# : " & last & " On " & day(bill.BillDate), "2"},
                     page.Column("rptgeneralbill", "genbilltblsln"))
        Assert.Equal({"", "0", "", "0"}, page.Column("rptgeneralbill", "genbilltxtREFQ"))
        ' (5 - 2) * 100 = 300, 10% off = 270 net; less the 50 refunded beyond the quantity: 220.
        Assert.Equal({"2", "0"}, page.Column("rptgeneralbill", "genbilltblHRLY").Where(Function(v) v <> ""))
        ' The open quantity is 5 − 2 = 3 on the first bill and 1 on the last.
        Assert.Equal({3D, 1D}, Amounts(page.Column("rptgeneralbill", "genbilltblQTY").Where(Function(v) v <> "")))
        Assert.Equal({270D, 400D}, Amounts(page.Column("rptgeneralbill", "genbilltblNETAMT").Where(Function(v) v <> "")))
        Assert.Equal({220D, 400D}, Amounts(page.Column("rptgeneralbill", "genbilltblBLNC").Where(Function(v) v <> "")))
    End Sub

    <Fact>
    Public Sub SurgeryFeesHaveOneHeaderAndAreAllListedWithTheirDiscountPercentAndBalance()
        Dim bill As New Bill()
        Dim surgery As String = bill.AddSurgery("Dupuytren's release " & bill.Id)
        Dim surgeon As String = Category("Surgeon Fees"), anaesthetist As String = Category("Anaesthetist Fees"), assistant As String = Category("Assistant Fees")
        bill.AddSurgeryFee(surgery, "SUR", Masters.Doctor("Surgeon"), surgeon, 15000)
        bill.AddSurgeryFee(surgery, "ANS", Masters.Doctor("Anaesthetist"), anaesthetist, 5000, discount:=500)
        bill.AddSurgeryFee(surgery, "AST", Masters.Doctor("Assistant"), assistant, 2000)
        bill.AddRefunded("SUG", surgery, 1000, category:=anaesthetist, fee:="ANS")
        bill.AddRefunded("SUG", surgery, 2000, category:=assistant, fee:="AST")

        Dim page As Screen = Loaded(bill)

        ' The heading row has an empty serial number, and all three fees are numbered, including
        ' the fully refunded one.
        Assert.Equal({"", "1", "2", "3"}, page.Column("rptsurgTop", "surgeryslno"))
        Assert.Equal("Dupuytren's release " & bill.Id, page.Attribute("surgeryDOC", "value"))
        ' The surgery heading spans 10 cells, unlike the 13-cell category headers.
        Assert.Contains("colspan='10'", page.Html)
        ' Rows are keyed by category code after the heading, so the figures are found by fee and
        ' not by fetch order.
        Dim rows As Dictionary(Of String, Integer) = page.Items("rptsurgTop").Skip(1).
            ToDictionary(Function(i) page.Value(Screen.Cell("rptsurgTop", i, "surgeryCATGCODE")))
        Dim figures As Func(Of String, Decimal()) =
            Function(code) {"surgeryDISP", "surgeryNETAMNT", "surgeryBLNC"}.Select(Function(id) Amount(page.Value(Screen.Cell("rptsurgTop", rows(code), id)))).ToArray()
        ' A fee with no discount and no refund shows 0% and equal net and balance.
        Assert.Equal({0D, 15000D, 15000D}, figures(surgeon))
        ' 500 / 5000 * 100 = 10%; 5000 - 500 - 1000 refunded = 3500.
        Assert.Equal({10D, 4500D, 3500D}, figures(anaesthetist))
        ' Fully refunded, and still listed.
        Assert.Equal({0D, 2000D, 0D}, figures(assistant))
    End Sub

    <Fact>
    Public Sub SurgeryProceduresWithNothingLeftAreSkippedAndTheRestNumberedWithoutGaps()
        Dim bill As New Bill()
        Dim surgery As String = bill.AddSurgery("Knee arthroscopy")
        bill.AddSurgeryFee(surgery, "SUR", Masters.Doctor("Surgeon"), Category("Surgeon Fees"), 9000)
        Dim theatre As String = Category("Theatre")
        Dim scope As String = Procedure("Scope", theatre), theatreTime As String = Procedure("Theatre time", theatre), implant As String = Procedure("Implant", theatre)
        ' Surgeryfunbottom's Disp is 50 × 100 / (250 × 2) = 10, and the line has no refund, so the
        ' balance equals the net of 450.
        bill.AddSurgeryProcedure(surgery, scope, 2, 250, discount:=50)
        bill.AddSurgeryProcedure(surgery, theatreTime, 4, 250)
        ' 300 billed less 300 refunded leaves BalAmt "0", which Surgeryfunbottom's skip test
        ' drops.
        bill.AddSurgeryProcedure(surgery, implant, 1, 300)
        bill.AddRefunded("SUG", surgery, 400, procedureCode:=theatreTime, fee:="OT")
        bill.AddRefunded("SUG", surgery, 300, procedureCode:=implant, fee:="OT")

        Dim page As Screen = Loaded(bill)

        ' Two of the three procedures remain, numbered 1 and 2 with no gap where the implant was.
        Assert.Equal({"1", "2"}, page.Column("rptsurgBottom", "surgerybotslno"))
        Dim rows As Dictionary(Of String, Integer) = page.Items("rptsurgBottom").
            ToDictionary(Function(i) page.Value(Screen.Cell("rptsurgBottom", i, "surgerybotPDCODE")))
        ' Ordering the codes by row index shows the kept rows stay in fetch order.
        Assert.Equal({scope, theatreTime}, rows.Keys.OrderBy(Function(k) rows(k)))
        Dim figures As Func(Of String, Decimal()) =
            Function(code) {"surgerybotdisp", "surgerybotnetamt", "surgerybotbal"}.Select(Function(id) Amount(page.Value(Screen.Cell("rptsurgBottom", rows(code), id)))).ToArray()
        ' 50 * 100 / (250 * 2) = 10%.
        Assert.Equal({10D, 450D, 450D}, figures(scope))
        ' 1000 billed - 400 refunded = 600.
        Assert.Equal({0D, 1000D, 600D}, figures(theatreTime))

        ' A bill without surgery loaded next on the same screen shows none of these procedures.
        Dim other As New Bill()
        ' This bill has only a room and no surgery, so Surgeryfunbottom has nothing to fetch for
        ' it.
        other.AddRoom(Category("Ward"), 1, 100)
        LoadBill(page, other)
        Assert.Equal(other.Number, page.Value("txtbillno"))
        ' Both surgery repeaters come back empty, so no rows from the earlier bill carry over onto
        ' the same screen.
        Assert.Empty(page.Items("rptsurgBottom"))
        Assert.Empty(page.Items("rptsurgTop"))
    End Sub

    <Fact>
    Public Sub CoPayBasisDTakesTheCoPayOffBeforeTheDiscountInGeneralAndPharmacyLines()
        ' A co-pay basis of "D" is what turns on the co-pay-first discount branch, which pharmfunc
        ' selects through hfcopabased.
        Dim bill As New Bill(cacr:="R", scheme:="GOLD", copayPer:=10, copayBasis:="D")
        bill.AddGeneral("G" & bill.Id, bill.BillDate, Procedure("Echo", Category("Cardiology")), 3, 100, disPer:=10, disAmt:=30, scheme:="Y")
        bill.AddPharmacy("Insulin", 2, 100, disPer:=5, disAmt:=10, scheme:="Y")

        Dim page As Screen = Loaded(bill)

        ' The hidden field carries the bill's basis, so the pharmacy branch sees "D".
        Assert.Equal("D", page.Value("hfcopabased"))
        ' 3 * 100 = 300, 10% co-pay = 30, 10% discount of 270 = 27: 273 (not 270).
        Assert.Equal(273D, Amount(page.Value("rptgeneralbill$ctl02$genbilltblNETAMT")))
        ' 2 * 100 = 200, 10% co-pay = 20, 5% discount of 180 = 9: 191 (not 190).
        Assert.Equal(191D, Amount(page.Value("rptpharmacy$ctl02$pharmtblNETAMT")))
    End Sub

End Class
