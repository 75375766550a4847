Namespace Cylaza.Mediware.CAS.Domain

    ' The credit note as the save hands it over. Amounts are kept as the text (or number) the
    ' page puts in; IPcreditnoteBLL.savetomaster turns them into numbers. RID_DATE is the moment
    ' of saving; RID_CHQDATE and RID_EXPDATE arrive as text "dd/MM/yyyy hh:mm:ss tt".

    ''' <summary>A credit note header, with its per-category and per-line rows, and the fields
    ''' of the transaction block the screen takes on a bill.</summary>
    Public Class IPCreditNoteDto

        ''' <summary>
        ''' Both lists start empty, so the save can add to them or loop over them on a new note
        ''' without a null check; assigning Nothing to either property later undoes this.
        ''' </summary>
        Public Sub New()
            detailList = New List(Of IPCreditNoteroomdetlDto)()
            itemdetailList = New List(Of IPCreditNoteroomitemdetlDto)()
        End Sub

        Public Property DMC_SLNO As String
        Public Property CN_CODE As String
        Public Property IP_NO As String
        Public Property MH_CODE As String
        Public Property PT_NO As String
        Public Property RI_NO As String
        Public Property RIC_SLNO As String
        Public Property RIC_ACCNO As String
        Public Property RIC_BANKNAME As String
        Public Property RIC_CACR As String
        ''' <summary>
        ''' The loads count a note's lines as refunded only while the note's iprefundmast ric_cancel
        ''' is not 'C'. A null ric_cancel also leaves them uncounted, because &lt;&gt; 'C' is not
        ''' true for null.
        ''' </summary>
        Public Property RIC_CANCEL As String
        Public Property RIC_CARDNAME As String
        Public Property RIC_CARDNO As String
        Public Property RIC_CCAUTHCODE As String
        Public Property RIC_CHQNO As String
        Public Property RIC_FINYEAR As String
        Public Property RIC_REMARKS As String
        Public Property SW_CODE As String
        Public Property BKC_CODE As String
        ''' <summary>
        ''' This is the same split AddTax gives each bill line: TOTTAXCH is the patient's part and
        ''' TOTTAXCR the insurer's, so TOTTAX = TOTTAXCH + TOTTAXCR. For example, a base of 1000 at
        ''' 12% with 2 decimals gives 120.00, and a 10% co-pay on a scheme line splits that into
        ''' 12.00 and 108.00.
        ''' </summary>
        Public Property TOTTAX As String
        Public Property TOTTAXCH As String
        Public Property TOTTAXCR As String
        ''' <summary>
        ''' CGST is splitper percent of each tax part and SGST is the remainder. With splitper 50,
        ''' the example gives CGST 60.00/6.00/54.00 and SGST the same; a null splitper puts all of
        ''' the tax in SGST.
        ''' </summary>
        Public Property CGST As String
        Public Property CGSTCH As String
        Public Property CGSTCR As String
        Public Property SGST As String
        Public Property SGSTCH As String
        Public Property SGSTCR As String
        Public Property RID_CHQDATE As String
        Public Property RID_DATE As Date
        Public Property RID_EXPDATE As String
        Public Property RIN_BILL As String
        Public Property RIN_BILLDIS As String
        Public Property RIN_CARD As String
        Public Property RIN_CASH As String
        Public Property RIN_CHEQUE As String
        Public Property RIN_CREDIT As String
        Public Property RIN_DISCOUNT As String
        Public Property RIN_GROSS As String
        Public Property RIN_NETAMT As String
        Public Property RIN_NONINSURED As String
        Public Property RIN_NURSING As String
        Public Property RIN_NURSINGDIS As String
        Public Property RIN_PHARMACY As String
        Public Property RIN_PHARMACYDIS As String
        Public Property RIN_PTPAYABLE As String
        Public Property RIN_ROOM As String
        Public Property RIN_ROOMDIS As String
        Public Property RIN_ROUND As String
        Public Property RIN_SERVICE As String
        Public Property RIN_SERVICEDIS As String
        Public Property RIN_SURGERY As String
        Public Property RIN_SURGERYDIS As String
        Public Property RIN_TOTCOPAYMENT As String
        Public Property RIN_VISIT As String
        Public Property RIN_VISITDIS As String
        Public Property CU_CODE As String
        Public Property US_CODE As String
        Public Property RIC_COPAYDED_SPLIT As String
        Public Property RIC_COPAYDED_CUCODE As String
        Public Property RIN_COPAYDED_CREDIT As String

        ''' <summary>One row per refund category.</summary>
        Public Property detailList As List(Of IPCreditNoteroomdetlDto)

        ''' <summary>One row per refunded bill line.</summary>
        Public Property itemdetailList As List(Of IPCreditNoteroomitemdetlDto)

        ' Transaction block (table transblock).
        Public Property trc_pkslno As String
        Public Property trc_MACHINE As String
        Public Property trc_EDUSCODE As String
        Public Property trc_OSUSER As String
        Public Property trn_orasid As String
        Public Property trn_oraserial As String
        Public Property trc_websessionid As String
        Public Property trn_screen As String
    End Class

    ''' <summary>The refund of one category of a credit note.</summary>
    Public Class IPCreditNoteroomdetlDto
        Public Property MH_CODE As String
        Public Property PC_CODE As String
        Public Property RIC_CACR As String
        Public Property RIC_CANCEL As String
        Public Property RIC_SLNO As String
        Public Property RID_DATE As Date
        Public Property RIN_BILL As String
        Public Property RIN_BILLDIS As String
        Public Property RIN_CREDIT As String
        Public Property RIN_DISCOUNT As String
        Public Property RIN_GROSS As String
        Public Property RIN_NETAMT As String
        Public Property RIN_NONINSURED As String
        Public Property RIN_NURSING As String
        Public Property RIN_NURSINGDIS As String
        Public Property RIN_PHARMACY As String
        Public Property RIN_PHARMACYDIS As String
        Public Property RIN_PTPAYABLE As String
        Public Property RIN_ROOM As String
        Public Property RIN_ROOMDIS As String
        Public Property RIN_SERVICE As String
        Public Property RIN_SERVICEDIS As String
        Public Property RIN_SURGERY As String
        Public Property RIN_SURGERYDIS As String
        Public Property RIN_TOTCOPAYMENT As String
        Public Property RIN_VISIT As String
        Public Property RIN_VISITDIS As String
        Public Property RIN_TOTTAX As String
        Public Property RIN_TOTTAXCH As String
        Public Property RIN_TOTTAXCR As String
        Public Property RIN_CGST As String
        Public Property RIN_CGSTCH As String
        Public Property RIN_CGSTCR As String
        Public Property RIN_SGST As String
        Public Property RIN_SGSTCH As String
        Public Property RIN_SGSTCR As String
    End Class

    ''' <summary>The refund of one bill line. RIC_TYPE (ROM, SVR, IPV, BIL, PHY, SUG) and
    ''' RIN_MODULESLNO, with PD_CODE, BMC_CNT, PC_CODE, SR_FEE and DO_CODE, name the bill line.</summary>
    Public Class IPCreditNoteroomitemdetlDto
        Public Property CN_CODE As String
        ''' <summary>
        ''' Every refund match in the loads requires this to equal the bill being loaded, so a line
        ''' saved under another bill's serial lowers nothing on this one.
        ''' </summary>
        Public Property DMC_SLNO As String
        ''' <summary>
        ''' Doctors are matched only for surgery fee refunds, and only when
        ''' FetchSurgeryRATEDetailstop gets a doCode other than "".
        ''' </summary>
        Public Property DO_CODE As String
        Public Property INS_SLNO As String
        Public Property IP_NO As String
        Public Property OU_CODE As String
        Public Property PC_CODE As String
        Public Property PD_CODE As String
        Public Property ITC_DOCNO As String
        Public Property ITC_DOCTYPE As String
        Public Property RI_NO As String
        Public Property RIC_CACR As String
        Public Property RIC_CANCEL As String
        Public Property RIC_HOUR As String
        Public Property RIC_SCHEME As String
        ''' <summary>
        ''' This ties the line to its note. The loads inner-join iprefundmast, so a line without a
        ''' master row is never counted.
        ''' </summary>
        Public Property RIC_SLNO As String
        ''' <summary>
        ''' ROM is room rent, SVR services, IPV visits, PHY pharmacy, BIL general bill and SUG
        ''' surgery. The loads compare the value exactly, so any other spelling or case matches no
        ''' bill line.
        ''' </summary>
        Public Property RIC_TYPE As String
        Public Property RID_ACTUALRATE As String
        Public Property RID_DATE As Date
        Public Property RIN_COPAYMENT As String
        Public Property RIN_COPAYMENTPER As String
        Public Property RIN_CREDIT As String
        Public Property RIN_DISAMT As String
        Public Property RIN_DISPER As String
        Public Property RIN_GROSS As String
        ''' <summary>
        ''' This is the bill line's serial in its own table: rm_slno, sv_slno, vs_slno, bmc_slno
        ''' (PHY and BIL) or sr_slno (SUG).
        ''' </summary>
        Public Property RIN_MODULESLNO As String
        ''' <summary>
        ''' The loads sum RIN_NETAMT and RIN_QTY over the live lines of a bill line. For example,
        ''' two notes refunding 2 and 1 of a service, for 40 and 20, show SVN_REFQTY 3 and
        ''' SVN_REFNETAMT 60.
        ''' </summary>
        Public Property RIN_NETAMT As String
        Public Property RIN_PTPAYABLE As String
        Public Property RIN_QTY As String
        Public Property RIN_RATE As String
        Public Property RIN_SL As String
        Public Property RIN_UNIT As String
        Public Property RMC_OCCUPBY As String
        Public Property RT_CODE As String
        Public Property US_CODE As String
        Public Property MH_CODE As String
        Public Property sr_code As String
        ''' <summary>
        ''' This is the second key of PHY and BIL lines: it must equal the pharmacy line's itc_slno
        ''' or the bill detail's bmc_cnt, since one bmc_slno holds several lines.
        ''' </summary>
        Public Property BMC_CNT As String
        Public Property VS_CODE As String
        ''' <summary>
        ''' 'OT' marks a surgery procedure line, which is matched by sr_slno and PD_CODE. Any other
        ''' value, null included, counts toward the surgery fees of its PC_CODE.
        ''' </summary>
        Public Property SR_FEE As String
        Public Property RIN_TAXCODE As String
        Public Property RIN_TAXPER As String
        ''' <summary>
        ''' The line's tax parts follow the header's rule: TOTTAXCH + TOTTAXCR and CGST + SGST each
        ''' make TOTTAX, as AddTax works them.
        ''' </summary>
        Public Property RIN_TOTTAX As String
        Public Property RIN_TOTTAXCH As String
        Public Property RIN_TOTTAXCR As String
        Public Property RIN_CGST As String
        Public Property RIN_CGSTCH As String
        Public Property RIN_CGSTCR As String
        Public Property RIN_SGST As String
        Public Property RIN_SGSTCH As String
        Public Property RIN_SGSTCR As String
        Public Property RIN_TAXSPLITPER As String
    End Class

End Namespace
