' Builds display tables for two grids of charge lines, one for services and one for visits, and
' looks up a default code through a static page method. Each grid builder turns fetched detail
' rows into a DataTable that mixes bold header rows with numbered detail rows, computing net
' amounts and remaining balances as it goes. Header rows are told apart from detail rows by their
' cspan, HStyle and display values. The visit builder reads the "HoCode" session value, so it
' needs a live session.
Imports System.Web
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web.Script.Serialization
Imports System.Data
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Class IP_IPCreditNote

    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns service lines grouped under one header row per procedure category. Every header row
    ''' is placed directly before that category's detail rows, in the order the categories appear in
    ''' the distinct table.
    ''' </summary>
    Function servicesfuncsearch(ByVal dmcslno As String) As DataTable
        Dim dtdetail, dtdistinct As DataTable
        Dim dtGroup As New DataTable()

        dtdetail = crobj.FetchServicesDetailSearch(dmcslno)
        ' Keeps one row per distinct (PC_DESC, PC_CODE) pair, and these rows drive the outer loop.
        dtdistinct = dtdetail.DefaultView.ToTable(True, "PC_DESC", "PC_CODE")

        ' When no detail rows come back, the returned table has no columns and no rows.
        If dtdetail.Rows.Count > 0 Then
            dtGroup.Columns.Add("Slno")
            dtGroup.Columns.Add("Categorycode")
            dtGroup.Columns.Add("Procedures")
            dtGroup.Columns.Add("Hourly")
            dtGroup.Columns.Add("Qty")
            dtGroup.Columns.Add("Rate")
            dtGroup.Columns.Add("DisP")
            dtGroup.Columns.Add("NetAmnt")
            dtGroup.Columns.Add("Balance")
            dtGroup.Columns.Add("RefQty")
            dtGroup.Columns.Add("RefRate")
            dtGroup.Columns.Add("Discount")
            dtGroup.Columns.Add("refNetAmnt")
            dtGroup.Columns.Add("copay")
            dtGroup.Columns.Add("cspan")
            dtGroup.Columns.Add("display")
            dtGroup.Columns.Add("HStyle")
            dtGroup.Columns.Add("pdcode")
            dtGroup.Columns.Add("richour")
            dtGroup.Columns.Add("mslno")
            dtGroup.Columns.Add("rpcscheme")
            ' The serial number is never reset per category, so numbering runs on across all
            ' groups, e.g. 1–3 under the first header and 4–5 under the next.
            Dim slno As Integer = 1
            For Dct As Integer = 0 To dtdistinct.Rows.Count - 1
                Dim headerAdded As Integer = 0
                For Dtl As Integer = 0 To dtdetail.Rows.Count - 1
                    ' Detail rows are matched to a category by description text only, not by code.
                    If dtdetail.Rows(Dtl).Item("PC_DESC").ToString = dtdistinct.Rows(Dct).Item("PC_DESC").ToString Then
                        ' headerAdded resets for each category, so exactly one header row goes in before
                        ' that category's first detail row.
                        If headerAdded = 0 Then
                            Dim rgroup As DataRow = dtGroup.NewRow
                            ' A header row carries the category description in the Slno column and
                            ' leaves the amount columns empty. cspan 13 and display "none" are
                            ' what set it apart from the detail rows.
                            rgroup("Slno") = dtdistinct.Rows(Dct).Item("PC_DESC").ToString
                            rgroup("Categorycode") = dtdistinct.Rows(Dct).Item("PC_CODE").ToString
                            rgroup("cspan") = "13"
                            rgroup("HStyle") = "font-weight:bold; font-size:14px"
                            rgroup("display") = "none"
                            dtGroup.Rows.Add(rgroup)
                            headerAdded = 1
                        End If
                        Dim row As DataRow = dtGroup.NewRow
                        row("Slno") = slno
                        row("Procedures") = dtdetail.Rows(Dtl).Item("PDC_DESC").ToString
                        row("Categorycode") = dtdetail.Rows(Dtl).Item("PC_CODE").ToString
                        ' Only the value "N" maps to "No"; any other value, including an empty
                        ' one, shows as "Yes".
                        If dtdetail.Rows(Dtl).Item("PDC_HOUR") = "N" Then
                            row("Hourly") = "No"
                        Else
                            row("Hourly") = "Yes"
                        End If
                        row("Qty") = dtdetail.Rows(Dtl).Item("SVN_QTY").ToString
                        row("Rate") = dtdetail.Rows(Dtl).Item("SVN_RATE").ToString
                        row("DisP") = dtdetail.Rows(Dtl).Item("SVN_DISPER").ToString
                        ' Example: quantity 2 at rate 150 gives a net amount of 300.
                        row("NetAmnt") = Convert.ToDouble(dtdetail.Rows(Dtl).Item("SVN_QTY").ToString()) * Convert.ToDouble(dtdetail.Rows(Dtl).Item("SVN_RATE"))
                        ' Balance is the gross amount minus the discount amount and the amount
                        ' already refunded. Continuing the example, with a discount of 30 and 100
                        ' refunded: 300 − 30 − 100 = 170.
                        row("Balance") = (Convert.ToDouble(dtdetail.Rows(Dtl).Item("SVN_QTY").ToString()) * Convert.ToDouble(dtdetail.Rows(Dtl).Item("SVN_RATE"))) - Convert.ToDouble(dtdetail.Rows(Dtl).Item("SVN_DISAMT").ToString()) - Convert.ToDouble(dtdetail.Rows(Dtl).Item("SVN_REFNETAMT").ToString())
                        row("RefQty") = dtdetail.Rows(Dtl).Item("SVN_REFQTY").ToString
                        ' RefRate is filled from the refunded net amount, not from a per-unit
                        ' rate.
                        row("RefRate") = dtdetail.Rows(Dtl).Item("SVN_REFNETAMT").ToString
                        ' These columns start at zero for every detail row.
                        row("Discount") = "0.00"
                        row("refNetAmnt") = "0.00"
                        row("copay") = "0.00"
                        row("cspan") = "1"
                        row("display") = ""
                        row("HStyle") = ""
                        row("pdcode") = dtdetail.Rows(Dtl).Item("PD_CODE").ToString
                        row("richour") = dtdetail.Rows(Dtl).Item("PDC_HOUR").ToString
                        row("mslno") = dtdetail.Rows(Dtl).Item("SV_SLNO").ToString
                        row("rpcscheme") = dtdetail.Rows(Dtl).Item("RPC_SCHEME").ToString
                        dtGroup.Rows.Add(row)
                        slno = slno + 1
                    End If
                Next
            Next
        End If
        Return dtGroup
    End Function

    ''' <summary>
    ''' Returns visit lines under one header row built from the visit-code lookup. Only visits that
    ''' still have a positive balance are included.
    ''' </summary>
    Function visitfuncsearch(ByVal dmcslno As String) As DataTable
        Dim dtdetail, dtvisname As DataTable
        Dim dtGroup As New DataTable()
        dtdetail = crobj.FetchVisitDetailsSearch(dmcslno)
        ' The lookup is keyed by the "HoCode" session value. Its first row supplies both the
        ' header text and the category code, so the lookup must return at least one row.
        dtvisname = crobj.FetchVisitcode(Session("HoCode").ToString())
        If dtdetail.Rows.Count > 0 Then
            dtGroup.Columns.Add("Slno")
            dtGroup.Columns.Add("CategoryCode")
            dtGroup.Columns.Add("Doctor")
            dtGroup.Columns.Add("VisitType")
            dtGroup.Columns.Add("Qty")
            dtGroup.Columns.Add("Rate")
            dtGroup.Columns.Add("DisP")
            dtGroup.Columns.Add("NetAmnt")
            dtGroup.Columns.Add("Balance")
            dtGroup.Columns.Add("RefQty")
            dtGroup.Columns.Add("RefRate")
            dtGroup.Columns.Add("Discount")
            dtGroup.Columns.Add("refNetAmnt")
            dtGroup.Columns.Add("copay")
            dtGroup.Columns.Add("cspan")
            dtGroup.Columns.Add("display")
            dtGroup.Columns.Add("HStyle")
            dtGroup.Columns.Add("pdcode")
            dtGroup.Columns.Add("mslno")
            dtGroup.Columns.Add("rpcscheme")
            dtGroup.Columns.Add("copayperc")

            ' The single header row is added whenever detail rows exist, even if the filter below
            ' then rejects all of them.
            Dim row As DataRow = dtGroup.NewRow
            row("Slno") = dtvisname.Rows(0)("VSDESC").ToString
            row("CategoryCode") = dtvisname.Rows(0)("IPC_VSCODE").ToString
            row("cspan") = "13"
            row("HStyle") = "font-weight:bold; font-size:14px"
            row("display") = "none"
            dtGroup.Rows.Add(row)
            Dim slno As Integer = 1
            For Dtl As Integer = 0 To dtdetail.Rows.Count - 1

                ' Skips visits whose rate minus discount minus refunded amount is not above zero.
                ' Example: rate 500, discount 50 and 450 refunded leaves 0, so the row is skipped.
                ' With 200 refunded it leaves 250, so the row is kept.
                If (Convert.ToDouble(dtdetail.Rows(Dtl).Item("VSN_RATE").ToString()) - Convert.ToDouble(dtdetail.Rows(Dtl).Item("VSN_DISAMT").ToString) - Convert.ToDouble(dtdetail.Rows(Dtl).Item("VSN_REFNETAMT").ToString())) > 0 Then
                    Dim row1 As DataRow = dtGroup.NewRow
                    row1("Slno") = slno
                    row1("CategoryCode") = dtvisname.Rows(0)("IPC_VSCODE").ToString
                    row1("Doctor") = dtdetail.Rows(Dtl).Item("docname").ToString
                    row1("VisitType") = dtdetail.Rows(Dtl).Item("VSC_DESC").ToString
                    ' Every visit counts as a quantity of one, so the net amount equals the rate.
                    row1("Qty") = "1"
                    row1("Rate") = dtdetail.Rows(Dtl).Item("VSN_RATE").ToString
                    row1("DisP") = dtdetail.Rows(Dtl).Item("VSN_DISPER").ToString
                    row1("NetAmnt") = Convert.ToDouble(dtdetail.Rows(Dtl).Item("VSN_RATE").ToString)
                    row1("Balance") = (Convert.ToDouble(dtdetail.Rows(Dtl).Item("VSN_RATE").ToString) - Convert.ToDouble(dtdetail.Rows(Dtl).Item("VSN_DISAMT").ToString) - Convert.ToDouble(dtdetail.Rows(Dtl).Item("VSN_REFNETAMT").ToString()))
                    row1("RefQty") = "0"
                    row1("RefRate") = "0.00"
                    row1("Discount") = "0.00"
                    row1("refNetAmnt") = "0.00"
                    row1("copay") = "0.00"
                    row1("cspan") = "1"
                    row1("display") = ""
                    row1("HStyle") = ""

                    row1("mslno") = dtdetail.Rows(Dtl).Item("VS_SLNO").ToString
                    row1("rpcscheme") = dtdetail.Rows(Dtl).Item("RPC_SCHEME").ToString
                    row1("copayperc") = ""
                    dtGroup.Rows.Add(row1)
                    slno = slno + 1
                End If

            Next
        End If
        Return dtGroup
    End Function

    ''' <summary>
    ''' A shared page method, so client script can call it without a page instance. It returns a
    ''' one-entry dictionary keyed "Bkc_Code".
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Shared Function GetSwipeMachine(ByVal paramData As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim dic As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Dim opadv As OPAdvanceBLL = New OPAdvanceBLL()
        Dim genfun As GenFunction = New GenFunction()
        Dim dfbkid As String = ""
        Try
            ' If the "SwCode" key is missing, the indexer throws, and that exception is handled by
            ' the Catch below like any other failure.
            Dim paymod As String = paramData("SwCode")
            dfbkid = opadv.GetDefaultSwipemachine(paymod)
            dic.Add("Bkc_Code", dfbkid)
            Return dic
        Catch ex As Exception
            ' The log entry records the method name, the exception message and the raw request
            ' URL.
            genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            ' On any failure the caller gets Nothing instead of a dictionary, so it has to check
            ' for that case.
            Return Nothing
        End Try
    End Function
End Class
