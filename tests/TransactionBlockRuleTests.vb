Imports System.Globalization

''' <summary>
''' The transaction block on a loaded bill: one session holds it; its own holder may load the
''' bill again; loading another bill, or a bill that is not found, lets go of the one held.
''' (Refusal to another session, release and reset, and release on save are in ScreenTests.)
''' </summary>
Public Class TransactionBlockRuleTests

    <Fact>
    Public Sub ASessionHoldsOnlyTheBillItShowsAndMayLoadItAgain()
        Dim first As New Bill()
        first.AddRoom(Category("Ward"), 1, 600)
        Dim second As New Bill()
        second.AddRoom(Category("Ward"), 1, 900)
        Dim page As Screen = Screen.SignIn()

        LoadBill(page, first)
        LoadBill(page, first)
        Assert.Equal("", page.Message())
        Assert.Equal({"U1"}, LockHolders(first))

        LoadBill(page, second)
        Assert.Empty(LockHolders(first))
        Assert.Equal({"U1"}, LockHolders(second))
        Dim other As Screen = Screen.SignIn("U2")
        LoadBill(other, first)
        Assert.Equal("", other.Message())
        Assert.Equal(first.Patient, other.Value("txtptname"))

        page.SetValue("txtdisdate", second.BillDate.AddDays(1).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
        page.Click("txtbillnoserver")
        Assert.Equal("Bill not found. Cannot create credit note", page.Message())
        Assert.Empty(LockHolders(second))
    End Sub

End Class
