''' <summary>
''' saveserverbtn_Click's rows of a credit note: each category's split between patient and
''' customer, the card payment's details, and a save the database refuses. (A plain cash save is in
''' ScreenTests.)
''' </summary>
Public Class SaveRuleTests

    ''' <summary>A cash bill of one room day at 900, loaded, refunded in full and generated.</summary>
    Private Shared Function RoomDayGenerated(bill As Bill) As Screen
        OpenShift("U1")
        bill.AddRoom(Category("Ward"), 1, 900)
        Dim page As Screen = Screen.SignIn()
        LoadBill(page, bill)
        Refund(page, "rptroomrent", 0, qty:="1", rate:="900.00")
        Generate(page)
        Return page
    End Function

    <Fact>
    Public Sub ACategoryOfInsuredAndUninsuredLinesSumsTheirCoPayAndUninsuredAmounts()
        OpenShift("U1")
        Dim bill As New Bill(cacr:="R", scheme:="GOLD", copayPer:=10)
        Dim page As Screen = GenerateRuleTests.Generated(bill)

        Save(page)

        Assert.Equal("Data saved successfully", page.Message())
        Dim detail As Dictionary(Of String, Object) = Db.Rows("select d.* from iprefunddetl d join iprefundmast m on m.ric_slno = d.ric_slno " &
                                                              "where m.dmc_slno = @d", "d", bill.DmcSlno).Single()
        ' Insured 1000 with 100 co-pay, uninsured 200: the patient gets 300 back, 1100 is credited.
        Assert.Equal(1200D, CDec(detail("rin_netamt")))
        Assert.Equal(100D, CDec(detail("rin_totcopayment")))
        Assert.Equal(200D, CDec(detail("rin_noninsured")))
        Assert.Equal(300D, CDec(detail("rin_ptpayable")))
        Assert.Equal(1100D, CDec(detail("rin_credit")))
    End Sub

    <Fact>
    Public Sub ACardPaymentKeepsTheCardsExpiryDate()
        Dim machine As String = "SW" & Db.NextId()
        Db.Execute("insert into swipemachine (sw_code, swc_desc, bk_code, swc_paymode) values (@s, @s, 'BKC', 'CARD')", "s", machine)
        Dim bill As New Bill()
        Dim page As Screen = RoomDayGenerated(bill)

        page.SetValue("txtcashPOP", Fixed(0D))
        page.SetValue("txtcheqPOP", Fixed(0D))
        page.SetValue("txtcreditPOP", Fixed(900D))
        page.SetValue("ddlSwipePOP", "BKC," & machine)
        ' The popup's script enables the card fields once a card amount is entered.
        page.Field("txtexpdatePOP").Disabled = False
        page.SetValue("txtexpdatePOP", "31/12/2027")
        page.Click("saveserverbtn")

        Assert.Equal("Data saved successfully", page.Message())
        Dim note As Dictionary(Of String, Object) = Db.Rows("select * from iprefundmast where dmc_slno = @d", "d", bill.DmcSlno).Single()
        Assert.Equal(900D, CDec(note("rin_card")))
        Assert.Equal(machine, note("sw_code"))
        Assert.Equal(CObj(New Date(2027, 12, 31)), note("rid_expdate"))
    End Sub

    <Fact>
    Public Sub ASaveThatFailsKeepsTheBillOnTheScreenAndLockedSoItCanBeSavedAgain()
        Dim bill As New Bill()
        Dim page As Screen = RoomDayGenerated(bill)
        ' Another note already holds the number this one would take.
        Dim clash As String = bill.AddNote(riNo:=page.Value("txtrefno"))
        Try
            Save(page)

            Assert.Equal("Failed to save data", page.Message())
            Assert.Equal(bill.Number, page.Value("txtbillno"))
            Assert.Equal({"U1"}, LockHolders(bill))
        Finally
            Db.Execute("delete from iprefundmast where ric_slno = @r", "r", clash)
        End Try

        Save(page)

        Assert.Equal("Data saved successfully", page.Message())
        Assert.Empty(LockHolders(bill))
    End Sub

End Class
