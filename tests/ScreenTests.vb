Imports System.Globalization
Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>
''' What a cashier does on the screen, each through the running program: open it, be sent to sign in,
''' load a bill, generate, save, search, view and cancel a credit note, release and reset, and ask for
''' a pay mode's swipe machine.
''' </summary>
Public Class ScreenTests

    ''' <summary>
    ''' Formatted with the invariant culture, so the separators are always "/" whatever the
    ''' machine's culture; this matches the dd/MM/yyyy text the screen's date fields hold. The value
    ''' is taken once, when the class is first used.
    ''' </summary>
    Private Shared ReadOnly Today As String = Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)

    ''' <summary>
    ''' Sets up one row in each list the screen fills, plus two credit notes a day apart, then
    ''' checks that a single sign-in shows all of them. Only today's note should be listed.
    ''' </summary>
    <Fact>
    Public Sub OpeningTheScreenShowsTheSettingsTheListsAndTodaysCreditNotes()
        ' Every code and name below carries this id. The list checks use Contains, so rows left by
        ' other tests don't disturb them.
        Dim id As Integer = Db.NextId()
        Dim user As String = "OpenU" & id
        Db.Execute("insert into insurance (in_code, inc_desc) values (@c, @n)", "c", "OpenI" & id, "n", "Open Insurer " & id)
        Db.Execute("insert into customer (cu_code, cuc_name) values (@c, @n)", "c", "OpenC" & id, "n", "Open Customer " & id)
        Db.Execute("insert into swipemachine (sw_code, swc_desc, bk_code, swc_paymode) values (@s, @n, 'BKOpen', 'CARD')", "s", "OpenS" & id, "n", "Open Machine " & id)
        Db.Execute("insert into discauthority (da_code, dac_desc, us_code) values (@a, @n, @u)", "a", "OpenA" & id, "n", "Open Authority " & id, "u", user)
        Dim bill As New Bill()
        bill.AddNote(riNo:="OpenT" & id, noteDate:=Date.Today)
        bill.AddNote(riNo:="OpenY" & id, noteDate:=Date.Today.AddDays(-1))

        ' Signs in as the user created above, so that user's authority appears in DdlAuthority.
        Dim page As Screen = Screen.SignIn(user)

        ' These hidden fields carry settings to the page's script. The expected values are this
        ' database's parameter settings.
        Assert.Equal("2", page.Value("hidDecimalcount"))
        Assert.Equal("N", page.Value("hidTax"))
        Assert.Equal("Y", page.Value("hdnUserShift"))
        Assert.Equal(Today, page.Value("txtdisdate"))
        Assert.Equal(Today, page.Value("Srchbilldate"))
        Assert.Contains(New KeyValuePair(Of String, String)("OpenI" & id, "Open Insurer " & id), FormField.Options(page.Html, "cmbinsr"))
        Assert.Contains(New KeyValuePair(Of String, String)("OpenC" & id, "Open Customer " & id), FormField.Options(page.Html, "cmbcust"))
        ' The insurer list is filled but nothing in it is selected.
        Assert.Equal("", page.Value("cmbinsr"))
        ' An option's value joins the bank code and the machine code with a comma, and its text is
        ' the machine's description. SaveRuleTests picks a machine in the same "bank,machine"
        ' form.
        Assert.Contains(New KeyValuePair(Of String, String)("BKOpen,OpenS" & id, "Open Machine " & id), FormField.Options(page.Html, "ddlSwipePOP"))
        Assert.Equal({"0", "OpenA" & id}, FormField.Options(page.Html, "DdlAuthority").Select(Function(o) o.Key).ToArray())
        Dim listed As List(Of String) = page.Labels("srchcrnoteno")
        Assert.Contains("OpenT" & id, listed)
        Assert.DoesNotContain("OpenY" & id, listed)
    End Sub

    <Fact>
    Public Sub WithoutASessionTheScreenSendsTheBrowserToSignIn()
        ' A Screen that never signed in. The response is read as returned, so the redirect itself
        ' is visible; Using disposes the response.
        Using answer As HttpWebResponse = New Screen().Peek()
            Assert.Equal(HttpStatusCode.Found, answer.StatusCode)
            ' Location may be relative or absolute. Resolving it against the site's base URL lets
            ' either form be compared by path alone.
            Assert.Equal("/SignIn.ashx", New Uri(New Uri(Site.BaseUrl), answer.Headers("Location")).AbsolutePath)
        End Using
    End Sub

    <Fact>
    Public Sub LoadingABillShowsThePatientTheGridsAndTheNextReferenceAndLocksTheBill()
        Dim bill As New Bill()
        Dim ward As String = Category("Ward")
        bill.AddRoom(ward, 2, 1000)
        bill.AddService(Procedure("Dressing", Category("Nursing")), 1, 250)
        bill.AddVisit(Doctor("Visiting"), 500)
        bill.AddPharmacy("Syrup", 1, 90)
        bill.AddGeneral("LB" & bill.Id, bill.BillDate, Procedure("Blood Count", Category("Laboratory")), 1, 400)
        Dim surgery As String = bill.AddSurgery("Hernia repair")
        bill.AddSurgeryFee(surgery, "SUR", Doctor("Surgeon"), Category("Surgeon Fees"), 8000)
        bill.AddSurgeryProcedure(surgery, Procedure("Theatre", Category("Theatre")), 1, 3000)
        ' The next cash (ns_cacr 'C') reference number is read before loading, because loading
        ' shows it on the screen as txtrefno.
        Dim nextNumber As Long = Convert.ToInt64(Db.Scalar("select ns_next from numberseries where mh_code = 'H1' and ns_type = 'RINO' and ns_cacr = 'C'"))
        ' The ::text cast returns the serial as a string, so it can be compared with the hidden
        ' field's text.
        Dim nextSerial As String = CStr(Db.Scalar("select ns_next::text from numberseries where mh_code = 'H1' and ns_type = 'RICSLNO'"))
        Dim page As Screen = Screen.SignIn()

        LoadBill(page, bill)

        Assert.Equal("", page.Message())
        Assert.Equal(bill.Number, page.Value("txtbillno"))
        Assert.Equal("Cash", page.Value("txttype"))
        Assert.Equal(bill.CustomerName, page.Value("txtcustmr"))
        Assert.Equal(bill.PtNo, page.Value("txtptno"))
        Assert.Equal(bill.Patient, page.Value("txtptname"))
        Assert.Equal("Mr.", page.Value("txtptsaltn"))
        Assert.Equal("45 Y", page.Value("txtage"))
        Assert.Equal("Male", page.Value("txtsex"))
        Assert.Equal("Dr.Admitting " & bill.Id, page.Value("txtdoctor"))
        ' The expected admission date is three days before the bill date.
        Assert.Equal(bill.BillDate.AddDays(-3).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), page.Value("txtadmdate"))
        Assert.Equal(bill.DateText, page.Value("txtdischrgdate"))
        ' The reference is "CNC" followed by the series number padded to six digits; for example,
        ' next 42 gives CNC000042.
        Assert.Equal("CNC" & nextNumber.ToString("000000"), page.Value("txtrefno"))
        Assert.Equal(nextSerial, page.Value("hidricslno"))
        Assert.Equal(Today, page.Value("txtrefdate"))
        ' One line in each grid; the grids with headers show them too.
        Assert.Equal(1, page.Items("rptroomrent").Count)
        Assert.Equal(2, page.Items("rptservices").Count)
        Assert.Equal(2, page.Items("rptvisit").Count)
        Assert.Equal(2, page.Items("rptpharmacy").Count)
        Assert.Equal(2, page.Items("rptgeneralbill").Count)
        Assert.Equal(2, page.Items("rptsurgTop").Count)
        Assert.Equal(1, page.Items("rptsurgBottom").Count)
        Assert.Equal(ward, page.Value("rptroomrent$ctl01$roomrenttblCATGcode"))
        ' SignIn() with no argument acts as U1, and loading leaves U1 holding the bill's lock.
        Assert.Equal({"U1"}, LockHolders(bill))
    End Sub

    <Fact>
    Public Sub LoadingRefusesAnEmptyNumberAnUnknownBillAnUnpaidBillAndABillInUse()
        Dim unpaid As New Bill(unpaid:=250)
        Dim inUse As New Bill()
        Dim page As Screen = Screen.SignIn()

        page.SetValue("txtbillno", "")
        page.Click("txtbillnoserver")
        Assert.Equal("Please enter bill number", page.Message())

        ' With the discharge date moved one day past the bill's date, the same bill is reported
        ' not found. So the lookup depends on that date as well as on the typed number.
        page.SetValue("txtdisdate", inUse.BillDate.AddDays(1).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
        page.SetValue("txtbillno", inUse.Typed)
        page.Click("txtbillnoserver")
        Assert.Equal("Bill not found. Cannot create credit note", page.Message())

        ' This bill still has 250 not collected. The load is refused, the screen stays empty, and
        ' no lock is taken.
        LoadBill(page, unpaid)
        Assert.Equal("Cannot do IP credit note, Patient amount not fully collected", page.Message())
        Assert.Equal("", page.Value("txtptname"))
        Assert.Empty(LockHolders(unpaid))

        Dim other As Screen = Screen.SignIn("U2")
        LoadBill(other, inUse)
        LoadBill(page, inUse)
        ' The message names the holder, a token of digits, dots and colons, and the lock's start
        ' time as dd/MM/yyyy HH:mm.
        Assert.Matches("^This bill is in use by user U2 on [\d.:]+ since \d\d/\d\d/\d{4} \d\d:\d\d\. Try again when it is released\.$", page.Message())
        Assert.Equal("", page.Value("txtptname"))
        ' The refused load leaves the lock with U2.
        Assert.Equal({"U2"}, LockHolders(inUse))
    End Sub

    <Fact>
    Public Sub GenerateSumsTheRefundPerCategoryAndWorksOutTheTotalsAndThePatientPayable()
        Dim bill As New Bill()
        Dim ward As String = Category("Ward " & bill.Id)
        ' Two days at 1000 with 10% or 200 off. Either way, one refunded day carries a discount of
        ' 100.
        bill.AddRoom(ward, 2, 1000, disPer:=10, disAmt:=200)
        bill.AddService(Procedure("X-ray chest", Category("Radiology " & bill.Id)), 2, 300)
        Dim page As Screen = Screen.SignIn()
        LoadBill(page, bill)

        Refund(page, "rptroomrent", 0, qty:="1", rate:="1000.00")
        ' Index 1 is the services grid's first line, because item 0 is its header.
        Refund(page, "rptservices", 1, qty:="1", rate:="300.00")
        Generate(page)

        Assert.Equal("", page.Message())
        Assert.Equal({"1", "2"}, page.Labels("crdetailstblSLNO"))
        Assert.Equal({"Ward " & bill.Id, "Radiology " & bill.Id}, page.Labels("crdetailstCATG"))
        Assert.Equal({1000D, 300D}, page.Labels("crdetailsGRAMT").Select(AddressOf Amount))
        Assert.Equal({100D, 0D}, page.Labels("crdetailsDSNT").Select(AddressOf Amount))
        ' Room: 1000 gross, less 100, gives 900 net. Service: 300 with no discount gives 300. The
        ' totals are gross 1300, discount 100 and net 1200.
        Assert.Equal({900D, 300D}, page.Labels("crdetailsNETAMT").Select(AddressOf Amount))
        Assert.Equal(1300D, Amount(page.Value("txtgramnt")))
        Assert.Equal(100D, Amount(page.Value("txtdiscnt")))
        Assert.Equal(1200D, Amount(page.Value("txtnetamnt")))
        Assert.Equal(1300D, Amount(page.Value("MainTOTGROSS")))
        ' A cash bill of an uninsured patient: all of it is the patient's, nothing is credited.
        Assert.Equal(1200D, Amount(page.Value("txtpatpay")))
        ' These are compared as exact text, so the two-decimal formatting is checked as well.
        Assert.Equal("1200.00", page.Value("txtnoninsured"))
        Assert.Equal("0.00", page.Value("txtcramnt"))
        Assert.Equal("0.00", page.Value("txtcopaymnt"))
        Assert.Equal(1200D, Amount(page.Value("txtpatpayPOP")))
        Assert.Equal(1200D, Amount(page.Value("txtcashPOP")))
        ' Generating also fills the payment popup: the whole 1200 goes to cash, and pay type is C.
        Assert.Equal("C", page.Value("cmbpaytype"))
    End Sub

    <Fact>
    Public Sub GenerateWithNothingEnteredSaysThereIsNothingToRefund()
        Dim bill As New Bill()
        bill.AddRoom(Category("Ward"), 2, 1000)
        Dim page As Screen = Screen.SignIn()
        LoadBill(page, bill)

        ' No refund quantity or rate was entered before generating.
        Generate(page)

        Assert.Equal("No refund data found to generate", page.Message())
        Assert.Empty(page.Labels("crdetailstblSLNO"))
    End Sub

    <Fact>
    Public Sub SaveStoresTheCreditNoteReleasesTheBillAndLowersItsBalance()
        OpenShift("U1")
        Dim bill As New Bill()
        Dim ward As String = Category("Ward")
        Dim room As String = bill.AddRoom(ward, 3, 1000)
        ' Read before saving, since the save uses this number for ri_no.
        Dim number As Long = Convert.ToInt64(Db.Scalar("select ns_next from numberseries where mh_code = 'H1' and ns_type = 'RINO' and ns_cacr = 'C'"))
        Dim page As Screen = Screen.SignIn()
        LoadBill(page, bill)
        Refund(page, "rptroomrent", 0, qty:="1", rate:="1000.00")
        Generate(page)

        Save(page)

        Assert.Equal("Data saved successfully", page.Message())
        Dim note As Dictionary(Of String, Object) = Db.Rows("select * from iprefundmast where dmc_slno = @d", "d", bill.DmcSlno).Single()
        Assert.Equal("CNC" & number.ToString("000000"), note("ri_no"))
        Assert.Equal("N", note("ric_cancel"))
        Assert.Equal("C", note("ric_cacr"))
        Assert.Equal(1000D, CDec(note("rin_netamt")))
        Assert.Equal(1000D, CDec(note("rin_room")))
        ' The full refund is stored as cash, because generate put the whole patient payable into
        ' txtcashPOP.
        Assert.Equal(1000D, CDec(note("rin_cash")))
        Assert.Equal(1000D, CDec(note("rin_ptpayable")))
        Assert.Equal(bill.PtNo, note("pt_no"))
        Assert.Equal("U1", note("us_code"))
        Dim detail As Dictionary(Of String, Object) = Db.Rows("select * from iprefunddetl where ric_slno = @r", "r", note("ric_slno")).Single()
        Assert.Equal(ward, detail("pc_code"))
        Assert.Equal(1000D, CDec(detail("rin_netamt")))
        Dim line As Dictionary(Of String, Object) = Db.Rows("select * from iprefunditem where ric_slno = @r", "r", note("ric_slno")).Single()
        Assert.Equal("ROM", line("ric_type"))
        Assert.Equal(room, line("rin_moduleslno"))
        Assert.Equal(1D, CDec(line("rin_qty")))
        Assert.Equal(1000D, CDec(line("rin_netamt")))
        Assert.Empty(LockHolders(bill))
        Assert.Equal("", page.Value("txtbillno"))

        LoadBill(page, bill)
        ' Reloading shows the room line's balance lowered by the refund: three days at 1000 minus
        ' 1000 leaves 2000.
        Assert.Equal(2000D, Amount(page.Value("rptroomrent$ctl01$roomrenttblBLNC")))
    End Sub

    <Fact>
    Public Sub SaveWithoutAnOpenCashShiftIsRefused()
        ' A fresh user with no OpenShift call, so no cash shift is open for them.
        Dim user As String = "NS" & Db.NextId()
        Dim bill As New Bill()
        bill.AddRoom(Category("Ward"), 1, 700)
        Dim page As Screen = Screen.SignIn(user)
        LoadBill(page, bill)
        Refund(page, "rptroomrent", 0, qty:="1", rate:="700.00")
        Generate(page)

        Save(page)

        Assert.Equal("No cash shift is open for user " & user & ". Open a shift before saving.", page.Message())
        ' count(*) comes back as a 64-bit integer, hence 0L. Nothing is written when the save is
        ' refused.
        Assert.Equal(0L, Db.Scalar("select count(*) from iprefundmast where dmc_slno = @d", "d", bill.DmcSlno))
    End Sub

    <Fact>
    Public Sub EachSearchFilterNarrowsTheListAndACancelledNoteIsMarked()
        Dim insured As New Bill(cacr:="R", scheme:="SILVER")
        Dim plain As New Bill()
        Dim first As String = "A" & insured.Id.ToString("00000")
        Dim second As String = "B" & plain.Id.ToString("00000")
        insured.AddNote(riNo:=first, noteDate:=insured.BillDate)
        plain.AddNote(riNo:=second, noteDate:=plain.BillDate, cancelled:=True)
        Dim page As Screen = Screen.SignIn()
        ' Sets the chosen filter and blanks every other one, so each search tests a single filter
        ' on its own.
        Dim search As Func(Of String, String, List(Of String)) =
            Function(filter, value)
                For Each name As String In {"Srchbilldate", "Srchbillno", "Srchptno", "Srchptname", "cmbcust", "cmbinsr"}
                    page.SetValue(name, If(name = filter, value, ""))
                Next
                page.Click("srchbtnservr")
                ' Only this test's two notes are kept, so other notes in the list don't affect the
                ' comparisons.
                Return page.Labels("srchcrnoteno").Where(Function(n) n = first OrElse n = second).ToList()
            End Function

        ' With every filter empty, both notes are listed. They are sorted first, since the list
        ' order isn't checked.
        Assert.Equal({first, second}, search("Srchbilldate", "").OrderBy(Function(n) n))
        Assert.Equal({first}, search("Srchbilldate", insured.DateText))
        Assert.Equal({second}, search("Srchbillno", second))
        Assert.Equal({first}, search("Srchptno", insured.Typed))
        ' The search was typed with the short patient number, and afterwards the field holds the
        ' full patient number.
        Assert.Equal(insured.PtNo, page.Value("Srchptno"))
        ' Only the name from its ninth character on, in lower case, is typed. So a partial,
        ' lower-case name still matches.
        Assert.Equal({second}, search("Srchptname", plain.Patient.Substring(8).ToLowerInvariant()))
        Assert.Equal({first}, search("cmbcust", insured.Customer))
        Assert.Equal({first}, search("cmbinsr", insured.InsuranceCode))

        ' Lists both notes again, so each row can be checked for its style.
        search("Srchbilldate", "")
        Assert.Equal("style='color:Red;font-weight:bold;'", SearchRowStyle(page, second))
        Assert.Equal("", SearchRowStyle(page, first))
    End Sub

    ''' <summary>The extra attributes of the search list row of a credit note number.</summary>
    Private Shared Function SearchRowStyle(page As Screen, riNo As String) As String
        ' Group 1 captures any attributes between the row's class and its closing ">". If no row
        ' matches, Value is "", the same as a row with no extra attributes.
        Return Regex.Match(page.Html, "<tr class=""Selectedrow"" ([^>]*)>\s*<td[^>]*>\s*<label id=""srchcrnoteno"">\s*" & riNo & "</label>").Groups(1).Value.Trim()
    End Function

    <Fact>
    Public Sub ASavedCreditNoteOpensFromItsQueryStringWithItsLinesLocked()
        Dim bill As New Bill()
        Dim ward As String = Category("Ward " & bill.Id)
        Dim room As String = bill.AddRoom(ward, 2, 500)
        Dim live As String = bill.AddNote()
        bill.AddNoteLine(live, "ROM", room, 500, qty:=1, rate:=500, category:=ward)
        Dim cancelled As String = bill.AddNote(cancelled:=True)
        bill.AddNoteLine(cancelled, "ROM", room, 500, qty:=1, rate:=500, category:=ward)
        Dim page As Screen = Screen.SignIn()

        ' A saved note opens from the query string: the note serial, the bill's serial and the
        ' bill number.
        page.Open("?rislno=" & live & "&dmslno=" & bill.DmcSlno & "&dmno=" & bill.Number)

        Assert.Equal(bill.Number, page.Value("txtbillno"))
        Assert.Equal("Cash", page.Value("txttype"))
        Assert.Equal(bill.CustomerName, page.Value("txtcustmr"))
        ' Only the room line that the note refunds is shown, as a single item at index 0.
        Assert.Equal({0}, page.Items("rptroomrent"))
        Assert.Equal("Ward " & bill.Id, page.Value("rptroomrent$ctl01$roomrenttblCATG"))
        Assert.Equal("1", page.Value("rptroomrent$ctl01$roomrenttxtREFQ"))
        Assert.Equal(500D, Amount(page.Value("rptroomrent$ctl01$roomrenttxtREFRATE")))
        Assert.Equal(500D, Amount(page.Value("rptroomrent$ctl01$roomrenttblREFNET")))
        ' The saved quantity and rate are shown but disabled, so a saved note's lines can't be
        ' edited.
        Assert.True(page.Field("rptroomrent$ctl01$roomrenttxtREFQ").Disabled)
        Assert.True(page.Field("rptroomrent$ctl01$roomrenttxtREFRATE").Disabled)
        Assert.Contains("display: none", page.Attribute("cancelLBL", "style"))

        page.Open("?rislno=" & cancelled & "&dmslno=" & bill.DmcSlno & "&dmno=" & bill.Number)
        ' Spaces are removed because the visible style may be written with or without one after
        ' the colon.
        Assert.Contains("display:block", page.Attribute("cancelLBL", "style").Replace(" ", ""))
    End Sub

    <Fact>
    Public Sub CancelMarksTheCreditNoteCancelledAndASecondCancelIsRefused()
        Dim bill As New Bill()
        Dim ward As String = Category("Ward")
        Dim room As String = bill.AddRoom(ward, 2, 500)
        ' Dated today, so the note shows in the opening list.
        Dim note As String = bill.AddNote(noteDate:=Date.Today)
        bill.AddNoteLine(note, "ROM", room, 500, qty:=1, rate:=500, category:=ward)
        Dim page As Screen = OpenToCancel(bill, note)

        page.Click("delebtcreditnote")

        Assert.Equal("Data deleted successfully", page.Message())
        Dim saved As Dictionary(Of String, Object) = Db.Rows("select * from iprefundmast where ric_slno = @r", "r", note).Single()
        Assert.Equal("C", saved("ric_cancel"))
        Assert.Equal("Wrong patient", saved("ric_cancelreason"))
        Assert.Equal("U1", saved("ric_canceluser"))
        ' The note's item rows are marked cancelled along with the note.
        Assert.Equal({"C"}, Db.Rows("select ric_cancel from iprefunditem where ric_slno = @r", "r", note).Select(Function(r) CStr(r("ric_cancel"))))

        ' Reopening reads the label as visible, so OpenToCancel sets hidCancelFlag to "Cancelled",
        ' and the second cancel is refused.
        page = OpenToCancel(bill, note)
        Assert.Equal("Cancelled", page.Value("hidCancelFlag"))
        page.Click("delebtcreditnote")
        Assert.Equal("Bill already cancelled", page.Message())
    End Sub

    <Fact>
    Public Sub CancelIsRefusedForANotePostedToFinancialAccountingAndDoneAfterThePostingDate()
        Dim bill As New Bill()
        Dim ward As String = Category("Ward")
        Dim room As String = bill.AddRoom(ward, 2, 500)
        Dim note As String = bill.AddNote()
        bill.AddNoteLine(note, "ROM", room, 500, qty:=1, rate:=500, category:=ward)
        ' The block setting and the posting row are shared by the whole database. The Finally
        ' block puts both back for the other tests.
        Db.Execute("update paramsettings set ipc_blockposted = 'Y' where mh_code = 'H1'")
        ' A posting dated on the bill date, with the block switched on, makes the cancel refused.
        Db.Execute("insert into accpost (mh_code, poc_flag, pod_date) values ('H1', 'IPP', @d)", "d", bill.BillDate)
        Try
            Dim page As Screen = OpenToCancel(bill, note)

            page.Click("delebtcreditnote")

            Assert.Equal("Cannot cancel bill already posted into FA", page.Message())
            ' The refused cancel leaves the note uncancelled.
            Assert.Equal("N", Db.Scalar("select ric_cancel from iprefundmast where ric_slno = @r", "r", note))

            ' Postings end before the admission (three days before the bill): the note is cancelled, and the user is told so.
            Db.Execute("update accpost set pod_date = @e where mh_code = 'H1' and pod_date = @d", "e", bill.BillDate.AddDays(-4), "d", bill.BillDate)
            page = OpenToCancel(bill, note)
            page.Click("delebtcreditnote")
            Assert.Equal("Data deleted successfully", page.Message())
            Assert.Equal("C", Db.Scalar("select ric_cancel from iprefundmast where ric_slno = @r", "r", note))
        Finally
            Db.Execute("update paramsettings set ipc_blockposted = 'N' where mh_code = 'H1'")
            ' Both dates are deleted, since the posting row holds whichever date was last set.
            Db.Execute("delete from accpost where mh_code = 'H1' and pod_date in (@d, @e)", "d", bill.BillDate, "e", bill.BillDate.AddDays(-4))
        End Try
    End Sub

    ''' <summary>Opens a saved note from the search list, as the script prepares it, and confirms
    ''' the cancel popup with a reason.</summary>
    Private Shared Function OpenToCancel(bill As Bill, note As String) As Screen
        Dim page As Screen = Screen.SignIn()
        page.Open("?rislno=" & note & "&dmslno=" & bill.DmcSlno & "&dmno=" & bill.Number)
        ' Sets the selected serial and the cancel flag the way the page's script would before the
        ' cancel button is clicked.
        page.SetValue("hidselricslno", note)
        ' The flag is "N" while the cancelled label is hidden, and "Cancelled" once it is shown.
        page.SetValue("hidCancelFlag", If(page.Attribute("cancelLBL", "style").Replace(" ", "").Contains("display:none"), "N", "Cancelled"))
        RecalcAll(page)
        page.SetValue("hfreason", "Wrong patient")
        Return page
    End Function

    <Fact>
    Public Sub ReleaseFreesTheBillForOthersAndResetClearsTheScreen()
        Dim bill As New Bill()
        bill.AddRoom(Category("Ward"), 1, 800)
        Dim page As Screen = Screen.SignIn()
        LoadBill(page, bill)
        Assert.Equal({"U1"}, LockHolders(bill))

        page.Click("btntransblockitem")

        Assert.Empty(LockHolders(bill))
        Assert.Equal(bill.Patient, page.Value("txtptname"))
        Dim other As Screen = Screen.SignIn("U2")
        ' Once the bill is released, another user loads it with no message and takes the lock.
        LoadBill(other, bill)
        Assert.Equal("", other.Message())
        Assert.Equal({"U2"}, LockHolders(bill))

        ' Reset both clears the screen and frees U2's lock.
        other.Click("btnresetcontrols")

        Assert.Empty(LockHolders(bill))
        Assert.Equal("", other.Value("txtbillno"))
        Assert.Equal("", other.Value("txtptname"))
        Assert.Empty(other.Items("rptroomrent"))
    End Sub

    <Fact>
    Public Sub GetSwipeMachineGivesThePayModesDefaultMachineAndNullWithoutAPayMode()
        Dim id As Integer = Db.NextId()
        Dim payMode As String = "PM" & id
        ' Two machines share the pay mode, and only the second is marked default, so it is the one
        ' expected.
        Db.Execute("insert into swipemachine (sw_code, swc_desc, bk_code, swc_paymode, swc_default) values (@s, 'Spare', 'BK9', @m, 'N')", "s", "SA" & id, "m", payMode)
        Db.Execute("insert into swipemachine (sw_code, swc_desc, bk_code, swc_paymode, swc_default) values (@s, 'Main', 'BK7', @m, 'Y')", "s", "SB" & id, "m", payMode)
        Dim page As Screen = Screen.SignIn()

        ' ASP.NET page methods wrap their JSON result in "d". The result is the default machine as
        ' "bank,machine".
        Assert.Equal("{""d"":{""Bkc_Code"":""BK7,SB" & id & """}}", CallPageMethod(page, "{""paramData"":{""SwCode"":""" & payMode & """}}"))
        ' With no SwCode in the request, the method returns null.
        Assert.Equal("{""d"":null}", CallPageMethod(page, "{""paramData"":{}}"))
    End Sub

    Private Shared Function CallPageMethod(page As Screen, json As String) As String
        ' Page methods are called by POST with a JSON content type, at the page path followed by
        ' the method name.
        Using answer As HttpWebResponse = page.Send("POST", Screen.PagePath & "/GetSwipeMachine", json, Nothing, "application/json; charset=utf-8")
            Assert.Equal(HttpStatusCode.OK, answer.StatusCode)
            Return Screen.ReadBody(answer)
        End Using
    End Function

End Class
