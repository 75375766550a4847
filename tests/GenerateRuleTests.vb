''' <summary>
''' GenBtn_Click's split of the refund into what the patient is paid back (patient payable) and
''' what goes back to the customer's account (credit), for credit bills; the cash bill's split is
''' ScreenTests'. Every bill refunds an insured line of 1000 (co-pay 10%) and an uninsured line of 200.
''' </summary>
Public Class GenerateRuleTests

    Friend Shared Function Generated(bill As Bill) As Screen
        Dim ward As String = Category("Ward")
        bill.AddRoom(ward, 1, 1000, scheme:="Y")
        bill.AddRoom(ward, 1, 200, scheme:="N")
        Dim page As Screen = Screen.SignIn()
        LoadBill(page, bill)
        Refund(page, "rptroomrent", 0, qty:="1", rate:="1000.00")
        Refund(page, "rptroomrent", 1, qty:="1", rate:="200.00")
        Generate(page)
        Assert.Equal("", page.Message())
        Return page
    End Function

    <Fact>
    Public Sub ACreditBillSplitsTheRefundByInsuranceCoPayAndTopUp()
        ' Insured, no top-up: the patient gets the uninsured part and the co-pay back, the rest is credited.
        Dim page As Screen = Generated(New Bill(cacr:="R", scheme:="GOLD", copayPer:=10))
        Assert.Equal("100.00", page.Value("txtcopaymnt"))
        Assert.Equal("200.00", page.Value("txtnoninsured"))
        Assert.Equal(300D, Amount(page.Value("txtpatpay")))
        Assert.Equal(900D, Amount(page.Value("txtcramnt")))
        Assert.Equal(300D, Amount(page.Value("txtpatpayPOP")))
        Assert.Equal("R", page.Value("cmbpaytype"))
        Assert.True(page.Field("cmbpaytype").Disabled)
        Assert.False(page.HasField("txtTopupamt"))

        ' Insured with a top-up record: the co-pay goes to the top-up customer, not to the patient.
        Dim topUp As New Bill(cacr:="R", scheme:="GOLD", copayPer:=10, topUp:=True)
        page = Generated(topUp)
        Assert.Equal(topUp.TopUpCustomerName, page.Value("txtCopayCustomer"))
        Assert.Equal(200D, Amount(page.Value("txtpatpay")))
        Assert.Equal(900D, Amount(page.Value("txtcramnt")))
        Assert.Equal("100.00", page.Value("txtTopupamt"))
        Assert.Equal(100D, Amount(page.Value("txtTopupCredit")))

        ' Not insured: all of it is credited to the customer.
        page = Generated(New Bill(cacr:="R"))
        Assert.Equal(0D, Amount(page.Value("txtpatpay")))
        Assert.Equal("1200.00", page.Value("txtcramnt"))
        Assert.Equal("0.00", page.Value("txtnoninsured"))
        Assert.Equal("R", page.Value("cmbpaytype"))
        Assert.False(page.Field("cmbpaytype").Disabled)
    End Sub

End Class
