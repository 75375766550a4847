''' <summary>What a user does on the screen, step by step, as the page's buttons and script do it.</summary>
Public Module Steps

    ''' <summary>Types the bill date and number and presses "Load bill".</summary>
    Public Sub LoadBill(page As Screen, bill As Bill)
        page.SetValue("txtdisdate", bill.DateText)
        page.SetValue("txtbillno", bill.Typed)
        page.Click("txtbillnoserver")
    End Sub

    ''' <summary>"Generate": the script recomputes every row and total, then posts GenBtn.</summary>
    Public Sub Generate(page As Screen)
        RecalcAll(page)
        page.Click("GenBtn")
    End Sub

    ''' <summary>"Save", paying the whole patient payable in cash (the payment popup's default),
    ''' the amounts written as the popup's checkPayment writes them.</summary>
    Public Sub Save(page As Screen)
        Dim payable As Decimal = Amount(page.Value("txtpatpay"))
        page.SetValue("txtcashPOP", Fixed(If(payable = 0, 0D, Amount(page.Value("txtcashPOP")))))
        page.SetValue("txtcheqPOP", Fixed(0D))
        page.SetValue("txtcreditPOP", Fixed(0D))
        page.Click("saveserverbtn")
    End Sub

    ''' <summary>Opens a cash shift for the user (saving needs one at hospital H1).</summary>
    Public Sub OpenShift(user As String)
        Db.Execute("insert into usershift (us_code, mh_code, ush_open) select @u, 'H1', now() - interval '1 day' " &
                   "where not exists (select 1 from usershift where us_code = @u and ush_close is null)", "u", user)
    End Sub

    ''' <summary>The users holding the transaction block on a bill.</summary>
    Public Function LockHolders(bill As Bill) As List(Of String)
        Return Db.Rows("select trc_eduscode from transblock where trc_pkslno = @pk", "pk", bill.DmcSlno).
            Select(Function(r) CStr(r("trc_eduscode"))).ToList()
    End Function

End Module
